''' <summary>
''' 機器の代わりの入出力: 標準入力がポートから受け取るバイト、標準出力がポートへ送るバイト。
''' </summary>
Module Port

    Public inp As New IO.BufferedStream(Console.OpenStandardInput())
    Public outp As IO.Stream = Console.OpenStandardOutput()

    ' ダイアログは読み取ったものを先頭から解析するので、一つの返答は一度の書き込みで送る
    Public Sub Reply(ByVal str As String)
        Dim byt() As Byte = Text.Encoding.ASCII.GetBytes(str)
        SyncLock outp
            outp.Write(byt, 0, byt.Length)
            outp.Flush()
        End SyncLock
    End Sub

    ' CR までの一行(LF は捨てる)。入力が終わったら Nothing
    Public Function ReadLine() As String
        Dim sb As New Text.StringBuilder
        Do
            Dim intB As Integer = inp.ReadByte()
            If intB < 0 Then Return Nothing
            If intB = 13 Then Return sb.ToString()
            If intB <> 10 Then sb.Append(ChrW(intB))
        Loop
    End Function

    Public Sub Log(ByVal str As String)
        Console.Error.WriteLine(str)
    End Sub

    ' 200 ms ごとに tick を呼ぶ(連続して送る返答と、プログラムの進行のため)
    Public Sub Every200ms(ByVal tick As Action)
        Dim th As New Threading.Thread(Sub()
                                           Do
                                               Threading.Thread.Sleep(200)
                                               tick()
                                           Loop
                                       End Sub)
        th.IsBackground = True
        th.Start()
    End Sub

End Module
