''' <summary>
''' Drives a serial-connected controller through an offset-adjustment step. Load reads port and
''' detector settings from GARTAFEN.INI into shared variables, connects, sends the VA/VE values,
''' waits two seconds, sends O2 and starts Timer1. Each Timer1 tick polls the port, shows AZ
''' readings and counts consecutive empty replies. Button2 or closing the form sends S, closes the
''' port, stops the timer and re-enables menu items on the Form1 held in Opener, so Opener must be
''' set to a Form1 before the form closes.
''' </summary>
Public Class Form26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single port connection opened in Load and used by every handler until Close.
    ''' </summary>
    Dim obj As New SerialPortComm
    Public Opener As Form
    Dim frmForm1 As Form1
    ''' <summary>
    ''' Remaining empty reads allowed before the error label appears; reset to 10 by any non-empty
    ''' reply.
    ''' </summary>
    Dim intERRcount As Integer = 10
    Dim strReply As String

    Private Sub Form26_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        strCOMno = ini.GetIniString("CS232SET", "CS232PRT")
        intBAURATE = Val(ini.GetIniString("CS232SET", "CS232BAU"))
        intDATA = Val(ini.GetIniString("CS232SET", "CS232DAT"))
        strPARITY = ini.GetIniString("CS232SET", "CS232PARITY")
        intSTOP = Val(ini.GetIniString("CS232SET", "CS232STP"))
        strRtype = ini.GetIniString("FUN232RT", "RTYPE")
        intVDET_AZ = Val(ini.GetIniString("VDET", "AZ"))
        intVDET_EL = Val(ini.GetIniString("VDET", "EL"))

        ' If the INI value matches none of the three strings, prty keeps the Integer default 0;
        ' stp below behaves the same for stop bits other than 1 or 2.
        Dim prty As Integer
        If strPARITY = "even" Then prty = SerialPortComm.EVENPARITY
        If strPARITY = "odd" Then prty = SerialPortComm.ODDPARITY
        If strPARITY = "none" Then prty = SerialPortComm.NOPARITY

        Dim stp As Integer
        If intSTOP = 1 Then stp = SerialPortComm.ONESTOPBIT
        If intSTOP = 2 Then stp = SerialPortComm.TWOSTOPBITS

        ' A five-character name such as COM10 becomes \\.\COM10, the Win32 device path form;
        ' four-character names such as COM1 pass unchanged.
        If strCOMno.Length = 5 Then strCOMno = "\\.\" + strCOMno
        If obj.Connect(strCOMno, intBAURATE, intDATA, prty, stp) = False Then
            MsgBox("RS-232C Connect ERR")
        End If

        obj.Send("VA" & intVDET_AZ & vbCr)
        obj.Send("VE" & intVDET_EL & vbCr)
        ' Operator instructions for matching the A/B and C/D readouts by turning the AZ and EL
        ' trimmers.
        Label2.Text = "<オフセット調整>" & vbLf & vbLf & "水平および仰角ローターの各表示メーター調整を確認します。LEFTスイッチを押し、コントローラーの水平指示が(0度または180度)の位置になるまで水平ローターを回転させます。次にDOWNスイッチを押し、コントローラーの仰角指示が(0度)の位置になるまで仰角ローターを回転させます。" & vbLf & vbLf & "A表示部とB表示部、同様にC表示部とD表示部が同じ数値になるようにFun-232INFの基板上にあるAZ、ELの各ボリュームを調整します。" & vbLf
        ' Blocks the UI thread for two seconds between the VA/VE sends and O2.
        Nop2000()
        obj.Send("O2" & vbCr)
        Timer1.Enabled = True

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        obj.Send("S" & vbCr)

        obj.Close()
        Timer1.Enabled = False

        ' The assignment converts Opener to Form1 and fails if Opener holds another form type.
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

        Me.Close()

    End Sub

    Private Sub Form26_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        obj.Send("S" & vbCr)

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

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        obj.Read(strReply)

        ' A reply whose characters 8 and 9 are AZ is taken as a reading, and 19 characters from
        ' position 8 are shown.
        If Mid(strReply, 8, 2) = "AZ" Then Label1.Text = Mid(strReply, 8, 19)
        If strReply = "" Then
            intERRcount -= 1
            ' Starting from 10, the label appears on the eleventh consecutive empty read, when the
            ' count reaches -1.
            If intERRcount < 0 Then Label7.Text = "RS-232C Err26"
        Else
            Label7.Text = ""
            intERRcount = 10
        End If
        ' Cleared so that the next tick's empty check reflects only that tick's read.
        strReply = ""

    End Sub

    Private Sub Nop2000()
        System.Threading.Thread.Sleep(2000)
    End Sub

End Class
