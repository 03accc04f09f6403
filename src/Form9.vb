''' <summary>
''' Lists the minutes on a chosen date during which the satellite is above the selected station's
''' horizon, one formatted row per minute. The search button pauses the opener's timer and runs
''' FuncTRACK. FuncTRACK steps a seconds offset from the picker's date in 60-second steps. At each
''' step it sets the shared MJD and local-time string, calls ORBCalcu, and reads the elevation,
''' azimuth and other values that ORBCalcu leaves in shared variables. The offset and the output
''' text are kept in fields, so each later click resumes where the last listing stopped and adds its
''' rows to the earlier ones.
''' </summary>
Public Class Form9

''' <summary>
''' Step in seconds between calculations, set to 60 on load.
''' </summary>
Dim intStepTime As Integer          '計算間隔
''' <summary>
''' Seconds added to the picker's midnight to get the UTC instant; it is kept between clicks.
''' </summary>
Dim i As Double
''' <summary>
''' Local offset in seconds; i + k gives the local instant.
''' </summary>
Dim k As Integer
''' <summary>
''' Every row printed since the form opened; the textbox is rebuilt from it.
''' </summary>
Dim Tbuff As String

''' <summary>
''' Must be a Form1, because Button1 casts it and switches its Timer1.
''' </summary>
Public Opener As Form                '呼び出し元フォーム

'----------- 起動 ------------------------------------------
Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    intStepTime = 60
    k = intDiff * 3600
    ' With intDiff = 9, k is 32400 and i starts at -32400, so date + i is the UTC instant of local
    ' midnight.
    i = i - intDiff * 3600
    Label1.Text = "日付(" & TIMEzone & ")"
    Label14.Text = strStName(intSTid)
End Sub

'============ 検索  ==============================
Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Dim Form1Instance As Form1 = CType(Opener, Form1)
    ' Timer1 stays off for the whole search and is turned back on only after FuncTRACK returns.
    Form1Instance.Timer1.Enabled = False    'タイマーを Disable
    Label14.Text = strStName(intSTid)
    Label14.Update()
    ' Earlier rows come back, since each printed row rewrites the box from Tbuff.
    TextBox1.Text = ""
    FuncTRACK()
    Form1Instance.Timer1.Enabled = True     'タイマーを Enable
End Sub

Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    Me.Close()
End Sub

