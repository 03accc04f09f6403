''' <summary>
''' Lists a satellite's visible passes as fixed-width text rows, starting from a date picked by the
''' user. Load sets a 60-second step and the UTC-to-local offset k. Each Button1 click pauses the
''' opener's six timers, runs FuncTRACK and then restarts them. FuncTRACK turns the second counter i
''' into UTC and local times, calls ORBCalcu1, and reads the values that call leaves in shared
''' fields such as dblStaELdeg. Because i and Tbuff are fields, each click resumes after the
''' previous pass and adds to the earlier output.
''' </summary>
Public Class Form39

    Dim intStepTime As Integer
    Dim i As Double
    Dim k As Integer 'UTC→JST時間変換(秒)
    Dim Tbuff As String
    Public Opener As Form

    Private Sub Form39_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        intStepTime = 60
        k = intDiff * 3600
        ' i is still zero here, so it becomes -k. Adding k later makes the first local time
        ' exactly midnight of the picked date.
        i = i - intDiff * 3600
        Label1.Text = "日付(" & TIMEzone & ")"

        Label14.Text = strStName(intSTid_MX)

    End Sub

    Private Sub Button1_Click(
        sender As Object,
        e As EventArgs) Handles Button1.Click

        ' Opener must hold a Form31. Its timers stay off while the pass is computed.
        Dim fmain As Form31 = CType(Opener, Form31)

        fmain.Timer1.Enabled = False
        fmain.Timer2.Enabled = False
        fmain.Timer3.Enabled = False
        fmain.Timer4.Enabled = False
        fmain.Timer5.Enabled = False
        fmain.Timer6.Enabled = False

        Label14.Text = strStName(intSTid_MX)
        Label14.Update()

        TextBox1.Text = ""
        FuncTRACK()

        fmain.Timer1.Enabled = True
        fmain.Timer2.Enabled = True
        fmain.Timer3.Enabled = True
        fmain.Timer4.Enabled = True
        fmain.Timer5.Enabled = True
        fmain.Timer6.Enabled = True

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    '======================全天体共通ルーチン==================================================== 
    ''' <summary>
    ''' 追尾シミュレーション
    ''' </summary>
    Private Sub FuncTRACK()
        Dim wk4day, wk4jikan, wk4TEXT, wkOrbit, wkAZ, wkEL, wkDistance, wkLongitude, wkLatitude, wkMd As String
        Dim booHeader As Boolean
        Dim strUtcText, strJstText As String
        ' strUtcText is the UTC instant and strJstText is the same instant shifted by k into local
        ' time.
        strUtcText = DateTimePicker1.Value.Date.AddSeconds(i).ToString
        strJstText = DateTimePicker1.Value.Date.AddSeconds(i + k).ToString
        Dim d As New DateTimeParser(strUtcText, strJstText)
        Dim jd As New CalendarSiderealTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second)
        dblNowmjd = jd.GetCivilMjd

        strJST = d.JstText
        ORBCalcu1(intSTid_MX, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)

        ' If the satellite is already above the horizon, no header is written and the listing
        ' starts one step later. Otherwise the loop steps forward 60 s at a time until the
        ' elevation is no longer negative.
        If dblStaELdeg > 0 Then
            i = i + intStepTime
        Else
            booHeader = True
            Do While (dblStaELdeg < 0)
                strUtcText = DateTimePicker1.Value.Date.AddSeconds(i).ToString
                strJstText = DateTimePicker1.Value.Date.AddSeconds(i + k).ToString
                d = New DateTimeParser(strUtcText, strJstText)
                jd = New CalendarSiderealTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second)
                dblNowmjd = jd.GetCivilMjd

                strJST = d.JstText
                ORBCalcu1(intSTid_MX, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
                i = i + intStepTime

                ' i counts seconds from the picked date, so this caps the search at roughly 11.6
                ' days (1,000,000 / 86,400).
                If i > 1000000 Then
                    TextBox1.Text = "可視円に入る日時はありません。"

                    Exit Sub
                End If

            Loop
            ' The search advanced i past the first sample that rose. Stepping back makes the
            ' listing loop recompute that first visible instant.
            i = i - intStepTime     '可視円に入った時刻に戻す
        End If
        Dim intRows As Integer
        Do While (dblStaELdeg > 0)
            ' As in Form9, one pass lists at most 101 rows, so a satellite that never sets ends the
            ' list.
            If intRows > 100 Then Exit Do
            strUtcText = DateTimePicker1.Value.Date.AddSeconds(i).ToString
            strJstText = DateTimePicker1.Value.Date.AddSeconds(i + k).ToString
            d = New DateTimeParser(strUtcText, strJstText)
            jd = New CalendarSiderealTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second)
            dblNowmjd = jd.GetCivilMjd
            strJST = d.JstText

            ORBCalcu1(intSTid_MX, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
            i = i + intStepTime
            If dblStaELdeg < 0 Then
                Exit Do
            Else
                ' The orbit number is right-aligned to five characters, so 123 becomes "  123".
                ' Five or six digits pass unpadded, and longer numbers become asterisks.
                wkOrbit = Int(dblStRevx)
                Dim intLen As Integer = Len(wkOrbit)
                If intLen = 1 Then wkOrbit = "    " & wkOrbit
                If intLen = 2 Then wkOrbit = "   " & wkOrbit
                If intLen = 3 Then wkOrbit = "  " & wkOrbit
                If intLen = 4 Then wkOrbit = " " & wkOrbit
                If intLen > 6 Then wkOrbit = "******"

                wk4day = Mid(strJST, 1, 10)
                ' A colon as the 13th character means the hour has one digit. Four characters are
                ' taken and a zero is added in front, so "9:05" becomes "09:05".
                If Mid(strJST, 13, 1) = ":" Then
                    wk4jikan = Mid(strJST, 12, 4)
                    wk4jikan = "0" & wk4jikan
                Else
                    wk4jikan = Mid(strJST, 12, 5)
                End If
                If Mid(strJST, 12, 1) = "" Then wk4jikan = "00:00"

                ' Padding keys on where the decimal point falls, which right-aligns the value to
                ' five characters. For example, "5.3" becomes "  5.3" and "245.3" is unchanged.
                ' Longitude, latitude and MA below use the same rule.
                wkAZ = Format(dblStaAZdeg, "0.0")
                If Mid(wkAZ, 2, 1) = "." Then wkAZ = "  " & wkAZ
                If Mid(wkAZ, 3, 1) = "." Then wkAZ = " " & wkAZ

                wkEL = Format(dblStaELdeg, "0.0")
                ' Elevation is padded to four characters, so "5.3" becomes " 5.3".
                If Mid(wkEL, 2, 1) = "." Then wkEL = " " & wkEL

                ' Er is scaled by 0.001 and right-aligned to seven characters, so "408.2" becomes
                ' "  408.2". Anything longer than seven characters is replaced by "*****.*".
                wkDistance = Format(Er * 0.001, "0.0")
                intLen = Len(wkDistance)
                If intLen = 3 Then wkDistance = "    " & wkDistance
                If intLen = 4 Then wkDistance = "   " & wkDistance
                If intLen = 5 Then wkDistance = "  " & wkDistance
                If intLen = 6 Then wkDistance = " " & wkDistance
                If intLen > 7 Then wkDistance = "*****.*"

                wkLongitude = Format(STLOGrad * dblDeg, "0.0")
                If Mid(wkLongitude, 2, 1) = "." Then wkLongitude = "  " & wkLongitude
                If Mid(wkLongitude, 3, 1) = "." Then wkLongitude = " " & wkLongitude

                wkLatitude = Format(STLATrad * dblDeg, "0.0")
                If Mid(wkLatitude, 2, 1) = "." Then wkLatitude = "  " & wkLatitude
                If Mid(wkLatitude, 3, 1) = "." Then wkLatitude = " " & wkLatitude

                wkMd = Format(MA, "0.0")
                If Mid(wkMd, 2, 1) = "." Then wkMd = "  " & wkMd
                If Mid(wkMd, 3, 1) = "." Then wkMd = " " & wkMd


                wk4TEXT = wk4day & "   " & wk4jikan & "   " & wkAZ & "   " & wkEL & "   " & wkLongitude & "   " & wkLatitude & "   " & wkDistance & "   " & wkMd

                ' Only a pass found by the search gets a header naming the satellite and orbit,
                ' and only on its first row.
                If booHeader Then
                    wk4TEXT = "== " & strStName(intSTid_MX) & " ORBIT #" & wkOrbit & " ==" & vbCrLf & wk4TEXT
                End If
                booHeader = False
                intRows = intRows + 1
                ' The text box is rewritten from Tbuff each row, so rows from earlier clicks
                ' reappear after the clear. Moving the caret to the end keeps the newest row in
                ' view.
                TextBox1.Text = Tbuff & wk4TEXT & vbCrLf
                Tbuff = Tbuff & wk4TEXT & vbCrLf
                TextBox1.SelectionStart = TextBox1.Text.Length
                TextBox1.ScrollToCaret()
            End If

        Loop

    End Sub

End Class
