' FT-736 の CAT の代わり(機器の代用品)。
' Form13 が CAT ポートへ書く 5 バイトのブロック(P1 P2 P3 P4 命令)を標準入力から受け、
' 解読して無線機の状態(CAT、SAT、周波数、モード、PTT)を持ち、受けたブロックごとに
' その内容を標準エラーへ 1 行書く。実機と同じく何も返さない(Form13 は読まない)。
' CAT OFF の間は CAT ON 以外の命令を無視する(行には「無視」と書く)。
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
        Dim stdin As System.IO.Stream = Console.OpenStandardInput()
        Dim buf(255) As Byte
        Dim blk(4) As Byte
        Dim intN As Integer = 0
        Dim intLen As Integer
        Do
            intLen = stdin.Read(buf, 0, buf.Length)
            If intLen <= 0 Then Exit Do
            For i As Integer = 0 To intLen - 1
                blk(intN) = buf(i)
                intN = intN + 1
                If intN = 5 Then
                    Console.Error.WriteLine(Decode(blk))
                    intN = 0
                End If
            Next
        Loop
    End Sub

    ' 1 ブロックを状態に反映し、ログの 1 行を返す
    Function Decode(ByVal b() As Byte) As String
        Dim strHex As String = BitConverter.ToString(b).Replace("-", " ")
        Dim strTxt As String
        If b(4) <> &H0 And booCAT = False Then Return strHex & " : 無視 (CAT OFF)"
        Select Case b(4)
            Case &H0 : booCAT = True : strTxt = "CAT ON"
            Case &H80 : booCAT = False : strTxt = "CAT OFF"
            Case &HE : booSAT = True : strTxt = "SAT ON"
            Case &H8E : booSAT = False : strTxt = "SAT OFF"
            Case &H1 : strFREQ = FreqText(b) : strTxt = "FREQ " & strFREQ
            Case &H1E : strRXf = FreqText(b) : strTxt = "SAT RX FREQ " & strRXf
            Case &H2E : strTXf = FreqText(b) : strTxt = "SAT TX FREQ " & strTXf
            Case &H7 : strMODE = ModeText(b(0)) : strTxt = "MODE " & strMODE
            Case &H17 : strRXmode = ModeText(b(0)) : strTxt = "SAT RX MODE " & strRXmode
            Case &H27 : strTXmode = ModeText(b(0)) : strTxt = "SAT TX MODE " & strTXmode
            Case &H8 : booPTT = True : strTxt = "PTT ON"
            Case &H88 : booPTT = False : strTxt = "PTT OFF"
            Case Else : strTxt = "不明な命令"
        End Select
        Return strHex & " : " & strTxt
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
        Return "不明(" & Hex(b) & ")"
    End Function

End Module
