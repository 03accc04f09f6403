''' <summary>
''' 機器の代わり(socat + devices.exe)を GARTAFEN.INI のポート名の pty につなぐテストの土台。
''' ローテーターは [CS232SET] CS232PRT = COM4、無線機(ft736, ic9700)は [CATSET] CATPRT = COM3。
''' </summary>
Public MustInherit Class StandInTests
    Implements IDisposable

    ' つないだ機器の代わり(ローテーターと無線機を同時につなぐこともある)
    Protected lstProc As New List(Of Process)
    Protected lstLog As New List(Of String)

    ' strReply があれば機器の代わりでなく、1 秒後にそれだけを送って黙る相手をつなぐ(途中で切れた返答)
    Protected Sub Attach(ByVal strDev As String, Optional ByVal strReply As String = Nothing)
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        Dim strPort As String = "COM4"
        ' Radios use COM3 under [CATSET]. Any other device is treated as the rotator on COM4, with
        ' RTYPE forced to "0".
        If strDev = "ft736" Or strDev = "ic9700" Then
            strPort = "COM3"
            ini.SetIniString("CATSET", "CATPRT", strPort)
        Else
            ini.SetIniString("CS232SET", "CS232PRT", strPort)
            ini.SetIniString("FUN232RT", "RTYPE", "0")
        End If
        ' The stale link is removed so the wait below succeeds only once the new socat has created
        ' its own link.
        IO.File.Delete(strPort)
        Dim proc As New Process
        lstProc.Add(proc)
        Dim strPeer As String = "EXEC:""mono devices.exe " & strDev & """"
        If strReply IsNot Nothing Then
            IO.File.WriteAllText("reply", strReply)
            ' This peer sleeps 1 second, sends the contents of the "reply" file, and then swallows
            ' all further input without answering.
            strPeer = """SYSTEM:sleep 1; cat reply; exec cat >/dev/null"""
        End If
        ' socat opens a raw pty with no echo and a symlink named after the port, joined to the
        ' peer.
        proc.StartInfo = New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & strPort & " " & strPeer)
        proc.StartInfo.UseShellExecute = False
        proc.StartInfo.RedirectStandardError = True
        AddHandler proc.ErrorDataReceived, Sub(s, e)
                                               SyncLock lstLog
                                                   If e.Data IsNot Nothing Then lstLog.Add(e.Data)
                                               End SyncLock
                                           End Sub
        proc.Start()
        proc.BeginErrorReadLine()
        ' Attach returns once the link exists or after 3 seconds, whichever comes first.
        Pump(3000, Function() IO.File.Exists(strPort))
    End Sub

    ' 機器が受け取ったコマンド(devices.exe の表示 "機器 < コマンド")
    Protected Function Got(ByVal str As String) As Boolean
        SyncLock lstLog
            ' A match needs the exact tail " < " plus the command, from any device name.
            Return lstLog.Exists(Function(l) l.EndsWith(" < " & str))
        End SyncLock
    End Function

    ' フォームのタイマーを動かしながら、cond が成り立つか ms が過ぎるまで待つ
    Protected Sub Pump(ByVal ms As Integer, Optional ByVal cond As Func(Of Boolean) = Nothing)
        Dim datEnd As DateTime = DateTime.Now.AddMilliseconds(ms)
        ' With no cond, the loop just pumps messages for the full ms.
        Do While DateTime.Now < datEnd AndAlso (cond Is Nothing OrElse Not cond())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' SIGTERM なら socat は機器の代わりも止め、リンクを消す
        For Each proc As Process In lstProc
            ' Plain kill sends SIGTERM. WaitForExit waits for the kill command itself, not for
            ' socat.
            Process.Start("kill", CStr(proc.Id)).WaitForExit()
        Next
    End Sub

End Class
