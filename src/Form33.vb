''' <summary>
''' マルチ衛星スケジュール。Form31 のスケジュールA～F から intSTid_MX の衛星で開かれ、選んだ日付からの
''' パスを 1 パス 1 行(Form8 の行と同じ列)で並べる。
''' </summary>
Public Class Form33

    ''' <summary>
    ''' Search step in seconds; with 60, AOS, MAX and LOS fall on whole-minute samples and each can
    ''' trail the true event by up to a minute.
    ''' </summary>
    Dim intStepTime As Integer
    ''' <summary>
    ''' Seconds added to the picker's date at 00:00 to give the UTC instant being computed; after
    ''' Load only FuncSCHEDULE moves it, always forward.
    ''' </summary>
    Dim i As Double
    Dim k As Integer 'UTC→JST時間変換(秒)
    ''' <summary>
    ''' Rows from every search so far; TextBox1 is given all of it at the end of each search.
    ''' </summary>
    Dim Tbuff As String
    ''' <summary>
    ''' Set by the form that opens this one and cast to Form31 in Button1_Click, so it must be a
    ''' Form31.
    ''' </summary>
    Public Opener As Form

    ''' <summary>
    ''' Form39 と同じく i は選んだ日付の地方時 0 時を UTC で表す位置から始まる。
    ''' </summary>
    Private Sub Form33_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        intStepTime = 60
        ' e.g. intDiff = 9 gives k = 32400 s.
        k = intDiff * 3600
        i = i - intDiff * 3600
        Label1.Text = "日付(" & TIMEzone & ")"

        Label14.Text = strStName(intSTid_MX)

    End Sub

    ''' <summary>
    ''' i と Tbuff は残るので、もう一度押すと前回の続きの 1 日分のパスが下に加わる。
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim fmain As Form31 = CType(Opener, Form31)

        fmain.Timer1.Enabled = False
        fmain.Timer2.Enabled = False
        fmain.Timer3.Enabled = False
        fmain.Timer4.Enabled = False
        fmain.Timer5.Enabled = False
        fmain.Timer6.Enabled = False

        Label14.Text = strStName(intSTid_MX)
        ' Update repaints the label at once, because FuncSCHEDULE holds the UI thread until the
        ' whole day is searched.
        Label14.Update()

        TextBox1.Text = ""
        FuncSCHEDULE()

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

    ''' <summary>
    ''' i の位置の衛星を ORBCalcu1 で自局から計算する。strJST は地方時の日時になる。
    ''' </summary>
    Private Sub CalcAt()
        ' d receives the same instant as UTC (date + i) and as local time (date + i + k); its date
        ' fields become the MJD in dblNowmjd and its JstText becomes strJST, which ORBCalcu1 and
        ' Jikan then read.
        Dim d As New DateTimeParser(DateTimePicker1.Value.Date.AddSeconds(i).ToString, DateTimePicker1.Value.Date.AddSeconds(i + k).ToString)
        Dim jd As New CalendarSiderealTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second)
        dblNowmjd = jd.GetCivilMjd
        strJST = d.JstText
        ORBCalcu1(intSTid_MX, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
    End Sub

    ''' <summary>
    ''' strJST の時刻を hh:mm にする("9:30" は "09:30"、時刻のない日付は "00:00")。
    ''' </summary>
    Private Function Jikan() As String
        ' The positions assume a 10-character date, a space, then the hour, the same layout that
        ' wkDay cuts with Mid(strJST, 1, 10).
        If Mid(strJST, 12, 1) = "" Then Return "00:00"
        If Mid(strJST, 13, 1) = ":" Then Return "0" & Mid(strJST, 12, 4)
        Return Mid(strJST, 12, 5)
    End Function

    '======================スケジュール検索====================================================
    ''' <summary>
    ''' 1 分ごとに 1 日分進め、仰角が 0 を超えた時刻を AOS、最も高い時刻を MAX、0 以下に戻った時刻を
    ''' LOS として 1 行にする。始めに上空にいるパスは AOS がないので飛ばし、終わりにかかるパスは LOS まで追う。
    ''' </summary>
    Private Sub FuncSCHEDULE()
        Dim wkDay, wkAOS, wkMAX, wkDistance, wkAZ, wkEL, wkOrbit As String
        Dim dblELmax As Double
        Dim booUp, booAOS As Boolean
        Dim iEnd As Double = i + 86400
        Dim intCount As Integer

        CalcAt()
        booUp = dblStaELdeg > 0
        Do While (i + intStepTime < iEnd Or booUp)
            i = i + intStepTime
            ' Form39 と同じく選んだ日付から約 11.6 日で打ち切る。
            If i > 1000000 Then Exit Do
            CalcAt()
            If dblStaELdeg > 0 Then
                If Not booUp Then
                    booAOS = True
                    wkDay = Mid(strJST, 1, 10)
                    wkAOS = Jikan()
                    wkOrbit = Format(Int(dblStRevx), "0").PadLeft(5)
                    ' Resetting the peak to 0 makes the first sample above the horizon the
                    ' provisional MAX, so every recorded pass has a MAX time, distance and
                    ' azimuth.
                    dblELmax = 0
                End If
                If dblStaELdeg > dblELmax Then
                    dblELmax = dblStaELdeg
                    wkMAX = Jikan()
                    ' Er is taken against the EcefXMeters station position, so it is in metres and
                    ' 0.001 gives km; e.g. 1,234,567 m becomes " 1235".
                    wkDistance = Format(Er * 0.001, "0").PadLeft(5)
                    wkAZ = Format(dblStaAZdeg, "0").PadLeft(3)
                End If
                booUp = True
            ElseIf booUp Then
                booUp = False
                If booAOS Then
                    wkEL = Format(dblELmax, "0").PadLeft(2)
                    ' LOS is the time of the first sample at or below 0 degrees.
                    Tbuff = Tbuff & wkDay & "  " & wkAOS & "  " & wkMAX & "  " & Jikan() & "   " & wkDistance & "   " & wkAZ & "    " & wkEL & "    " & wkOrbit & vbCrLf
                    intCount = intCount + 1
                End If
            End If
        Loop
        If intCount = 0 Then Tbuff = Tbuff & "可視円に入る日時はありません。" & vbCrLf
        TextBox1.Text = Tbuff
        TextBox1.SelectionStart = TextBox1.Text.Length
        TextBox1.ScrollToCaret()

    End Sub

End Class
