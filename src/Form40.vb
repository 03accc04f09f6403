''' <summary>
''' Drives a two-band transceiver over a CI-V serial link for satellite work. It connects with port
''' settings from an INI file, reads each band's mode and frequency, switches the radio's satellite
''' and transceive settings, and retunes to follow a Doppler shift. Every exchange follows one
''' pattern: a private method writes a frame byte by byte through obj, a NopN sleep waits, Read_I
''' fills byt, and ByteToHex turns it into RD_hex, which the caller matches by character position.
''' Timer3 polls which band is selected and refreshes the labels, Timer1 computes the shift from the
''' shared dblRSpeed and writes corrected frequencies, and Timer2 and Timer4 only restyle Button13
''' and Button15. While the form is open the opener's menus and control box are locked, and both
''' close paths unlock them.
''' </summary>
Public Class Form40

    ''' <summary>
    ''' Must be set before the form loads, because Load and both close paths cast it to Form1 to
    ''' lock and unlock that form's menu items and control box.
    ''' </summary>
    Public Opener As System.Windows.Forms.Form
    Dim frmForm1 As Form1

    ''' <summary>
    ''' The one serial connection used by every command method; Button1_Click opens it, and it is
    ''' closed on disconnect or on form close.
    ''' </summary>
    Dim obj As New SerialPortComm
    ''' <summary>
    ''' Reply buffer that each Read_I call refills; it is converted into RD_hex straight after every
    ''' read.
    ''' </summary>
    Dim byt As Byte()
    ''' <summary>
    ''' Two-digit band codes compared against strMB_F and strSB_F, which hold the first two
    ''' significant digits of each band's frequency. A match picks the nominal frequency in Timer1
    ''' and the digit layout used to build a frequency write.
    ''' </summary>
    Dim str144M As String = "14"
    Dim str430M As String = "43"
    Dim str1_2G As String = "12"

    'インターバル設定
    Dim intInterval1 As Integer = 20    'Read
    ''' <summary>
    ''' Sleep times in milliseconds used by Nop1 to Nop11, one per command type as noted on each
    ''' line. Read_I always follows the pause, so each value sets how long the radio has to answer
    ''' before the buffer is read.
    ''' </summary>
    Dim intInterval2 As Integer = 20    'Read
    Dim intInterval3 As Integer = 16    'TRC-ON/R
    Dim intInterval4 As Integer = 21    'TRC-OFF/R
    Dim intInterval5 As Integer = 21    'SAT ON/OFF
    Dim intInterval6 As Integer = 21    'SAT R
    Dim intInterval7 As Integer = 18    'BAND
    Dim intInterval8 As Integer = 20    'BAND
    Dim intInterval9 As Integer = 20    'Write_F
    Dim intInterval10 As Integer = 20   'Write_f
    Dim intInterval11 As Integer = 20   'チェックタイマー

    ''' <summary>
    ''' Nominal band frequencies picked in Timer1 from the band code; if a code matches none of the
    ''' three, the previous value stays, which is 0 before the first match.
    ''' </summary>
    Dim dblFREQ_RX As Double
    Dim dblFREQ_TX As Double

    ''' <summary>
    ''' Full shift for each side, computed as minus the nominal frequency times dblRSpeed divided by
    ''' 300000.
    ''' </summary>
    Dim dblDop_RX As Double
    Dim dblDop_TX As Double

    ''' <summary>
    ''' Previous and current shift for the receive side. Timer1 takes their difference as the change
    ''' since the last tick and then copies current into previous; 0 in the previous value means no
    ''' baseline yet.
    ''' </summary>
    Dim dblHosei_RX0 As Double
    Dim dblHosei_RX1 As Double

    ''' <summary>
    ''' Same previous/current pair for the transmit side.
    ''' </summary>
    Dim dblHosei_TX0 As Double
    Dim dblHosei_TX1 As Double

    ''' <summary>
    ''' Per-tick change and running total for the receive side. The total is written to the radio
    ''' only once its magnitude passes 0.01, and afterwards only the rounded part that was written
    ''' is removed, so the remainder carries over to later ticks.
    ''' </summary>
    Dim dblDopDiff_RX As Double
    Dim dblDopDiff_RX10hz As Double

    ''' <summary>
    ''' Same pair for the transmit side; its running total accumulates the change with the opposite
    ''' sign.
    ''' </summary>
    Dim dblDopDiff_TX As Double
    Dim dblDopDiff_TX10hz As Double

    ''' <summary>
    ''' Running total of receive change minus transmit change, used by the two fixed-side modes,
    ''' each of which steers only one band.
    ''' </summary>
    Dim dblDopDiff_TRX10hz As Double

    ''' <summary>
    ''' True while connected; Button1_Click toggles it, and Button12_Click enters satellite mode
    ''' only when it is set.
    ''' </summary>
    Dim booCI_V As Boolean
    Dim booSAT As Boolean

    ''' <summary>
    ''' Hex text of the latest reply, two uppercase characters per byte; every check below slices it
    ''' by character position with Mid.
    ''' </summary>
    Dim RD_hex As String
    ''' <summary>
    ''' Last frequency replies seen by Timer3 for MAIN and for SUB. Comparing against the MAIN one
    ''' detects a change. The displayed digits are parsed from these before they are replaced, so
    ''' the labels show the reading from the previous poll.
    ''' </summary>
    Dim RD_hex_MF0 As String
    Dim RD_hex_SF0 As String

    ''' <summary>
    ''' Each element is one hex character of the five frequency bytes in reply order, element 0
    ''' being character 11 of RD_hex; all elements set to "-" mark an FF reply.
    ''' </summary>
    Dim strMB_FRQ(9) As String
    Dim strSB_FRQ(9) As String

    ''' <summary>
    ''' Band codes built from two elements of the digit arrays wherever a label is built, except in
    ''' Button1_Click, which only sets the labels.
    ''' </summary>
    Dim strMB_F As String
    Dim strSB_F As String

    ''' <summary>
    ''' Decimal frequency strings built in Timer1 and sliced two characters at a time by
    ''' MAIN_F_DATA_SET and SUB_F_DATA_SET, whose slices cover characters 1 through 10.
    ''' </summary>
    Dim strRXf As String
    Dim strTXf As String

    ''' <summary>
    ''' Integer form of the corrected frequency; the Double sum assigned to these is converted to
    ''' Integer, which rounds to a whole number.
    ''' </summary>
    Dim intRXf As Integer
    Dim intTXf As Integer

    ''' <summary>
    ''' True when the last Timer3 poll found MAIN selected, False for SUB.
    ''' </summary>
    Dim booMAIN As Boolean
    ''' <summary>
    ''' booDopON is the blink phase for Timer4.
    ''' </summary>
    Dim booDopON As Boolean
    ''' <summary>
    ''' booMHosei is True when the next MAIN frequency change was caused by this form's own write,
    ''' not by the dial.
    ''' </summary>
    Dim booMHosei As Boolean

    ''' <summary>
    ''' Prepares the idle state. Every band control stays disabled until Button1_Click connects, and
    ''' only Timer2 runs, so no serial traffic happens from here.
    ''' </summary>
    Private Sub Form40_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormBorderStyle = FormBorderStyle.FixedSingle
        ' The insert order fixes the SelectedIndex values 0, 1 and 2 that Timer1 branches on, so
        ' reordering these items changes which correction runs for each entry.
        ComboBox5.Items.Insert(0, "衛星固定")
        ComboBox5.Items.Insert(1, "受信固定")
        ComboBox5.Items.Insert(2, "送信固定")
        ComboBox5.Text = "衛星固定"
        Label2.Text = ""
        Label1.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        GroupBox3.Text = ""
        GroupBox2.Text = ""
        Button12.Enabled = False
        GroupBox4.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        Label10.Enabled = False
        Label16.Enabled = False
        Label12.Enabled = False
        Label22.Enabled = False
        Button1.Focus()
        Timer1.Enabled = False
        Timer2.Enabled = True
        Timer3.Enabled = False
        ' Correction starts off; Timer2 restyles Button13 and Button15 from this flag on each
        ' tick.
        booDop = False
        Label17.Text = strStName(intSTid)
        Label11.Visible = False
        Label3.Visible = False
        ' Opener is converted to Form1 here, so any other form type assigned to Opener fails at
        ' this line with a cast error.
        frmForm1 = Opener
        frmForm1.MenuItem32.Enabled = False
        frmForm1.MenuItem11.Enabled = False
        frmForm1.MenuItem22.Enabled = False
        frmForm1.MenuItem23.Enabled = False
        frmForm1.MenuItem2.Enabled = False
        ' The opener cannot be closed while this form holds the port; both close paths set
        ' ControlBox back.
        frmForm1.ControlBox = False
        Button4.Enabled = False
        Button5.Enabled = False
        Label4.Text = ""
        booMHosei = False
    End Sub

    ''' <summary>
    ''' Ends the session: satellite mode off, transceive back on, port closed, opener unlocked.
    ''' Me.Close then raises Form40_Closed, which runs the same frames, Close and unlocking a second
    ''' time.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call SAT_OFF()           'SAT mode OFF
        Call Nop6()       'Interval
        obj.Read_I(byt)       'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        Call TRC_ON()           'Transceive ON
        Call Nop3()          'Interval
        obj.Read_I(byt)
        RD_hex = ByteToHex(byt)
        obj.Close()
        frmForm1 = Opener
        frmForm1.MenuItem32.Enabled = True
        frmForm1.MenuItem11.Enabled = True
        frmForm1.MenuItem22.Enabled = True
        frmForm1.MenuItem23.Enabled = True
        frmForm1.MenuItem2.Enabled = True
        frmForm1.ControlBox = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the window's own close box, so the radio gets satellite off
    ''' and transceive on and the opener is unlocked even when Button3 was not used.
    ''' </summary>
    Private Sub Form40_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Call SAT_OFF()           'SAT mode OFF
        Call Nop6()       'Interval
        obj.Read_I(byt)       'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        Call TRC_ON()           'Transceive ON
        Call Nop3()          'Interval
        obj.Read_I(byt)
        RD_hex = ByteToHex(byt)
        obj.Close()
        frmForm1 = Opener
        frmForm1.MenuItem32.Enabled = True
        frmForm1.MenuItem11.Enabled = True
        frmForm1.MenuItem22.Enabled = True
        frmForm1.MenuItem23.Enabled = True
        frmForm1.MenuItem2.Enabled = True
        frmForm1.ControlBox = True
    End Sub

    'CI-V通信の開始と切断
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Toggles the connection. Connecting loads the port settings, opens obj, sets a known
        ' radio state, reads mode and frequency of both bands, leaves MAIN selected and starts
        ' Timer3 polling. Disconnecting restores the radio settings, clears all correction state
        ' and closes the port.
        Dim ini As IniFile 'IniFileクラスの変数 ini を宣言する
        Dim Parity, Stopbit As Integer

        If booCI_V = False Then
            booCI_V = True
            Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
            Button1.ForeColor = System.Drawing.Color.Red
            Button1.Update()
            Button12.Enabled = True
            Label2.Text = "MAIN"
            Label1.Text = "SUB"
            Label10.Enabled = True
            Label16.Enabled = True
            Label12.Enabled = True
            Label22.Enabled = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox3.Text = "MAIN"
            GroupBox2.Text = "SUB"

            ' Port settings come from section CATSET of GARTAFEN.INI, next to the executable.
            ini = New IniFile(Application.StartupPath & "\GARTAFEN.INI") 'IniFileクラスの初期化
            strCOMno_1 = ini.GetIniString("CATSET", "CATPRT", Nothing)          'COMポートの設定を読み込む
            ' Val yields 0 for an empty or non-numeric entry, so a missing key reaches Connect as
            ' 0.
            intBAURATE_1 = Val(ini.GetIniString("CATSET", "CATBAU", Nothing))   'bpsの設定を読み込む
            intDATA_1 = Val(ini.GetIniString("CATSET", "CATDAT", Nothing))      'ビットの設定を読み込む
            strPARITY_1 = ini.GetIniString("CATSET", "CATPARITY", Nothing)      '奇数「odd'|偶数「even」|なし「none」を読み込む
            intSTOP_1 = Val(ini.GetIniString("CATSET", "CATSTP", Nothing))      'ストップビットの設定を読み込む

            ' A value that matches none of these comparisons leaves Parity or Stopbit at 0, the
            ' Integer default, and that 0 is passed to Connect.
            If strPARITY_1 = "even" Then Parity = SerialPortComm.EVENPARITY
            If strPARITY_1 = "odd" Then Parity = SerialPortComm.ODDPARITY
            If strPARITY_1 = "none" Then Parity = SerialPortComm.NOPARITY
            If intSTOP_1 = 1 Then Stopbit = SerialPortComm.ONESTOPBIT
            If intSTOP_1 = 2 Then Stopbit = SerialPortComm.TWOSTOPBITS

            'rs232c通信の開始
            If strCOMno_1.Length = 5 Then strCOMno_1 = "\\.\" & strCOMno_1
            ' The line above adds the \\.\ device prefix only to five-character names such as
            ' COM10, the form Windows needs for two-digit port numbers; four-character names like
            ' COM1 pass unchanged.
            If obj.Connect(strCOMno_1, intBAURATE_1, intDATA_1, Parity, Stopbit) = False Then
                MsgBox("RS-232C Err100")
                ' The disconnect branch below puts the dialog back, and no reading or polling
                ' starts.
                Button1_Click(sender, e)
                Exit Sub
            Else
                Label11.Visible = True
                Label3.Visible = True
            End If

            ' Transceive and satellite mode are both switched off before any reading, so the radio
            ' starts in a known state while this form controls it; these replies are read but not
            ' inspected.
            Call TRC_OFF()           'Transceive OFF
            Call Nop4()          'Interval
            obj.Read_I(byt)      'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            Call SAT_OFF()           'SAT mode OFF
            Call Nop6()       'Interval
            obj.Read_I(byt)       'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            Label11.Visible = True
            Label3.Visible = True

            'MAIN BAND SELECT
            Call MAIN_BAND_SEL()           'MAIN BAND SELECT
            ' MAIN is selected first so the mode and frequency reads that follow report the MAIN
            ' band.
            Call Nop7()        'Interval
            obj.Read_I(byt)    'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            'READ MODE
            Call READ_MODE()
            Call Nop2()
            obj.Read_I(byt)        'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納
            Label6.Text = ""
            ' Only the first six reply bytes are compared: the four header bytes, command 04 and
            ' the mode byte. Any other mode value, or a missing reply, leaves Label6 empty.
            If Mid(RD_hex, 1, 12) = "FEFEE0A20400" Then Label6.Text = "LSB"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20401" Then Label6.Text = "USB"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20402" Then Label6.Text = "AM"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20403" Then Label6.Text = "CW"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20404" Then Label6.Text = "RTTY"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20405" Then Label6.Text = "FM"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20407" Then Label6.Text = "CW-R"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20408" Then Label6.Text = "RTTY-R"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20417" Then Label6.Text = "DV"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20422" Then Label6.Text = "DD"

            'MAIN Frequency READ
            Call READ_F()
            Call Nop1()
            obj.Read_I(byt)        'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納
            ' Example: reply FEFEE0A203 0050804501 FD gives characters 11 to 20 as
            ' 0,0,5,0,8,0,4,5,0,1, which become strMB_FRQ(0) to (9) in that order. Each element is
            ' one hex character, not a byte, so the label below reorders nibbles.
            If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
                strMB_FRQ(0) = Mid(RD_hex, 11, 1)   'MAIN 1HzとHzの一の位
                strMB_FRQ(1) = Mid(RD_hex, 12, 1)   'MAIN Hzの十と百の位
                strMB_FRQ(2) = Mid(RD_hex, 13, 1)   'MAIN kHzの一と十の位 
                strMB_FRQ(3) = Mid(RD_hex, 14, 1)   'MAIN kHzの百と千の位
                strMB_FRQ(4) = Mid(RD_hex, 15, 1)   'MAIN MHzの一と十の位
                strMB_FRQ(5) = Mid(RD_hex, 16, 1)   'MAIN MHzの百と千の位
                strMB_FRQ(6) = Mid(RD_hex, 17, 1)   'MAIN GHzの一と十の位
                strMB_FRQ(7) = Mid(RD_hex, 18, 1)   'MAIN GHzの百と千の位
                strMB_FRQ(8) = Mid(RD_hex, 19, 1)   'MAIN THzの一と十の位
                strMB_FRQ(9) = Mid(RD_hex, 20, 1)   'MAIN THzの百と千の位
            End If
            ' An FF data byte right after command 03 replaces every digit with a dash. The prefix
            ' check above also matched this reply, and this check runs after it, so the dashes
            ' win.
            If Mid(RD_hex, 1, 14) = "FEFEE0A203FFFD" Then
                strMB_FRQ(0) = "-"
                strMB_FRQ(1) = "-"
                strMB_FRQ(2) = "-"
                strMB_FRQ(3) = "-"
                strMB_FRQ(4) = "-"
                strMB_FRQ(5) = "-"
                strMB_FRQ(6) = "-"
                strMB_FRQ(7) = "-"
                strMB_FRQ(8) = "-"
                strMB_FRQ(9) = "-"
            End If
            ' Enabled marks which label belongs to the band currently selected on the radio.
            Label11.Enabled = True
            Label3.Enabled = False
            ' Continuing the example, element 8 is "0", so it is dropped and Label11 shows
            ' 145.805.00, built from elements 9,6,7 then 4,5,2 then 3,0. Element 1 is never
            ' displayed. A nonzero element 8 is shown in front as one more leading digit.
            If strMB_FRQ(8) = "0" Then
                Label11.Text = strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & "." & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & "." & strMB_FRQ(3) & strMB_FRQ(0) 'MAIN周波数の表示  MHz.1kHzまで表記
            Else
                Label11.Text = strMB_FRQ(8) & strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & "." & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & "." & strMB_FRQ(3) & strMB_FRQ(0) 'MAIN周波数の表示  MHz.1kHzまで表記
            End If


            'SUB BAND SELECT
            Call SUB_BAND_SEL()           'SUB BAND SELECT
            ' SUB is now selected, so the same mode and frequency decoding as above fills Label7,
            ' strSB_FRQ and Label3.
            Call Nop8()        'Interval
            obj.Read_I(byt)    'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            'READ MODE
            Call READ_MODE()
            Call Nop2()
            obj.Read_I(byt)        'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納
            Label7.Text = ""
            If Mid(RD_hex, 1, 12) = "FEFEE0A20400" Then Label7.Text = "LSB"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20401" Then Label7.Text = "USB"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20402" Then Label7.Text = "AM"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20403" Then Label7.Text = "CW"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20404" Then Label7.Text = "RTTY"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20405" Then Label7.Text = "FM"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20407" Then Label7.Text = "CW-R"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20408" Then Label7.Text = "RTTY-R"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20417" Then Label7.Text = "DV"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20422" Then Label7.Text = "DD"

            'SUB Frequency Read
            Call READ_F()
            Call Nop1()
            obj.Read_I(byt)        'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納
            If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
                strSB_FRQ(0) = Mid(RD_hex, 11, 1)   'SUB 1HzとHzの一の位
                strSB_FRQ(1) = Mid(RD_hex, 12, 1)   'SUB Hzの十と百の位
                strSB_FRQ(2) = Mid(RD_hex, 13, 1)   'SUB kHzの一と十の位 
                strSB_FRQ(3) = Mid(RD_hex, 14, 1)   'SUB kHzの百と千の位
                strSB_FRQ(4) = Mid(RD_hex, 15, 1)   'SUB MHzの一と十の位
                strSB_FRQ(5) = Mid(RD_hex, 16, 1)   'SUB MHzの百と千の位
                strSB_FRQ(6) = Mid(RD_hex, 17, 1)   'SUB GHzの一と十の位
                strSB_FRQ(7) = Mid(RD_hex, 18, 1)   'SUB GHzの百と千の位
                strSB_FRQ(8) = Mid(RD_hex, 19, 1)   'SUB THzの一と十の位
                strSB_FRQ(9) = Mid(RD_hex, 20, 1)   'SUB THzの百と千の位
            End If
            If Mid(RD_hex, 1, 14) = "FEFEE0A203FFFD" Then
                strSB_FRQ(0) = "-"
                strSB_FRQ(1) = "-"
                strSB_FRQ(2) = "-"
                strSB_FRQ(3) = "-"
                strSB_FRQ(4) = "-"
                strSB_FRQ(5) = "-"
                strSB_FRQ(6) = "-"
                strSB_FRQ(7) = "-"
                strSB_FRQ(8) = "-"
                strSB_FRQ(9) = "-"
            End If

            Label11.Enabled = False
            Label3.Enabled = True

            ' Same label layout as MAIN: element 8 is shown only when it is not "0".
            If strSB_FRQ(8) = "0" Then
                Label3.Text = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
            Else
                Label3.Text = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
            End If

            'MAIN BAND SELECT
            Call MAIN_BAND_SEL()           'MAIN BAND SELECT
            ' The radio is left on MAIN, matching the enabled Label11, before polling starts.
            Call Nop7()        'Interval
            obj.Read_I(byt)    'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            Label11.Enabled = True
            Label3.Enabled = False

            ' Polling starts only after the initial reads. strMB_F and strSB_F are not set in this
            ' handler; Timer3's first polls, or Button4, Button5 and Button12, fill them.
            Timer3.Enabled = True
        Else
            ' Disconnect: the flags and Timer4 are cleared first, then the radio gets satellite
            ' off and transceive on while the port is still open, and only after that is obj
            ' closed.
            booCI_V = False
            booDop = False
            booSAT = False
            GroupBox4.Enabled = False
            Timer4.Enabled = False
            Button13.Text = "ON"
            Call SAT_OFF()           'SAT mode OFF
            Call Nop6()       'Interval
            obj.Read_I(byt)       'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            Call TRC_ON()           'Transceive ON
            Call Nop3()          'Interval
            obj.Read_I(byt)
            RD_hex = ByteToHex(byt)

            dblDopDiff_RX10hz = 0
            dblDopDiff_TX10hz = 0
            dblDopDiff_TRX10hz = 0

            Button12.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
            Button1.ForeColor = System.Drawing.SystemColors.ControlText
            Button12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
            Button12.ForeColor = System.Drawing.SystemColors.ControlText
            Label2.Text = ""
            Label1.Text = ""
            Label10.Enabled = False
            Label16.Enabled = False
            Label12.Enabled = False
            Label22.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox3.Text = ""
            GroupBox2.Text = ""
            Label13.Text = ""
            Label54.Text = ""
            Label6.Text = ""
            Label7.Text = ""
            ' The frequency labels are hidden only when Close reports success.
            If obj.Close() = True Then
                Label11.Visible = False
                Label3.Visible = False
            End If
            Timer3.Enabled = False
            Timer1.Enabled = False
            ProgressBar1.Value = 0
            ProgressBar2.Value = 0
            ' Zero baselines make Timer1's first tick after a reconnect start from a zero
            ' difference.
            dblHosei_RX0 = 0
            dblHosei_TX0 = 0

        End If

    End Sub

    'SUB周波数SELECT
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Refreshes SUB: selects it, reads its mode and frequency, and sets strSB_F. It does not
        ' select MAIN again afterwards, so with correction on, the next Timer3 poll finds SUB
        ' selected and pauses correction.
        Call SUB_BAND_SEL()          'Sub Band Select
        Call Nop8()        'Interval
        obj.Read_I(byt)     'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納

        'READ MODE
        Call READ_MODE()
        Call Nop2()
        obj.Read_I(byt)        'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        Label7.Text = ""
        If Mid(RD_hex, 1, 12) = "FEFEE0A20400" Then Label7.Text = "LSB"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20401" Then Label7.Text = "USB"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20402" Then Label7.Text = "AM"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20403" Then Label7.Text = "CW"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20404" Then Label7.Text = "RTTY"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20405" Then Label7.Text = "FM"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20407" Then Label7.Text = "CW-R"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20408" Then Label7.Text = "RTTY-R"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20417" Then Label7.Text = "DV"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20422" Then Label7.Text = "DD"

        Call READ_F()     'Read
        Call Nop1()        'Interval
        obj.Read_I(byt)       'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
            strSB_FRQ(0) = Mid(RD_hex, 11, 1)   'SUB 1HzとHzの一の位
            strSB_FRQ(1) = Mid(RD_hex, 12, 1)   'SUB Hzの十と百の位
            strSB_FRQ(2) = Mid(RD_hex, 13, 1)   'SUB kHzの一と十の位 
            strSB_FRQ(3) = Mid(RD_hex, 14, 1)   'SUB kHzの百と千の位
            strSB_FRQ(4) = Mid(RD_hex, 15, 1)   'SUB MHzの一と十の位
            strSB_FRQ(5) = Mid(RD_hex, 16, 1)   'SUB MHzの百と千の位
            strSB_FRQ(6) = Mid(RD_hex, 17, 1)   'SUB GHzの一と十の位
            strSB_FRQ(7) = Mid(RD_hex, 18, 1)   'SUB GHzの百と千の位
            strSB_FRQ(8) = Mid(RD_hex, 19, 1)   'SUB THzの一と十の位
            strSB_FRQ(9) = Mid(RD_hex, 20, 1)   'SUB THzの百と千の位
        End If


        Label11.Enabled = False
        Label3.Enabled = True

        If strSB_FRQ(8) = "0" Then
            Label3.Text = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
            ' strSB_F takes the same leading characters shown at the front of the label, e.g. "14"
            ' for the 145.805 example, which matches str144M.
            strSB_F = strSB_FRQ(9) & strSB_FRQ(6)
        Else
            Label3.Text = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
            strSB_F = strSB_FRQ(8) & strSB_FRQ(9)
        End If

    End Sub

    'MAIN周波数SELECT
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Refreshes MAIN the same way and sets strMB_F; the selection at the end repeats the one
        ' made at the start.
        Call MAIN_BAND_SEL()          'MAIN BAND SELECT
        Call Nop7()        'Interval
        obj.Read_I(byt)     'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納

        'READ MODE
        Call READ_MODE()
        Call Nop2()
        obj.Read_I(byt)        'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        Label6.Text = ""
        If Mid(RD_hex, 1, 12) = "FEFEE0A20400" Then Label6.Text = "LSB"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20401" Then Label6.Text = "USB"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20402" Then Label6.Text = "AM"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20403" Then Label6.Text = "CW"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20404" Then Label6.Text = "RTTY"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20405" Then Label6.Text = "FM"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20407" Then Label6.Text = "CW-R"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20408" Then Label6.Text = "RTTY-R"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20417" Then Label6.Text = "DV"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20422" Then Label6.Text = "DD"

        Call READ_F()     'Read
        Call Nop1()        'Interval
        obj.Read_I(byt)       'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
            strMB_FRQ(0) = Mid(RD_hex, 11, 1)   'MAIN 1HzとHzの一の位
            strMB_FRQ(1) = Mid(RD_hex, 12, 1)   'MAIN Hzの十と百の位
            strMB_FRQ(2) = Mid(RD_hex, 13, 1)   'MAIN kHzの一と十の位 
            strMB_FRQ(3) = Mid(RD_hex, 14, 1)   'MAIN kHzの百と千の位
            strMB_FRQ(4) = Mid(RD_hex, 15, 1)   'MAIN MHzの一と十の位
            strMB_FRQ(5) = Mid(RD_hex, 16, 1)   'MAIN MHzの百と千の位
            strMB_FRQ(6) = Mid(RD_hex, 17, 1)   'MAIN GHzの一と十の位
            strMB_FRQ(7) = Mid(RD_hex, 18, 1)   'MAIN GHzの百と千の位
            strMB_FRQ(8) = Mid(RD_hex, 19, 1)   'MAIN THzの一と十の位
            strMB_FRQ(9) = Mid(RD_hex, 20, 1)   'MAIN THzの百と千の位
        End If

        Label11.Enabled = True
        Label3.Enabled = False

        If strMB_FRQ(8) = "0" Then
            Label11.Text = strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & "." & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & "." & strMB_FRQ(3) & strMB_FRQ(0) 'MAIN周波数の表示  MHz.1kHzまで表記
            strMB_F = strMB_FRQ(9) & strMB_FRQ(6)
        Else
            Label11.Text = strMB_FRQ(8) & strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & "." & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & "." & strMB_FRQ(3) & strMB_FRQ(0) 'MAIN周波数の表示  MHz.1kHzまで表記
            strMB_F = strMB_FRQ(8) & strMB_FRQ(9)
        End If

        Call MAIN_BAND_SEL()           'MAIN BAND SELECT
        Call Nop7()        'Interval
        obj.Read_I(byt)    'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納

    End Sub

    ''' <summary>
    ''' Toggles the radio's satellite mode. Entering needs a connection; every other case takes the
    ''' exit branch and sends SAT_OFF. Either way both bands are read again afterwards and strMB_F
    ''' and strSB_F are set, with MAIN selected at the end.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        'CI-V通信またはサテライト運用モードの開始と切断：衛星モードの発動と停止などなど
        Button4.Enabled = True
        Button5.Enabled = True
        Label4.Text = "サテライトモード"
        If booSAT = False And booCI_V = True Then
            booSAT = True
            Call SAT_ON()        'SAT MODE ON
            Call Nop5()      'Interval
            obj.Read_I(byt)     'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納
            Button12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
            Button12.ForeColor = System.Drawing.Color.Red
            Label11.Visible = True
            Label3.Visible = True

            ' In satellite mode the MAIN band is labelled as the receive side and SUB as the
            ' transmit side, which is how Timer1 treats them.
            Label2.Text = "RX"
            Label1.Text = "TX"
            GroupBox3.Text = "RX"
            GroupBox2.Text = "TX"

            GroupBox4.Enabled = True

        Else
            ' Leaving satellite mode also stops correction and zeroes every accumulator and
            ' baseline, so entering it again starts fresh.
            booSAT = False
            booDop = False

            Label4.Text = ""

            Button4.Enabled = False
            Button5.Enabled = False
            Call SAT_OFF()           'SAT mode OFF
            Call Nop6()       'Interval
            obj.Read_I(byt)       'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            dblDopDiff_RX10hz = 0
            dblDopDiff_TX10hz = 0
            dblDopDiff_TRX10hz = 0
            Label14.Text = "0Hz"
            Label9.Text = "0Hz"

            Button12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
            Button12.ForeColor = System.Drawing.SystemColors.ControlText
            Label2.Text = "MAIN"
            Label1.Text = "SUB"
            GroupBox3.Text = "MAIN"
            GroupBox2.Text = "SUB"
            GroupBox4.Enabled = False
            Label13.Text = ""
            Label54.Text = ""
            dblHosei_RX0 = 0
            dblHosei_TX0 = 0
            ProgressBar1.Value = 0
            ProgressBar2.Value = 0
            Timer4.Enabled = False
            Timer1.Enabled = False
        End If

        ' Both bands are read again after the switch, so the labels and band codes reflect the
        ' radio's state after the command.
        Call MAIN_BAND_SEL()           'MAIN BAND SELECT
        Call Nop7()        'Interval
        obj.Read_I(byt)    'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納

        'READ MODE
        Call READ_MODE()
        Call Nop2()
        obj.Read_I(byt)        'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        Label6.Text = ""
        If Mid(RD_hex, 1, 12) = "FEFEE0A20400" Then Label6.Text = "LSB"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20401" Then Label6.Text = "USB"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20402" Then Label6.Text = "AM"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20403" Then Label6.Text = "CW"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20404" Then Label6.Text = "RTTY"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20405" Then Label6.Text = "FM"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20407" Then Label6.Text = "CW-R"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20408" Then Label6.Text = "RTTY-R"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20417" Then Label6.Text = "DV"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20422" Then Label6.Text = "DD"

        'MAIN Frequency READ
        Call READ_F()     'Read
        Call Nop1()        'Interval
        obj.Read_I(byt)       'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
            strMB_FRQ(0) = Mid(RD_hex, 11, 1)   'MAIN 1HzとHzの一の位
            strMB_FRQ(1) = Mid(RD_hex, 12, 1)   'MAIN Hzの十と百の位
            strMB_FRQ(2) = Mid(RD_hex, 13, 1)   'MAIN kHzの一と十の位 
            strMB_FRQ(3) = Mid(RD_hex, 14, 1)   'MAIN kHzの百と千の位
            strMB_FRQ(4) = Mid(RD_hex, 15, 1)   'MAIN MHzの一と十の位
            strMB_FRQ(5) = Mid(RD_hex, 16, 1)   'MAIN MHzの百と千の位
            strMB_FRQ(6) = Mid(RD_hex, 17, 1)   'MAIN GHzの一と十の位
            strMB_FRQ(7) = Mid(RD_hex, 18, 1)   'MAIN GHzの百と千の位
            strMB_FRQ(8) = Mid(RD_hex, 19, 1)   'MAIN THzの一と十の位
            strMB_FRQ(9) = Mid(RD_hex, 20, 1)   'MAIN THzの百と千の位
        End If
        If Mid(RD_hex, 1, 14) = "FEFEE0A203FFFD" Then
            strMB_FRQ(0) = "-"
            strMB_FRQ(1) = "-"
            strMB_FRQ(2) = "-"
            strMB_FRQ(3) = "-"
            strMB_FRQ(4) = "-"
            strMB_FRQ(5) = "-"
            strMB_FRQ(6) = "-"
            strMB_FRQ(7) = "-"
            strMB_FRQ(8) = "-"
            strMB_FRQ(9) = "-"
        End If

        Label11.Enabled = True
        Label3.Enabled = False

        If strMB_FRQ(8) = "0" Then
            Label11.Text = strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & "." & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & "." & strMB_FRQ(3) & strMB_FRQ(0) 'MAIN周波数の表示  MHz.1kHzまで表記
            strMB_F = strMB_FRQ(9) & strMB_FRQ(6)
        Else
            Label11.Text = strMB_FRQ(8) & strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & "." & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & "." & strMB_FRQ(3) & strMB_FRQ(0) 'MAIN周波数の表示  MHz.1kHzまで表記
            strMB_F = strMB_FRQ(8) & strMB_FRQ(9)
        End If

        'SUB BAND SELECT
        Call SUB_BAND_SEL()           'SUB BAND SELECT
        Call Nop8()        'Interval
        obj.Read_I(byt)    'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納

        'READ MODE
        Call READ_MODE()
        Call Nop2()
        obj.Read_I(byt)        'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        Label7.Text = ""
        If Mid(RD_hex, 1, 12) = "FEFEE0A20400" Then Label7.Text = "LSB"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20401" Then Label7.Text = "USB"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20402" Then Label7.Text = "AM"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20403" Then Label7.Text = "CW"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20404" Then Label7.Text = "RTTY"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20405" Then Label7.Text = "FM"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20407" Then Label7.Text = "CW-R"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20408" Then Label7.Text = "RTTY-R"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20417" Then Label7.Text = "DV"
        If Mid(RD_hex, 1, 12) = "FEFEE0A20422" Then Label7.Text = "DD"

        'SUB Frequency Read
        Call READ_F()     'Read
        Call Nop1()        'Interval
        obj.Read_I(byt)       'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納
        If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
            strSB_FRQ(0) = Mid(RD_hex, 11, 1)   'SUB 1HzとHzの一の位
            strSB_FRQ(1) = Mid(RD_hex, 12, 1)   'SUB Hzの十と百の位
            strSB_FRQ(2) = Mid(RD_hex, 13, 1)   'SUB kHzの一と十の位 
            strSB_FRQ(3) = Mid(RD_hex, 14, 1)   'SUB kHzの百と千の位
            strSB_FRQ(4) = Mid(RD_hex, 15, 1)   'SUB MHzの一と十の位
            strSB_FRQ(5) = Mid(RD_hex, 16, 1)   'SUB MHzの百と千の位
            strSB_FRQ(6) = Mid(RD_hex, 17, 1)   'SUB GHzの一と十の位
            strSB_FRQ(7) = Mid(RD_hex, 18, 1)   'SUB GHzの百と千の位
            strSB_FRQ(8) = Mid(RD_hex, 19, 1)   'SUB THzの一と十の位
            strSB_FRQ(9) = Mid(RD_hex, 20, 1)   'SUB THzの百と千の位
        End If
        If Mid(RD_hex, 1, 14) = "FEFEE0A203FFFD" Then
            strSB_FRQ(0) = "-"
            strSB_FRQ(1) = "-"
            strSB_FRQ(2) = "-"
            strSB_FRQ(3) = "-"
            strSB_FRQ(4) = "-"
            strSB_FRQ(5) = "-"
            strSB_FRQ(6) = "-"
            strSB_FRQ(7) = "-"
            strSB_FRQ(8) = "-"
            strSB_FRQ(9) = "-"
        End If


        Label11.Enabled = False
        Label3.Enabled = True

        If strSB_FRQ(8) = "0" Then
            Label3.Text = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
            strSB_F = strSB_FRQ(9) & strSB_FRQ(6)
        Else
            Label3.Text = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
            strSB_F = strSB_FRQ(8) & strSB_FRQ(9)
        End If

        'MAIN BAND SELECT
        Call MAIN_BAND_SEL()           'MAIN BAND SELECT
        Call Nop7()        'Interval
        obj.Read_I(byt)    'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納

        Label11.Enabled = True
        Label3.Enabled = False

    End Sub

    'ドップラーシフト補正ＯＮ
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Only sets the flag and starts Timer1. The baselines are not touched, so the first tick
        ' starts from a zero difference only when they were cleared before, as Button15,
        ' Button12's exit branch and a disconnect all do.
        booDop = True
        Timer1.Enabled = True
    End Sub

    'ドップラーシフト補正ＯＦＦ
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Stops correction and clears baselines and accumulators, so leftover fractions are
        ' dropped rather than applied the next time correction is on.
        booDop = False
        Timer1.Enabled = False
        Timer4.Enabled = False
        Button13.Text = "ON"
        dblHosei_RX0 = 0
        dblHosei_TX0 = 0
        dblDopDiff_TX10hz = 0
        dblDopDiff_RX10hz = 0
        dblDopDiff_TRX10hz = 0
    End Sub

    'ドップラーシフト補正プログラム
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs one correction step. It derives each band's nominal frequency from the band codes,
        ' computes each side's full shift and its change since the previous tick, and adds the
        ' change to an accumulator chosen by ComboBox5's index. Once an accumulator passes 0.01 it
        ' writes a corrected frequency: index 0 steers both bands, index 1 only SUB, index 2 only
        ' MAIN. The current shifts become the baseline at the end.
        Dim intPDvalue As Integer = 500     'ドップラープログレスMAX値
        Dim intPDvalue2 As Integer = 500    'ドップラープログレスMAX値
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = intPDvalue
        ProgressBar2.Minimum = 0
        ProgressBar2.Maximum = intPDvalue2
        Dim Hohsei As Integer
        ' An index other than 0, 1 or 2 matches no branch below, so only the baselines advance.
        Hohsei = ComboBox5.SelectedIndex

        If strMB_F = str144M Then dblFREQ_RX = 145.8 'MAIN周波数 145.8
        If strMB_F = str430M Then dblFREQ_RX = 436.0 'MAIN周波数 436.0
        If strMB_F = str1_2G Then dblFREQ_RX = 1260.0 'MAIN周波数 1260
        If strSB_F = str144M Then dblFREQ_TX = 145.8 'SUB周波数 145.8
        If strSB_F = str430M Then dblFREQ_TX = 436.0 'SUB周波数 436.0
        If strSB_F = str1_2G Then dblFREQ_TX = 1260.0 'SUB周波数 1260

        ' Example: 436.0 with dblRSpeed 3 gives -436 * 3 / 300000 = -0.00436; a negative dblRSpeed
        ' flips the sign.
        dblDop_RX = -dblFREQ_RX * dblRSpeed / 300000 'ドップラー補正量
        dblDop_TX = -dblFREQ_TX * dblRSpeed / 300000 'ドップラー補正量

        dblHosei_RX1 = dblDop_RX
        dblHosei_TX1 = dblDop_TX

        ' With no baseline yet (0), or with dblRSpeed 0, the baseline is set to the current value,
        ' so the difference below is 0 and nothing accumulates on that tick.
        If dblHosei_RX0 = 0 Or dblRSpeed = 0 Then dblHosei_RX0 = dblHosei_RX1
        If dblHosei_TX0 = 0 Or dblRSpeed = 0 Then dblHosei_TX0 = dblHosei_TX1
        ' Example: previous -0.00436 and current -0.00440 give a change of -0.00004.
        dblDopDiff_RX = dblHosei_RX1 - dblHosei_RX0
        dblDopDiff_TX = dblHosei_TX1 - dblHosei_TX0

        If Hohsei = 0 Then  'MHz単位ドップラーシフト/レート　正負符号付
            Label13.Text = Format(dblDop_RX, "0.00") & "kHz"
            Label54.Text = Format(dblDop_TX, "0.00") & "kHz"
            Label14.Text = "0Hz"
            ' Receive changes are added here; the transmit side below subtracts its change
            ' instead.
            dblDopDiff_RX10hz = dblDopDiff_RX10hz + dblDopDiff_RX
            ' Bar length is the accumulator times 10000, capped at 500, so the bar fills at a
            ' magnitude of 0.05; e.g. 0.0023 shows 23.
            If Math.Abs(dblDopDiff_RX10hz * 10000) >= intPDvalue Then
                ProgressBar1.Value = intPDvalue
            Else
                ProgressBar1.Value = Math.Abs(dblDopDiff_RX10hz * 10000)
            End If
            ' The check is a magnitude above 0.01. Example: 0.0123 passes; Format gives "0.01",
            ' times 1000 is 10, so Label14 reads 10Hz and 10 is added to the frequency number.
            If Math.Abs(dblDopDiff_RX10hz * 1000) > 10 Then
                booMHosei = True
                Label14.Text = Format(dblDopDiff_RX10hz, "0.00") * 1000 & "Hz"
                If strMB_F = str144M Or strMB_F = str430M Then
                    ' Nine digits for the 144 and 430 bands: elements 9,6,7,4,5,2,3,0 and then "0"
                    ' in place of element 1. Example: 145.805.00 gives "145805000"; adding 10
                    ' gives 145805010, and the leading "0" makes "0145805010", ten characters for
                    ' MAIN_F_DATA_SET.
                    strRXf = strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & strMB_FRQ(3) & strMB_FRQ(0) & "0"
                    ' The Format result times 1000 becomes a Double by implicit conversion, and
                    ' the sum becomes an Integer again, so the correction moves the number in
                    ' whole units of its last digit.
                    intRXf = Integer.Parse(strRXf) + Format(dblDopDiff_RX10hz, "0.00") * 1000
                    strRXf = intRXf.ToString
                    strRXf = "0" & strRXf
                ElseIf strMB_F = str1_2G Then
                    ' For the 1.2G code element 8 is part of the number, which gives ten digits
                    ' without a leading zero.
                    strRXf = strMB_FRQ(8) & strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & strMB_FRQ(3) & strMB_FRQ(0) & "0"
                    intRXf = Integer.Parse(strRXf) + Format(dblDopDiff_RX10hz, "0.00") * 1000
                    strRXf = intRXf.ToString
                Else
                    ' An unrecognised MAIN band code ends the tick here, before the baselines are
                    ' advanced at the end, so the next tick measures its change from the older
                    ' baseline.
                    Exit Sub
                End If

                ' MAIN_F_DATA_SET and SUB_F_DATA_SET send the same command and differ only in the
                ' source string, so the band selected just before the write decides which band is
                ' written.
                Call MAIN_BAND_SEL()           'MAIN BAND SELECT
                Call Nop7()        'Interval
                obj.Read_I(byt)    'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納
                Call MAIN_F_DATA_SET()            'MAIN周波数の書き込み
                Call Nop9()  'Interval
                obj.Read_I(byt)       'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納

                ' Removes only the amount written: 0.0123 - 0.01 leaves 0.0023 to carry into the
                ' next tick. Both sign cases subtract the rounded value in the same way, and an
                ' exact 0 is left alone.
                If dblDopDiff_RX10hz > 0 Then dblDopDiff_RX10hz = dblDopDiff_RX10hz - Format(dblDopDiff_RX10hz, "0.00")
                If dblDopDiff_RX10hz < 0 Then dblDopDiff_RX10hz = dblDopDiff_RX10hz - Format(dblDopDiff_RX10hz, "0.00")
            End If

            Label9.Text = "0Hz"
            ' The transmit change is subtracted, so a change of -0.00004 raises this total by
            ' 0.00004.
            dblDopDiff_TX10hz = dblDopDiff_TX10hz - dblDopDiff_TX
            If Math.Abs(dblDopDiff_TX10hz * 10000) >= intPDvalue2 Then
                ProgressBar2.Value = intPDvalue2
            Else
                ProgressBar2.Value = Math.Abs(dblDopDiff_TX10hz * 10000)
            End If
            If Math.Abs(dblDopDiff_TX10hz * 1000) > 10 Then
                Label9.Text = Format(dblDopDiff_TX10hz, "0.00") * 1000 & "Hz" 'MHz単位ドップラーシフト/レート　正負符号付

                ' SUB is selected and its frequency read again before the write, so the correction
                ' is added to the value the radio reports now rather than to digits from an
                ' earlier poll.
                Call SUB_BAND_SEL()           'SUB BAND SELECT
                Call Nop8()        'Interval
                obj.Read_I(byt)    'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納
                Label11.Enabled = False
                Label3.Enabled = True

                Call READ_F()     'Read
                Call Nop1()        'Interval
                obj.Read_I(byt)       'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納
                If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
                    strSB_FRQ(0) = Mid(RD_hex, 11, 1)   'SUB 1HzとHzの一の位
                    strSB_FRQ(1) = Mid(RD_hex, 12, 1)   'SUB Hzの十と百の位
                    strSB_FRQ(2) = Mid(RD_hex, 13, 1)   'SUB kHzの一と十の位 
                    strSB_FRQ(3) = Mid(RD_hex, 14, 1)   'SUB kHzの百と千の位
                    strSB_FRQ(4) = Mid(RD_hex, 15, 1)   'SUB MHzの一と十の位
                    strSB_FRQ(5) = Mid(RD_hex, 16, 1)   'SUB MHzの百と千の位
                    strSB_FRQ(6) = Mid(RD_hex, 17, 1)   'SUB GHzの一と十の位
                    strSB_FRQ(7) = Mid(RD_hex, 18, 1)   'SUB GHzの百と千の位
                    strSB_FRQ(8) = Mid(RD_hex, 19, 1)   'SUB THzの一と十の位
                    strSB_FRQ(9) = Mid(RD_hex, 20, 1)   'SUB THzの百と千の位
                End If
                If strSB_FRQ(8) = "0" Then
                    Label3.Text = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                    strSB_F = strSB_FRQ(9) & strSB_FRQ(6)
                Else
                    Label3.Text = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                    strSB_F = strSB_FRQ(8) & strSB_FRQ(9)
                End If

                ' Same digit layout as the MAIN case above, built from strSB_FRQ.
                If strSB_F = str144M Or strSB_F = str430M Then  'MHz単位ドップラーシフト/レート　正負符号付（3行）
                    strTXf = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & strSB_FRQ(3) & strSB_FRQ(0) & "0"
                    intTXf = Integer.Parse(strTXf) + Format(dblDopDiff_TX10hz, "0.00") * 1000
                    strTXf = intTXf.ToString 'strTXf を文字に変換
                    strTXf = "0" & strTXf
                ElseIf strSB_F = str1_2G Then
                    strTXf = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & strSB_FRQ(3) & strSB_FRQ(0) & "0"
                    intTXf = Integer.Parse(strTXf) + Format(dblDopDiff_TX10hz, "0.00") * 1000
                    strTXf = intTXf.ToString 'strTXf を文字に変換
                Else
                    Exit Sub
                End If
                ' After the write, SUB is read back so Label3 and strSB_FRQ show the corrected
                ' value. MAIN is then selected again; otherwise the next Timer3 poll would find
                ' SUB selected and pause correction.
                Call SUB_F_DATA_SET()            'SUB周波数の書き込み
                Call Nop10()  'Interval
                obj.Read_I(byt)       'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納 

                Call READ_F()     'Read
                Call Nop1()        'Interval
                obj.Read_I(byt)       'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納
                If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
                    strSB_FRQ(0) = Mid(RD_hex, 11, 1)   'SUB 1HzとHzの一の位
                    strSB_FRQ(1) = Mid(RD_hex, 12, 1)   'SUB Hzの十と百の位
                    strSB_FRQ(2) = Mid(RD_hex, 13, 1)   'SUB kHzの一と十の位 
                    strSB_FRQ(3) = Mid(RD_hex, 14, 1)   'SUB kHzの百と千の位
                    strSB_FRQ(4) = Mid(RD_hex, 15, 1)   'SUB MHzの一と十の位
                    strSB_FRQ(5) = Mid(RD_hex, 16, 1)   'SUB MHzの百と千の位
                    strSB_FRQ(6) = Mid(RD_hex, 17, 1)   'SUB GHzの一と十の位
                    strSB_FRQ(7) = Mid(RD_hex, 18, 1)   'SUB GHzの百と千の位
                    strSB_FRQ(8) = Mid(RD_hex, 19, 1)   'SUB THzの一と十の位
                    strSB_FRQ(9) = Mid(RD_hex, 20, 1)   'SUB THzの百と千の位
                End If
                If strSB_FRQ(8) = "0" Then
                    Label3.Text = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                    strSB_F = strSB_FRQ(9) & strSB_FRQ(6)
                Else
                    Label3.Text = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                    strSB_F = strSB_FRQ(8) & strSB_FRQ(9)
                End If

                Call MAIN_BAND_SEL()           'MAIN BAND SELECT
                Call Nop7()        'Interval
                obj.Read_I(byt)    'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納

                If dblDopDiff_TX10hz > 0 Then dblDopDiff_TX10hz = dblDopDiff_TX10hz - Format(dblDopDiff_TX10hz, "0.00")
                If dblDopDiff_TX10hz < 0 Then dblDopDiff_TX10hz = dblDopDiff_TX10hz - Format(dblDopDiff_TX10hz, "0.00")
            End If
        End If

        ' Receive-fixed: the combined change, receive minus transmit, is applied to SUB only and
        ' MAIN is left as it is. ProgressBar1 stays at 0 and only ProgressBar2 shows the combined
        ' total.
        If Hohsei = 1 Then  'MHz単位ドップラーシフト/レート　正負符号付（6行）
            Label13.Text = Format(dblDop_RX, "0.00") & "kHz"
            Label54.Text = Format(dblDop_TX, "0.00") & "kHz"
            ProgressBar1.Value = 0
            Label14.Text = "0Hz"
            Label9.Text = "0Hz"

            ' Example: a receive change of -0.00004 and a transmit change of -0.00001 give 0 -
            ' (-0.00001) + (-0.00004) = -0.00003.
            dblDopDiff_TRX10hz = dblDopDiff_TRX10hz - dblDopDiff_TX + dblDopDiff_RX
            If Math.Abs(dblDopDiff_TRX10hz * 10000) >= intPDvalue2 Then
                ProgressBar2.Value = intPDvalue2
            Else
                ProgressBar2.Value = Math.Abs(dblDopDiff_TRX10hz * 10000)
            End If
            ' Same 0.01 check, write sequence and remainder handling as the transmit part of index
            ' 0, driven by the combined total.
            If Math.Abs(dblDopDiff_TRX10hz * 1000) > 10 Then

                Call SUB_BAND_SEL()           'SUB BAND SELECT
                Call Nop8()        'Interval
                obj.Read_I(byt)    'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納
                Label11.Enabled = False
                Label3.Enabled = True

                Call READ_F()     'Read
                Call Nop1()        'Interval
                obj.Read_I(byt)       'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納

                If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
                    strSB_FRQ(0) = Mid(RD_hex, 11, 1)   'SUB 1HzとHzの一の位
                    strSB_FRQ(1) = Mid(RD_hex, 12, 1)   'SUB Hzの十と百の位
                    strSB_FRQ(2) = Mid(RD_hex, 13, 1)   'SUB kHzの一と十の位 
                    strSB_FRQ(3) = Mid(RD_hex, 14, 1)   'SUB kHzの百と千の位
                    strSB_FRQ(4) = Mid(RD_hex, 15, 1)   'SUB MHzの一と十の位
                    strSB_FRQ(5) = Mid(RD_hex, 16, 1)   'SUB MHzの百と千の位
                    strSB_FRQ(6) = Mid(RD_hex, 17, 1)   'SUB GHzの一と十の位
                    strSB_FRQ(7) = Mid(RD_hex, 18, 1)   'SUB GHzの百と千の位
                    strSB_FRQ(8) = Mid(RD_hex, 19, 1)   'SUB THzの一と十の位
                    strSB_FRQ(9) = Mid(RD_hex, 20, 1)   'SUB THzの百と千の位
                End If

                If strSB_FRQ(8) = "0" Then
                    Label3.Text = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                    strSB_F = strSB_FRQ(9) & strSB_FRQ(6)
                Else
                    Label3.Text = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                    strSB_F = strSB_FRQ(8) & strSB_FRQ(9)
                End If

                If strSB_F = str144M Or strSB_F = str430M Then  'MHz単位ドップラーシフト/レート　正負符号付（3行）
                    strTXf = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & strSB_FRQ(3) & strSB_FRQ(0) & "0"
                    intTXf = Integer.Parse(strTXf) + Format(dblDopDiff_TRX10hz, "0.00") * 1000
                    strTXf = intTXf.ToString 'strTXf を文字に変換
                    strTXf = "0" & strTXf
                ElseIf strSB_F = str1_2G Then
                    strTXf = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & strSB_FRQ(3) & strSB_FRQ(0) & "0"
                    intTXf = Integer.Parse(strTXf) + Format(dblDopDiff_TRX10hz, "0.00") * 1000
                    strTXf = intTXf.ToString 'strTXf を文字に変換
                Else
                    Exit Sub
                End If

                Label9.Text = Format(dblDopDiff_TRX10hz, "0.00") * 1000 & "Hz" 'MHz単位ドップラーシフト/レート　正負符号付

                Call SUB_F_DATA_SET()            'SUB周波数の書き込み
                Call Nop10()  'Interval
                obj.Read_I(byt)       'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納

                Call READ_F()     'Read
                Call Nop1()        'Interval
                obj.Read_I(byt)       'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納
                If Mid(RD_hex, 1, 10) = "FEFEE0A203" Then
                    strSB_FRQ(0) = Mid(RD_hex, 11, 1)   'SUB 1HzとHzの一の位
                    strSB_FRQ(1) = Mid(RD_hex, 12, 1)   'SUB Hzの十と百の位
                    strSB_FRQ(2) = Mid(RD_hex, 13, 1)   'SUB kHzの一と十の位 
                    strSB_FRQ(3) = Mid(RD_hex, 14, 1)   'SUB kHzの百と千の位
                    strSB_FRQ(4) = Mid(RD_hex, 15, 1)   'SUB MHzの一と十の位
                    strSB_FRQ(5) = Mid(RD_hex, 16, 1)   'SUB MHzの百と千の位
                    strSB_FRQ(6) = Mid(RD_hex, 17, 1)   'SUB GHzの一と十の位
                    strSB_FRQ(7) = Mid(RD_hex, 18, 1)   'SUB GHzの百と千の位
                    strSB_FRQ(8) = Mid(RD_hex, 19, 1)   'SUB THzの一と十の位
                    strSB_FRQ(9) = Mid(RD_hex, 20, 1)   'SUB THzの百と千の位
                End If

                If strSB_FRQ(8) = "0" Then
                    Label3.Text = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                    strSB_F = strSB_FRQ(9) & strSB_FRQ(6)
                Else
                    Label3.Text = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                    strSB_F = strSB_FRQ(8) & strSB_FRQ(9)
                End If

                Call MAIN_BAND_SEL()           'MAIN BAND SELECT
                Call Nop7()        'Interval
                obj.Read_I(byt)    'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納

                If dblDopDiff_TRX10hz > 0 Then dblDopDiff_TRX10hz = dblDopDiff_TRX10hz - Format(dblDopDiff_TRX10hz, "0.00")
                If dblDopDiff_TRX10hz < 0 Then dblDopDiff_TRX10hz = dblDopDiff_TRX10hz - Format(dblDopDiff_TRX10hz, "0.00")
            End If

        End If

        ' Transmit-fixed: the same combined total is applied to MAIN only, ProgressBar2 stays at
        ' 0, and booMHosei is set before the write as in index 0.
        If Hohsei = 2 Then  'MHz単位ドップラーシフト/レート　正負符号付（6行）
            Label13.Text = Format(dblDop_RX, "0.00") & "KHz"
            Label54.Text = Format(dblDop_TX, "0.00") & "KHz"
            ProgressBar2.Value = 0
            Label9.Text = "0Hz"
            Label14.Text = "0Hz"

            dblDopDiff_TRX10hz = dblDopDiff_TRX10hz - dblDopDiff_TX + dblDopDiff_RX
            If Math.Abs(dblDopDiff_TRX10hz * 10000) >= intPDvalue Then
                ProgressBar1.Value = intPDvalue
            Else
                ProgressBar1.Value = Math.Abs(dblDopDiff_TRX10hz * 10000)
            End If
            If Math.Abs(dblDopDiff_TRX10hz * 1000) > 10 Then
                booMHosei = True
                Label14.Text = Format(dblDopDiff_TRX10hz, "0.00") * 1000 & "Hz" 'MHz単位ドップラーシフト/レート　正負符号付（３行）

                If strMB_F = str144M Or strMB_F = str430M Then  'MHz単位ドップラーシフト/レート　正負符号付（３行）
                    strRXf = strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & strMB_FRQ(3) & strMB_FRQ(0) & "0"
                    intRXf = Integer.Parse(strRXf) + Format(dblDopDiff_TRX10hz, "0.00") * 1000
                    strRXf = intRXf.ToString
                    strRXf = "0" & strRXf
                ElseIf strMB_F = str1_2G Then
                    strRXf = strMB_FRQ(8) & strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & strMB_FRQ(3) & strMB_FRQ(0) & "0"
                    intRXf = Integer.Parse(strRXf) + Format(dblDopDiff_TRX10hz, "0.00") * 1000
                    strRXf = intRXf.ToString
                Else
                    Exit Sub
                End If
                Call MAIN_BAND_SEL()           'MAIN BAND SELECT
                Call Nop7()        'Interval
                obj.Read_I(byt)    'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納
                Call MAIN_F_DATA_SET()           'MAIN周波数の書き込み
                Call Nop9()  'Interval
                obj.Read_I(byt)       'Read Interval
                RD_hex = ByteToHex(byt)   'データの変換、格納

                If dblDopDiff_TRX10hz > 0 Then dblDopDiff_TRX10hz = dblDopDiff_TRX10hz - Format(dblDopDiff_TRX10hz, "0.00")
                If dblDopDiff_TRX10hz < 0 Then dblDopDiff_TRX10hz = dblDopDiff_TRX10hz - Format(dblDopDiff_TRX10hz, "0.00")
            End If

        End If

        ' Advancing the baseline on every completed tick makes each difference cover exactly one
        ' tick; the Exit Sub paths above skip this step.
        dblHosei_RX0 = dblHosei_RX1
        dblHosei_TX0 = dblHosei_TX1
    End Sub

    'ドップラーシフト補正：機能選択ボタンのフォント設定
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Runs from Load until the form closes and only restyles the two buttons from booDop; it
        ' sends nothing to the radio.
        If booDop Then
            Button13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
            Button13.ForeColor = System.Drawing.Color.Red
            Button15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular)
            Button15.ForeColor = System.Drawing.SystemColors.ControlText
        Else
            Button13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular)
            Button13.ForeColor = System.Drawing.SystemColors.ControlText
            Button15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
            Button15.ForeColor = System.Drawing.Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' Polls which band the radio has selected, then reads that band's mode and frequency again. On
    ''' MAIN it resumes correction if it is on and spots dial movement by comparing frequency
    ''' replies; on SUB it pauses correction and starts Timer4. The SUB check reads RD_hex after the
    ''' MAIN branch has replaced it with a frequency reply, which cannot start with the D2 01
    ''' prefix, so at most one branch runs per tick.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        Label11.Visible = True
        Label3.Visible = True

        'MAIN SUB SELECT
        Call READ_MS()          'MAIN/SUB 選択状態の読み込み
        Call Nop11()        'Interval
        obj.Read_I(byt)     'Read Interval
        RD_hex = ByteToHex(byt)   'データの変換、格納

        ' Selection reply: the four header bytes, command 07, subcommand D2, then 00 for MAIN.
        If Mid(RD_hex, 1, 14) = "FEFEE0A207D200" Then
            booMAIN = True
            ' Back on MAIN with correction on, Timer1 restarts and the blinking stops; the button
            ' text is set back in case Timer4 left it blank.
            If booDop Then
                Timer1.Enabled = True
                Timer4.Enabled = False
                Button13.Text = "ON"
            End If

            'MAIN BAND READ MODE
            Call READ_MODE()
            Call Nop2()
            obj.Read_I(byt)        'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納
            Label6.Text = ""
            If Mid(RD_hex, 1, 12) = "FEFEE0A20400" Then Label6.Text = "LSB"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20401" Then Label6.Text = "USB"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20402" Then Label6.Text = "AM"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20403" Then Label6.Text = "CW"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20404" Then Label6.Text = "RTTY"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20405" Then Label6.Text = "FM"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20407" Then Label6.Text = "CW-R"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20408" Then Label6.Text = "RTTY-R"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20417" Then Label6.Text = "DV"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20422" Then Label6.Text = "DD"

            'MAIN Frequency READ
            Call READ_F()     'Read
            Call Nop1()        'Interval
            obj.Read_I(byt)       'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            ' A changed frequency reply that this form did not cause is taken as a manual retune:
            ' correction pauses and all baselines and accumulators are zeroed so the shift is
            ' measured afresh. On a later poll with an unchanged reply, or right after a
            ' self-caused change, Timer1 restarts if booDop is set. The first poll after
            ' connecting also counts as a change, since RD_hex_MF0 starts as Nothing.
            If RD_hex <> RD_hex_MF0 And booMHosei = False Then
                Timer1.Enabled = False
                dblHosei_RX0 = 0
                dblHosei_TX0 = 0
                dblDopDiff_TX10hz = 0
                dblDopDiff_RX10hz = 0
                dblDopDiff_TRX10hz = 0
            ElseIf booDop Then
                Timer1.Enabled = True
                booMHosei = False
            End If

            ' The digits come from RD_hex_MF0, the reply stored on the previous MAIN poll, and it
            ' is replaced only after the label is built, so the display trails the radio by one
            ' poll.
            If Mid(RD_hex_MF0, 1, 10) = "FEFEE0A203" Then
                strMB_FRQ(0) = Mid(RD_hex_MF0, 11, 1)   'MAIN 1HzとHzの一の位
                strMB_FRQ(1) = Mid(RD_hex_MF0, 12, 1)   'MAIN Hzの十と百の位
                strMB_FRQ(2) = Mid(RD_hex_MF0, 13, 1)   'MAIN kHzの一と十の位 
                strMB_FRQ(3) = Mid(RD_hex_MF0, 14, 1)   'MAIN kHzの百と千の位
                strMB_FRQ(4) = Mid(RD_hex_MF0, 15, 1)   'MAIN MHzの一と十の位
                strMB_FRQ(5) = Mid(RD_hex_MF0, 16, 1)   'MAIN MHzの百と千の位
                strMB_FRQ(6) = Mid(RD_hex_MF0, 17, 1)   'MAIN GHzの一と十の位
                strMB_FRQ(7) = Mid(RD_hex_MF0, 18, 1)   'MAIN GHzの百と千の位
                strMB_FRQ(8) = Mid(RD_hex_MF0, 19, 1)   'MAIN THzの一と十の位
                strMB_FRQ(9) = Mid(RD_hex_MF0, 20, 1)   'MAIN THzの百と千の位
            End If

            ' An FF reply also stops Timer1, since there is no frequency to correct.
            If Mid(RD_hex_MF0, 1, 14) = "FEFEE0A203FFFD" Then
                Timer1.Enabled = False
                strMB_FRQ(0) = "-"
                strMB_FRQ(1) = "-"
                strMB_FRQ(2) = "-"
                strMB_FRQ(3) = "-"
                strMB_FRQ(4) = "-"
                strMB_FRQ(5) = "-"
                strMB_FRQ(6) = "-"
                strMB_FRQ(7) = "-"
                strMB_FRQ(8) = "-"
                strMB_FRQ(9) = "-"
            End If

            Label11.Enabled = True
            Label3.Enabled = False

            If strMB_FRQ(8) = "0" Then
                Label11.Text = strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & "." & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & "." & strMB_FRQ(3) & strMB_FRQ(0) 'MAIN周波数の表示  MHz.1kHzまで表記
                strMB_F = strMB_FRQ(9) & strMB_FRQ(6)
            Else
                Label11.Text = strMB_FRQ(8) & strMB_FRQ(9) & strMB_FRQ(6) & strMB_FRQ(7) & "." & strMB_FRQ(4) & strMB_FRQ(5) & strMB_FRQ(2) & "." & strMB_FRQ(3) & strMB_FRQ(0) 'MAIN周波数の表示  MHz.1kHzまで表記
                strMB_F = strMB_FRQ(8) & strMB_FRQ(9)
            End If

            RD_hex_MF0 = RD_hex
        End If

        ' Same selection reply ending in 01: SUB is selected.
        If Mid(RD_hex, 1, 14) = "FEFEE0A207D201" Then
            booMAIN = False
            ' Correction is suspended while SUB is selected: Timer1 stops, the accumulators and
            ' baselines restart from zero, and Button13's text blinks until MAIN is selected
            ' again.
            If booDop Then
                Timer1.Enabled = False
                Timer4.Enabled = True
                dblHosei_RX0 = 0
                dblHosei_TX0 = 0
                dblDopDiff_RX10hz = 0
                dblDopDiff_TX10hz = 0
                dblDopDiff_TRX10hz = 0
            End If

            'SUB BAND READ MODE
            Call READ_MODE()
            Call Nop2()
            obj.Read_I(byt)        'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納
            Label7.Text = ""
            If Mid(RD_hex, 1, 12) = "FEFEE0A20400" Then Label7.Text = "LSB"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20401" Then Label7.Text = "USB"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20402" Then Label7.Text = "AM"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20403" Then Label7.Text = "CW"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20404" Then Label7.Text = "RTTY"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20405" Then Label7.Text = "FM"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20407" Then Label7.Text = "CW-R"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20408" Then Label7.Text = "RTTY-R"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20417" Then Label7.Text = "DV"
            If Mid(RD_hex, 1, 12) = "FEFEE0A20422" Then Label7.Text = "DD"

            'SUB Frequency Read
            Call READ_F()     'Read
            Call Nop1()        'Interval
            obj.Read_I(byt)       'Read Interval
            RD_hex = ByteToHex(byt)   'データの変換、格納

            ' As on the MAIN side, the digits come from the previous SUB poll's reply in
            ' RD_hex_SF0; no change detection is done for SUB.
            If Mid(RD_hex_SF0, 1, 10) = "FEFEE0A203" Then
                strSB_FRQ(0) = Mid(RD_hex_SF0, 11, 1)   'SUB 1HzとHzの一の位
                strSB_FRQ(1) = Mid(RD_hex_SF0, 12, 1)   'SUB Hzの十と百の位
                strSB_FRQ(2) = Mid(RD_hex_SF0, 13, 1)   'SUB kHzの一と十の位 
                strSB_FRQ(3) = Mid(RD_hex_SF0, 14, 1)   'SUB kHzの百と千の位
                strSB_FRQ(4) = Mid(RD_hex_SF0, 15, 1)   'SUB MHzの一と十の位
                strSB_FRQ(5) = Mid(RD_hex_SF0, 16, 1)   'SUB MHzの百と千の位
                strSB_FRQ(6) = Mid(RD_hex_SF0, 17, 1)   'SUB GHzの一と十の位
                strSB_FRQ(7) = Mid(RD_hex_SF0, 18, 1)   'SUB GHzの百と千の位
                strSB_FRQ(8) = Mid(RD_hex_SF0, 19, 1)   'SUB THzの一と十の位
                strSB_FRQ(9) = Mid(RD_hex_SF0, 20, 1)   'SUB THzの百と千の位
            End If
            If Mid(RD_hex_SF0, 1, 14) = "FEFEE0A203FFFD" Then
                strSB_FRQ(0) = "-"
                strSB_FRQ(1) = "-"
                strSB_FRQ(2) = "-"
                strSB_FRQ(3) = "-"
                strSB_FRQ(4) = "-"
                strSB_FRQ(5) = "-"
                strSB_FRQ(6) = "-"
                strSB_FRQ(7) = "-"
                strSB_FRQ(8) = "-"
                strSB_FRQ(9) = "-"
            End If
            Label11.Enabled = False
            Label3.Enabled = True

            If strSB_FRQ(8) = "0" Then
                Label3.Text = strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                strSB_F = strSB_FRQ(9) & strSB_FRQ(6)
            Else
                Label3.Text = strSB_FRQ(8) & strSB_FRQ(9) & strSB_FRQ(6) & strSB_FRQ(7) & "." & strSB_FRQ(4) & strSB_FRQ(5) & strSB_FRQ(2) & "." & strSB_FRQ(3) & strSB_FRQ(0) 'SUB周波数の表示  MHz.1kHzまで表記
                strSB_F = strSB_FRQ(8) & strSB_FRQ(9)
            End If

            RD_hex_SF0 = RD_hex
        End If

    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Alternates Button13's text between empty and ON on each tick; Timer3 and Button15 stop
        ' it and put ON back.
        If booDopON Then
            Button13.Text = ""
            booDopON = False
        ElseIf booDopON = False Then
            Button13.Text = "ON"
            booDopON = True
        End If
    End Sub

    'SAT ON
    Private Sub SAT_ON()
        ' Every frame has the same layout: FE FE, A2, E0, the command bytes, then FD, one byte per
        ' Send_I call; the replies checked elsewhere begin FE FE E0 A2, with the two address bytes
        ' swapped. This frame sends command 16 5A with data 01, and SAT_OFF differs only in its 00
        ' data byte.
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(22)    '16
        obj.Send_I(90)    '5A
        obj.Send_I(1)     '01
        obj.Send_I(253)   'FD
    End Sub

    'SAT OFF
    Private Sub SAT_OFF()
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(22)    '16
        obj.Send_I(90)    '5A
        obj.Send_I(0)     '00
        obj.Send_I(253)   'FD
    End Sub

    'SAT READ
    Private Sub SAT_READ()
        ' Same command with no data byte before FD.
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(22)    '16
        obj.Send_I(90)    '5A
        obj.Send_I(253)   'FD
    End Sub
    ''' <summary>
    ''' Command 07 with subcommand D2 and value 00; SUB_BAND_SEL sends 01 instead, and READ_MS sends
    ''' D2 with no value, whose reply Timer3 matches against D2 00 or D2 01.
    ''' </summary>
    Private Sub MAIN_BAND_SEL()
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(7)     '07
        obj.Send_I(210)   'D2
        obj.Send_I(0)     '00
        obj.Send_I(253)   'FD
    End Sub

    Private Sub SUB_BAND_SEL()
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(7)     '07
        obj.Send_I(210)   'D2
        obj.Send_I(1)     '01
        obj.Send_I(253)   'FD
    End Sub
    ''' <summary>
    ''' Command 03 with no data; callers expect the reply to start FEFEE0A203 and slice the five
    ''' frequency bytes from character 11.
    ''' </summary>
    Private Sub READ_F()
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(3)     '03
        obj.Send_I(253)   'FD
    End Sub
    Private Sub READ_MS()
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(7)     '07
        obj.Send_I(210)   'D2
        obj.Send_I(253)   'FD
    End Sub
    ''' <summary>
    ''' Command 04; callers match the sixth byte of the reply against the known mode values.
    ''' </summary>
    Private Sub READ_MODE()
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(4)     '04
        obj.Send_I(253)   'FD
    End Sub

    ''' <summary>
    ''' Command 1A 05 with the two-byte item 01 27 and value 01; TRC_OFF sends 00. Button1_Click
    ''' turns it off on connect, and both close paths turn it back on.
    ''' </summary>
    Private Sub TRC_ON()
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(26)    '1A
        obj.Send_I(5)     '05
        obj.Send_I(1)     '01
        obj.Send_I(39)    '27
        obj.Send_I(1)     '01
        obj.Send_I(253)   'FD
    End Sub

    Private Sub TRC_OFF()
        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(26)    '1A
        obj.Send_I(5)     '05
        obj.Send_I(1)     '01
        obj.Send_I(39)    '27
        obj.Send_I(0)     '00
        obj.Send_I(253)   'FD
    End Sub

    ''' <summary>
    ''' BitConverter.ToString renders each byte as two uppercase hex digits joined by dashes.
    ''' Removing the dashes leaves byte n at characters 2n-1 and 2n, the positions every Mid call
    ''' relies on. A Nothing array makes BitConverter throw.
    ''' </summary>
    Public Function ByteToHex(ByVal bytes As Byte()) As String
        Return System.BitConverter.ToString(bytes).Replace("-", "")
    End Function

    'MAIN周波数DATAの書き込み
    Private Sub MAIN_F_DATA_SET()
        ' Splits strRXf into five two-character slices, lowest first (characters 9-10, 7-8, 5-6,
        ' 3-4, 1-2), passes each to FrequencyCode, converts the result to a Byte and sends the
        ' five after command 05. Example: "0145805010" gives slices 10, 50, 58, 14, 01 in that
        ' order. A string shorter than ten characters yields short or empty slices.
        Dim FRQ_no1, FRQ_no2, FRQ_no3, FRQ_no4, FRQ_no5 As Byte

        Dim FRQ As New FrequencyCode(Mid(strRXf, 9, 2))
        FRQ_no1 = CByte(FRQ.GetFrequency())

        FRQ = New FrequencyCode(Mid(strRXf, 7, 2))
        FRQ_no2 = CByte(FRQ.GetFrequency())

        FRQ = New FrequencyCode(Mid(strRXf, 5, 2))
        FRQ_no3 = CByte(FRQ.GetFrequency())

        FRQ = New FrequencyCode(Mid(strRXf, 3, 2))
        FRQ_no4 = CByte(FRQ.GetFrequency())

        FRQ = New FrequencyCode(Mid(strRXf, 1, 2))
        FRQ_no5 = CByte(FRQ.GetFrequency())

        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(5)     '05
        obj.Send_I(FRQ_no1)
        obj.Send_I(FRQ_no2)
        obj.Send_I(FRQ_no3)
        obj.Send_I(FRQ_no4)
        obj.Send_I(FRQ_no5)
        obj.Send_I(253)   'FD

    End Sub

    'SUB周波数DATAの書き込み
    Private Sub SUB_F_DATA_SET()
        ' Same as MAIN_F_DATA_SET but built from strTXf; the band written is whichever one was
        ' selected before the call.
        Dim FRQ_no1, FRQ_no2, FRQ_no3, FRQ_no4, FRQ_no5 As Byte

        Dim FRQ As New FrequencyCode(Mid(strTXf, 9, 2))
        FRQ_no1 = CByte(FRQ.GetFrequency())

        FRQ = New FrequencyCode(Mid(strTXf, 7, 2))
        FRQ_no2 = CByte(FRQ.GetFrequency())

        FRQ = New FrequencyCode(Mid(strTXf, 5, 2))
        FRQ_no3 = CByte(FRQ.GetFrequency())

        FRQ = New FrequencyCode(Mid(strTXf, 3, 2))
        FRQ_no4 = CByte(FRQ.GetFrequency())

        FRQ = New FrequencyCode(Mid(strTXf, 1, 2))
        FRQ_no5 = CByte(FRQ.GetFrequency())

        obj.Send_I(254)   'FE
        obj.Send_I(254)   'FE
        obj.Send_I(162)   'A2
        obj.Send_I(224)   'E0
        obj.Send_I(5)     '05
        obj.Send_I(FRQ_no1)
        obj.Send_I(FRQ_no2)
        obj.Send_I(FRQ_no3)
        obj.Send_I(FRQ_no4)
        obj.Send_I(FRQ_no5)
        obj.Send_I(253)   'FD

    End Sub

    'インターバル設定
    Private Sub Nop1()
        ' Each NopN blocks the calling thread for its interval in milliseconds. Every caller is a
        ' button or timer handler on the UI thread, so the form neither repaints nor responds
        ' during these waits.
        System.Threading.Thread.Sleep(intInterval1)
    End Sub

    Private Sub Nop2()
        System.Threading.Thread.Sleep(intInterval2)
    End Sub

    Private Sub Nop3()
        System.Threading.Thread.Sleep(intInterval3)
    End Sub

    Private Sub Nop4()
        System.Threading.Thread.Sleep(intInterval4)
    End Sub

    Private Sub Nop5()
        System.Threading.Thread.Sleep(intInterval5)
    End Sub

    Private Sub Nop6()
        System.Threading.Thread.Sleep(intInterval6)
    End Sub

    Private Sub Nop7()
        System.Threading.Thread.Sleep(intInterval7)
    End Sub

    Private Sub Nop8()
        System.Threading.Thread.Sleep(intInterval8)
    End Sub

    Private Sub Nop9()
        System.Threading.Thread.Sleep(intInterval9)
    End Sub

    Private Sub Nop10()
        System.Threading.Thread.Sleep(intInterval10)
    End Sub

    Private Sub Nop11()
        System.Threading.Thread.Sleep(intInterval11)
    End Sub

End Class
