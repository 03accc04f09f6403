' Switches the form between satellite operating modes and keeps the transmit and receive
' frequencies corrected for Doppler shift. The mode handlers call SAT_ON when CAT control is
' enabled, then update the mode display and send mode commands, enable the controls the mode uses,
' and rebuild each band's frequency as base plus MHz, kHz and track-bar offset before FREQ_DISP
' and FREQ_SET_CMD. Timer1 turns the range rate into a Doppler figure each tick, adds the change
' since the last tick to running totals, and moves the shared intTB1_tx and intTB2_rx offsets of
' all four bands once a total passes 10 Hz. Timer2 shows booDop on two buttons.
Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button

    ''' <summary>
    ''' Band base values used in every frequency sum. The Doppler code adds a kHz figure times 100
    ''' to the same sums, so one unit is 10 Hz: 5000000 units is 50 MHz and 126000000 units is 1260
    ''' MHz. Timer1 also compares intRXband and intTXband with these constants to find the band.
    ''' </summary>
    Const Base50MHz As Integer = 5000000
    Const Base144MHz As Integer = 14400000
    Const Base430MHz As Integer = 43000000
    Const Base1200MHz As Integer = 126000000
    ''' <summary>
    ''' Snapshots of TrackBar1 and TrackBar2, taken each time a mode is entered.
    ''' </summary>
    Dim intTrack1 As Integer
    Dim intTrack2 As Integer




    ''' <summary>
    ''' Representative band frequencies in MHz. Timer1 picks them from the band constants and feeds
    ''' them into the Doppler formula. Each starts at 0, which gives no Doppler, and keeps its last
    ''' value if the band matches no constant.
    ''' </summary>
    Dim dblFREQ_RX As Double
    Dim dblFREQ_TX As Double
    ''' <summary>
    ''' Doppler shift for the current tick, shown in kHz on Label13 and Label54.
    ''' </summary>
    Dim RxDoppler As Double
    Dim TxDoppler As Double
    ''' <summary>
    ''' Doppler values from the previous tick (0) and the current tick (1) for each side. Their
    ''' difference is the change that is applied, so a shift that has already been taken up adds
    ''' nothing on later ticks.
    ''' </summary>
    Dim dblHosei_RX0 As Double
    Dim dblHosei_RX1 As Double
    Dim dblHosei_TX0 As Double
    Dim dblHosei_TX1 As Double
    ''' <summary>
    ''' Change in kHz for this tick and its running total for each side. The totals hold the part
    ''' below 10 Hz that has not yet been sent to the radio, so slow drift is not lost between
    ''' ticks.
    ''' </summary>
    Dim dblDopDiff_RX As Double
    Dim dblDopDiff_RX10hz As Double
    Dim dblDopDiff_TX As Double
    Dim dblDopDiff_TX10hz As Double

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, so this returns at once when the mode is
    ''' left. It rebuilds only the transmit frequencies. The receive frequencies keep their last
    ''' values while the receive controls are disabled.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = False Then Exit Sub
        ' SAT_ON is called only when _catEnabled is set, and it runs before any mode or frequency
        ' command below.
        If _catEnabled = True Then
            SAT_ON()
        End If

        ' The display is updated before the matching command is sent. Only the transmit mode is
        ' sent here.
        SAT_TX_MODE_DISP()
        SAT_TX_MODE_CMD()

        TrackBar2.Enabled = True
        TrackBar1.Enabled = True
        Label3.Visible = True
        Label4.Visible = True
        Label6.Visible = True
        ' The receive-side labels and buttons are greyed out in this mode, but both track bars
        ' stay enabled.
        Label2.Enabled = False
        Label10.Enabled = False
        Label16.Enabled = False
        Label11.Enabled = False
        Label7.Enabled = False
        Label9.Enabled = False
        Label19.Enabled = False
        Label18.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button9.Enabled = False
        Button4.Enabled = False
        Label1.Enabled = True
        Label1.Text = "TX"
        Label4.Enabled = True
        Label6.Enabled = True
        Label3.Enabled = True
        Label12.Enabled = True
        Label22.Enabled = True
        Label20.Enabled = True
        Label21.Enabled = True

        Button7.Enabled = True
        Button8.Enabled = True
        Button11.Enabled = True
        Button10.Enabled = True

        GroupBox2.Enabled = True
        ' GroupBox3, which the other mode handlers title RX, is disabled in this mode.
        GroupBox3.Enabled = False

        intTrack1 = TrackBar1.Value
        intTrack2 = TrackBar2.Value

        ' Each frequency is the band base plus MHz and kHz parts plus the track-bar offset. Timer1
        ' also moves that offset, so Doppler steps already applied are kept when the mode changes.
        _txFrequency0 = Base50MHz + TxMhz0 + TxKhz0 + intTB1_tx0
        _txFrequency1 = Base144MHz + TxMhz1 + TxKhz1 + intTB1_tx1
        _txFrequency2 = Base430MHz + TxMhz2 + TxKhz2 + intTB1_tx2
        _txFrequency3 = Base1200MHz + TxMhz3 + TxKhz3 + intTB1_tx3

        ' The display is updated first and the command sent second, so the screen and the rig get
        ' the same values.
        FREQ_DISP()
        FREQ_SET_CMD()
        ' Focus goes to TrackBar1 in this mode. RadioButton7 and RadioButton8 make the same
        ' choice.
        TrackBar1.Focus()

        GroupBox4.Enabled = True

    End Sub

    ''' <summary>
    ''' Enters a mode with both sides active. It sends the receive and transmit modes, enables every
    ''' receive and transmit control, and rebuilds all eight band frequencies before showing and
    ''' sending them. The RadioButton5 handler does the same steps in the same order, so a change to
    ''' one usually belongs in both.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' Returns on uncheck, because CheckedChanged also fires when another mode is picked.
        If RadioButton4.Checked = False Then Exit Sub
        If _catEnabled = True Then
            SAT_ON()
        End If

        ' The receive mode is sent before the transmit mode, and each display update comes before
        ' its command.
        SAT_RX_MODE_DISP()
        SAT_RX_MODE_CMD()
        SAT_TX_MODE_DISP()
        SAT_TX_MODE_CMD()

        TrackBar1.Enabled = True
        TrackBar2.Enabled = True
        Label3.Visible = True
        Label4.Visible = True
        Label6.Visible = True
        Label1.Enabled = True
        Label1.Text = "TX"
        Label4.Enabled = True
        Label6.Enabled = True
        Label3.Enabled = True
        Label12.Enabled = True
        Label22.Enabled = True
        Label20.Enabled = True
        Label21.Enabled = True
        Button7.Enabled = True
        Button8.Enabled = True
        Button11.Enabled = True
        Button10.Enabled = True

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
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox3.Text = "RX"

        intTrack1 = TrackBar1.Value
        intTrack2 = TrackBar2.Value

        ' Receive frequencies use the intTB2 offsets and transmit frequencies use the intTB1
        ' offsets. These are the same values that Timer1 shifts for Doppler.
        _rxFrequency0 = Base50MHz + RxMhz0 + RxKhz0 + intTB2_rx0
        _rxFrequency1 = Base144MHz + RxMhz1 + RxKhz1 + intTB2_rx1
        _rxFrequency2 = Base430MHz + RxMhz2 + RxKhz2 + intTB2_rx2
        _rxFrequency3 = Base1200MHz + RxMhz3 + RxKhz3 + intTB2_rx3
        _txFrequency0 = Base50MHz + TxMhz0 + TxKhz0 + intTB1_tx0
        _txFrequency1 = Base144MHz + TxMhz1 + TxKhz1 + intTB1_tx1
        _txFrequency2 = Base430MHz + TxMhz2 + TxKhz2 + intTB1_tx2
        _txFrequency3 = Base1200MHz + TxMhz3 + TxKhz3 + intTB1_tx3

        FREQ_DISP()
        FREQ_SET_CMD()

        ' Focus goes to TrackBar2 in this mode.
        TrackBar2.Focus()
        GroupBox4.Enabled = True

    End Sub

    ''' <summary>
    ''' Does the same steps as the RadioButton4 handler. Only the button that triggers it differs.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = False Then Exit Sub
        If _catEnabled = True Then
            SAT_ON()
        End If


        SAT_RX_MODE_DISP()
        SAT_RX_MODE_CMD()
        SAT_TX_MODE_DISP()
        SAT_TX_MODE_CMD()

        TrackBar1.Enabled = True
        TrackBar2.Enabled = True
        Label3.Visible = True
        Label4.Visible = True
        Label6.Visible = True
        Label1.Enabled = True
        Label1.Text = "TX"
        Label4.Enabled = True
        Label6.Enabled = True
        Label3.Enabled = True
        Label12.Enabled = True
        Label22.Enabled = True
        Label20.Enabled = True
        Label21.Enabled = True
        Button7.Enabled = True
        Button8.Enabled = True
        Button11.Enabled = True
        Button10.Enabled = True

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
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox3.Text = "RX"

        intTrack1 = TrackBar1.Value
        intTrack2 = TrackBar2.Value

        _rxFrequency0 = Base50MHz + RxMhz0 + RxKhz0 + intTB2_rx0
        _rxFrequency1 = Base144MHz + RxMhz1 + RxKhz1 + intTB2_rx1
        _rxFrequency2 = Base430MHz + RxMhz2 + RxKhz2 + intTB2_rx2
        _rxFrequency3 = Base1200MHz + RxMhz3 + RxKhz3 + intTB2_rx3
        _txFrequency0 = Base50MHz + TxMhz0 + TxKhz0 + intTB1_tx0
        _txFrequency1 = Base144MHz + TxMhz1 + TxKhz1 + intTB1_tx1
        _txFrequency2 = Base430MHz + TxMhz2 + TxKhz2 + intTB1_tx2
        _txFrequency3 = Base1200MHz + TxMhz3 + TxKhz3 + intTB1_tx3

        FREQ_DISP()
        FREQ_SET_CMD()

        TrackBar2.Focus()
        GroupBox4.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck, so picking RadioButton8 runs this handler and the
    ''' RadioButton8 handler. Each handler only enables ComboBox5 and moves focus, so running both
    ''' leaves the same result. Focus returns to the active mode's track bar: TrackBar1 for
    ''' RadioButton3 and TrackBar2 for the other modes. Focus does not move if no mode button is
    ''' checked.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        ComboBox5.Enabled = True

        If RadioButton1.Checked = True Then
            TrackBar2.Focus()
        End If

        If RadioButton2.Checked = True Then
            TrackBar2.Focus()
        End If

        If RadioButton3.Checked = True Then
            TrackBar1.Focus()
        End If

        If RadioButton4.Checked = True Then
            TrackBar2.Focus()
        End If

        If RadioButton5.Checked = True Then
            TrackBar2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Does the same steps as the RadioButton7 handler. Timer1 reads which of the two is checked
    ''' when ComboBox5 selects correction on one side only.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        ComboBox5.Enabled = True

        If RadioButton1.Checked = True Then
            TrackBar2.Focus()
        End If

        If RadioButton2.Checked = True Then
            TrackBar2.Focus()
        End If

        If RadioButton3.Checked = True Then
            TrackBar1.Focus()
        End If

        If RadioButton4.Checked = True Then
            TrackBar2.Focus()
        End If

        If RadioButton5.Checked = True Then
            TrackBar2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Runs the Doppler correction. Each tick it computes Doppler for the receive and transmit
    ''' bands and takes the change from the previous tick. When correction is on and RadioButton1 is
    ''' not checked, it adds that change to running totals in the way ComboBox5 selects. A total
    ''' above 10 Hz is rounded to 10 Hz steps, added to the offsets of all four bands, and sent to
    ''' the radio.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim Hohsei As Integer
        Dim i As Integer
        Dim j As Integer

        ' ComboBox5 index: 0 corrects both sides separately, 1 moves only transmit by both
        ' changes, and 2 moves only receive by both changes. With nothing selected the index is
        ' -1, so no branch runs and the labels keep their old text.
        Hohsei = ComboBox5.SelectedIndex

        ' One representative frequency stands for every frequency in its band. A band value that
        ' matches no constant leaves the previous frequency in place.
        If intRXband = Base50MHz Then
            dblFREQ_RX = 52.0
        End If

        If intRXband = Base144MHz Then
            dblFREQ_RX = 145.8
        End If

        If intRXband = Base430MHz Then
            dblFREQ_RX = 436.0
        End If

        If intRXband = Base1200MHz Then
            dblFREQ_RX = 1260.0
        End If

        If intTXband = Base50MHz Then
            dblFREQ_TX = 52.0
        End If

        If intTXband = Base144MHz Then
            dblFREQ_TX = 145.8
        End If

        If intTXband = Base430MHz Then
            dblFREQ_TX = 436.0
        End If

        If intTXband = Base1200MHz Then
            dblFREQ_TX = 1260.0
        End If


        ' Doppler in kHz, as the labels show it: MHz times dblRSpeed over 300000. For 436 MHz and
        ' dblRSpeed 3000 this gives -(436*3000)/300000 = -4.36 kHz.
        RxDoppler = -((dblFREQ_RX * dblRSpeed) / 300000.0)
        TxDoppler = -((dblFREQ_TX * dblRSpeed) / 300000.0)

        dblHosei_RX1 = RxDoppler
        dblHosei_TX1 = TxDoppler

        ' Only the change since the last tick is corrected, because the offsets already hold the
        ' earlier corrections.
        dblDopDiff_RX = dblHosei_RX1 - dblHosei_RX0
        dblDopDiff_TX = dblHosei_TX1 - dblHosei_TX0

        ' With correction off, or with RadioButton1 checked, the labels are cleared and no offset
        ' moves. The baselines at the end still advance.
        If (booDop = False) Or (RadioButton1.Checked = True) Then
            Label13.Text = ""
            Label54.Text = ""

        Else

            If Hohsei = 0 Then

                Label13.Text = Format(RxDoppler, "0.00") + "kHz"
                Label54.Text = Format(TxDoppler, "0.00") + "kHz"

                ' Receive takes the change with its own sign. Example: the baseline is -4.36 and
                ' the new value -4.38, so the change is -0.02 kHz and the total is -0.02. Since
                ' |-0.02*1000| = 20 > 10, the step is "-0.02"*100 = -2, and each receive offset
                ' drops by 2.
                dblDopDiff_RX10hz = dblDopDiff_RX10hz + dblDopDiff_RX

                If Math.Abs(dblDopDiff_RX10hz * 1000) > 10 Then

                    ' Format rounds the total to 0.01 kHz. The resulting string is converted back
                    ' to a number and multiplied by 100, giving whole 10 Hz steps. The same step
                    ' is added to all four bands, although only the current band's frequency
                    ' produced it.
                    intTB2_rx0 = intTB2_rx0 + Format(dblDopDiff_RX10hz, "0.00") * 100
                    j = -intTB2_rx0

                    If j > intTmax Then
                        intTB2_rx0 = intTmax
                    End If

                    If j < intTmin Then
                        intTB2_rx0 = -intTmin
                    End If

                    intTB2_rx1 = intTB2_rx1 + Format(dblDopDiff_RX10hz, "0.00") * 100
                    j = -intTB2_rx1

                    If j > intTmax Then
                        intTB2_rx1 = intTmax
                    End If

                    If j < intTmin Then
                        intTB2_rx1 = -intTmin
                    End If

                    intTB2_rx2 = intTB2_rx2 + Format(dblDopDiff_RX10hz, "0.00") * 100
                    j = -intTB2_rx2

                    If j > intTmax Then
                        intTB2_rx2 = intTmax
                    End If

                    If j < intTmin Then
                        intTB2_rx2 = -intTmin
                    End If

                    intTB2_rx3 = intTB2_rx3 + Format(dblDopDiff_RX10hz, "0.00") * 100
                    j = -intTB2_rx3

                    If j > intTmax Then
                        intTB2_rx3 = intTmax
                    End If

                    If j < intTmin Then
                        intTB2_rx3 = -intTmin
                    End If

                    ' Rebuilds the frequencies from the moved offsets with the same formula the
                    ' mode handlers use, then shows and sends them.
                    _rxFrequency0 = Base50MHz + RxMhz0 + RxKhz0 + intTB2_rx0
                    _rxFrequency1 = Base144MHz + RxMhz1 + RxKhz1 + intTB2_rx1
                    _rxFrequency2 = Base430MHz + RxMhz2 + RxKhz2 + intTB2_rx2
                    _rxFrequency3 = Base1200MHz + RxMhz3 + RxKhz3 + intTB2_rx3
                    FREQ_DISP()
                    FREQ_SET_CMD()

                    ' Keeps only the part not yet sent by taking the rounded amount off the total.
                    ' A total of 0.0237 leaves 0.0037. A total of 0.0257 rounds to 0.03 and leaves
                    ' -0.0043, which carries into the next tick.
                    If dblDopDiff_RX10hz > 0 Then
                        dblDopDiff_RX10hz = dblDopDiff_RX10hz - Format(dblDopDiff_RX10hz, "0.00")
                    End If

                    If dblDopDiff_RX10hz < 0 Then
                        dblDopDiff_RX10hz = dblDopDiff_RX10hz - Format(dblDopDiff_RX10hz, "0.00")
                    End If
                End If

                ' Transmit takes the change with the opposite sign from receive, so the two sides
                ' move in opposite directions for the same shift.
                dblDopDiff_TX10hz = dblDopDiff_TX10hz - dblDopDiff_TX

                ' Uses the same threshold, rounding, rebuild and carry as the receive side,
                ' applied to the intTB1 offsets.
                If Math.Abs(dblDopDiff_TX10hz * 1000) > 10 Then

                    intTB1_tx0 = intTB1_tx0 + Format(dblDopDiff_TX10hz, "0.00") * 100
                    i = -intTB1_tx0

                    If i > intTmax Then
                        intTB1_tx0 = intTmax
                    End If

                    If i < intTmin Then
                        intTB1_tx0 = -intTmin
                    End If

                    intTB1_tx1 = intTB1_tx1 + Format(dblDopDiff_TX10hz, "0.00") * 100
                    i = -intTB1_tx1

                    If i > intTmax Then
                        intTB1_tx1 = intTmax
                    End If

                    If i < intTmin Then
                        intTB1_tx1 = -intTmin
                    End If

                    intTB1_tx2 = intTB1_tx2 + Format(dblDopDiff_TX10hz, "0.00") * 100
                    i = -intTB1_tx2

                    If i > intTmax Then
                        intTB1_tx2 = intTmax
                    End If

                    If i < intTmin Then
                        intTB1_tx2 = -intTmin
                    End If

                    intTB1_tx3 = intTB1_tx3 + Format(dblDopDiff_TX10hz, "0.00") * 100
                    i = -intTB1_tx3

                    If i > intTmax Then
                        intTB1_tx3 = intTmax
                    End If

                    If i < intTmin Then
                        intTB1_tx3 = -intTmin
                    End If

                    _txFrequency0 = Base50MHz + TxMhz0 + TxKhz0 + intTB1_tx0
                    _txFrequency1 = Base144MHz + TxMhz1 + TxKhz1 + intTB1_tx1
                    _txFrequency2 = Base430MHz + TxMhz2 + TxKhz2 + intTB1_tx2
                    _txFrequency3 = Base1200MHz + TxMhz3 + TxKhz3 + intTB1_tx3
                    FREQ_DISP()
                    FREQ_SET_CMD()

                    If dblDopDiff_TX10hz > 0 Then
                        dblDopDiff_TX10hz = dblDopDiff_TX10hz - Format(dblDopDiff_TX10hz, "0.00")
                    End If

                    If dblDopDiff_TX10hz < 0 Then
                        dblDopDiff_TX10hz = dblDopDiff_TX10hz - Format(dblDopDiff_TX10hz, "0.00")
                    End If
                End If
            End If

            ' Only transmit is moved in this case. The receive offsets and the receive total stay
            ' as they are.
            If Hohsei = 1 Then
                Label13.Text = Format(RxDoppler, "0.00") + "kHz"
                Label54.Text = Format(TxDoppler, "0.00") + "kHz"

                ' The transmit side takes up the receive change as well, so the downlink stays put.
                ' RadioButton7 (normal) subtracts both changes. RadioButton8 (reverse) subtracts
                ' the transmit change from the receive change. With neither checked, nothing is
                ' added.
                If RadioButton7.Checked = True Then
                    ' Example: with a receive change of -0.02 and a transmit change of -0.01,
                    ' normal mode adds -(-0.02 + -0.01) = 0.03 to the transmit total.
                    dblDopDiff_TX = -(dblDopDiff_RX + dblDopDiff_TX)
                    dblDopDiff_TX10hz = dblDopDiff_TX10hz + dblDopDiff_TX

                End If

                If RadioButton8.Checked = True Then
                    ' Example: reverse mode adds -0.02 - (-0.01) = -0.01 to the transmit total.
                    dblDopDiff_TX = dblDopDiff_RX - dblDopDiff_TX
                    dblDopDiff_TX10hz = dblDopDiff_TX10hz + dblDopDiff_TX

                End If

                ' From here the steps match the transmit part of index 0.
                If Math.Abs(dblDopDiff_TX10hz * 1000) > 10 Then

                    intTB1_tx0 = intTB1_tx0 + Format(dblDopDiff_TX10hz, "0.00") * 100
                    i = -intTB1_tx0

                    If i > intTmax Then
                        intTB1_tx0 = intTmax
                    End If

                    If i < intTmin Then
                        intTB1_tx0 = -intTmin
                    End If

                    intTB1_tx1 = intTB1_tx1 + Format(dblDopDiff_TX10hz, "0.00") * 100
                    i = -intTB1_tx1

                    If i > intTmax Then
                        intTB1_tx1 = intTmax
                    End If

                    If i < intTmin Then
                        intTB1_tx1 = -intTmin
                    End If

                    intTB1_tx2 = intTB1_tx2 + Format(dblDopDiff_TX10hz, "0.00") * 100
                    i = -intTB1_tx2

                    If i > intTmax Then
                        intTB1_tx2 = intTmax
                    End If

                    If i < intTmin Then
                        intTB1_tx2 = -intTmin
                    End If

                    intTB1_tx3 = intTB1_tx3 + Format(dblDopDiff_TX10hz, "0.00") * 100
                    i = -intTB1_tx3

                    If i > intTmax Then
                        intTB1_tx3 = intTmax
                    End If

                    If i < intTmin Then
                        intTB1_tx3 = -intTmin
                    End If

                    _txFrequency0 = Base50MHz + TxMhz0 + TxKhz0 + intTB1_tx0
                    _txFrequency1 = Base144MHz + TxMhz1 + TxKhz1 + intTB1_tx1
                    _txFrequency2 = Base430MHz + TxMhz2 + TxKhz2 + intTB1_tx2
                    _txFrequency3 = Base1200MHz + TxMhz3 + TxKhz3 + intTB1_tx3

                    FREQ_DISP()
                    FREQ_SET_CMD()

                    If dblDopDiff_TX10hz > 0 Then
                        dblDopDiff_TX10hz = dblDopDiff_TX10hz - Format(dblDopDiff_TX10hz, "0.00")
                    End If

                    If dblDopDiff_TX10hz < 0 Then
                        dblDopDiff_TX10hz = dblDopDiff_TX10hz - Format(dblDopDiff_TX10hz, "0.00")
                    End If
                End If
            End If

            ' Only receive is moved in this case. The transmit offsets and the transmit total stay
            ' as they are.
            If Hohsei = 2 Then

                Label13.Text = Format(RxDoppler, "0.00") + "KHz"
                Label54.Text = Format(TxDoppler, "0.00") + "KHz"

                ' The receive side takes up the transmit change as well. RadioButton7 (normal) adds
                ' both changes, RadioButton8 (reverse) subtracts the transmit change.
                If RadioButton7.Checked = True Then
                    ' Example: with a receive change of -0.02 and a transmit change of -0.01,
                    ' normal mode adds -0.02 + -0.01 = -0.03 to the receive total.
                    dblDopDiff_RX = dblDopDiff_RX + dblDopDiff_TX
                    dblDopDiff_RX10hz = dblDopDiff_RX10hz + dblDopDiff_RX

                End If

                If RadioButton8.Checked = True Then
                    ' Example: reverse mode adds -0.02 - (-0.01) = -0.01 to the receive total.
                    dblDopDiff_RX = dblDopDiff_RX - dblDopDiff_TX
                    dblDopDiff_RX10hz = dblDopDiff_RX10hz + dblDopDiff_RX

                End If

                ' Uses the same threshold, rounding, rebuild and carry as the receive part of
                ' index 0.
                If Math.Abs(dblDopDiff_RX10hz * 1000) > 10 Then
                    intTB2_rx0 = intTB2_rx0 + Format(dblDopDiff_RX10hz, "0.00") * 100
                    j = -intTB2_rx0

                    If j > intTmax Then
                        intTB2_rx0 = intTmax
                    End If

                    If j < intTmin Then
                        intTB2_rx0 = -intTmin
                    End If

                    intTB2_rx1 = intTB2_rx1 + Format(dblDopDiff_RX10hz, "0.00") * 100
                    j = -intTB2_rx1

                    If j > intTmax Then
                        intTB2_rx1 = intTmax
                    End If

                    If j < intTmin Then
                        intTB2_rx1 = -intTmin
                    End If

                    intTB2_rx2 = intTB2_rx2 + Format(dblDopDiff_RX10hz, "0.00") * 100
                    j = -intTB2_rx2

                    If j > intTmax Then
                        intTB2_rx2 = intTmax
                    End If

                    If j < intTmin Then
                        intTB2_rx2 = -intTmin
                    End If

                    intTB2_rx3 = intTB2_rx3 + Format(dblDopDiff_RX10hz, "0.00") * 100
                    j = -intTB2_rx3

                    If j > intTmax Then
                        intTB2_rx3 = intTmax
                    End If

                    If j < intTmin Then
                        intTB2_rx3 = -intTmin
                    End If


                    _rxFrequency0 = Base50MHz + RxMhz0 + RxKhz0 + intTB2_rx0
                    _rxFrequency1 = Base144MHz + RxMhz1 + RxKhz1 + intTB2_rx1
                    _rxFrequency2 = Base430MHz + RxMhz2 + RxKhz2 + intTB2_rx2
                    _rxFrequency3 = Base1200MHz + RxMhz3 + RxKhz3 + intTB2_rx3
                    FREQ_DISP()
                    FREQ_SET_CMD()

                    If dblDopDiff_RX10hz > 0 Then
                        dblDopDiff_RX10hz = dblDopDiff_RX10hz - Format(dblDopDiff_RX10hz, "0.00")
                    End If

                    If dblDopDiff_RX10hz < 0 Then
                        dblDopDiff_RX10hz = dblDopDiff_RX10hz - Format(dblDopDiff_RX10hz, "0.00")
                    End If
                End If
            End If

        End If

        ' The baseline moves on every tick, even when correction is off or Hohsei matches no
        ' branch. Turning correction on therefore applies only the change since the last tick. The
        ' baselines start at 0, so if correction is already on at the first tick the whole shift
        ' is applied at once.
        dblHosei_RX0 = dblHosei_RX1
        dblHosei_TX0 = dblHosei_TX1

    End Sub

    ''' <summary>
    ''' Shows whether Doppler correction is on. When booDop is set, Button13 is bold red; otherwise
    ''' Button15 is bold blue. The other button is shown in regular control-text style. Both buttons
    ''' are restyled on every tick, whether or not booDop has changed.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If booDop = True Then
            Button13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)

            Button13.ForeColor = System.Drawing.Color.Red
            Button15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
            Button15.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)

        Else
            Button13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
            Button13.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)

            Button15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
            Button15.ForeColor = System.Drawing.Color.Blue
        End If

    End Sub

End Class
