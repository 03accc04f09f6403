''' <summary>
''' Runs an offset-adjustment screen for a rotator controller over a serial port. On load it reads
''' port settings from an INI file, opens the port through one SerialPortComm instance, shows the
''' adjustment instructions and disables twelve menu items on the opening Form1. Button1 sends a
''' command and starts Timer1, whose ticks read replies, display those that begin with "AZ" and
''' count misses to flag a communication error. Button2 or closing the form sends "S", closes the
''' port and re-enables the same menu items.
''' </summary>
Public Class Form18

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Dim obj As New SerialPortComm
    Public Opener As System.Windows.Forms.Form
    Dim frmForm1 As Form1
    ''' <summary>
    ''' Reset to 10 after every good reply; the error text appears only on the 11th miss in a row,
    ''' since 10 misses bring it to 0 and the next to -1.
    ''' </summary>
    Dim intERRcount As Integer = 10  'RS-232C エラーカウント

    Private Sub Form18_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Port, baud rate, data bits, parity and stop bits all come from section CS232SET of
        ' GARTAFEN.INI in the program folder.
        Dim objIniFile As New IniFile(Application.StartupPath & "\" & "GARTAFEN.INI")

        Dim intPARITY_NO As Integer
        Dim intSTOP_BIT As Integer

        strCOMno = objIniFile.GetIniString("CS232SET", "CS232PRT", Nothing)  'COM PORT
        intBAURATE = Val(objIniFile.GetIniString("CS232SET", "CS232BAU", Nothing))
        intDATA = Val(objIniFile.GetIniString("CS232SET", "CS232DAT", Nothing))
        strPARITY = objIniFile.GetIniString("CS232SET", "CS232PARITY", Nothing)
        intSTOP = Val(objIniFile.GetIniString("CS232SET", "CS232STP", Nothing))

        ' Parity must be exactly "even", "odd" or "none" (case-sensitive); any other text leaves
        ' intPARITY_NO at its default of zero, and likewise intSTOP_BIT for stop values other than
        ' 1 or 2.
        If strPARITY = "even" Then intPARITY_NO = SerialPortComm.EVENPARITY
        If strPARITY = "odd" Then intPARITY_NO = SerialPortComm.ODDPARITY
        If strPARITY = "none" Then intPARITY_NO = SerialPortComm.NOPARITY

        If intSTOP = 1 Then intSTOP_BIT = SerialPortComm.ONESTOPBIT
        If intSTOP = 2 Then intSTOP_BIT = SerialPortComm.TWOSTOPBITS

        ' A five-character name such as "COM10" becomes "\\.\COM10", the Windows device path form;
        ' "COM3" passes through unchanged.
        If strCOMno.Length = 5 Then  ' 5でより大きいPORT NO に対応
            strCOMno = "\\.\" + strCOMno
        End If

        ' A failed connect only shows a message; the form still opens and later sends and reads go
        ' through the same obj.
        If obj.Connect(strCOMno, intBAURATE, intDATA, intPARITY_NO, intSTOP_BIT) = False Then
            MsgBox("RS-232C Connect ERR")
        End If
        Label2.Text = "<オフセット調整>" & vbLf & vbLf & "水平および仰角ローターの各表示メーター調整を確認します。LEFTスイッチを押し、コントローラーの水平指示が左側(180度)の位置になるまで水平ローターを回転させます。次にDOWNスイッチを押し、コントローラーの仰角指示が(0度)の位置になるまで仰角ローターを回転させます。" & vbLf & vbLf & "A表示部とB表示部、同様にC表示部とD表示部が同じ数値になるようにCS-232の基板上にあるAZ、ELの各ボリュームを調整します。" & vbLf & "最後に、CS-232のPOWERスイッチをOFFにしてリセットします。"

        ' Opener must hold a Form1 before Load runs; these menu items stay disabled until Button2
        ' or the Closed handler re-enables them.
        frmForm1 = Opener
        frmForm1.MenuItem4.Enabled = False
        frmForm1.MenuItem15.Enabled = False
        frmForm1.MenuItem25.Enabled = False
        frmForm1.MenuItem29.Enabled = False
        frmForm1.MenuItem11.Enabled = False
        frmForm1.MenuItem22.Enabled = False
        frmForm1.MenuItem23.Enabled = False
        frmForm1.MenuItem13.Enabled = False
        frmForm1.MenuItem18.Enabled = False
        frmForm1.MenuItem20.Enabled = False
        frmForm1.MenuItem24.Enabled = False
        frmForm1.MenuItem34.Enabled = False

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Button1 is disabled so the command is sent once; Timer1 then polls for replies until the
        ' form stops it.
        obj.Send("O2" & vbCr)  'O2 SEND

        Timer1.Enabled = True
        Button1.Enabled = False

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        obj.Send("S" & vbCr)  'STOP SEND
        obj.Close()

        Timer1.Enabled = False

        frmForm1 = Opener
        frmForm1.MenuItem4.Enabled = True
        frmForm1.MenuItem15.Enabled = True
        frmForm1.MenuItem25.Enabled = True
        frmForm1.MenuItem29.Enabled = True
        frmForm1.MenuItem11.Enabled = True
        frmForm1.MenuItem22.Enabled = True
        frmForm1.MenuItem23.Enabled = True
        frmForm1.MenuItem13.Enabled = True
        frmForm1.MenuItem18.Enabled = True
        frmForm1.MenuItem20.Enabled = True
        frmForm1.MenuItem24.Enabled = True
        frmForm1.MenuItem34.Enabled = True

        ' Closing raises Form18_Closed, which sends "S", closes the port and re-enables the menus
        ' a second time.
        Me.Close()               '**********  UNLOAD ME    ******** 包括終了設定

    End Sub

    Private Sub Form18_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        obj.Send("S" & vbCr)  'STOP SEND
        obj.Close()

        Timer1.Enabled = False

        frmForm1 = Opener
        frmForm1.MenuItem4.Enabled = True
        frmForm1.MenuItem15.Enabled = True
        frmForm1.MenuItem25.Enabled = True
        frmForm1.MenuItem29.Enabled = True
        frmForm1.MenuItem11.Enabled = True
        frmForm1.MenuItem22.Enabled = True
        frmForm1.MenuItem23.Enabled = True
        frmForm1.MenuItem13.Enabled = True
        frmForm1.MenuItem18.Enabled = True
        frmForm1.MenuItem20.Enabled = True
        frmForm1.MenuItem24.Enabled = True
        frmForm1.MenuItem34.Enabled = True

    End Sub

    ''' <summary>
    ''' Shared across ticks; filled by obj.Read on each Timer1 tick.
    ''' </summary>
    Dim strReply As String

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        obj.Read(strReply)  'READ

        ' Shows at most the first 27 characters of a reply starting with "AZ"; shorter replies are
        ' shown whole.
        If Mid(strReply, 1, 2) = "AZ" Then Label1.Text = Mid(strReply, 1, 27)

        If Mid(strReply, 1, 2) <> "AZ" Then
            intERRcount = intERRcount - 1
            If intERRcount < 0 Then
                Label7.Text = "RS-232C Err18"
            End If
            Exit Sub
        End If

        Label7.Text = ""
        intERRcount = 10

    End Sub

End Class
