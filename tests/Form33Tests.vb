''' <summary>
''' Form31 のスケジュールA で開く Form33 のパス一覧。
''' </summary>
Public Class Form33Tests

    ' 地方時 t の衛星 intSTid_M0 の仰角
    Private Function El(t As Date) As Double
        Dim u As Date = t.AddHours(-intDiff)
        Dim jd As New SiderealTime2(u.Year, u.Month, u.Day, u.Hour, u.Minute, u.Second)
        dblNowmjd = jd.GetCivilMjd
        ORBCalcu1(intSTid_M0, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        Return dblStaELdeg
    End Function

    <Fact>
    Public Sub ScheduleAListsPassesOfTheDate()
        LoadElements()
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("SELECT", "SATID_M0", "0") ' ISS
        MYLOGdeg = 139.7 : MYLATdeg = 35.7 : MYALT = 0 : intMYLOG = 0 : intMYLAT = 0 : intDiff = 9 : TIMEzone = "JST"
        Dim f31 As New Form31
        f31.Opener = New Form1
        f31.Show()
        Dim day As New Date(2026, 12, 12)
        Dim strList As String = "", strName As String = "", booTimers As Boolean
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                t.Stop()
                Dim f As Form33 = Application.OpenForms.OfType(Of Form33).First
                f.DateTimePicker1.Value = day
                f.Button1.PerformClick()
                strList = f.TextBox1.Text
                strName = f.Label14.Text
                booTimers = f31.Timer1.Enabled And f31.Timer6.Enabled
                f.Button2.PerformClick()
            End Sub
        t.Start()
        f31.スケジュールAToolStripMenuItem.PerformClick()
        f31.Close()

        Assert.Equal(strStName(intSTid_M0), strName)
        Assert.True(booTimers)
        Dim rows = strList.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.NotEmpty(rows)
        For Each r In rows
            ' 日付  AOS  MAX  LOS   距離   方位    仰角    ORBIT
            Dim aos As Date = Date.Parse(r.Substring(0, 10) & " " & r.Substring(12, 5))
            Assert.Equal(day, aos.Date)
            Assert.True(El(aos.AddMinutes(-1)) <= 0, r)
            ' MAX は AOS から LOS までで最も高い分、LOS は仰角が 0 以下に戻った分
            Dim m As Date = aos, dblMax As Double = 0, strMax As String = ""
            Do While El(m) > 0
                If dblStaELdeg > dblMax Then dblMax = dblStaELdeg : strMax = m.ToString("HH:mm")
                m = m.AddMinutes(1)
            Loop
            Assert.True(m > aos, r)
            Assert.Equal(strMax & "  " & m.ToString("HH:mm"), r.Substring(19, 12))
            Assert.Equal(Format(dblMax, "0"), r.Substring(49, 2).Trim)
        Next
    End Sub

End Class
