''' <summary>
''' 機器の代わり(スタンドイン)。mono で動くコンソールプログラムで、標準入出力は socat で pty
''' (GARTAFEN.INI のポート名のリンク)につながる(stubs/attach.sh)。引数で機器を選ぶ。
''' 受け取ったコマンドは標準エラーに表示する。機器を足すときは Select Case に一行足す。
''' </summary>
Module Program

    Function Main(ByVal args() As String) As Integer
        Dim strDev As String = ""
        If args.Length > 0 Then strDev = args(0)
        Select Case strDev
            Case "cs232" : Cs232.Run()
            Case "gs232b" : Gs232.Run(False)
            Case "fun232" : Gs232.Run(True)
            Case Else
                Console.Error.WriteLine("使い方: mono devices.exe cs232|gs232b|fun232")
                Return 2
        End Select
        Return 0
    End Function

End Module
