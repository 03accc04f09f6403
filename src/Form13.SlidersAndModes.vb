' Turns the form's two tuning sliders and two mode lists into stored frequencies and modes, then
' pushes them out through FREQ_DISP, FREQ_SET_CMD and the SAT_* command routines. Each frequency
' is a band base plus stored MHz and kHz parts plus the negated slider value, kept in one slot per
' band, and a scroll retunes only the slot of the band currently selected for TRX, RX or TX. Under
' RadioButton4 or RadioButton5, moving either slider drags the other in the same or the opposite
' direction. The movement is measured from the positions captured when RadioButton2 was checked
' and clamped so the follower stays between intTmin and 0. RadioButton1 and RadioButton2 switch
' between single TRX tuning and separate RX/TX tuning, reconfigure the controls and rebuild all
' four band frequencies of their side. State is shared through partial-class fields such as
' intTrack1, intTrack2, the intTB*, intMODE_* and frequency fields.
Option Strict Off
Option Explicit On
Partial Public Class Form13
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Mode index picked in ComboBox4 (TRX/RX) or ComboBox3 (TX): 0 to 5 are LSB, USB, CW, CW-N, FM, FM-N.
	''' </summary>
	Dim _modeTrx As Integer
	''' <summary>
	''' _modeRx always receives the same ComboBox4 index as _modeTrx; whether RadioButton1 is
	''' checked decides which of the two drives the command.
	''' </summary>
	Dim _modeRx As Integer
	''' <summary>
	''' Set only from ComboBox3 and applied whichever radio button is checked.
	''' </summary>
	Dim _modeTx As Integer
	''' <summary>
	''' Scroll fires on user drags and key presses, not on the programmatic Value writes made here
	''' or in TrackBar1_Scroll, so the two handlers do not trigger each other. Each checked radio
	''' button's block runs in turn, and FREQ_DISP and FREQ_SET_CMD run last so they see the updated
	''' frequencies.
	''' </summary>
	Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
		Dim intTstep As Integer
		
		If RadioButton4.Checked = True Then
			' Same-direction link: TrackBar1's target is intTrack1 plus however far TrackBar2 has
			' moved from intTrack2. Example: intTrack1 = -100, intTrack2 = -300, TrackBar2 dragged
			' to -150 gives -150 + 300 - 100 = 50.
			intTstep = TrackBar2.Value + (-intTrack2 - (-intTrack1))
			' A target above 0 pulls TrackBar2 back by the excess, so in the example TrackBar2
			' becomes -200 and the target 0.
			If intTstep > 0 Then
				TrackBar2.Value = TrackBar2.Value - intTstep
				intTstep = 0
			End If
			' -(-intTmin) is just intTmin; a target below it pushes TrackBar2 up by the shortfall
			' and pins the target at intTmin.
			If intTstep < -(-intTmin) Then
				TrackBar2.Value = TrackBar2.Value + ((-(-intTmin)) - intTstep)
				intTstep = -(-intTmin)
			End If
			
			' The slider value is negated to give the offset, so a TrackBar2 value of -250 adds
			' 250 to the band base plus the stored MHz and kHz parts of the current RX band's
			' slot.
			If intRXband = Base50MHz Then
				intTB2_rx0 = -TrackBar2.Value
				_rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
			End If
			If intRXband = Base144MHz Then
				intTB2_rx1 = -TrackBar2.Value
				_rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
			End If
			If intRXband = Base430MHz Then
				intTB2_rx2 = -TrackBar2.Value
				_rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
			End If
			If intRXband = Base1200MHz Then
				intTB2_rx3 = -TrackBar2.Value
				_rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
			End If
			
			' Only the clamp above keeps this write within intTmin to 0.
			TrackBar1.Value = intTstep
			
			' The TX offset is then re-derived from TrackBar1's new position, again only for the
			' current TX band.
			If intTXband = Base50MHz Then
				intTB1_tx0 = -TrackBar1.Value
				_txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
			End If
			If intTXband = Base144MHz Then
				intTB1_tx1 = -TrackBar1.Value
				_txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
			End If
			If intTXband = Base430MHz Then
				intTB1_tx2 = -TrackBar1.Value
				_txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
			End If
			If intTXband = Base1200MHz Then
				intTB1_tx3 = -TrackBar1.Value
				_txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
			End If
		End If
		
		If RadioButton5.Checked = True Then
			' Opposite-direction link: TrackBar1's target moves away from intTrack1 by the amount
			' TrackBar2 moved, in reverse. Example: intTrack1 = -100, intTrack2 = -300, TrackBar2
			' dragged to -450 gives -100 - (-450 + 300) = 50.
			intTstep = intTrack1 + (-TrackBar2.Value - (-intTrack2))
			' Raising TrackBar2 lowers the target here, so the excess is added rather than
			' subtracted: in the example TrackBar2 becomes -400 and the target 0.
			If intTstep > 0 Then
				TrackBar2.Value = TrackBar2.Value + intTstep
				intTstep = 0
			End If
			' Likewise a shortfall below intTmin is taken off TrackBar2, pinning the target at
			' intTmin.
			If intTstep < -(-intTmin) Then
				TrackBar2.Value = TrackBar2.Value - ((-(-intTmin)) - intTstep)
				intTstep = -(-intTmin)
			End If
			
			If intRXband = Base50MHz Then
				intTB2_rx0 = -TrackBar2.Value
				_rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
			End If
			If intRXband = Base144MHz Then
				intTB2_rx1 = -TrackBar2.Value
				_rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
			End If
			If intRXband = Base430MHz Then
				intTB2_rx2 = -TrackBar2.Value
				_rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
			End If
			If intRXband = Base1200MHz Then
				intTB2_rx3 = -TrackBar2.Value
				_rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
			End If
			
			TrackBar1.Value = intTstep
			
			If intTXband = Base50MHz Then
				intTB1_tx0 = -TrackBar1.Value
				_txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
			End If
			If intTXband = Base144MHz Then
				intTB1_tx1 = -TrackBar1.Value
				_txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
			End If
			If intTXband = Base430MHz Then
				intTB1_tx2 = -TrackBar1.Value
				_txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
			End If
			If intTXband = Base1200MHz Then
				intTB1_tx3 = -TrackBar1.Value
				_txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
			End If
		End If
		
		' With RadioButton1 checked only TrackBar2 matters, and its negated value becomes the
		' offset for the current TRX band.
		If RadioButton1.Checked = True Then
			
			If intTRXband = Base50MHz Then
				intTB2_trx0 = -TrackBar2.Value
				_trxFrequency0 = intTRXband + TrxMhz0 + TrxKhz0 + intTB2_trx0
			End If
			If intTRXband = Base144MHz Then
				intTB2_trx1 = -TrackBar2.Value
				_trxFrequency1 = intTRXband + TrxMhz1 + TrxKhz1 + intTB2_trx1
			End If
			If intTRXband = Base430MHz Then
				intTB2_trx2 = -TrackBar2.Value
				_trxFrequency2 = intTRXband + TrxMhz2 + TrxKhz2 + intTB2_trx2
			End If
			If intTRXband = Base1200MHz Then
				intTB2_trx3 = -TrackBar2.Value
				_trxFrequency3 = intTRXband + TrxMhz3 + TrxKhz3 + intTB2_trx3
			End If
			
		End If
		
		' RadioButton2 retunes just the RX slot from TrackBar2, leaving TrackBar1 alone.
		If RadioButton2.Checked = True Then
			
			If intRXband = Base50MHz Then
				intTB2_rx0 = -TrackBar2.Value
				_rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
			End If
			If intRXband = Base144MHz Then
				intTB2_rx1 = -TrackBar2.Value
				_rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
			End If
			If intRXband = Base430MHz Then
				intTB2_rx2 = -TrackBar2.Value
				_rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
			End If
			If intRXband = Base1200MHz Then
				intTB2_rx3 = -TrackBar2.Value
				_rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
			End If
		End If
		
		' This block reads TrackBar1, not the slider that moved, and recomputes the current TX
		' band's frequency from TrackBar1's existing position.
		If RadioButton3.Checked = True Then
			
			If intTXband = Base50MHz Then
				intTB1_tx0 = -TrackBar1.Value
				_txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
			End If
			If intTXband = Base144MHz Then
				intTB1_tx1 = -TrackBar1.Value
				_txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
			End If
			If intTXband = Base430MHz Then
				intTB1_tx2 = -TrackBar1.Value
				_txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
			End If
			If intTXband = Base1200MHz Then
				intTB1_tx3 = -TrackBar1.Value
				_txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
			End If
		End If
		
		FREQ_DISP()
		FREQ_SET_CMD()
	End Sub
	''' <summary>
	''' Mirrors TrackBar2_Scroll with the roles swapped: TX is retuned first from TrackBar1, then
	''' TrackBar2 is set and RX follows.
	''' </summary>
	Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
		Dim intTstep As Integer
		If RadioButton4.Checked = True Then
			' Same-direction link: TrackBar2's target is intTrack2 plus TrackBar1's movement from
			' intTrack1. Example: intTrack1 = -100, intTrack2 = -300, TrackBar1 at -400 gives -400
			' + 100 - 300 = -600; with intTmin at -500 the check below raises TrackBar1 by 100 to
			' -300 and pins the target at -500.
			intTstep = TrackBar1.Value - (-intTrack2 - (-intTrack1))
			If intTstep > 0 Then
				TrackBar1.Value = TrackBar1.Value - intTstep
				intTstep = 0
			End If
			If intTstep < -(-intTmin) Then
				TrackBar1.Value = TrackBar1.Value + ((-(-intTmin)) - intTstep)
				intTstep = -(-intTmin)
			End If
			
			If intTXband = Base50MHz Then
				intTB1_tx0 = -TrackBar1.Value
				_txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
			End If
			If intTXband = Base144MHz Then
				intTB1_tx1 = -TrackBar1.Value
				_txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
			End If
			If intTXband = Base430MHz Then
				intTB1_tx2 = -TrackBar1.Value
				_txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
			End If
			If intTXband = Base1200MHz Then
				intTB1_tx3 = -TrackBar1.Value
				_txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
			End If
			
			TrackBar2.Value = intTstep
			
			If intRXband = Base50MHz Then
				intTB2_rx0 = -TrackBar2.Value
				_rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
			End If
			If intRXband = Base144MHz Then
				intTB2_rx1 = -TrackBar2.Value
				_rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
			End If
			If intRXband = Base430MHz Then
				intTB2_rx2 = -TrackBar2.Value
				_rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
			End If
			If intRXband = Base1200MHz Then
				intTB2_rx3 = -TrackBar2.Value
				_rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
			End If
			
		End If
		
		If RadioButton5.Checked = True Then
			' Opposite-direction link: TrackBar2's target is intTrack2 minus TrackBar1's movement
			' from intTrack1. Excess above 0 is therefore added back to TrackBar1, and a shortfall
			' below intTmin is taken off it.
			intTstep = intTrack2 + (-TrackBar1.Value - (-intTrack1))
			If intTstep > 0 Then
				TrackBar1.Value = TrackBar1.Value + intTstep
				intTstep = 0
			End If
			If intTstep < -(-intTmin) Then
				TrackBar1.Value = TrackBar1.Value - ((-(-intTmin)) - intTstep)
				intTstep = -(-intTmin)
			End If
			
			If intTXband = Base50MHz Then
				intTB1_tx0 = -TrackBar1.Value
				_txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
			End If
			If intTXband = Base144MHz Then
				intTB1_tx1 = -TrackBar1.Value
				_txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
			End If
			If intTXband = Base430MHz Then
				intTB1_tx2 = -TrackBar1.Value
				_txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
			End If
			If intTXband = Base1200MHz Then
				intTB1_tx3 = -TrackBar1.Value
				_txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
			End If
			
			' Set only after the clamp, and without raising TrackBar2's Scroll event.
			TrackBar2.Value = intTstep
			
			If intRXband = Base50MHz Then
				intTB2_rx0 = -TrackBar2.Value
				_rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
			End If
			If intRXband = Base144MHz Then
				intTB2_rx1 = -TrackBar2.Value
				_rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
			End If
			If intRXband = Base430MHz Then
				intTB2_rx2 = -TrackBar2.Value
				_rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
			End If
			If intRXband = Base1200MHz Then
				intTB2_rx3 = -TrackBar2.Value
				_rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
			End If
		End If
		
		' RadioButton2 re-derives the RX frequency from TrackBar2's unmoved position, while
		' RadioButton3 retunes TX from the moved TrackBar1.
		If RadioButton2.Checked = True Then
			
			If intRXband = Base50MHz Then
				intTB2_rx0 = -TrackBar2.Value
				_rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
			End If
			If intRXband = Base144MHz Then
				intTB2_rx1 = -TrackBar2.Value
				_rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
			End If
			If intRXband = Base430MHz Then
				intTB2_rx2 = -TrackBar2.Value
				_rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
			End If
			If intRXband = Base1200MHz Then
				intTB2_rx3 = -TrackBar2.Value
				_rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
			End If
		End If
		
		If RadioButton3.Checked = True Then
			
			If intTXband = Base50MHz Then
				intTB1_tx0 = -TrackBar1.Value
				_txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
			End If
			If intTXband = Base144MHz Then
				intTB1_tx1 = -TrackBar1.Value
				_txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
			End If
			If intTXband = Base430MHz Then
				intTB1_tx2 = -TrackBar1.Value
				_txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
			End If
			If intTXband = Base1200MHz Then
				intTB1_tx3 = -TrackBar1.Value
				_txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
			End If
		End If
		
		FREQ_DISP()
		FREQ_SET_CMD()
	End Sub
	''' <summary>
	''' Sends one mode command and records the index in the current band's slot. The TRX slots and
	''' SAT_OFF commands are used when RadioButton1 is checked, otherwise the RX slots and SAT_RX
	''' commands.
	''' </summary>
	Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
		' _modeTrx and _modeRx take the same index. Indexes 0 to 5 select LSB, USB, CW, CW-N, FM
		' and FM-N, while -1 (no selection) matches no branch, so nothing is sent or stored.
		_modeTrx = ComboBox4.SelectedIndex
		_modeRx = ComboBox4.SelectedIndex
		' The six index tests are separate If blocks, but only one can match, so at most one
		' command goes out per change.
		If RadioButton1.Checked = True Then
			If _modeTrx = 0 Then
				SAT_OFF_LSB_SETcmd()
				If intTRXband = Base50MHz Then
					intMODE_trx0 = 0
				End If
				If intTRXband = Base144MHz Then
					intMODE_trx1 = 0
				End If
				If intTRXband = Base430MHz Then
					intMODE_trx2 = 0
				End If
				If intTRXband = Base1200MHz Then
					intMODE_trx3 = 0
				End If
			End If
			If _modeTrx = 1 Then
				SAT_OFF_USB_SETcmd()
				If intTRXband = Base50MHz Then
					intMODE_trx0 = 1
				End If
				If intTRXband = Base144MHz Then
					intMODE_trx1 = 1
				End If
				If intTRXband = Base430MHz Then
					intMODE_trx2 = 1
				End If
				If intTRXband = Base1200MHz Then
					intMODE_trx3 = 1
				End If
			End If
			If _modeTrx = 2 Then
				SAT_OFF_CW_SETcmd()
				If intTRXband = Base50MHz Then
					intMODE_trx0 = 2
				End If
				If intTRXband = Base144MHz Then
					intMODE_trx1 = 2
				End If
				If intTRXband = Base430MHz Then
					intMODE_trx2 = 2
				End If
				If intTRXband = Base1200MHz Then
					intMODE_trx3 = 2
				End If
			End If
			If _modeTrx = 3 Then
				SAT_OFF_CW_N_SETcmd()
				If intTRXband = Base50MHz Then
					intMODE_trx0 = 3
				End If
				If intTRXband = Base144MHz Then
					intMODE_trx1 = 3
				End If
				If intTRXband = Base430MHz Then
					intMODE_trx2 = 3
				End If
				If intTRXband = Base1200MHz Then
					intMODE_trx3 = 3
				End If
			End If
			If _modeTrx = 4 Then
				SAT_OFF_FM_SETcmd()
				If intTRXband = Base50MHz Then
					intMODE_trx0 = 4
				End If
				If intTRXband = Base144MHz Then
					intMODE_trx1 = 4
				End If
				If intTRXband = Base430MHz Then
					intMODE_trx2 = 4
				End If
				If intTRXband = Base1200MHz Then
					intMODE_trx3 = 4
				End If
			End If
			If _modeTrx = 5 Then
				SAT_OFF_FM_N_SETcmd()
				If intTRXband = Base50MHz Then
					intMODE_trx0 = 5
				End If
				If intTRXband = Base144MHz Then
					intMODE_trx1 = 5
				End If
				If intTRXband = Base430MHz Then
					intMODE_trx2 = 5
				End If
				If intTRXband = Base1200MHz Then
					intMODE_trx3 = 5
				End If
			End If
		End If
		
		' Any state other than RadioButton1 checked, RadioButton3 included, routes the ComboBox4
		' choice to the RX command set.
		If RadioButton1.Checked = False Then
			If _modeRx = 0 Then
				SAT_RX_LSB_SETcmd()
				If intRXband = Base50MHz Then
					intMODE_rx0 = 0
				End If
				If intRXband = Base144MHz Then
					intMODE_rx1 = 0
				End If
				If intRXband = Base430MHz Then
					intMODE_rx2 = 0
				End If
				If intRXband = Base1200MHz Then
					intMODE_rx3 = 0
				End If
			End If
			If _modeRx = 1 Then
				SAT_RX_USB_SETcmd()
				If intRXband = Base50MHz Then
					intMODE_rx0 = 1
				End If
				If intRXband = Base144MHz Then
					intMODE_rx1 = 1
				End If
				If intRXband = Base430MHz Then
					intMODE_rx2 = 1
				End If
				If intRXband = Base1200MHz Then
					intMODE_rx3 = 1
				End If
			End If
			If _modeRx = 2 Then
				SAT_RX_CW_SETcmd()
				If intRXband = Base50MHz Then
					intMODE_rx0 = 2
				End If
				If intRXband = Base144MHz Then
					intMODE_rx1 = 2
				End If
				If intRXband = Base430MHz Then
					intMODE_rx2 = 2
				End If
				If intRXband = Base1200MHz Then
					intMODE_rx3 = 2
				End If
			End If
			If _modeRx = 3 Then
				SAT_RX_CW_N_SETcmd()
				If intRXband = Base50MHz Then
					intMODE_rx0 = 3
				End If
				If intRXband = Base144MHz Then
					intMODE_rx1 = 3
				End If
				If intRXband = Base430MHz Then
					intMODE_rx2 = 3
				End If
				If intRXband = Base1200MHz Then
					intMODE_rx3 = 3
				End If
			End If
			If _modeRx = 4 Then
				SAT_RX_FM_SETcmd()
				If intRXband = Base50MHz Then
					intMODE_rx0 = 4
				End If
				If intRXband = Base144MHz Then
					intMODE_rx1 = 4
				End If
				If intRXband = Base430MHz Then
					intMODE_rx2 = 4
				End If
				If intRXband = Base1200MHz Then
					intMODE_rx3 = 4
				End If
			End If
			If _modeRx = 5 Then
				SAT_RX_FM_N_SETcmd()
				If intRXband = Base50MHz Then
					intMODE_rx0 = 5
				End If
				If intRXband = Base144MHz Then
					intMODE_rx1 = 5
				End If
				If intRXband = Base430MHz Then
					intMODE_rx2 = 5
				End If
				If intRXband = Base1200MHz Then
					intMODE_rx3 = 5
				End If
			End If
		End If
		' Focus goes back to TrackBar2 so keyboard tuning continues after a pick.
		TrackBar2.Focus()
	End Sub
	''' <summary>
	''' Applies the TX mode regardless of radio buttons, sending one SAT_TX command and recording
	''' the index in the current TX band's slot; -1 from a cleared selection matches no branch.
	''' </summary>
	Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
		
		_modeTx = ComboBox3.SelectedIndex
		If _modeTx = 0 Then
			SAT_TX_LSB_SETcmd()
			If intTXband = Base50MHz Then
				intMODE_tx0 = 0
			End If
			If intTXband = Base144MHz Then
				intMODE_tx1 = 0
			End If
			If intTXband = Base430MHz Then
				intMODE_tx2 = 0
			End If
			If intTXband = Base1200MHz Then
				intMODE_tx3 = 0
			End If
		End If
		If _modeTx = 1 Then
			SAT_TX_USB_SETcmd()
			If intTXband = Base50MHz Then
				intMODE_tx0 = 1
			End If
			If intTXband = Base144MHz Then
				intMODE_tx1 = 1
			End If
			If intTXband = Base430MHz Then
				intMODE_tx2 = 1
			End If
			If intTXband = Base1200MHz Then
				intMODE_tx3 = 1
			End If
		End If
		If _modeTx = 2 Then
			SAT_TX_CW_SETcmd()
			If intTXband = Base50MHz Then
				intMODE_tx0 = 2
			End If
			If intTXband = Base144MHz Then
				intMODE_tx1 = 2
			End If
			If intTXband = Base430MHz Then
				intMODE_tx2 = 2
			End If
			If intTXband = Base1200MHz Then
				intMODE_tx3 = 2
			End If
		End If
		If _modeTx = 3 Then
			SAT_TX_CW_N_SETcmd()
			If intTXband = Base50MHz Then
				intMODE_tx0 = 3
			End If
			If intTXband = Base144MHz Then
				intMODE_tx1 = 3
			End If
			If intTXband = Base430MHz Then
				intMODE_tx2 = 3
			End If
			If intTXband = Base1200MHz Then
				intMODE_tx3 = 3
			End If
		End If
		If _modeTx = 4 Then
			SAT_TX_FM_SETcmd()
			If intTXband = Base50MHz Then
				intMODE_tx0 = 4
			End If
			If intTXband = Base144MHz Then
				intMODE_tx1 = 4
			End If
			If intTXband = Base430MHz Then
				intMODE_tx2 = 4
			End If
			If intTXband = Base1200MHz Then
				intMODE_tx3 = 4
			End If
		End If
		If _modeTx = 5 Then
			SAT_TX_FM_N_SETcmd()
			If intTXband = Base50MHz Then
				intMODE_tx0 = 5
			End If
			If intTXband = Base144MHz Then
				intMODE_tx1 = 5
			End If
			If intTXband = Base430MHz Then
				intMODE_tx2 = 5
			End If
			If intTXband = Base1200MHz Then
				intMODE_tx3 = 5
			End If
		End If
		' TrackBar1 gets focus afterwards, pairing the TX slider with the TX mode list.
		TrackBar1.Focus()
	End Sub
	''' <summary>
	''' CheckedChanged is raised when the button is cleared as well as when it is checked, so this
	''' body returns at once when switching away from RadioButton1.
	''' </summary>
	Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
		If RadioButton1.Checked = False Then Exit Sub
		' SAT_OFF and the mode display and command run before FREQ_SET_CMD, so the frequency push
		' follows them.
		SAT_OFF()
		SAT_OFF_MODE_DISP()
		SAT_OFF_MODE_CMD()
		' Only TrackBar2 tunes in this mode; TrackBar1 is disabled and its range reset further
		' down.
		TrackBar1.Enabled = False
		TrackBar2.Enabled = True
		Label3.Visible = False
		Label1.Enabled = False
		Label4.Enabled = False
		Label6.Enabled = False
		Label3.Enabled = False
		Label12.Enabled = False
		Label22.Enabled = False
		Label20.Enabled = False
		Label21.Enabled = False
		Button7.Enabled = False
		Button8.Enabled = False
		Button11.Enabled = False
		Button10.Enabled = False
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
		GroupBox2.Enabled = False
		GroupBox3.Enabled = True
		GroupBox3.Text = "TRX"
		' All four TRX frequencies are rebuilt from their stored parts and offsets, not just the
		' current band, so every band reflects its saved offset before display.
		_trxFrequency0 = Base50MHz + TrxMhz0 + TrxKhz0 + intTB2_trx0
		_trxFrequency1 = Base144MHz + TrxMhz1 + TrxKhz1 + intTB2_trx1
		_trxFrequency2 = Base430MHz + TrxMhz2 + TrxKhz2 + intTB2_trx2
		_trxFrequency3 = Base1200MHz + TrxMhz3 + TrxKhz3 + intTB2_trx3
		FREQ_DISP()
		FREQ_SET_CMD()
		' After the frequency push, Label3, Label4 and Label6 end up hidden as well as disabled,
		' and Button7, Button8, Button10 and Button11 stay disabled.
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
		' Range is set before Value because a TrackBar rejects a Value outside Minimum to Maximum;
		' TrackBar1 returns to intTtyp.
		TrackBar1.Minimum = intTmin
		TrackBar1.Maximum = intTmax
		TrackBar1.Value = intTtyp
		TrackBar2.Focus()
		' booDop is cleared and GroupBox4 disabled here; RadioButton2_CheckedChanged re-enables
		' GroupBox4 but leaves booDop as it is.
		booDop = False
		GroupBox4.Enabled = False
	End Sub
	''' <summary>
	''' Switches to separate RX/TX tuning. SAT_ON is sent only when _catEnabled is True, but the RX
	''' mode display and command go out either way.
	''' </summary>
	Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
		If RadioButton2.Checked = False Then Exit Sub

		If _catEnabled = True Then SAT_ON()
		SAT_RX_MODE_DISP()
		SAT_RX_MODE_CMD()
		
		' Both sliders are enabled, and Label3, Label4 and Label6 become visible again while
		' staying disabled.
		TrackBar1.Enabled = True
		TrackBar2.Enabled = True
		Label3.Visible = True
		Label4.Visible = True
		Label6.Visible = True
		Label1.Enabled = False
		Label4.Enabled = False
		Label6.Enabled = False
		Label3.Enabled = False
		Label12.Enabled = False
		Label22.Enabled = False
		Label20.Enabled = False
		Label21.Enabled = False
		Button7.Enabled = False
		Button8.Enabled = False
		Button11.Enabled = False
		Button10.Enabled = False
		Label2.Enabled = True
		Label2.Text = "RX"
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
		GroupBox2.Enabled = False
		GroupBox3.Enabled = True
		GroupBox3.Text = "RX"
		
		' The current slider positions become the reference pair from which the RadioButton4 and
		' RadioButton5 branches of both scroll handlers measure movement. Without this, linked
		' tracking would start from whatever positions were stored earlier.
		intTrack1 = TrackBar1.Value
		intTrack2 = TrackBar2.Value
		
		' All four RX frequencies are rebuilt from stored parts and offsets, while the TX
		' frequencies are left as they were.
		_rxFrequency0 = Base50MHz + RxMhz0 + RxKhz0 + intTB2_rx0
		_rxFrequency1 = Base144MHz + RxMhz1 + RxKhz1 + intTB2_rx1
		_rxFrequency2 = Base430MHz + RxMhz2 + RxKhz2 + intTB2_rx2
		_rxFrequency3 = Base1200MHz + RxMhz3 + RxKhz3 + intTB2_rx3
		
		FREQ_DISP()
		FREQ_SET_CMD()
		TrackBar2.Focus()
		' RadioButton1_CheckedChanged disables GroupBox4 again.
		GroupBox4.Enabled = True
	End Sub
End Class
