Public Class Form34
    ''' <summary>
    ''' Serial link used for every command this form sends. Load opens it; Button3 and the Closed
    ''' handler close it.
    ''' </summary>
    Dim obj As New SerialPortComm
    Public Opener As System.Windows.Forms.Form
    Dim frmForm1 As Form1
    ''' <summary>
    ''' Timer2 lowers this by one for each empty reply and sets it back to 10 on any reply. Button2
    ''' also resets it. The error label appears once it drops below 0, that is after eleven empty
    ''' polls in a row.
    ''' </summary>
    Dim intERRcount As Integer = 10
    Dim strCmdAZ As String
    Dim strCmdEL As String
    ''' <summary>
    ''' Read fills this on every Timer2 tick, and the tick clears it at its end, so an empty value
    ''' means no reply arrived during that tick.
    ''' </summary>
    Dim strC2reply As String
    ''' <summary>
    ''' strC2_AZ and strC2_EL keep the last values parsed, so the labels repeat them when a reply is
    ''' missing or malformed.
    ''' </summary>
    Dim strC2_AZ As String
    Dim strC2_EL As String
    Private Sub Form34_Load(
    ByVal sender As System.Object,
    ByVal e As System.EventArgs) _
    Handles MyBase.Load

        ' Load reads the settings from the INI file beside the program and opens the port. It then
        ' picks a mode from RTYPE and, after a two-second pause, sends the range and correction
        ' commands.
        Dim pcINI As New IniFile(Application.StartupPath & "\GARTAFEN.INI")

        ' RS-232C　セット
        strCOMno = pcINI.GetIniString("CS232SET", "CS232PRT", Nothing)
        ' Val gives 0 for a missing or non-numeric entry, so an absent key becomes 0 here.
        intBAURATE = Val(pcINI.GetIniString("CS232SET", "CS232BAU", Nothing))
        intDATA = Val(pcINI.GetIniString("CS232SET", "CS232DAT", Nothing))
        strPARITY = pcINI.GetIniString("CS232SET", "CS232PARITY", Nothing)
        intSTOP = Val(pcINI.GetIniString("CS232SET", "CS232STP", Nothing))
        strRtype = pcINI.GetIniString("FUN232RT", "RTYPE", Nothing)

        ' バーチャルデット補正値
        intVDET_AZ = Val(pcINI.GetIniString("VDET", "AZ", Nothing))
        intVDET_EL = Val(pcINI.GetIniString("VDET", "EL", Nothing))

        ' intPARITY and intSTOPbit stay 0 when the INI value matches none of the listed cases. The
        ' string comparisons are case-sensitive.
        Dim intPARITY As Integer
        If (strPARITY = "even") Then intPARITY = SerialPortComm.EVENPARITY
        If (strPARITY = "odd") Then intPARITY = SerialPortComm.ODDPARITY
        If (strPARITY = "none") Then intPARITY = SerialPortComm.NOPARITY
        Dim intSTOPbit As Integer
        If intSTOP = 1 Then intSTOPbit = SerialPortComm.ONESTOPBIT
        If intSTOP = 2 Then intSTOPbit = SerialPortComm.TWOSTOPBITS

        ' A five-character name such as COM10 gets the "\\.\" prefix. A four-character name such
        ' as COM3 is passed unchanged.
        If strCOMno.Length = 5 Then strCOMno = "\\.\" & strCOMno

        ' A failed connect only shows a message. Loading continues, and later sends still go
        ' through obj.
        If obj.Connect(strCOMno, intBAURATE, intDATA, intPARITY, intSTOPbit) = False Then
            MsgBox("RS-232C Connect ERR")
        End If

        Label10.Text = intADJaz
        Label11.Text = intADJel

        ' RTYPE selects one of four modes. Any other value leaves bo3645, bons, rdxa and strMetxt
        ' unchanged.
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

        ' Mode "3" disables Label2 and Label4, forces RadioButton5 (the M command with azimuth
        ' only) and disables RadioButton4.
        If strRtype = "3" Then
            bo3645 = False
            bons = False
            rdxa = True
            strMetxt = "450度 水平ローテーターモード"
            Label2.Enabled = False
            Label4.Enabled = False
            RadioButton5.Checked = True
            RadioButton4.Enabled = False
        End If

        ' Waits two seconds after connecting before the first commands are sent.
        Nop2000()

        If bo3645 = True Then
            obj.Send("P36" & vbCr)
        End If

        If bo3645 = False Then
            obj.Send("P45" & vbCr)
        End If
        ' The correction values are appended as plain integers, for example 5 gives "VA5".
        obj.Send("VA" & intVDET_AZ & vbCr)
        obj.Send("VE" & intVDET_EL & vbCr)
        Label5.Text = strMetxt
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Timer2 polls the position and Timer1 repeats Wcom. Wcom is also called once now, so the
        ' first command does not wait for the first Timer1 tick.
        Timer1.Enabled = True
        Timer2.Enabled = True
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False    ' 2007.09.11
        Button1.Enabled = False

        ' Sets 5 seconds for RadioButton1 and 30 seconds for RadioButton2 or RadioButton3. If none
        ' is checked, the existing interval is kept.
        If RadioButton1.Checked = True Then Timer1.Interval = 5000
        If RadioButton2.Checked = True Then Timer1.Interval = 30000
        If RadioButton3.Checked = True Then Timer1.Interval = 30000
        Wcom()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Sends "S", stops both timers, re-enables the controls and resets the error counter and
        ' caption.
        obj.Send("S" & vbCr)
        Timer1.Enabled = False
        Timer2.Enabled = False
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True   ' 2007.09.11
        Button1.Enabled = True
        Label7.Text = ""
        intERRcount = 10
        Me.Text = "GS-232B 自動追尾"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        obj.Send("S" & vbCr)
        obj.Close()
        Timer1.Enabled = False
        Timer2.Enabled = False
        ' Opener must be the Form1 that opened this form, because its menu items are turned back
        ' on here.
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


    Private Sub Form34_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        obj.Send("S" & vbCr)
        obj.Close()
        Timer1.Enabled = False
        Timer2.Enabled = False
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
        Wcom()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' If CInt fails on a malformed reply, execution moves on to the next statement, so the
        ' labels still show the previous strC2_AZ and strC2_EL.
        On Error Resume Next

        obj.Send("C2" & vbCr)
        obj.Read(strC2reply)

        If Mid(strC2reply, 1, 3) = "AZ=" Then

            ' Azimuth is taken from characters 4 to 6. Elevation defaults to 10 to 12, but moves
            ' when "EL=" starts at 8 or 9. For example, "AZ=123 EL=045" has "EL=" at 8, so the
            ' elevation is read from 11 to 13 as "045".
            strC2_AZ = Mid(strC2reply, 4, 3)
            strC2_EL = Mid(strC2reply, 10, 3)

            If (Mid(strC2reply, 8, 3) = "EL=") Then
                strC2_EL = Mid(strC2reply, 11, 3)
            End If

            If (Mid(strC2reply, 9, 3) = "EL=") Then
                strC2_EL = Mid(strC2reply, 12, 3)
            End If

            Dim intAZ As Integer
            Dim intEL As Integer
            ' Converting through CInt removes leading zeros, and the value is then padded with
            ' spaces to width 3. For example, "045" becomes 45 and is shown as " 45".
            intAZ = CInt(strC2_AZ)
            intEL = CInt(strC2_EL)
            strC2_AZ = CStr(intAZ)
            strC2_EL = CStr(intEL)
            If Len(strC2_AZ) = 1 Then
                strC2_AZ = "  " & strC2_AZ
            Else
                If Len(strC2_AZ) = 2 Then strC2_AZ = " " & strC2_AZ
            End If
            If Len(strC2_EL) = 1 Then
                strC2_EL = "  " & strC2_EL
            Else
                If Len(strC2_EL) = 2 Then strC2_EL = " " & strC2_EL
            End If

        End If

        Label3.Text = strC2_AZ & "°"
        Label4.Text = strC2_EL & "°"

        If strRtype <> "3" Then
            Me.Text = "追尾 AZ:" & strC2_AZ & "/EL:" & strC2_EL
        End If

        ' In mode "3" only the azimuth is shown, in the caption and in Label3.
        If strRtype = "3" Then
            Label4.Text = ""
            Me.Text = "追尾 AZ:" & strC2_AZ
        End If

        If RadioButton1.Checked = True Then
            Label6.Text = strStName(intSTid)
        End If

        If RadioButton2.Checked = True Then
            Label6.Text = "Moon"
        End If

        If RadioButton3.Checked = True Then
            Label6.Text = "Sun"
        End If

        ' An empty reply counts toward the error; any non-empty reply clears the label.
        If strC2reply = "" Then
            intERRcount -= 1
            If intERRcount < 0 Then Label7.Text = "RS-232C Err24"
        Else
            Label7.Text = ""
            intERRcount = 10
        End If
        strC2reply = ""
    End Sub

    ''' <summary>
    ''' Wcom takes azimuth and elevation from the selected source and adds the adjustments. Format
    ''' "0" rounds them to whole degrees. They are then padded to three digits and sent as a W or M
    ''' command.
    ''' </summary>
    Private Sub Wcom()
        frmForm1 = Opener

        If RadioButton1.Checked = True Then
            strCmdAZ = Format(frmForm1.dblStaAZdeg_0 + intADJaz, "0")
            strCmdEL = Format(frmForm1.dblStaELdeg_0 + intADJel, "0")
            ' An elevation below 0 before the adjustment is sent as 000.
            If frmForm1.dblStaELdeg_0 < 0 Then strCmdEL = "000"
        End If

        If RadioButton2.Checked = True Then
            ' The moon and sun values are multiplied by dblDeg before the adjustment is added.
            strCmdAZ = Format((dblMoonAZrad * dblDeg) + intADJaz, "0")
            strCmdEL = Format((dblMoonELrad * dblDeg) + intADJel, "0")
            If dblMoonELrad * dblDeg < 0 Then strCmdEL = "000"
        End If

        If RadioButton3.Checked = True Then
            strCmdAZ = Format((dblSunAZrad * dblDeg) + intADJaz, "0")
            strCmdEL = Format((dblSunELrad * dblDeg) + intADJel, "0")
            If dblSunELrad * dblDeg < 0 Then strCmdEL = "000"
        End If

        ' A negative adjustment can take the azimuth below 0, which goes round (-3 becomes 357),
        ' and the elevation below the horizon, which is sent as 000.
        If Mid(strCmdAZ, 1, 1) = "-" Then strCmdAZ = Format(Val(strCmdAZ) + 360, "0")
        If Mid(strCmdEL, 1, 1) = "-" Then strCmdEL = "000"

        ' Padding turns "7" into "007" and "45" into "045". Any value of four or more characters,
        ' such as 1000, makes Wcom exit without sending anything.
        If Len(strCmdAZ) = 1 Then
            strCmdAZ = "00" & strCmdAZ
        Else
            If Len(strCmdAZ) = 2 Then strCmdAZ = "0" & strCmdAZ
            If Len(strCmdAZ) > 3 Then Exit Sub
        End If
        If Len(strCmdEL) = 1 Then
            strCmdEL = "00" & strCmdEL
        Else
            If Len(strCmdEL) = 2 Then strCmdEL = "0" & strCmdEL
            If Len(strCmdEL) > 3 Then Exit Sub
        End If

        ' RadioButton4 sends "W", azimuth, space, elevation and CR, for example "W123 045".
        ' RadioButton5 sends "M", azimuth and CR. Each piece is a separate Send with Nop between
        ' them.
        If RadioButton4.Checked = True Then
            obj.Send("W")
            Nop()
            obj.Send(strCmdAZ)
            Nop()
            obj.Send(" ")
            Nop()
            obj.Send(strCmdEL)
            Nop()
            obj.Send(vbCr)
        End If

        If RadioButton5.Checked = True Then
            obj.Send("M")
            Nop()
            obj.Send(strCmdAZ)
            Nop()
            obj.Send(vbCr)
        End If
    End Sub

    ''' <summary>
    ''' Nop and Nop2 call Sleep(0), which only gives up the rest of the time slice. Nop2000 blocks
    ''' the calling thread for two seconds.
    ''' </summary>
    Private Sub Nop()
        System.Threading.Thread.Sleep(0)
    End Sub
    Private Sub Nop2()
        System.Threading.Thread.Sleep(0)
    End Sub
    Private Sub Nop2000()
        System.Threading.Thread.Sleep(2000)
    End Sub
End Class
