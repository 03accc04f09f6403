' Builds the radio's five-byte CAT commands and refreshes Form13's frequency labels and tuning
' track bars from stored per-band values. Each command goes out one byte at a time through obj,
' with a Nop1 pause of intInterval1 milliseconds after every byte, so one command costs five
' pauses. The mode setters come in SAT OFF, SAT RX and SAT TX families: byte one is the mode code,
' bytes two to four are zero, and byte five is the family opcode. The *_MODE_CMD methods pick a
' setter from band and mode indexes held in shared fields, and FREQ_SET_CMD chooses RX/TX or TRX
' frequency commands from the radio buttons.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single serial link that every command in this file writes through; it is created with the
    ''' form instance, so all senders share it.
    ''' </summary>
    Dim obj As New SerialPortComm
    ''' <summary>
    ''' Milliseconds Nop1 sleeps after each byte; as an Integer field it is 0 until assigned, and
    ''' Thread.Sleep(0) only yields the rest of the time slice.
    ''' </summary>
    Dim intInterval1 As Integer
    ''' <summary>
    ''' Pause length used by Nop2, kept separate from the per-byte pause.
    ''' </summary>
    Dim intInterval2 As Integer

    ''' <summary>
    ''' Writes the stored frequencies into the labels as grouped digit strings, then sets the track
    ''' bars and the two MHz labels beside them from the same frequency minus a stored offset;
    ''' RadioButton1 decides between one TRX readout and separate RX/TX readouts.
    ''' </summary>
    Private Sub FREQ_DISP()
        If RadioButton1.Checked = True Then
            If (intTRXband = Base50MHz) Then
                ' The grouping assumes a fixed digit count per band: for example 5012500 becomes
                ' "50" & "." & "125" & "." & "00" = "50.125.00"; a value with fewer digits shifts
                ' every group left.
                Label11.Text = Mid(CStr(_trxFrequency0), 1, 2) & "." & Mid(CStr(_trxFrequency0), 3, 3) & "." & Mid(CStr(_trxFrequency0), 6, 2)
                Label11.Update()
            End If

            If (intTRXband = Base144MHz) Then
                ' The 144 and 430 bands expect eight digits, so 14520000 shows as "145.200.00".
                Label11.Text = Mid(CStr(_trxFrequency1), 1, 3) & "." & Mid(CStr(_trxFrequency1), 4, 3) & "." & Mid(CStr(_trxFrequency1), 7, 2)
                Label11.Update()
            End If

            If (intTRXband = Base430MHz) Then
                Label11.Text = Mid(CStr(_trxFrequency2), 1, 3) & "." & Mid(CStr(_trxFrequency2), 4, 3) & "." & Mid(CStr(_trxFrequency2), 7, 2)
                Label11.Update()
            End If

            If (intTRXband = Base1200MHz) Then
                ' The 1200 band takes four leading digits, so 129510000 shows as "1295.100.00".
                Label11.Text = Mid(CStr(_trxFrequency3), 1, 4) & "." & Mid(CStr(_trxFrequency3), 5, 3) & "." & Mid(CStr(_trxFrequency3), 8, 2)
                Label11.Update()
            End If
        End If

        ' With RadioButton1 cleared, Label11 shows the RX frequency and Label3 the TX frequency;
        ' in the TRX case Label3 is left untouched.
        If RadioButton1.Checked = False Then
            If (intRXband = Base50MHz) Then
                Label11.Text = Mid(CStr(_rxFrequency0), 1, 2) & "." & Mid(CStr(_rxFrequency0), 3, 3) & "." & Mid(CStr(_rxFrequency0), 6, 2)
                Label11.Update()
            End If

            If (intRXband = Base144MHz) Then
                Label11.Text = Mid(CStr(_rxFrequency1), 1, 3) & "." & Mid(CStr(_rxFrequency1), 4, 3) & "." & Mid(CStr(_rxFrequency1), 7, 2)
                Label11.Update()
            End If

            If (intRXband = Base430MHz) Then
                Label11.Text = Mid(CStr(_rxFrequency2), 1, 3) & "." & Mid(CStr(_rxFrequency2), 4, 3) & "." & Mid(CStr(_rxFrequency2), 7, 2)
                Label11.Update()
            End If

            If (intRXband = Base1200MHz) Then
                Label11.Text = Mid(CStr(_rxFrequency3), 1, 4) & "." & Mid(CStr(_rxFrequency3), 5, 3) & "." & Mid(CStr(_rxFrequency3), 8, 2)
                Label11.Update()

            End If

            If (intTXband = Base50MHz) Then
                Label3.Text = Mid(CStr(_txFrequency0), 1, 2) & "." & Mid(CStr(_txFrequency0), 3, 3) & "." & Mid(CStr(_txFrequency0), 6, 2)
                Label3.Update()
            End If

            If (intTXband = Base144MHz) Then
                Label3.Text = Mid(CStr(_txFrequency1), 1, 3) & "." & Mid(CStr(_txFrequency1), 4, 3) & "." & Mid(CStr(_txFrequency1), 7, 2)
                Label3.Update()
            End If

            If (intTXband = Base430MHz) Then
                Label3.Text = Mid(CStr(_txFrequency2), 1, 3) & "." & Mid(CStr(_txFrequency2), 4, 3) & "." & Mid(CStr(_txFrequency2), 7, 2)
                Label3.Update()
            End If

            If (intTXband = Base1200MHz) Then
                Label3.Text = Mid(CStr(_txFrequency3), 1, 4) & "." & Mid(CStr(_txFrequency3), 5, 3) & "." & Mid(CStr(_txFrequency3), 8, 2)
                Label3.Update()
            End If
        End If
        ' int_o is the frequency minus the band's track bar offset, and int_s adds the negated
        ' intTmin to it; both are reused across every band branch below.
        Dim int_s, int_o As Integer

        If RadioButton1.Checked = True Then
            If (intTRXband = Base50MHz) Then
                ' The stored offset is negated before assignment, and WinForms throws
                ' ArgumentOutOfRangeException if the result lies outside the track bar's
                ' Minimum..Maximum.
                TrackBar2.Value = -intTB2_trx0
                ' Example with _trxFrequency0 = 5012500, intTB2_trx0 = 12500 and intTmin =
                ' -100000: int_o = 5000000 and int_s = 5100000.
                int_s = _trxFrequency0 - intTB2_trx0 + (-intTmin)
                int_o = _trxFrequency0 - intTB2_trx0
                ' Only the integer part plus two more digits are kept, so the fraction is cut off,
                ' not rounded: 5000000 gives "50.00MHz" and 5100000 gives "51.00MHz".
                Label9.Text = Mid(CStr(int_o), 1, 2) & "." & _
                         Mid(CStr(int_o), 3, 2) & "MHz"
                Label7.Text = Mid(CStr(int_s), 1, 2) & "." & _
                             Mid(CStr(int_s), 3, 2) & "MHz"
            End If
            If (intTRXband = Base144MHz) Then
                TrackBar2.Value = -intTB2_trx1
                int_s = _trxFrequency1 - intTB2_trx1 + (-intTmin)
                int_o = _trxFrequency1 - intTB2_trx1
                Label9.Text = Mid(CStr(int_o), 1, 3) & "." & _
                          Mid(CStr(int_o), 4, 2) & "MHz"
                Label7.Text = Mid(CStr(int_s), 1, 3) & "." & _
                             Mid(CStr(int_s), 4, 2) & "MHz"
            End If

            If (intTRXband = Base430MHz) Then
                TrackBar2.Value = -intTB2_trx2
                int_s = _trxFrequency2 - intTB2_trx2 + (-intTmin)
                int_o = _trxFrequency2 - intTB2_trx2
                Label9.Text = Mid(CStr(int_o), 1, 3) & "." & _
                         Mid(CStr(int_o), 4, 2) & "MHz"
                Label7.Text = Mid(CStr(int_s), 1, 3) & "." & _
                             Mid(CStr(int_s), 4, 2) & "MHz"
            End If

            If (intTRXband = Base1200MHz) Then
                TrackBar2.Value = -intTB2_trx3
                int_s = _trxFrequency3 - intTB2_trx3 + (-intTmin)
                int_o = _trxFrequency3 - intTB2_trx3
                ' Four integer digits here, matching the nine-digit 1200 band frequency layout.
                Label9.Text = Mid(CStr(int_o), 1, 4) & "." & _
                         Mid(CStr(int_o), 5, 2) & "MHz"
                Label7.Text = Mid(CStr(int_s), 1, 4) & "." & _
                             Mid(CStr(int_s), 5, 2) & "MHz"
            End If
        End If

        If RadioButton1.Checked = False Then
            If (intRXband = Base50MHz) Then
                ' In RX/TX display, TrackBar2 with Label9/Label7 follows the RX band, while
                ' TrackBar1 with Label6/Label4 follows the TX band below.
                TrackBar2.Value = -intTB2_rx0
                int_s = _rxFrequency0 - intTB2_rx0 + (-intTmin)
                int_o = _rxFrequency0 - intTB2_rx0
                Label9.Text = Mid(CStr(int_o), 1, 2) & "." & _
                         Mid(CStr(int_o), 3, 2) & "MHz"
                Label7.Text = Mid(CStr(int_s), 1, 2) & "." & _
                          Mid(CStr(int_s), 3, 2) & "MHz"
            End If

            If (intRXband = Base144MHz) Then
                TrackBar2.Value = -intTB2_rx1
                int_s = _rxFrequency1 - intTB2_rx1 + (-intTmin)
                int_o = _rxFrequency1 - intTB2_rx1
                Label9.Text = Mid(CStr(int_o), 1, 3) & "." & _
                         Mid(CStr(int_o), 4, 2) & "MHz"
                Label7.Text = Mid(CStr(int_s), 1, 3) & "." & _
                             Mid(CStr(int_s), 4, 2) & "MHz"

            End If

            If (intRXband = Base430MHz) Then
                TrackBar2.Value = -intTB2_rx2
                int_s = _rxFrequency2 - intTB2_rx2 + (-intTmin)
                int_o = _rxFrequency2 - intTB2_rx2
                Label9.Text = Mid(CStr(int_o), 1, 3) & "." & _
                           Mid(CStr(int_o), 4, 2) & "MHz"
                Label7.Text = Mid(CStr(int_s), 1, 3) & "." & _
                              Mid(CStr(int_s), 4, 2) & "MHz"
            End If

            If (intRXband = Base1200MHz) Then
                TrackBar2.Value = -intTB2_rx3
                int_s = _rxFrequency3 - intTB2_rx3 + (-intTmin)
                int_o = _rxFrequency3 - intTB2_rx3
                Label9.Text = Mid(CStr(int_o), 1, 4) & "." & _
                         Mid(CStr(int_o), 5, 2) & "MHz"
                Label7.Text = Mid(CStr(int_s), 1, 4) & "." & _
                              Mid(CStr(int_s), 5, 2) & "MHz"
            End If

            ' The TX side reads the intTB1_tx* offsets and TrackBar1, so RX and TX keep
            ' independent offsets.
            If (intTXband = Base50MHz) Then
                TrackBar1.Value = -intTB1_tx0
                int_s = _txFrequency0 - intTB1_tx0 + (-intTmin)
                int_o = _txFrequency0 - intTB1_tx0
                Label6.Text = Mid(CStr(int_o), 1, 2) & "." & _
                             Mid(CStr(int_o), 3, 2) & "MHz"
                Label4.Text = Mid(CStr(int_s), 1, 2) & "." & _
                               Mid(CStr(int_s), 3, 2) & "MHz"

            End If

            If (intTXband = Base144MHz) Then
                TrackBar1.Value = -intTB1_tx1
                int_s = _txFrequency1 - intTB1_tx1 + (-intTmin)
                int_o = _txFrequency1 - intTB1_tx1
                Label6.Text = Mid(CStr(int_o), 1, 3) & "." & _
                          Mid(CStr(int_o), 4, 2) & "MHz"
                Label4.Text = Mid(CStr(int_s), 1, 3) & "." & _
                             Mid(CStr(int_s), 4, 2) & "MHz"
            End If

            If (intTXband = Base430MHz) Then
                TrackBar1.Value = -intTB1_tx2
                int_s = _txFrequency2 - intTB1_tx2 + (-intTmin)
                int_o = _txFrequency2 - intTB1_tx2
                Label6.Text = Mid(CStr(int_o), 1, 3) & "." & _
                            Mid(CStr(int_o), 4, 2) & "MHz"
                Label4.Text = Mid(CStr(int_s), 1, 3) & "." & _
                              Mid(CStr(int_s), 4, 2) & "MHz"
            End If

            If (intTXband = Base1200MHz) Then
                TrackBar1.Value = -intTB1_tx3
                int_s = _txFrequency3 - intTB1_tx3 + (-intTmin)
                int_o = _txFrequency3 - intTB1_tx3
                Label6.Text = Mid(CStr(int_o), 1, 4) & "." & _
                          Mid(CStr(int_o), 5, 2) & "MHz"
                Label4.Text = Mid(CStr(int_s), 1, 4) & "." & _
                              Mid(CStr(int_s), 5, 2) & "MHz"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends the frequency commands matching the checked radio button; each button gets its own If,
    ''' so with none checked nothing is sent, and each checked branch would send its own commands.
    ''' </summary>
    Private Sub FREQ_SET_CMD()

        If RadioButton1.Checked = True Then
            ' Without satellite mode a single TRX frequency command is sent in place of the RX/TX
            ' pair.
            SAT_OFF_TRX_F_SETcmd()
        End If
        'SAT on Tracking mode
        If RadioButton2.Checked = True Then
            ' The RX frequency is always sent before the TX frequency in the satellite modes.
            SAT_RX_F_SETcmd()

            SAT_TX_F_SETcmd()
        End If
        'SAT on Normal mode
        If RadioButton3.Checked = True Then
            SAT_RX_F_SETcmd()

            SAT_TX_F_SETcmd()
        End If
        'SAT on Reverse mode
        If RadioButton4.Checked Or RadioButton5.Checked Then
            ' RadioButton4 and RadioButton5 share this branch, and it sends the same RX-then-TX
            ' pair as the other satellite modes.
            SAT_RX_F_SETcmd()

            SAT_TX_F_SETcmd()
        End If

    End Sub

    ''' <summary>
    ''' Five zero bytes, each followed by a Nop1 pause.
    ''' </summary>
    Private Sub CAT_ON()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
    End Sub

    ''' <summary>
    ''' Differs from CAT_ON only in the last byte.
    ''' </summary>
    Private Sub CAT_OFF()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        ' Values of 128 and above go through Send_I rather than Send(Chr(...)); 128 is CAT_ON's
        ' last byte 0 with the high bit set.
        obj.Send_I(128)
        Nop1()
    End Sub


    ''' <summary>
    ''' Same four-zero prefix as CAT_ON, with &amp;HE as the fifth byte.
    ''' </summary>
    Private Sub SAT_ON()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(&HE))
        Nop1()
    End Sub


    Private Sub SAT_OFF()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        ' 142 is &H8E, SAT_ON's &HE with the high bit set.
        obj.Send_I(142)
        Nop1()
    End Sub


    ''' <summary>
    ''' Thread.Sleep blocks whichever thread calls it, so a five-byte command holds that thread for
    ''' five times intInterval1.
    ''' </summary>
    Private Sub Nop1()
        System.Threading.Thread.Sleep(intInterval1)
    End Sub

    ''' <summary>
    ''' Same blocking pause as Nop1, using intInterval2 instead.
    ''' </summary>
    Private Sub Nop2()
        System.Threading.Thread.Sleep(intInterval2)
    End Sub

    ''' <summary>
    ''' Mode byte 0 followed by the SAT OFF opcode 7; the USB, CW and FM setters below change only
    ''' the first byte, to 1, 2 and 8.
    ''' </summary>
    Private Sub SAT_OFF_LSB_SETcmd()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(7))
        Nop1()
    End Sub

    Private Sub SAT_OFF_USB_SETcmd()
        obj.Send(Chr(1))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(7))
        Nop1()
    End Sub

    Private Sub SAT_OFF_CW_SETcmd()
        obj.Send(Chr(2))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(7))
        Nop1()
    End Sub

    Private Sub SAT_OFF_CW_N_SETcmd()

        ' The narrow variants use the wide mode code plus 128: CW 2 becomes 130 (&H82) and FM 8
        ' becomes 136 (&H88), hence Send_I.
        obj.Send_I(130)
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(7))
        Nop1()
    End Sub


    Private Sub SAT_OFF_FM_SETcmd()
        obj.Send(Chr(8))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(7))
        Nop1()
    End Sub

    Private Sub SAT_OFF_FM_N_SETcmd()
        obj.Send_I(136)
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(7))
        Nop1()
    End Sub

    ''' <summary>
    ''' RX family: the same first-byte mode codes as the SAT OFF setters, closed by opcode &amp;H17.
    ''' </summary>
    Private Sub SAT_RX_LSB_SETcmd()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(&H17))
        Nop1()
    End Sub


    Private Sub SAT_RX_USB_SETcmd()
        obj.Send(Chr(1))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(&H17))
        Nop1()
    End Sub


    Private Sub SAT_RX_CW_SETcmd()
        obj.Send(Chr(2))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(&H17))
        Nop1()
    End Sub


    ''' <summary>
    ''' 130 is the narrow CW code shared with the other two families.
    ''' </summary>
    Private Sub SAT_RX_CW_N_SETcmd()
        obj.Send_I(130)
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(&H17))
        Nop1()
    End Sub

    Private Sub SAT_RX_FM_SETcmd()
        obj.Send(Chr(8))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(&H17))
        Nop1()
    End Sub


    Private Sub SAT_RX_FM_N_SETcmd()
        obj.Send_I(136)
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(&H17))
        Nop1()
    End Sub


    ''' <summary>
    ''' Opcode 39 decimal is &amp;H27, the SAT TX opcode; the mode byte layout matches the OFF and
    ''' RX families.
    ''' </summary>
    Private Sub SAT_TX_LSB_SETcmd()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(39))
        Nop1()
    End Sub


    Private Sub SAT_TX_USB_SETcmd()
        obj.Send(Chr(1))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(39))
        Nop1()
    End Sub

    Private Sub SAT_TX_CW_SETcmd()
        obj.Send(Chr(2))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(39))
        Nop1()
    End Sub

    Private Sub SAT_TX_CW_N_SETcmd()
        obj.Send_I(130)
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(39))
        Nop1()
    End Sub


    Private Sub SAT_TX_FM_SETcmd()
        obj.Send(Chr(8))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(39))
        Nop1()
    End Sub


    Private Sub SAT_TX_FM_N_SETcmd()
        obj.Send_I(136)
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(39))
        Nop1()
    End Sub

    ''' <summary>
    ''' Sends the mode stored for the current TRX band with the SAT OFF mode command (M 00 00 00 07).
    ''' </summary>
    Private Sub SAT_OFF_MODE_CMD()
        ' -1 stays in place when intBAND_trx is outside 0..3, and then no If below matches, so
        ' nothing is sent.
        Dim intMode As Integer = -1
        If intBAND_trx = 0 Then intMode = intMODE_trx0
        If intBAND_trx = 1 Then intMode = intMODE_trx1
        If intBAND_trx = 2 Then intMode = intMODE_trx2
        If intBAND_trx = 3 Then intMode = intMODE_trx3
        ' Mode index to setter: 0 LSB, 1 USB, 2 CW, 3 CW narrow, 4 FM, 5 FM narrow; any other
        ' stored value sends nothing.
        If intMode = 0 Then SAT_OFF_LSB_SETcmd()
        If intMode = 1 Then SAT_OFF_USB_SETcmd()
        If intMode = 2 Then SAT_OFF_CW_SETcmd()
        If intMode = 3 Then SAT_OFF_CW_N_SETcmd()
        If intMode = 4 Then SAT_OFF_FM_SETcmd()
        If intMode = 5 Then SAT_OFF_FM_N_SETcmd()
    End Sub

    ''' <summary>
    ''' Sends the mode stored for the current RX band with the SAT RX mode command (M 00 00 00 17).
    ''' </summary>
    Private Sub SAT_RX_MODE_CMD()
        ' Example: intBAND_rx = 2 with intMODE_rx2 = 3 calls SAT_RX_CW_N_SETcmd, which sends 130,
        ' 0, 0, 0, &H17.
        Dim intMode As Integer = -1
        If intBAND_rx = 0 Then intMode = intMODE_rx0
        If intBAND_rx = 1 Then intMode = intMODE_rx1
        If intBAND_rx = 2 Then intMode = intMODE_rx2
        If intBAND_rx = 3 Then intMode = intMODE_rx3
        If intMode = 0 Then SAT_RX_LSB_SETcmd()
        If intMode = 1 Then SAT_RX_USB_SETcmd()
        If intMode = 2 Then SAT_RX_CW_SETcmd()
        If intMode = 3 Then SAT_RX_CW_N_SETcmd()
        If intMode = 4 Then SAT_RX_FM_SETcmd()
        If intMode = 5 Then SAT_RX_FM_N_SETcmd()
    End Sub

    ''' <summary>
    ''' Sends the mode stored for the current TX band with the SAT TX mode command (M 00 00 00 27).
    ''' </summary>
    Private Sub SAT_TX_MODE_CMD()
        ' Same band-to-mode lookup as the RX version, reading the intMODE_tx* fields.
        Dim intMode As Integer = -1
        If intBAND_tx = 0 Then intMode = intMODE_tx0
        If intBAND_tx = 1 Then intMode = intMODE_tx1
        If intBAND_tx = 2 Then intMode = intMODE_tx2
        If intBAND_tx = 3 Then intMode = intMODE_tx3
        If intMode = 0 Then SAT_TX_LSB_SETcmd()
        If intMode = 1 Then SAT_TX_USB_SETcmd()
        If intMode = 2 Then SAT_TX_CW_SETcmd()
        If intMode = 3 Then SAT_TX_CW_N_SETcmd()
        If intMode = 4 Then SAT_TX_FM_SETcmd()
        If intMode = 5 Then SAT_TX_FM_N_SETcmd()
    End Sub

    ''' <summary>
    ''' PTT on: 00 00 00 00 08.
    ''' </summary>
    Private Sub PTT_ON()
        ' Only the fifth byte carries the command, 8, after the four zero bytes.
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(8))
        Nop1()
    End Sub

    ''' <summary>
    ''' PTT off: 00 00 00 00 88.
    ''' </summary>
    Private Sub PTT_OFF()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        obj.Send(Chr(0))
        Nop1()
        ' 136 is &H88, PTT_ON's 8 with the high bit set, sent through Send_I as with the other
        ' values of 128 and above.
        obj.Send_I(136)
        Nop1()
    End Sub
End Class
