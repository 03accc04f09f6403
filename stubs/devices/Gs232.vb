''' <summary>
''' GS-232B と Fun-232 の代わり(FORM37, Form34, Form25, Form26 が使う)。
''' Waaa eee(方位と仰角)、Maaa(方位だけ)で目標を決め、S で止まる。P36/P45 は方位の上限(360/450 度)。
''' C2 には現在の位置を一度の書き込みで返す: GS-232B は "AZ=aaa  EL=eee" CR、
''' Fun-232 はコマンドのエコー "C2" CR LF に続けて "AZ=aaa  EL=eee" CR LF。
''' Fun-232 は O2 の後、S まで 200 ms ごとにオフセット表示の行 "OFFSET AZaaa aaa ELeee eee" CR LF を送る
''' (Form26 は 8 文字目からの "AZ…" を表示する)。VA, VE, ZN, ZS は受け取るだけ。
''' </summary>
Module Gs232

    Sub Run(ByVal booFun As Boolean)
        Dim strName As String = If(booFun, "fun232", "gs232b")
        Dim rot As New Rotator(180, 0)
        Dim booO2 As Boolean = False

        Every200ms(Sub()
                       SyncLock rot
                           If booO2 Then Reply("OFFSET AZ" & Format(rot.Az, "000") & " " & Format(rot.Az, "000") & _
                               " EL" & Format(rot.El, "000") & " " & Format(rot.El, "000") & vbCrLf)
                       End SyncLock
                   End Sub)

        Do
            Dim str As String = ReadLine()
            If str Is Nothing Then Exit Do
            Log(strName & " < " & str)
            Dim strF() As String = str.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim intAz, intEl As Integer
            SyncLock rot
                If str = "C2" Then
                    Dim strPos As String = "AZ=" & Format(rot.Az, "000") & "  EL=" & Format(rot.El, "000")
                    If booFun Then Reply("C2" & vbCrLf & strPos & vbCrLf) Else Reply(strPos & vbCr)
                ElseIf str.StartsWith("W") AndAlso strF.Length = 2 AndAlso Integer.TryParse(strF(0).Substring(1), intAz) _
                        AndAlso Integer.TryParse(strF(1), intEl) Then
                    rot.SetTarget(intAz, intEl)
                ElseIf str.StartsWith("M") AndAlso Integer.TryParse(str.Substring(1), intAz) Then
                    rot.SetTarget(intAz, rot.El)
                ElseIf str = "S" Then
                    rot.StopHere()
                    booO2 = False
                ElseIf str = "O2" And booFun Then
                    booO2 = True
                ElseIf str = "P36" Then
                    rot.dblAzMax = 360.0
                ElseIf str = "P45" Then
                    rot.dblAzMax = 450.0
                End If
            End SyncLock
        Loop
    End Sub

End Module
