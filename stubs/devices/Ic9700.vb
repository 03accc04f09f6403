' IC-9700 の CI-V の代わり(機器の代用品、アドレス A2、コントローラー E0)。
' Form40 が書く CI-V のフレーム(FE FE A2 E0 命令… FD)を標準入力から受け、FD が揃うたびに
' すぐ 1 回だけ応答を標準出力へ 1 回の書き込みで返す(送られたフレームのエコーは返さない)。
' 答える命令: 07 D2 00/01 バンド選択(MAIN/SUB)、07 D2 選択中のバンドの読み出し、
' 16 5A 00/01 サテライトモード OFF/ON、16 5A 読み出し、1A 05 01 27 00/01 トランシーブ OFF/ON、
' 03 周波数の読み出し、05 周波数の設定(BCD 5 バイト、下の桁から)、04 モードの読み出し。
' MAIN と SUB はそれぞれの周波数とモードを持ち、03/04/05 は選択中のバンドに働く。
' それ以外の命令には NG(FA)を返す。受けたフレームごとに標準エラーへ 1 行書く
' (「ic9700 [応答 状態] < 受けたフレーム」)。
Module Ic9700

    Dim lngFREQ() As Long = {145800000, 435600000}   'MAIN, SUB の周波数(Hz)
    Dim bytMODE() As Byte = {&H1, &H0}                'MAIN USB, SUB LSB
    Dim intBand As Integer = 0                        '0 = MAIN, 1 = SUB
    Dim booSAT As Boolean
    Dim booTRC As Boolean = True

    Public Sub Run()
        Dim frm As New List(Of Byte)
        Do
            Dim intB As Integer = inp.ReadByte()
            If intB < 0 Then Exit Do
            ' FE から FD までを 1 フレームとする
            If frm.Count > 0 Or intB = &HFE Then frm.Add(CByte(intB))
            If intB = &HFD And frm.Count > 0 Then
                Dim ans() As Byte = Answer(frm.ToArray())
                If ans IsNot Nothing Then
                    outp.Write(ans, 0, ans.Length)
                    outp.Flush()
                End If
                Log("ic9700 [" & If(ans Is Nothing, "not for A2", Hex2(ans)) & State() & "] < " & Hex2(frm.ToArray()))
                frm.Clear()
            End If
        Loop
    End Sub

    ' 1 フレームへの応答(FE FE E0 A2 … FD)。自分宛てでなければ Nothing
    Function Answer(ByVal f() As Byte) As Byte()
        If f.Length < 6 OrElse f(1) <> &HFE OrElse f(2) <> &HA2 Then Return Nothing
        Dim cmd As New List(Of Byte)
        For i As Integer = 4 To f.Length - 2
            cmd.Add(f(i))
        Next
        Dim dat As New List(Of Byte)    '応答のデータ部(空なら OK の FB)
        Dim booOK As Boolean = True
        Dim strC As String = Hex2(cmd.ToArray())
        Select Case True
            Case strC = "07D200" : intBand = 0
            Case strC = "07D201" : intBand = 1
            Case strC = "07D2" : dat.AddRange({&H7, &HD2, CByte(intBand)})
            Case strC = "165A00" : booSAT = False
            Case strC = "165A01" : booSAT = True
            Case strC = "165A" : dat.AddRange({&H16, &H5A, CByte(If(booSAT, 1, 0))})
            Case strC = "1A05012700" : booTRC = False
            Case strC = "1A05012701" : booTRC = True
            Case strC = "1A050127" : dat.AddRange({&H1A, &H5, &H1, &H27, CByte(If(booTRC, 1, 0))})
            Case strC = "03"
                dat.Add(&H3)
                dat.AddRange(ToBcd(lngFREQ(intBand)))
            Case strC = "04" : dat.AddRange({&H4, bytMODE(intBand), &H1})
            Case cmd.Count = 6 AndAlso cmd(0) = &H5 AndAlso IsBcd(cmd)
                lngFREQ(intBand) = FromBcd(cmd)
            Case Else : booOK = False
        End Select
        Dim ans As New List(Of Byte)({&HFE, &HFE, &HE0, &HA2})
        If dat.Count > 0 Then
            ans.AddRange(dat)
        Else
            ans.Add(If(booOK, CByte(&HFB), CByte(&HFA)))
        End If
        ans.Add(&HFD)
        Return ans.ToArray()
    End Function

    ' ログに添える状態。例「 MAIN* 145.800.000 USB / SUB 435.600.000 LSB / SAT OFF」
    Function State() As String
        Dim strM() As String = {"LSB", "USB", "AM", "CW", "RTTY", "FM"}
        Dim strS As String = ""
        For i As Integer = 0 To 1
            strS = strS & " " & If(i = 0, "MAIN", "/ SUB") & If(intBand = i, "*", "") & " " & lngFREQ(i) \ 1000000 & "." & Format(lngFREQ(i) \ 1000 Mod 1000, "000") & "." & Format(lngFREQ(i) Mod 1000, "000") & " " & strM(bytMODE(i))
        Next
        Return strS & " / SAT " & If(booSAT, "ON", "OFF")
    End Function

    ' Hz を BCD 5 バイト(下の桁から、各バイトは上位が十の位)にする
    Function ToBcd(ByVal lngF As Long) As Byte()
        Dim b(4) As Byte
        For i As Integer = 0 To 4
            Dim intP As Integer = CInt(lngF Mod 100)
            b(i) = CByte((intP \ 10) * 16 + intP Mod 10)
            lngF = lngF \ 100
        Next
        Return b
    End Function

    ' 05 に続く BCD 5 バイトを Hz にする
    Function FromBcd(ByVal cmd As List(Of Byte)) As Long
        Dim lngF As Long = 0
        For i As Integer = 5 To 1 Step -1
            lngF = lngF * 100 + (cmd(i) >> 4) * 10 + (cmd(i) And &HF)
        Next
        Return lngF
    End Function

    Function IsBcd(ByVal cmd As List(Of Byte)) As Boolean
        For i As Integer = 1 To 5
            If (cmd(i) >> 4) > 9 Or (cmd(i) And &HF) > 9 Then Return False
        Next
        Return True
    End Function

    Function Hex2(ByVal b() As Byte) As String
        Return BitConverter.ToString(b).Replace("-", "")
    End Function

End Module
