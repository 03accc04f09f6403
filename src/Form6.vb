''' <summary>
''' Lets the user pick a satellite from a list and saves the choice to GARTAFEN.INI under
''' SELECT/SATID. On confirm, it builds the current civil MJD, runs the orbit calculation, and
''' reverts to the satellite chosen at load if the altitude comes out negative. It then runs the
''' AOS/LOS step, clears booDop and closes.
''' </summary>
Public Class Form6
    Inherits System.Windows.Forms.Form

    Public Opener As System.Windows.Forms.Form
    Dim intSTBid As Integer

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the selection from load so Button1_Click can restore it after a failed orbit
        ' calculation.
        intSTBid = intSTid
        Dim i As Integer

        For i = 0 To intSTmax - 1
            ListBox1.Items.Insert(i, strStName(i))
        Next i
        ' intSTid must lie between 0 and intSTmax - 1, or setting SelectedIndex throws.
        ListBox1.SelectedIndex = intSTid
        intSTid = ListBox1.SelectedIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        intSTid = ListBox1.SelectedIndex

        Dim ini As IniFile
        ini = New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("SELECT", "SATID", CStr(intSTid))

        ' 現在時刻
        Dim pCtime As TimeZoneClock
        pCtime = New TimeZoneClock(intDiff, 0.0#)
        Dim pmjd As CalendarSiderealTime
        pmjd = New CalendarSiderealTime(pCtime.Year(), pCtime.Month(), pCtime.Day(), pCtime.Hour(), pCtime.Minute(), pCtime.Second())
        dblNowmjd = pmjd.GetCivilMjd()
        ORBCalcu()

        ' A negative altitude counts as an orbit calculation error, so the earlier satellite is
        ' restored and written back to the INI file.
        If STALT < 0.0# Then
            MessageBox.Show("衛星 " & strStName(intSTid) & " は軌道計算エラーが発生しました。")
            intSTid = intSTBid
            MessageBox.Show("衛星を " & strStName(intSTid) & " に戻しました。")
            ini.SetIniString("SELECT", "SATID", CStr(intSTid))
        End If

        AosLos1()
        booDop = False
        Me.Close()

    End Sub
End Class
