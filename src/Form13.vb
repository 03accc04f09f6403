' Runs a rig-control window that works over a serial port opened at load, with its settings read
' from GARTAFEN.INI in the startup folder. Load copies the port, band, mode, frequency-part and
' trackbar settings into variables shared with other code, connects the port, disables most
' controls and locks five menu items and the control box of the opening Form1. Button1 toggles
' CAT: on, it rebuilds the TRX, RX and TX frequency of each of four bands and sends them; off, it
' turns PTT and CAT off and calls hozon. Button5 raises the selected band by one step, and both
' Button3 and any close shut the port and give the menus back.
Option Strict Off
Option Explicit On

Partial Public Class Form13
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Must be set to a Form1 before the form loads, because Load and both close paths assign it to
	''' frmForm1 and use that form's menus.
	''' </summary>
	Public Opener As System.Windows.Forms.Form
	''' <summary>
	''' Typed view of Opener, so MenuItem32 and the other Form1 members can be reached without a
	''' late-bound call.
	''' </summary>
	Dim frmForm1 As Form1
	
	''' <summary>
	''' Loads every setting, connects the port and leaves the form in its CAT-off state, with only
	''' Button1 and the setup controls usable.
	''' </summary>
	Private Sub Form13_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' All settings come from this one file, and Button1_Click reopens it to read the frequency
		' parts again.
		Dim cINI As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
		'INIファイルのオブジェクトを作る
		
		Dim intSTOP As Integer
		Dim intPARITY As Integer
		FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		
		' Val turns a missing or non-numeric entry into 0 and reads only the leading number, so
		' "9600abc" yields 9600.
		strCOMno_1 = cINI.GetIniString("CATSET", "CATPRT", Nothing)
		intBAURATE_1 = Val(cINI.GetIniString("CATSET", "CATBAU", Nothing))
		intDATA_1 = Val(cINI.GetIniString("CATSET", "CATDAT", Nothing))
		strPARITY_1 = cINI.GetIniString("CATSET", "CATPARITY", Nothing)
		intSTOP_1 = Val(cINI.GetIniString("CATSET", "CATSTP", Nothing))
		
		' A parity string that is none of these three keeps intPARITY at its default of 0, and a
		' stop-bit count other than 1 or 2 does the same for intSTOP.
		If strPARITY_1 = "even" Then intPARITY = SerialPortComm.EVENPARITY
		If strPARITY_1 = "odd" Then intPARITY = SerialPortComm.ODDPARITY
		If strPARITY_1 = "none" Then intPARITY = SerialPortComm.NOPARITY
		If intSTOP_1 = 1 Then intSTOP = SerialPortComm.ONESTOPBIT
		If intSTOP_1 = 2 Then intSTOP = SerialPortComm.TWOSTOPBITS
		
		' A failed connect only shows a message, and loading goes on with the port not open.
		If obj.Connect(strCOMno_1, intBAURATE_1, intDATA_1, intPARITY, intSTOP) = False Then MsgBox("RS-232C Err100")
		
		intInterval1 = Val(cINI.GetIniString("FT736CAT", "INTVAL1", Nothing))
		intInterval2 = Val(cINI.GetIniString("FT736CAT", "INTVAL2", Nothing))
		
		intBAND_trx = Val(cINI.GetIniString("DOPPLER", "BAND_TRX", Nothing))
		intBAND_rx = Val(cINI.GetIniString("DOPPLER", "BAND_RX", Nothing))
		intBAND_tx = Val(cINI.GetIniString("DOPPLER", "BAND_TX", Nothing))
		
		intMODE_trx0 = Val(cINI.GetIniString("DOPPLER", "MODE_TRX0", Nothing))
		intMODE_trx1 = Val(cINI.GetIniString("DOPPLER", "MODE_TRX1", Nothing))
		intMODE_trx2 = Val(cINI.GetIniString("DOPPLER", "MODE_TRX2", Nothing))
		intMODE_trx3 = Val(cINI.GetIniString("DOPPLER", "MODE_TRX3", Nothing))
		intMODE_rx0 = Val(cINI.GetIniString("DOPPLER", "MODE_RX0", Nothing))
		intMODE_rx1 = Val(cINI.GetIniString("DOPPLER", "MODE_RX1", Nothing))
		intMODE_rx2 = Val(cINI.GetIniString("DOPPLER", "MODE_RX2", Nothing))
		intMODE_rx3 = Val(cINI.GetIniString("DOPPLER", "MODE_RX3", Nothing))
		intMODE_tx0 = Val(cINI.GetIniString("DOPPLER", "MODE_TX0", Nothing))
		intMODE_tx1 = Val(cINI.GetIniString("DOPPLER", "MODE_TX1", Nothing))
		intMODE_tx2 = Val(cINI.GetIniString("DOPPLER", "MODE_TX2", Nothing))
		intMODE_tx3 = Val(cINI.GetIniString("DOPPLER", "MODE_TX3", Nothing))
		
		TrxMhz0 = Val(cINI.GetIniString("DOPPLER", "TRX_MHZ0", Nothing))
		TrxMhz1 = Val(cINI.GetIniString("DOPPLER", "TRX_MHZ1", Nothing))
		TrxMhz2 = Val(cINI.GetIniString("DOPPLER", "TRX_MHZ2", Nothing))
		TrxMhz3 = Val(cINI.GetIniString("DOPPLER", "TRX_MHZ3", Nothing))
		RxMhz0 = Val(cINI.GetIniString("DOPPLER", "RX_MHZ0", Nothing))
		RxMhz1 = Val(cINI.GetIniString("DOPPLER", "RX_MHZ1", Nothing))
		RxMhz2 = Val(cINI.GetIniString("DOPPLER", "RX_MHZ2", Nothing))
		RxMhz3 = Val(cINI.GetIniString("DOPPLER", "RX_MHZ3", Nothing))
		TxMhz0 = Val(cINI.GetIniString("DOPPLER", "TX_MHZ0", Nothing))
		TxMhz1 = Val(cINI.GetIniString("DOPPLER", "TX_MHZ1", Nothing))
		TxMhz2 = Val(cINI.GetIniString("DOPPLER", "TX_MHZ2", Nothing))
		TxMhz3 = Val(cINI.GetIniString("DOPPLER", "TX_MHZ3", Nothing))
		
		TrxKhz0 = Val(cINI.GetIniString("DOPPLER", "TRX_KHZ0", Nothing))
		TrxKhz1 = Val(cINI.GetIniString("DOPPLER", "TRX_KHZ1", Nothing))
		TrxKhz2 = Val(cINI.GetIniString("DOPPLER", "TRX_KHZ2", Nothing))
		TrxKhz3 = Val(cINI.GetIniString("DOPPLER", "TRX_KHZ3", Nothing))
		RxKhz0 = Val(cINI.GetIniString("DOPPLER", "RX_KHZ0", Nothing))
		RxKhz1 = Val(cINI.GetIniString("DOPPLER", "RX_KHZ1", Nothing))
		RxKhz2 = Val(cINI.GetIniString("DOPPLER", "RX_KHZ2", Nothing))
		RxKhz3 = Val(cINI.GetIniString("DOPPLER", "RX_KHZ3", Nothing))
		TxKhz0 = Val(cINI.GetIniString("DOPPLER", "TX_KHZ0", Nothing))
		TxKhz1 = Val(cINI.GetIniString("DOPPLER", "TX_KHZ1", Nothing))
		TxKhz2 = Val(cINI.GetIniString("DOPPLER", "TX_KHZ2", Nothing))
		TxKhz3 = Val(cINI.GetIniString("DOPPLER", "TX_KHZ3", Nothing))
		
		intTmin = Val(cINI.GetIniString("DOPPLER", "SCROL_MIN", Nothing))
		intTtyp = Val(cINI.GetIniString("DOPPLER", "SCROL_TYP", Nothing))
		intTmax = Val(cINI.GetIniString("DOPPLER", "SCROL_MAX", Nothing))
		
		intTB1_tx0 = Val(cINI.GetIniString("DOPPLER", "TX_TRACKB1_0", Nothing))
		intTB1_tx1 = Val(cINI.GetIniString("DOPPLER", "TX_TRACKB1_1", Nothing))
		intTB1_tx2 = Val(cINI.GetIniString("DOPPLER", "TX_TRACKB1_2", Nothing))
		intTB1_tx3 = Val(cINI.GetIniString("DOPPLER", "TX_TRACKB1_3", Nothing))
		intTB2_trx0 = Val(cINI.GetIniString("DOPPLER", "TRX_TRACKB2_0", Nothing))
		intTB2_trx1 = Val(cINI.GetIniString("DOPPLER", "TRX_TRACKB2_1", Nothing))
		intTB2_trx2 = Val(cINI.GetIniString("DOPPLER", "TRX_TRACKB2_2", Nothing))
		intTB2_trx3 = Val(cINI.GetIniString("DOPPLER", "TRX_TRACKB2_3", Nothing))
		intTB2_rx0 = Val(cINI.GetIniString("DOPPLER", "RX_TRACKB2_0", Nothing))
		intTB2_rx1 = Val(cINI.GetIniString("DOPPLER", "RX_TRACKB2_1", Nothing))
		intTB2_rx2 = Val(cINI.GetIniString("DOPPLER", "RX_TRACKB2_2", Nothing))
		intTB2_rx3 = Val(cINI.GetIniString("DOPPLER", "RX_TRACKB2_3", Nothing))
		
		' Value must fall between SCROL_MIN and SCROL_MAX, or the TrackBar throws. Both bars share
		' one range and start at SCROL_TYP.
		TrackBar1.Minimum = intTmin
		TrackBar1.Maximum = intTmax
		TrackBar1.Value = intTtyp
		
		TrackBar2.Minimum = intTmin
		TrackBar2.Maximum = intTmax
		TrackBar2.Value = intTtyp
		
		' Both mode lists hold the same six entries in the same order, so any index names the same
		' mode in either box.
		ComboBox4.Items.Insert(0, "LSB")
		ComboBox4.Items.Insert(1, "USB")
		ComboBox4.Items.Insert(2, "CW")
		ComboBox4.Items.Insert(3, "CW-N")
		ComboBox4.Items.Insert(4, "FM")
		ComboBox4.Items.Insert(5, "FM-N")
		
		ComboBox3.Items.Insert(0, "LSB")
		ComboBox3.Items.Insert(1, "USB")
		ComboBox3.Items.Insert(2, "CW")
		ComboBox3.Items.Insert(3, "CW-N")
		ComboBox3.Items.Insert(4, "FM")
		ComboBox3.Items.Insert(5, "FM-N")
		
		' Of the three choices, the first is the one shown at start.
		ComboBox5.Items.Insert(0, "衛星固定")
		ComboBox5.Items.Insert(1, "受信固定")
		ComboBox5.Items.Insert(2, "送信固定")
		ComboBox5.Text = "衛星固定"
		
		' Button1_Click later re-enables only part of this set (GroupBox1, GroupBox3, TrackBar2,
		' Button4/5/6/9/12/14 and some labels). Label1, Label3, Label4, Label6, Button7, Button8,
		' Button10, Button11, GroupBox2 and TrackBar1 stay off there.
		Label1.Enabled = False
		Label4.Enabled = False
		Label4.Visible = False
		Label6.Enabled = False
		Label6.Visible = False
		Label3.Enabled = False
		Label3.Visible = False
		Label12.Enabled = False
		Label22.Enabled = False
		Label20.Enabled = False
		Label21.Enabled = False
		Button7.Enabled = False
		Button8.Enabled = False
		Button11.Enabled = False
		Button10.Enabled = False
		Label2.Enabled = False
		Label2.Text = "TRX"
		Label10.Enabled = False
		Label16.Enabled = False
		Label11.Enabled = False
		Label11.Visible = False
		Label7.Enabled = False
		Label7.Visible = False
		Label9.Enabled = False
		Label9.Visible = False
		Label19.Enabled = False
		Label18.Enabled = False
		Button5.Enabled = False
		Button6.Enabled = False
		Button9.Enabled = False
		Button4.Enabled = False
		GroupBox1.Enabled = False
		GroupBox2.Enabled = False
		GroupBox3.Enabled = False
		GroupBox3.Text = "TRX"
		TrackBar1.Enabled = False
		TrackBar2.Enabled = False
		Button12.Enabled = False
		Button14.Enabled = False
		CAT_OFF()
		Button1.Focus()
		SAT_OFF_MODE_DISP()
		SAT_TX_MODE_DISP()
		
		' Both timers are started only after every INI value above has been loaded.
		Timer1.Enabled = True
		Timer2.Enabled = True
		
		' Doppler starts off, and CAT-off in Button1_Click clears it again.
		booDop = False
		RadioButton1.Checked = True
		RadioButton8.Checked = True
		SAT_OFF_MODE_DISP()
		SAT_TX_MODE_DISP()
		
		' The opener's menus stay locked while this form is open. Button3_Click and Form13_Closed
		' are what enable them again.
		frmForm1 = Opener
		
		frmForm1.MenuItem32.Enabled = False
		frmForm1.MenuItem11.Enabled = False
		frmForm1.MenuItem22.Enabled = False
		frmForm1.MenuItem23.Enabled = False
		frmForm1.MenuItem2.Enabled = False
		frmForm1.ControlBox = False
		
	End Sub
	
	''' <summary>
	''' Toggles CAT on the _catEnabled flag, so each click reverses the last one. Either way, focus
	''' then moves to the trackbar that matches the checked radio button.
	''' </summary>
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		
		Dim cINI As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
		'INIファイルのオブジェクトを作る
		
		If _catEnabled = False Then
			_catEnabled = True
			' Bold red text marks CAT as on, and the off branch restores regular text and the
			' system text colour.
			Button1.Font = New System.Drawing.Font("MS UI Gothic", 9, FontStyle.Bold)
			Button1.ForeColor = Color.Red
			' Update repaints the button at once, so the new look shows before CAT_ON runs on the
			' same thread.
			Button1.Update()
			CAT_ON()
			
			' Each time CAT is switched on, both bars go back to SCROL_TYP.
			TrackBar1.Minimum = intTmin
			TrackBar1.Maximum = intTmax
			TrackBar1.Value = intTtyp
			
			TrackBar2.Minimum = intTmin
			TrackBar2.Maximum = intTmax
			TrackBar2.Value = intTtyp
			
			Button12.Enabled = True
			Button14.Enabled = True
			
			' Any MHz and kHz values changed in memory (for instance by Button5) are replaced by
			' what the INI file holds at this moment.
			TrxMhz0 = Val(cINI.GetIniString("DOPPLER", "TRX_MHZ0", Nothing))
			TrxMhz1 = Val(cINI.GetIniString("DOPPLER", "TRX_MHZ1", Nothing))
			TrxMhz2 = Val(cINI.GetIniString("DOPPLER", "TRX_MHZ2", Nothing))
			TrxMhz3 = Val(cINI.GetIniString("DOPPLER", "TRX_MHZ3", Nothing))
			RxMhz0 = Val(cINI.GetIniString("DOPPLER", "RX_MHZ0", Nothing))
			RxMhz1 = Val(cINI.GetIniString("DOPPLER", "RX_MHZ1", Nothing))
			RxMhz2 = Val(cINI.GetIniString("DOPPLER", "RX_MHZ2", Nothing))
			RxMhz3 = Val(cINI.GetIniString("DOPPLER", "RX_MHZ3", Nothing))
			TxMhz0 = Val(cINI.GetIniString("DOPPLER", "TX_MHZ0", Nothing))
			TxMhz1 = Val(cINI.GetIniString("DOPPLER", "TX_MHZ1", Nothing))
			TxMhz2 = Val(cINI.GetIniString("DOPPLER", "TX_MHZ2", Nothing))
			TxMhz3 = Val(cINI.GetIniString("DOPPLER", "TX_MHZ3", Nothing))
			
			TrxKhz0 = Val(cINI.GetIniString("DOPPLER", "TRX_KHZ0", Nothing))
			TrxKhz1 = Val(cINI.GetIniString("DOPPLER", "TRX_KHZ1", Nothing))
			TrxKhz2 = Val(cINI.GetIniString("DOPPLER", "TRX_KHZ2", Nothing))
			TrxKhz3 = Val(cINI.GetIniString("DOPPLER", "TRX_KHZ3", Nothing))
			RxKhz0 = Val(cINI.GetIniString("DOPPLER", "RX_KHZ0", Nothing))
			RxKhz1 = Val(cINI.GetIniString("DOPPLER", "RX_KHZ1", Nothing))
			RxKhz2 = Val(cINI.GetIniString("DOPPLER", "RX_KHZ2", Nothing))
			RxKhz3 = Val(cINI.GetIniString("DOPPLER", "RX_KHZ3", Nothing))
			TxKhz0 = Val(cINI.GetIniString("DOPPLER", "TX_KHZ0", Nothing))
			TxKhz1 = Val(cINI.GetIniString("DOPPLER", "TX_KHZ1", Nothing))
			TxKhz2 = Val(cINI.GetIniString("DOPPLER", "TX_KHZ2", Nothing))
			TxKhz3 = Val(cINI.GetIniString("DOPPLER", "TX_KHZ3", Nothing))
			
			' Each frequency is the band base plus its MHz, kHz and trackbar parts. If TrxMhz1 is
			' 100 and TrxKhz1 is 20, the sum is Base144MHz + 120 plus the intTB2_trx1 offset. The
			' trackbar offsets are read only in Load, and TX uses the TB1 offsets while TRX and RX
			' use TB2.
			_trxFrequency0 = Base50MHz + TrxMhz0 + TrxKhz0 + intTB2_trx0
			_trxFrequency1 = Base144MHz + TrxMhz1 + TrxKhz1 + intTB2_trx1
			_trxFrequency2 = Base430MHz + TrxMhz2 + TrxKhz2 + intTB2_trx2
			_trxFrequency3 = Base1200MHz + TrxMhz3 + TrxKhz3 + intTB2_trx3
			
			_rxFrequency0 = Base50MHz + RxMhz0 + RxKhz0 + intTB2_rx0
			_rxFrequency1 = Base144MHz + RxMhz1 + RxKhz1 + intTB2_rx1
			_rxFrequency2 = Base430MHz + RxMhz2 + RxKhz2 + intTB2_rx2
			_rxFrequency3 = Base1200MHz + RxMhz3 + RxKhz3 + intTB2_rx3
			
			_txFrequency0 = Base50MHz + TxMhz0 + TxKhz0 + intTB1_tx0
			_txFrequency1 = Base144MHz + TxMhz1 + TxKhz1 + intTB1_tx1
			_txFrequency2 = Base430MHz + TxMhz2 + TxKhz2 + intTB1_tx2
			_txFrequency3 = Base1200MHz + TxMhz3 + TxKhz3 + intTB1_tx3
			
			' The new values are displayed first and then sent with FREQ_SET_CMD.
			FREQ_DISP()
			FREQ_SET_CMD()
			
			' CAT-on always starts in the RadioButton1 state with satellite mode off.
			RadioButton1.Checked = True
			SAT_OFF()
			' TrackBar2 is enabled here, but TrackBar1 is not.
			TrackBar2.Enabled = True
			
			GroupBox1.Enabled = True
			GroupBox3.Enabled = True
			Label11.Visible = True
			Label7.Visible = True
			Label9.Visible = True
			Label2.Enabled = True
			Label2.Text = "TRX"
			Label10.Enabled = True
			Label16.Enabled = True
			Label11.Enabled = True
			Label7.Enabled = True
			Label9.Enabled = True
			Label19.Enabled = True
			Label18.Enabled = True
			
			Button5.Enabled = True
			Button6.Enabled = True
			Button9.Enabled = True
			Button4.Enabled = True
		Else
			' The CAT and Doppler flags are cleared first. After that, the rig is set to PTT off
			' and then CAT off, which it obeys last, before hozon runs.
			_catEnabled = False
			booDop = False
			PTT_OFF()
			CAT_OFF()
			hozon()
			RadioButton1.Checked = True
			SAT_OFF()
			
			' Only this branch disables GroupBox4, which Load leaves as it is.
			GroupBox1.Enabled = False
			GroupBox3.Enabled = False
			GroupBox4.Enabled = False
			
			Label1.Enabled = False
			Label4.Enabled = False
			Label4.Visible = False
			Label6.Enabled = False
			Label6.Visible = False
			Label3.Enabled = False
			Label3.Visible = False
			Label12.Enabled = False
			Label22.Enabled = False
			Label20.Enabled = False
			Label21.Enabled = False
			Button7.Enabled = False
			Button8.Enabled = False
			Button11.Enabled = False
			Button10.Enabled = False
			Label2.Enabled = False
			Label2.Text = "TRX"
			Label10.Enabled = False
			Label16.Enabled = False
			Label11.Enabled = False
			Label11.Visible = False
			Label7.Enabled = False
			Label7.Visible = False
			Label9.Enabled = False
			Label9.Visible = False
			Label19.Enabled = False
			Label18.Enabled = False
			Button5.Enabled = False
			Button6.Enabled = False
			Button9.Enabled = False
			Button4.Enabled = False
			
			TrackBar1.Enabled = False
			TrackBar2.Enabled = False
			Button12.Enabled = False
			Button14.Enabled = False
			
			' Both bars go back to SCROL_TYP, so the next CAT-on starts from the same point.
			TrackBar1.Minimum = intTmin
			TrackBar1.Maximum = intTmax
			TrackBar1.Value = intTtyp
			
			TrackBar2.Minimum = intTmin
			TrackBar2.Maximum = intTmax
			TrackBar2.Value = intTtyp
			
			'CAT
			Button1.Font = New System.Drawing.Font("MS UI Gothic", 9, FontStyle.Regular)
			Button1.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
			' Button14 also gets regular text, since it may have been styled while CAT was on.
			Button14.Font = New System.Drawing.Font("MS UI Gothic", 9, FontStyle.Regular)
			Button14.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
			
		End If
		' RadioButton3 is the only choice that focuses TrackBar1. Each of the others focuses
		' TrackBar2.
		If RadioButton1.Checked = True Then TrackBar2.Focus()
		If RadioButton2.Checked = True Then TrackBar2.Focus()
		If RadioButton3.Checked = True Then TrackBar1.Focus()
		If RadioButton4.Checked = True Then TrackBar2.Focus()
		If RadioButton5.Checked = True Then TrackBar2.Focus()
		
	End Sub
	
	''' <summary>
	''' PTT_OFF and CAT_OFF come before obj.Close, while the port is still connected.
	''' </summary>
	Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
		
		PTT_OFF()
		CAT_OFF()
		obj.Close()
		hozon()
		
		' The menus and control box that Load disabled on the opener are restored here.
		frmForm1 = Opener
		
		frmForm1.MenuItem32.Enabled = True
		frmForm1.MenuItem11.Enabled = True
		frmForm1.MenuItem22.Enabled = True
		frmForm1.MenuItem23.Enabled = True
		frmForm1.MenuItem2.Enabled = True
		frmForm1.ControlBox = True
		
		' Me.Close raises Closed, which runs PTT_OFF, CAT_OFF, obj.Close, hozon and the menu
		' restore again. Each of these must tolerate a second call.
		Me.Close()
	End Sub
	
	''' <summary>
	''' Runs on every close, including the title-bar close, so the port is closed and the opener's
	''' menus come back even when Button3 is never pressed.
	''' </summary>
	Private Sub Form13_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		
		PTT_OFF()
		CAT_OFF()
		obj.Close()
		hozon()
		
		frmForm1 = Opener
		
		frmForm1.MenuItem32.Enabled = True
		frmForm1.MenuItem11.Enabled = True
		frmForm1.MenuItem22.Enabled = True
		frmForm1.MenuItem23.Enabled = True
		frmForm1.MenuItem2.Enabled = True
		frmForm1.ControlBox = True
		
	End Sub
	
	''' <summary>
	''' Raises the kHz part of the selected band by one step of -intTmin, takes the step back if the
	''' band's upper limit is reached, then rebuilds and sends that band's frequency.
	''' </summary>
	Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
		
		' Only the freq local for the matching band is assigned. The others stay 0, and the band check
		' in each limit test keeps them from counting.
		Dim freq0, freq1, freq2, freq3 As Integer
		
		' With RadioButton1 checked the TRX frequency is stepped. Any other choice steps the RX
		' frequency, and no path here changes a TX value.
		If RadioButton1.Checked = True Then
			If intTRXband = Base50MHz Then
				' The step is the negated scroll minimum. With SCROL_MIN at -500, TrxKhz0 rises by
				' 500, while a positive SCROL_MIN would lower it.
				TrxKhz0 = TrxKhz0 + (-intTmin)
				freq0 = intTRXband + TrxMhz0 + TrxKhz0
			End If
			If intTRXband = Base144MHz Then
				TrxKhz1 = TrxKhz1 + (-intTmin)
				freq1 = intTRXband + TrxMhz1 + TrxKhz1
			End If
			If intTRXband = Base430MHz Then
				TrxKhz2 = TrxKhz2 + (-intTmin)
				freq2 = intTRXband + TrxMhz2 + TrxKhz2
			End If
			If intTRXband = Base1200MHz Then
				TrxKhz3 = TrxKhz3 + (-intTmin)
				freq3 = intTRXband + TrxMhz3 + TrxKhz3
			End If
			
			' The limit test uses the sum without the trackbar offset. If TrxKhz1 rises from 2000
			' to 2500 and Base144MHz + TrxMhz1 + 2500 reaches 14600000, TrxKhz1 is set back to
			' 2000, so a step that would reach the limit is undone.
			If intTRXband = Base50MHz And freq0 >= 5400000 Then
				TrxKhz0 = TrxKhz0 - (-intTmin)
			End If
			If intTRXband = Base144MHz And freq1 >= 14600000 Then
				TrxKhz1 = TrxKhz1 - (-intTmin)
			End If
			If intTRXband = Base430MHz And freq2 >= 44000000 Then
				TrxKhz2 = TrxKhz2 - (-intTmin)
			End If
			If intTRXband = Base1200MHz And freq3 >= 130000000 Then
				TrxKhz3 = TrxKhz3 - (-intTmin)
			End If
			
			' Only the frequency of the current band is rebuilt, and the trackbar offset is added
			' back here. If intTRXband matches none of the four bases, nothing changes but the
			' values are still shown and sent.
			If intTRXband = Base50MHz Then _trxFrequency0 = intTRXband + TrxMhz0 + TrxKhz0 + intTB2_trx0
			If intTRXband = Base144MHz Then _trxFrequency1 = intTRXband + TrxMhz1 + TrxKhz1 + intTB2_trx1
			If intTRXband = Base430MHz Then _trxFrequency2 = intTRXband + TrxMhz2 + TrxKhz2 + intTB2_trx2
			If intTRXband = Base1200MHz Then _trxFrequency3 = intTRXband + TrxMhz3 + TrxKhz3 + intTB2_trx3
		End If
		
		If RadioButton1.Checked = False Then
			If intRXband = Base50MHz Then
				RxKhz0 = RxKhz0 + (-intTmin)
				freq0 = intRXband + RxMhz0 + RxKhz0
			End If
			If intRXband = Base144MHz Then
				RxKhz1 = RxKhz1 + (-intTmin)
				freq1 = intRXband + RxMhz1 + RxKhz1
			End If
			If intRXband = Base430MHz Then
				RxKhz2 = RxKhz2 + (-intTmin)
				freq2 = intRXband + RxMhz2 + RxKhz2
			End If
			If intRXband = Base1200MHz Then
				RxKhz3 = RxKhz3 + (-intTmin)
				freq3 = intRXband + RxMhz3 + RxKhz3
			End If
			
			' RX is limited in the same way as TRX, using the same band limits.
			If intRXband = Base50MHz And freq0 >= 5400000 Then
				RxKhz0 = RxKhz0 - (-intTmin)
			End If
			If intRXband = Base144MHz And freq1 >= 14600000 Then
				RxKhz1 = RxKhz1 - (-intTmin)
			End If
			If intRXband = Base430MHz And freq2 >= 44000000 Then
				RxKhz2 = RxKhz2 - (-intTmin)
			End If
			If intRXband = Base1200MHz And freq3 >= 130000000 Then
				RxKhz3 = RxKhz3 - (-intTmin)
			End If
			
			If intRXband = Base50MHz Then _rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
			If intRXband = Base144MHz Then _rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
			If intRXband = Base430MHz Then _rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
			If intRXband = Base1200MHz Then _rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
		End If
		
		' The new frequency is shown and then sent to the rig.
		FREQ_DISP()
		FREQ_SET_CMD()
		
		' Focus returns to TrackBar2 so it can be adjusted straight after the step.
		TrackBar2.Focus()
		
	End Sub
End Class
