' Runs a full-scale adjustment of a controller over an RS-232 link. Load reads the port settings
' from GARTAFEN.INI, opens the port, shows the operator instructions and disables the opener's
' menus. The start button sends a command and starts a timer that polls the replies. Stopping or
' closing the form sends "S", closes the port and re-enables the menus.
Option Strict Off
Option Explicit On

Public Class Form19

    Public Sub New()
        MyBase.New()

        ' Windows フォーム デザイナでは、この呼び出しが必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します

    End Sub

    ''' <summary>
    ''' Serial link shared by every handler: opened in Load, written by the buttons, read by the
    ''' timer, closed on stop or close.
    ''' </summary>
    Dim obj As New SerialPortComm
    Public Opener As System.Windows.Forms.Form
    Dim frmForm1 As Form1
    ''' <summary>
    ''' Count of bad replies still allowed; reset to 10 by any good reply.
    ''' </summary>
    Dim intERRcount As Integer = 10                       '転送エラー計数用
    Dim strReply As String

    Private Sub Form19_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ini As New IniFile(System.Windows.Forms.Application.StartupPath & "\GARTAFEN.INI")
        Dim PARITY As Integer
        Dim STP As Integer

        ' The values read here feed Connect below; a missing key passes Nothing as the default.
        strCOMno = ini.GetIniString("CS232SET", "CS232PRT", Nothing)
        intBAURATE = Val(ini.GetIniString("CS232SET", "CS232BAU", Nothing))
        intDATA = Val(ini.GetIniString("CS232SET", "CS232DAT", Nothing))
        strPARITY = ini.GetIniString("CS232SET", "CS232PARITY", Nothing)
        intSTOP = Val(ini.GetIniString("CS232SET", "CS232STP", Nothing))

        ' Only these exact strings set PARITY; any other value leaves it at the Integer default of
        ' 0, and stop bits work the same way.
        If strPARITY = "even" Then PARITY = SerialPortComm.EVENPARITY
        If strPARITY = "odd" Then PARITY = SerialPortComm.ODDPARITY
        If strPARITY = "none" Then PARITY = SerialPortComm.NOPARITY
        If intSTOP = 1 Then STP = SerialPortComm.ONESTOPBIT
        If intSTOP = 2 Then STP = SerialPortComm.TWOSTOPBITS
        ' A five-character name such as "COM10" becomes "\\.\COM10", the Windows device path
        ' needed above COM9; "COM1" is left as is.
        If strCOMno.Length = 5 Then strCOMno = "\\.\" & strCOMno
        ' CS-232 用のCOM回線をオープンする。
        If obj.Connect(strCOMno, intBAURATE, intDATA, PARITY, STP) = False Then
            MsgBox("RS-232C Connect ERR")
        End If

        Label2.Text = "<フルスケール調整>" & Chr(10) & Chr(10) & _
          "RIGHTスイッチを押し、コントローラーの水平指示が右側(180度)の位置になるまで水平ローターを回転させます。" & _
          "次にUPスイッチを押し、コントローラーの仰角指示が(180度)の位置になるまで仰角ローターを回転させます。" & Chr(10) & Chr(10) & _
          "A表示部およびB表示部、両方とも(180度)になるようにコントローラの後ろにある、各々のOUT VOL ADJ調整ボリュームを調整します。" & Chr(10) & _
          "最後に、CS-232のPOWERスイッチをOFFにしてリセットします。"

        ' Opener must be set to the main Form1 before the form is shown, or the menu lines below
        ' fail.
        frmForm1 = Opener
        '全てのメニュー選択を禁止
        frmForm1.MenuItem4.Enabled = False                          'ファイル
        frmForm1.MenuItem15.Enabled = False                         '設定ﾒﾆｭｰ
        frmForm1.MenuItem25.Enabled = False                         '再生メニュー
        frmForm1.MenuItem29.Enabled = False
        frmForm1.MenuItem11.Enabled = False                         'データオールクリア
        frmForm1.MenuItem22.Enabled = False                         'ﾌﾗｯｼｭ全ｱｯﾌﾟ
        frmForm1.MenuItem23.Enabled = False
        frmForm1.MenuItem13.Enabled = False                         '自動調整メニュー
        frmForm1.MenuItem18.Enabled = False
        frmForm1.MenuItem20.Enabled = False
        frmForm1.MenuItem24.Enabled = False
        frmForm1.MenuItem34.Enabled = False                         'コントローラー設定

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Starts the adjustment; the timer then polls for replies until stop or close.
        obj.Send("F2" & vbCr)
        Timer1.Enabled = True
        Button1.Enabled = False                                     '調整スタートボタンを押せなくする。
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Same stop, close and menu restore as Form19_Closed, and Me.Close below then runs that
        ' handler as well.
        obj.Send("S" + Chr(13))                                     '調整中止
        obj.Close()
        Timer1.Enabled = False
        '
        frmForm1 = Opener
        frmForm1.MenuItem4.Enabled = True                           'ファイル
        frmForm1.MenuItem15.Enabled = True                          '設定ﾒﾆｭｰ
        frmForm1.MenuItem25.Enabled = True                          '再生メニュー
        frmForm1.MenuItem29.Enabled = True
        frmForm1.MenuItem11.Enabled = True                          'データオールクリア
        frmForm1.MenuItem22.Enabled = True                          'ﾌﾗｯｼｭ全ｱｯﾌﾟ
        frmForm1.MenuItem23.Enabled = True
        frmForm1.MenuItem13.Enabled = True                          '自動調整メニュー
        frmForm1.MenuItem18.Enabled = True
        frmForm1.MenuItem20.Enabled = True
        frmForm1.MenuItem24.Enabled = True
        frmForm1.MenuItem34.Enabled = True                          'コントローラー設定
        '
        Me.Close()

    End Sub

    ''' <summary>
    ''' Also runs when the window is closed without Button2, so the menus come back either way.
    ''' </summary>
    Private Sub Form19_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        obj.Send("S" + Chr(13))                                     '調整中止
        obj.Close()
        Timer1.Enabled = False
        '
        frmForm1 = Opener
        frmForm1.MenuItem4.Enabled = True                           'ファイル
        frmForm1.MenuItem15.Enabled = True                          '設定ﾒﾆｭｰ
        frmForm1.MenuItem25.Enabled = True                          '再生メニュー
        frmForm1.MenuItem29.Enabled = True
        frmForm1.MenuItem11.Enabled = True                          'データオールクリア
        frmForm1.MenuItem22.Enabled = True                          'ﾌﾗｯｼｭ全ｱｯﾌﾟ
        frmForm1.MenuItem23.Enabled = True
        frmForm1.MenuItem13.Enabled = True                          '自動調整メニュー
        frmForm1.MenuItem18.Enabled = True
        frmForm1.MenuItem20.Enabled = True
        frmForm1.MenuItem24.Enabled = True
        frmForm1.MenuItem34.Enabled = True                          'コントローラー設定
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        obj.Read(strReply)

        ' Only a reply starting with "+" is shown, cut to its first 10 characters.
        If Mid(strReply, 1, 1) = "+" Then
            Label1.Text = Mid(strReply, 1, 10)
        End If
        ' An empty reply, or one whose Val is 0 (such as "+000"), counts as an error. From 10, the
        ' 11th bad tick in a row brings the count to -1 and shows the message.
        If strReply = "" Or Val(strReply) = 0 Then                  '通信エラーになったとき
            intERRcount -= 1
            If intERRcount < 0 Then
                Label5.Text = "RS-232C Err19"
            End If
        Else
            ' One good reply clears the message and restores the full count.
            Label5.Text = ""
            intERRcount = 10
        End If

    End Sub
End Class
