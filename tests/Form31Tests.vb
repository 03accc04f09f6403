''' <summary>
''' Form31 のメニューから開くダイアログ: Form33 のパス一覧、Form39 のトラッキング、Form32 の衛星の選択。
''' </summary>
Public Class Form31Tests

    ' 地方時 t の衛星 id の仰角
    Friend Shared Function El(id As Integer, t As Date) As Double
        ' Subtracts intDiff hours to get UTC (with Multi's intDiff = 9, 21:00 local becomes 12:00
        ' UTC), stores that instant's civil MJD in the shared dblNowmjd, and lets ORBCalcu1 work
        ' for the shared station. The elevation comes back through dblStaELdeg, which callers may
        ' read again after El returns.
        Dim u As Date = t.AddHours(-intDiff)
        Dim jd As New CalendarSiderealTime(u.Year, u.Month, u.Day, u.Hour, u.Minute, u.Second)
        dblNowmjd = jd.GetCivilMjd
        ORBCalcu1(id, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        Return dblStaELdeg
    End Function

    ' Form9, Form39 の一覧の最初のパスの最初の分は地平線の上にあり、その前の分は下にある
    Friend Shared Sub FirstRowIsTheRise(strList As String, id As Integer)
        ' Index 1 skips the first non-empty line, the header that
        ' TrackingAListsAPassFromItsFirstMinute checks. The date is read from columns 0–9 and the
        ' minute from columns 13–17.
        Dim r As String = strList.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)(1)
        Dim t As Date = Date.Parse(r.Substring(0, 10) & " " & r.Substring(13, 5))
        ' The two asserts together pin the row to the rise: above the horizon at its minute and at
        ' or below it one minute earlier, with the row as the failure message.
        Assert.True(El(id, t) > 0, r)
        Assert.True(El(id, t.AddMinutes(-1)) <= 0, r)
    End Sub

    ' menu で開いたモーダルのダイアログ T に work をさせてから閉じる
    Private Sub InDialog(Of T As Form)(menu As ToolStripMenuItem, work As Action(Of T))
        ' The menu click opens the dialog modally and returns only when it closes, so the work is
        ' queued beforehand on a 100 ms UI timer whose Tick runs inside the dialog's message loop.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick,
            Sub()
                tm.Stop()
                Dim f As T = Application.OpenForms.OfType(Of T).First
                work(f)
                ' Closing ends the modal loop, so the PerformClick below returns to the caller.
                f.Close()
            End Sub
        tm.Start()
        menu.PerformClick()
    End Sub

    ' スロット A を衛星 id にした、東京の Form31
    Private Function Multi(id As Integer) As Form31
        LoadElements()
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ' This is written before New Form31, so the slot A choice is already in GARTAFEN.INI when
        ' the form is built and shown.
        ini.SetIniString("SELECT", "SATID_M0", CStr(id))
        ' intMYLOG = 0 and intMYLAT = 0 mark east longitude and north latitude. intDiff = 9 is the
        ' offset El removes.
        MYLOGdeg = 139.7 : MYLATdeg = 35.7 : MYALT = 0 : intMYLOG = 0 : intMYLAT = 0 : intDiff = 9 : TIMEzone = "JST"
        Multi = New Form31
        Multi.Opener = New Form1
        Multi.Show()
    End Function

    <Fact>
    Public Sub ScheduleAListsPassesOfTheDate()
        Dim f31 As Form31 = Multi(0) ' ISS
        Dim day As New Date(2026, 12, 12)
        Dim strList As String = "", strName As String = "", booTimers As Boolean
        InDialog(Of Form33)(f31.スケジュールAToolStripMenuItem,
            Sub(f)
                f.DateTimePicker1.Value = day
                f.Button1.PerformClick()
                strList = f.TextBox1.Text
                strName = f.Label14.Text
                ' These are read while Form33 is still open, so both Form31 timers must stay
                ' enabled during the dialog.
                booTimers = f31.Timer1.Enabled And f31.Timer6.Enabled
            End Sub)
        f31.Close()

        Assert.Equal(strStName(intSTid_M0), strName)
        Assert.True(booTimers)
        Dim rows = strList.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.NotEmpty(rows)
        For Each r In rows
            ' 日付  AOS  MAX  LOS   距離   方位    仰角    ORBIT
            Dim aos As Date = Date.Parse(r.Substring(0, 10) & " " & r.Substring(12, 5))
            Assert.Equal(day, aos.Date)
            Assert.True(El(intSTid_M0, aos.AddMinutes(-1)) <= 0, r)
            ' MAX は AOS から LOS までで最も高い分、LOS は仰角が 0 以下に戻った分
            Dim m As Date = aos, dblMax As Double = 0, strMax As String = ""
            Do While El(intSTid_M0, m) > 0
                If dblStaELdeg > dblMax Then dblMax = dblStaELdeg : strMax = m.ToString("HH:mm")
                m = m.AddMinutes(1)
            Loop
            Assert.True(m > aos, r)
            Assert.Equal(strMax & "  " & m.ToString("HH:mm"), r.Substring(19, 12))
            ' Columns 49–50 hold the highest elevation rounded to whole degrees, so 45.6 must
            ' appear as 46. Trim allows a single digit.
            Assert.Equal(Format(dblMax, "0"), r.Substring(49, 2).Trim)
        Next
    End Sub

    ' Form31 のトラッキング A(Form39)で 2026/12/12 から計算した一覧
    Private Function TrackingA(f31 As Form31) As String
        Dim strList As String = ""
        InDialog(Of Form39)(f31.トラッキングAToolStripMenuItem,
            Sub(f)
                f.DateTimePicker1.Value = New Date(2026, 12, 12)
                f.Button1.PerformClick()
                strList = f.TextBox1.Text
            End Sub)
        f31.Close()
        Return strList
    End Function

    <Fact>
    Public Sub TrackingAListsAPassFromItsFirstMinute()
        Dim strList As String = TrackingA(Multi(1)) ' AO-07
        Assert.StartsWith("== AO-07 ORBIT #", strList)
        FirstRowIsTheRise(strList, 1)
    End Sub

    ' アテネからいつも見える静止衛星 QO-100 でも、一覧は Form9 と同じく 101 行で終わる
    <Fact>
    Public Sub TrackingAEndsForASatelliteThatNeverSets()
        Dim f31 As Form31 = Multi(7) ' QO-100
        ' These are replaced after Multi but before the tracking menu is clicked, so the list is
        ' computed for this station while intMYLOG and intMYLAT stay 0.
        MYLOGdeg = 23.7 : MYLATdeg = 38.0
        Dim rows = TrackingA(f31).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' No header precedes rows(0), which is already a data row at the day's first minute. The
        ' count stops at 101 even though the satellite never sets.
        Assert.Equal(101, rows.Length)
        Assert.StartsWith("2026/12/12   00:01", rows(0))
    End Sub

    <Fact>
    Public Sub Form32SavesTheChoiceAndRefusesADecayedSatellite()
        Dim strPath As String = Application.StartupPath & "\nasabare.txt"
        ' The whole element file is kept so Finally can restore it and reload the sets for later
        ' tests.
        Dim strOld As String = IO.File.ReadAllText(strPath)
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ' 平均運動 17.5 回/日: 長半径が地球の半径より小さく、高度は負になる
        IO.File.AppendAllText(strPath, vbCrLf & "DECAYED" & vbCrLf &
            "1 25544U 98067A   26345.51736111  .00012805  00000-0  22850-3 0  9991" & vbCrLf &
            "2 25544  51.6392 152.4187 0003871  42.3950 317.7343 17.50000000603185" & vbCrLf)
        ini.SetIniString("SELECT", "SATID_M2", "0")
        ' 何も選ばずに押したボタンが以前に残した -1
        ini.SetIniString("SELECT", "SATID_M1", "-1")
        Dim f1 As New Form1
        Dim f31 As New Form31 With {.Opener = f1}
        Dim intMsg As Integer, strSaved As String = "", strShown As String = "", strSlotB As String = "", strKept As String = ""
        ' Every 200 ms the closer shuts the first modal form other than Form32 and counts it. Exit
        ' For is needed because closing a form changes OpenForms during the loop.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick,
            Sub()
                For Each frm As Form In Application.OpenForms
                    If frm.Modal And Not TypeOf frm Is Form32 Then intMsg += 1 : frm.Close() : Exit For
                Next
            End Sub
        Try
            f1.Show()
            f31.Show()
            closer.Start()
            InDialog(Of Form32)(f31.マルチ衛星の選択XToolStripMenuItem,
                Sub(f)
                    f.ListBox3.SelectedIndex = 1
                    f.Button4.PerformClick()
                    strSaved = ini.GetIniString("SELECT", "SATID_M2")
                    f.ListBox3.SelectedIndex = intSTmax - 1
                    f.Button4.PerformClick()
                    strShown = f.Label3.Text
                    strSlotB = f.Label2.Text
                    ' 何も選ばずに押しても、スロットはそのままで保存もしない
                    f.ListBox3.SelectedIndex = -1
                    f.Button4.PerformClick()
                    strKept = f.Label3.Text
                End Sub)
            Assert.Equal("1", strSaved)
            Assert.Equal(strStName(0), strShown)
            Assert.Equal(1, intMsg)
            Assert.Equal(0, intSTid_M2)
            Assert.Equal("0", ini.GetIniString("SELECT", "SATID_M2"))
            Assert.Equal(strStName(0), strKept)
            Assert.Equal(strStName(0), strSlotB)
            f31.Refresh()
        Finally
            ' The closer is stopped first so it cannot close anything during cleanup. The file is
            ' restored before LoadElements so the earlier element sets are back for other tests.
            closer.Stop()
            f31.Close()
            f1.Close()
            IO.File.WriteAllText(strPath, strOld)
            LoadElements()
        End Try
    End Sub

End Class
