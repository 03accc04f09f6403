''' <summary>
''' Opens a serial link using settings from GARTAFEN.INI, puts the rotator controller into one of
''' four display modes, and then polls it on each timer tick for azimuth and elevation to show. Load
''' has to finish first: it connects, waits two seconds, sends the mode and VA/VE commands, and only
''' then starts Timer1. Each tick sends C2, reads the reply into strC2reply, parses fixed character
''' positions and then empties the buffer. Closing through Button2 or the window closes the port and
''' re-enables the opener's menu items, so Opener must hold a Form1.
''' </summary>
Public Class Form25
    Dim obj As New SerialPortComm
    Public Opener As System.Windows.Forms.Form
    Dim frmForm1 As Form1
    ''' <summary>
    ''' Counts down consecutive empty replies and goes back to 10 on any reply, so the error text
    ''' appears only on the 11th empty tick in a row (10 drops to 0, then to -1).
    ''' </summary>
    Dim intERRcount As Integer = 10
    ''' <summary>
    ''' The AZ and EL strings persist between ticks, so the labels keep the last readings when a
    ''' reply fails to parse.
    ''' </summary>
    Dim strC2reply, strC2_AZ, strC2_EL As String

    Private Sub Form25_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        strCOMno = ini.GetIniString("CS232SET", "CS232PRT")
        intBAURATE = Val(ini.GetIniString("CS232SET", "CS232BAU"))
        intDATA = Val(ini.GetIniString("CS232SET", "CS232DAT"))
        strPARITY = ini.GetIniString("CS232SET", "CS232PARITY")
        intSTOP = Val(ini.GetIniString("CS232SET", "CS232STP"))
        strRtype = ini.GetIniString("FUN232RT", "RTYPE")
        intVDET_AZ = Val(ini.GetIniString("VDET", "AZ"))
        intVDET_EL = Val(ini.GetIniString("VDET", "EL"))

        Dim intpar As Integer

        ' The comparisons are case-sensitive, and any other text leaves intpar at 0. The same
        ' holds for stop bits other than 1 or 2.
        If strPARITY = "even" Then intpar = SerialPortComm.EVENPARITY
        If strPARITY = "odd" Then intpar = SerialPortComm.ODDPARITY
        If strPARITY = "none" Then intpar = SerialPortComm.NOPARITY
        Dim intsto As Integer

        If intSTOP = 1 Then intsto = SerialPortComm.ONESTOPBIT
        If intSTOP = 2 Then intsto = SerialPortComm.TWOSTOPBITS

        ' A five-character name such as COM10 gets the device prefix, while COM3 passes through
        ' unchanged.
        If strCOMno.Length = 5 Then strCOMno = "\\.\" & strCOMno

        '「RS-232C　ボーレートの設定」
        If Not (obj.Connect(strCOMno, intBAURATE, CType(intDATA, Byte), intpar, intsto)) Then
            ' A failed connect only shows a message, and Load still sends commands and starts the
            ' timer.
            MsgBox("RS-232C Connect ERR")
        End If

        ' Values 0 to 3 set all three flags. Any other value leaves the flags and strMetxt unset,
        ' and mode 3 disables the elevation labels.
        If strRtype = "0" Then
            bo3645 = True
            bons = True
            rdxa = False
            strMetxt = "360度 北中心表示モード"
            Label2.Enabled = True
            Label4.Enabled = True
        End If
        If strRtype = "1" Then
            bo3645 = True
            bons = False
            rdxa = False
            strMetxt = "360度 南中心表示モード"
            Label2.Enabled = True
            Label4.Enabled = True
        End If
        If strRtype = "2" Then
            bo3645 = False
            bons = False
            rdxa = False
            strMetxt = "450度モード"
            Label2.Enabled = True
            Label4.Enabled = True
        End If
        If strRtype = "3" Then
            bo3645 = False
            bons = False
            rdxa = True
            strMetxt = "450度 水平ローテーターモード"
            Label2.Enabled = False
            Label4.Enabled = False
        End If
        ' This blocks the UI thread for two seconds before the first command.
        Nop2000()
        ' Exactly one of P36 or P45 and one of ZN or ZS is sent.
        If bo3645 = True Then
            obj.Send("P36" & vbCr)
        End If
        If bo3645 = False Then
            obj.Send("P45" & vbCr)
        End If
        If bons = True Then
            obj.Send("ZN" & vbCr)
        End If
        If bons = False Then
            obj.Send("ZS" & vbCr)
        End If
        ' Missing INI keys become 0 through Val, so the commands are sent as VA0 and VE0.
        obj.Send("VA" & intVDET_AZ & vbCr)
        obj.Send("VE" & intVDET_EL & vbCr)

        Label6.Text = strMetxt
        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '「タイマーイベント」
        obj.Send("C2" & vbCr)
        Dim intAZ As Integer
        Dim intEL As Integer
        obj.Read(strC2reply)
        ' For "xxxxAZ=123EL=045", AZ comes from positions 8-10 as "123". EL defaults to positions
        ' 16-18 but is taken from 14-16 ("045") when "EL=" sits at 11-13.
        If Mid(strC2reply, 5, 3) = "AZ=" Then
            strC2_AZ = Mid(strC2reply, 8, 3)
            strC2_EL = Mid(strC2reply, 16, 3)
            If Mid(strC2reply, 11, 3) = "EL=" Then
                strC2_EL = Mid(strC2reply, 14, 3)
            End If

            ' Val gives 0 for an empty or non-numeric piece of a short reply instead of throwing.
            intAZ = CType(Val(strC2_AZ), Integer)
            intEL = CType(Val(strC2_EL), Integer)

            ' The integer round trip drops leading zeros, and the padding below right-aligns to
            ' three characters: 45 becomes " 45" and 5 becomes "  5".
            strC2_AZ = CType(intAZ, String)
            strC2_EL = CType(intEL, String)

            If Len(strC2_AZ) = 1 Then
                strC2_AZ = "  " + strC2_AZ
            Else : If Len(strC2_AZ) = 2 Then
                    strC2_AZ = " " + strC2_AZ
                End If
            End If
            If Len(strC2_EL) = 1 Then
                strC2_EL = "  " + strC2_EL
            Else : If Len(strC2_EL) = 2 Then
                    strC2_EL = " " + strC2_EL
                End If

            End If

        End If

        Label3.Text = strC2_AZ + "°"
        Label4.Text = strC2_EL + "°"
        ' The horizontal-only mode hides elevation even when it was parsed.
        If strRtype = "3" Then Label4.Text = ""

        If strC2reply = "" Then
            intERRcount = intERRcount - 1
            If intERRcount < 0 Then
                Label5.Text = "RS-232C Err25"
            End If
        Else
            Label5.Text = ""
            intERRcount = 10
        End If

        ' The buffer is emptied so the next tick starts from an empty reply buffer.
        strC2reply = ""

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Me.Close raises Closed, so the same cleanup runs again there.
        obj.Close()
        Timer1.Enabled = False
        frmForm1 = Me.Opener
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
    Private Sub Form25_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed


        obj.Close()
        Timer1.Enabled = False
        frmForm1 = Me.Opener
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
    ''' Sleeps 2000 ms on the calling thread.
    ''' </summary>
    Private Sub Nop2000()

        System.Threading.Thread.Sleep(2000)
    End Sub


End Class