'================◆ FuncTRACK ==============================
Sub FuncTRACK()
    Dim intLen As Integer
    Dim booHeader As Boolean
    Dim intRows As Integer
    Dim strEL As String, strAZ As String, strKIRO As String, STLALA_Deg As String, STLALO_Deg As String
    Dim strREV As String, strHIZUKE As String, strUtcText As String, strJstText As String, strOUT As String
    Dim strMd As String, STRtime As String

    strUtcText = DateTimePicker1.Value.Date.AddSeconds(i).ToString()
    strJstText = DateTimePicker1.Value.Date.AddSeconds(i + k).ToString()
    Dim d As New DateTimeParser(strUtcText, strJstText)

    Dim jd As New CalendarSiderealTime(d.Year(), d.Month(), d.Day(), d.Hour(), d.Minute(), d.Second())
    dblNowmjd = jd.GetCivilMjd()
    strJST = d.JstText()

    '軌道計算
    ORBCalcu()

    ' If the satellite is already visible, the listing starts one step later and has no orbit
    ' header.
    If dblStaELdeg > 0.0# Then          '観測所から衛星が見えたら、サイクルを落とす。
        i = i + intStepTime
    Else

        booHeader = True
        ' Stops at the first step whose elevation is 0 or more.
        Do While dblStaELdeg < 0.0#

            strUtcText = DateTimePicker1.Value.Date.AddSeconds(i).ToString()
            strJstText = DateTimePicker1.Value.Date.AddSeconds(i + k).ToString()
            d = New DateTimeParser(strUtcText, strJstText)

            jd = New CalendarSiderealTime(d.Year(), d.Month(), d.Day(), d.Hour(), d.Minute(), d.Second())
            dblNowmjd = jd.GetCivilMjd()
            strJST = d.JstText()

            '軌道計算
            ORBCalcu()

            i = i + intStepTime     '計算時間を1分先にする
            ' Gives up after 1,000,000 seconds, about 11.6 days past the picked date.
            If i > 1000000 Then
                TextBox1.Text = "可視円に入る日時はありません。"
                Exit Sub
            End If
        Loop
        ' i is one step past the first visible time; stepping back makes the next loop recompute
        ' that minute.
        i = i - intStepTime     '可視円に入った時刻に戻す
    End If

    ' Tests the elevation left by the previous ORBCalcu call.
    Do While dblStaELdeg > 0.0#

        ' intRows starts at 0 and counts printed rows, so one pass lists at most 101 rows.
        If intRows > 100 Then
            Exit Do
        Else

            strUtcText = DateTimePicker1.Value.Date.AddSeconds(i).ToString()
            strJstText = DateTimePicker1.Value.Date.AddSeconds(i + k).ToString()

            d = New DateTimeParser(strUtcText, strJstText)


            jd = New CalendarSiderealTime(d.Year(), d.Month(), d.Day(), d.Hour(), d.Minute(), d.Second())
            dblNowmjd = jd.GetCivilMjd()
            strJST = d.JstText()

            '軌道計算
            ORBCalcu()

            i = i + intStepTime     '計算時間を1分先にする

            ' The first step below the horizon prints nothing, and the loop then ends.
            If dblStaELdeg < 0.0# Then
            Else
                ' Pads to 5 characters; 5 or 6 digits are left as they are; more than 6 becomes
                ' asterisks.
                strREV = Int(dblStRevx)
                intLen = Len(strREV)
                If intLen = 1 Then strREV = "    " & strREV
                If intLen = 2 Then strREV = "   " & strREV
                If intLen = 3 Then strREV = "  " & strREV
                If intLen = 4 Then strREV = " " & strREV
                If intLen > 6 Then strREV = "******"

                strHIZUKE = Mid(strJST, 1, 10)
                ' A one-digit hour puts the colon at position 13, so "9:30" becomes "09:30".
                If Mid(strJST, 13, 1) = ":" Then
                    STRtime = Mid(strJST, 12, 4)
                    STRtime = "0" & STRtime
                Else
                    STRtime = Mid(strJST, 12, 5)
                End If
                ' A string with no character at position 12 is shown as "00:00".
                If Mid(strJST, 12, 1) = "" Then STRtime = "00:00"

                ' Pads to width 5: "7.5" becomes "  7.5" and "45.0" becomes " 45.0".
                strAZ = Format(dblStaAZdeg, "0.0")
                If Mid(strAZ, 2, 1) = "." Then strAZ = "  " & strAZ
                If Mid(strAZ, 3, 1) = "." Then strAZ = " " & strAZ

                strEL = Format(dblStaELdeg, "0.0")
                If Mid(strEL, 2, 1) = "." Then strEL = " " & strEL

                ' Pads to width 7, e.g. "812.4" becomes "  812.4"; anything longer than 7 becomes
                ' asterisks.
                strKIRO = Format(Er * 0.001, "0.0")

                intLen = Len(strKIRO)
                If intLen = 3 Then strKIRO = "    " & strKIRO
                If intLen = 4 Then strKIRO = "   " & strKIRO
                If intLen = 5 Then strKIRO = "  " & strKIRO
                If intLen = 6 Then strKIRO = " " & strKIRO
                If intLen > 7 Then strKIRO = "*****.*"

                STLALO_Deg = Format(STLOGrad * dblDeg, "0.0")
                If Mid(STLALO_Deg, 2, 1) = "." Then STLALO_Deg = "  " & STLALO_Deg
                If Mid(STLALO_Deg, 3, 1) = "." Then STLALO_Deg = " " & STLALO_Deg

                STLALA_Deg = Format(STLATrad * dblDeg, "0.0")
                If Mid(STLALA_Deg, 2, 1) = "." Then STLALA_Deg = "  " & STLALA_Deg
                If Mid(STLALA_Deg, 3, 1) = "." Then STLALA_Deg = " " & STLALA_Deg

                strMd = Format(MA, "0.0")
                If Mid(strMd, 2, 1) = "." Then strMd = "  " & strMd
                If Mid(strMd, 3, 1) = "." Then strMd = " " & strMd


                strOUT = strHIZUKE & "   " & STRtime & "   " & strAZ & "   " & _
                    strEL & "   " & STLALO_Deg & "   " & STLALA_Deg & "   " & strKIRO & "   " & strMd
                If booHeader Then
                    ' Only the first row of a pass found by the search gets this header.
                    strOUT = "== " & strStName(intSTid) & " ORBIT #" & strREV & " ==" & vbNewLine & strOUT
                End If
                booHeader = False
                TextBox1.Text = Tbuff & strOUT & vbNewLine
                Tbuff = Tbuff & strOUT & vbNewLine
                ' Moving the caret to the end keeps the newest row in view.
                TextBox1.SelectionStart = TextBox1.Text.Length()
                TextBox1.ScrollToCaret()
                intRows = intRows + 1
            End If
        End If

    Loop


End Sub

End Class
