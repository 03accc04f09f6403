' FT-736 の CAT の代わり(機器の代用品)。
' Form13 が CAT ポートへ書く 5 バイトのブロック(P1 P2 P3 P4 命令)を標準入力から受け、
' 解読して無線機の状態(CAT、SAT、周波数、モード、PTT)を持ち、受けたブロックごとに
' その内容を標準エラーへ 1 行書く(「ft736 [バイト] < 内容」)。実機と同じく何も返さない(Form13 は読まない)。
' CAT OFF の間は CAT ON 以外の命令を無視する(行の終わりにそう書く)。
Module Ft736

    Dim booCAT As Boolean
    Dim booSAT As Boolean
    Dim booPTT As Boolean
    Dim strFREQ As String = "-"     '通常(SAT OFF)の周波数
    Dim strRXf As String = "-"      'SAT の受信周波数
    Dim strTXf As String = "-"      'SAT の送信周波数
    Dim strMODE As String = "-"
    Dim strRXmode As String = "-"
    Dim strTXmode As String = "-"

    Public Sub Run()
        Dim blk(4) As Byte
        Dim intN As Integer = 0
        Do
            Dim intB As Integer = inp.ReadByte()
            If intB < 0 Then Exit Do
            blk(intN) = CByte(intB)
            intN = intN + 1
            If intN = 5 Then
                Log(Decode(blk))
                intN = 0
            End If
        Loop
    End Sub

    ' 1 ブロックを状態に反映し、ログの 1 行を返す。例「ft736 [14 51 23 45 01] < FREQ 145.123.45」
    Function Decode(ByVal b() As Byte) As String
        Dim strTxt As String
        ' CAT OFF の間は CAT ON のほかは状態を変えない
        Dim booRun As Boolean = (b(4) = &H0 Or booCAT)
        Select Case b(4)
            Case &H0 : strTxt = "CAT ON" : booCAT = True
            Case &H80 : strTxt = "CAT OFF" : booCAT = False
            Case &HE : strTxt = "SAT ON" : If booRun Then booSAT = True
            Case &H8E : strTxt = "SAT OFF" : If booRun Then booSAT = False
            Case &H1 : strTxt = "FREQ " & FreqText(b) : If booRun Then strFREQ = FreqText(b)
            Case &H1E : strTxt = "SAT RX FREQ " & FreqText(b) : If booRun Then strRXf = FreqText(b)
            Case &H2E : strTxt = "SAT TX FREQ " & FreqText(b) : If booRun Then strTXf = FreqText(b)
            Case &H7 : strTxt = "MODE " & ModeText(b(0)) : If booRun Then strMODE = ModeText(b(0))
            Case &H17 : strTxt = "SAT RX MODE " & ModeText(b(0)) : If booRun Then strRXmode = ModeText(b(0))
            Case &H27 : strTxt = "SAT TX MODE " & ModeText(b(0)) : If booRun Then strTXmode = ModeText(b(0))
            Case &H8 : strTxt = "PTT ON" : If booRun Then booPTT = True
            Case &H88 : strTxt = "PTT OFF" : If booRun Then booPTT = False
            Case Else : strTxt = "unknown"
        End Select
        If Not booRun Then strTxt = strTxt & " (ignored: CAT OFF)"
        Return "ft736 [" & BitConverter.ToString(b).Replace("-", " ") & "] < " & strTxt
    End Function

    ' 4 バイトの BCD(10 Hz 単位、先頭バイトの上位は 0〜12)を「145.123.45」の形にする
    Function FreqText(ByVal b() As Byte) As String
        Dim lngF As Long = ((b(0) >> 4) * 10 + (b(0) And &HF)) * 1000000L
        lngF = lngF + Bcd(b(1)) * 10000 + Bcd(b(2)) * 100 + Bcd(b(3))
        Return CStr(lngF \ 100000) & "." & Format(lngF \ 100 Mod 1000, "000") & "." & Format(lngF Mod 100, "00")
    End Function

    Function Bcd(ByVal b As Byte) As Integer
        Return (b >> 4) * 10 + (b And &HF)
    End Function

    Function ModeText(ByVal b As Byte) As String
        Select Case b
            Case &H0 : Return "LSB"
            Case &H1 : Return "USB"
            Case &H2 : Return "CW"
            Case &H82 : Return "CW-N"
            Case &H8 : Return "FM"
            Case &H88 : Return "FM-N"
        End Select
        Return "unknown mode " & Hex(b)
    End Function

End Module
