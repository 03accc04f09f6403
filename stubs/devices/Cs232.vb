''' <summary>
''' CS-232 の代わり(Form8, Form18, Form19 が使う)。
''' "Wttt aaa eee aaa eee …" CR で ttt 秒ごとの点(方位 仰角)のプログラムを覚え、T で 1 点目から始めて
''' ttt 秒ごとに次の点へ目標を移す。N には "+nnnn+mmmm" CR LF(いまの点の番号、点の数)を返す。
''' O2 の後は "AZ=+0aaa+0aaa EL=+0eee+0eee"(オフセット表示 A B C D)、F2 の後は "+0aaa+0eee"
''' (フルスケール表示 A B)の行を S まで 200 ms ごとに送る。S はプログラムも止める。
''' </summary>
Module Cs232

    Sub Run()
        Dim rot As New Rotator(180, 0)
        Dim strMode As String = ""
        Dim intStepTime As Integer = 1
        Dim lstPts As New List(Of Integer())
        Dim datStart As DateTime
        Dim booRun As Boolean = False
        Dim intCur As Integer = 0

        ' 始めてからの時間でいまの点を決め、目標をそこへ移す
        Dim Advance As Action = Sub()
                                    If Not booRun Then Exit Sub
                                    Dim n As Integer = Math.Min(lstPts.Count, CInt(Int((DateTime.UtcNow - datStart).TotalSeconds / intStepTime)) + 1)
                                    If n <> intCur Then
                                        intCur = n
                                        rot.SetTarget(lstPts(n - 1)(0), lstPts(n - 1)(1))
                                    End If
                                End Sub

        Every200ms(Sub()
                       SyncLock rot
                           Advance()
                           If strMode = "O2" Then Reply("AZ=" & Format(rot.Az, "+0000") & Format(rot.Az, "+0000") & _
                               " EL=" & Format(rot.El, "+0000") & Format(rot.El, "+0000") & vbCrLf)
                           If strMode = "F2" Then Reply(Format(rot.Az, "+0000") & Format(rot.El, "+0000") & vbCrLf)
                       End SyncLock
                   End Sub)

        Do
            Dim str As String = ReadLine()
            If str Is Nothing Then Exit Do
            Log("cs232 < " & If(str.Length > 60, str.Substring(0, 60) & " ... (" & str.Split(" "c).Length \ 2 & " 点)", str))
            SyncLock rot
                If str.StartsWith("W") Then
                    Dim strF() As String = str.Substring(1).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    lstPts.Clear()
                    intStepTime = Math.Max(1, CInt(Val(strF(0))))
                    For i As Integer = 1 To strF.Length - 2 Step 2
                        lstPts.Add(New Integer() {CInt(Val(strF(i))), CInt(Val(strF(i + 1)))})
                    Next
                    booRun = False
                    intCur = 0
                ElseIf str = "T" And lstPts.Count > 0 Then
                    datStart = DateTime.UtcNow
                    booRun = True
                    Advance()
                ElseIf str = "N" Then
                    Advance()
                    Reply(Format(intCur, "+0000") & Format(lstPts.Count, "+0000") & vbCrLf)
                ElseIf str = "O2" Or str = "F2" Then
                    strMode = str
                ElseIf str = "S" Then
                    strMode = ""
                    booRun = False
                    rot.StopHere()
                End If
            End SyncLock
        Loop
    End Sub

End Module
