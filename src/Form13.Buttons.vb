' Steps the tuning of three radio roles (TRX, RX and TX) across four bands, switches bands,
' toggles PTT and sets the booDop flag. Each role keeps a Mhz and a Khz offset for every band, and
' these are added to the base value of the current band. A step handler changes one offset of the
' current band, tests base plus both offsets against that band's limits, and undoes the step if a
' limit is crossed. It then rebuilds the stored frequency with a trackbar term and calls FREQ_DISP
' and then FREQ_SET_CMD. Button12 cycles band indices and keeps the RX index and the TX index
' apart, and every handler ends by focusing a trackbar chosen by the role.
Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses can bind to them. The handlers
    ''' treat RadioButton1 as the TRX role and RadioButton3 as the TX role, and Button12 groups
    ''' RadioButton2, 4 and 5 as the RX role.
    ''' </summary>
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Button14 As System.Windows.Forms.Button

    ''' <summary>
    ''' Each role's band field holds a band base value once Button12 has set it. It is compared with
    ''' Base50MHz, Base144MHz, Base430MHz and Base1200MHz to pick which per-band fields a handler
    ''' touches, and it is also added into the frequency sum itself.
    ''' </summary>
    Dim intTXband As Integer
    Dim intRXband As Integer
    Dim intTRXband As Integer
    ''' <summary>
    ''' Per-band results, with index 0 to 3 following the order 50, 144, 430, 1200. A handler writes
    ''' only the entry of the current band, so the other three keep their last values.
    ''' </summary>
    Dim _rxFrequency0 As Integer
    Dim _rxFrequency1 As Integer
    Dim _rxFrequency2 As Integer
    Dim _rxFrequency3 As Integer
    Dim _txFrequency0 As Integer
    Dim _txFrequency1 As Integer
    Dim _txFrequency2 As Integer
    Dim _txFrequency3 As Integer
    Dim _trxFrequency0 As Integer
    Dim _trxFrequency1 As Integer
    Dim _trxFrequency2 As Integer
    Dim _trxFrequency3 As Integer
    ''' <summary>
    ''' Coarse (Mhz) and fine (Khz) offsets for each role and band. They are never cleared when the
    ''' band changes, so Button12 rebuilds a band's frequency from the tuning last left on it.
    ''' </summary>
    Dim RxKhz0 As Integer
    Dim TxKhz0 As Integer
    Dim TrxKhz0 As Integer
    Dim RxMhz0 As Integer
    Dim TxMhz0 As Integer
    Dim TrxMhz0 As Integer
    Dim RxKhz1 As Integer
    Dim TxKhz1 As Integer
    Dim TrxKhz1 As Integer
    Dim RxMhz1 As Integer
    Dim TxMhz1 As Integer
    Dim TrxMhz1 As Integer
    Dim RxKhz2 As Integer
    Dim TxKhz2 As Integer
    Dim TrxKhz2 As Integer
    Dim RxMhz2 As Integer
    Dim TxMhz2 As Integer
    Dim TrxMhz2 As Integer
    Dim RxKhz3 As Integer
    Dim TxKhz3 As Integer
    Dim TrxKhz3 As Integer
    Dim RxMhz3 As Integer
    Dim TxMhz3 As Integer
    Dim TrxMhz3 As Integer
    ''' <summary>
    ''' Band indices that Button12 cycles through 0 to 3, where 0 maps to Base50MHz and 3 to
    ''' Base1200MHz. Button12 keeps the RX and TX indices different, but it compares the TRX index
    ''' with neither.
    ''' </summary>
    Dim intBAND_trx As Integer
    Dim intBAND_rx As Integer
    Dim intBAND_tx As Integer
    ''' <summary>
    ''' Button14 can switch PTT on only when _catEnabled is True, and _pttActive records the state
    ''' that Button14 last set.
    ''' </summary>
    Dim _catEnabled As Boolean
    Dim _pttActive As Boolean

    ''' <summary>
    ''' Moves the fine offset of the TRX role (RadioButton1 checked) or else the RX role by
    ''' (-intTmin), subtracting it. The step is undone when the sum of band base and offsets drops to
    ''' band base minus (-intTmin) or lower.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' These locals start at 0, and only the one for the current band gets a value. Each undo
        ' test also checks the band, so a zero left in another band's local never triggers an
        ' undo.
        Dim freq0 As Integer
        Dim freq1 As Integer
        Dim freq2 As Integer
        Dim freq3 As Integer
        If RadioButton1.Checked = True Then
            If intTRXband = Base50MHz Then
                TrxKhz0 = TrxKhz0 - (-intTmin)
                freq0 = intTRXband + TrxMhz0 + TrxKhz0
            End If
            If intTRXband = Base144MHz Then
                TrxKhz1 = TrxKhz1 - (-intTmin)
                freq1 = intTRXband + TrxMhz1 + TrxKhz1
            End If
            If intTRXband = Base430MHz Then
                TrxKhz2 = TrxKhz2 - (-intTmin)
                freq2 = intTRXband + TrxMhz2 + TrxKhz2
            End If
            If intTRXband = Base1200MHz Then
                TrxKhz3 = TrxKhz3 - (-intTmin)
                freq3 = intTRXband + TrxMhz3 + TrxKhz3
            End If
            ' The bound test sees only base plus both offsets, not the intTB2_trx term. The
            ' frequency stored below can therefore differ from the tested sum by that term.
            If intTRXband = Base50MHz And freq0 <= Base50MHz - (-intTmin) Then TrxKhz0 = TrxKhz0 + (-intTmin)
            If intTRXband = Base144MHz And freq1 <= Base144MHz - (-intTmin) Then TrxKhz1 = TrxKhz1 + (-intTmin)
            If intTRXband = Base430MHz And freq2 <= Base430MHz - (-intTmin) Then TrxKhz2 = TrxKhz2 + (-intTmin)
            If intTRXband = Base1200MHz And freq3 <= Base1200MHz - (-intTmin) Then TrxKhz3 = TrxKhz3 + (-intTmin)
            ' The current band's frequency is rebuilt from the final offsets. If intTRXband equals
            ' none of the four bases, no frequency changes, yet FREQ_DISP and FREQ_SET_CMD still
            ' run.
            If intTRXband = Base50MHz Then _trxFrequency0 = intTRXband + TrxMhz0 + TrxKhz0 + intTB2_trx0
            If intTRXband = Base144MHz Then _trxFrequency1 = intTRXband + TrxMhz1 + TrxKhz1 + intTB2_trx1
            If intTRXband = Base430MHz Then _trxFrequency2 = intTRXband + TrxMhz2 + TrxKhz2 + intTB2_trx2
            If intTRXband = Base1200MHz Then _trxFrequency3 = intTRXband + TrxMhz3 + TrxKhz3 + intTB2_trx3
        End If
        ' When RadioButton1 is unchecked, this block adjusts the RX offsets whatever other radio
        ' button is checked, including RadioButton3.
        If RadioButton1.Checked = False Then
            If intRXband = Base50MHz Then
                RxKhz0 = RxKhz0 - (-intTmin)
                freq0 = intRXband + RxMhz0 + RxKhz0
            End If
            If intRXband = Base144MHz Then
                RxKhz1 = RxKhz1 - (-intTmin)
                freq1 = intRXband + RxMhz1 + RxKhz1
            End If
            If intRXband = Base430MHz Then
                RxKhz2 = RxKhz2 - (-intTmin)
                freq2 = intRXband + RxMhz2 + RxKhz2
            End If
            If intRXband = Base1200MHz Then
                RxKhz3 = RxKhz3 - (-intTmin)
                freq3 = intRXband + RxMhz3 + RxKhz3
            End If
            If intRXband = Base50MHz And freq0 <= Base50MHz - (-intTmin) Then RxKhz0 = RxKhz0 + (-intTmin)
            If intRXband = Base144MHz And freq1 <= Base144MHz - (-intTmin) Then RxKhz1 = RxKhz1 + (-intTmin)
            If intRXband = Base430MHz And freq2 <= Base430MHz - (-intTmin) Then RxKhz2 = RxKhz2 + (-intTmin)
            If intRXband = Base1200MHz And freq3 <= Base1200MHz - (-intTmin) Then RxKhz3 = RxKhz3 + (-intTmin)
            If intRXband = Base50MHz Then _rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
            If intRXband = Base144MHz Then _rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
            If intRXband = Base430MHz Then _rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
            If intRXband = Base1200MHz Then _rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
        End If
        ' These calls come after every offset and stored frequency is final, display first and
        ' command second, the same order used by every handler here.
        FREQ_DISP()
        FREQ_SET_CMD()
        ' For the TRX and RX roles, focus returns to TrackBar2.
        TrackBar2.Focus()
    End Sub

    ''' <summary>
    ''' Coarse step up of 100000 on TrxMhzN, or on RxMhzN when RadioButton1 is unchecked. Example: a
    ''' 50-band sum of 5390000 becomes 5490000, which meets 5400000, so the 100000 is taken back and
    ''' the sum stays 5390000. Because the step is fixed, a press never moves the sum partway toward
    ''' the limit.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click '1 MHz(+)
        Dim freq0 As Integer
        Dim freq1 As Integer
        Dim freq2 As Integer
        Dim freq3 As Integer
        If RadioButton1.Checked = True Then
            If intTRXband = Base50MHz Then
                TrxMhz0 = TrxMhz0 + 100000
                freq0 = intTRXband + TrxMhz0 + TrxKhz0
            End If
            If intTRXband = Base144MHz Then
                TrxMhz1 = TrxMhz1 + 100000
                freq1 = intTRXband + TrxMhz1 + TrxKhz1
            End If
            If intTRXband = Base430MHz Then
                TrxMhz2 = TrxMhz2 + 100000
                freq2 = intTRXband + TrxMhz2 + TrxKhz2
            End If
            If intTRXband = Base1200MHz Then
                TrxMhz3 = TrxMhz3 + 100000
                freq3 = intTRXband + TrxMhz3 + TrxKhz3
            End If
            ' Each band has its own upper limit (5400000, 14600000, 44000000 or 130000000), and
            ' the test is >=, so a sum equal to the limit is undone too.
            If intTRXband = Base50MHz And freq0 >= 5400000 Then TrxMhz0 = TrxMhz0 - 100000
            If intTRXband = Base144MHz And freq1 >= 14600000 Then TrxMhz1 = TrxMhz1 - 100000
            If intTRXband = Base430MHz And freq2 >= 44000000 Then TrxMhz2 = TrxMhz2 - 100000
            If intTRXband = Base1200MHz And freq3 >= 130000000 Then TrxMhz3 = TrxMhz3 - 100000
            If intTRXband = Base50MHz Then _trxFrequency0 = intTRXband + TrxMhz0 + TrxKhz0 + intTB2_trx0
            If intTRXband = Base144MHz Then _trxFrequency1 = intTRXband + TrxMhz1 + TrxKhz1 + intTB2_trx1
            If intTRXband = Base430MHz Then _trxFrequency2 = intTRXband + TrxMhz2 + TrxKhz2 + intTB2_trx2
            If intTRXband = Base1200MHz Then _trxFrequency3 = intTRXband + TrxMhz3 + TrxKhz3 + intTB2_trx3
        End If
        If RadioButton1.Checked = False Then
            If intRXband = Base50MHz Then
                RxMhz0 = RxMhz0 + 100000
                freq0 = intRXband + RxMhz0 + RxKhz0
            End If
            If intRXband = Base144MHz Then
                RxMhz1 = RxMhz1 + 100000
                freq1 = intRXband + RxMhz1 + RxKhz1
            End If
            If intRXband = Base430MHz Then
                RxMhz2 = RxMhz2 + 100000
                freq2 = intRXband + RxMhz2 + RxKhz2
            End If
            If intRXband = Base1200MHz Then
                RxMhz3 = RxMhz3 + 100000
                freq3 = intRXband + RxMhz3 + RxKhz3
            End If
            If intRXband = Base50MHz And freq0 >= 5400000 Then RxMhz0 = RxMhz0 - 100000
            If intRXband = Base144MHz And freq1 >= 14600000 Then RxMhz1 = RxMhz1 - 100000
            If intRXband = Base430MHz And freq2 >= 44000000 Then RxMhz2 = RxMhz2 - 100000
            If intRXband = Base1200MHz And freq3 >= 130000000 Then RxMhz3 = RxMhz3 - 100000
            If intRXband = Base50MHz Then _rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
            If intRXband = Base144MHz Then _rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
            If intRXband = Base430MHz Then _rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
            If intRXband = Base1200MHz Then _rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
        End If
        FREQ_DISP()
        FREQ_SET_CMD()
        TrackBar2.Focus()
    End Sub

    ''' <summary>
    ''' Coarse step for TRX/RX in the other direction. It subtracts 100000 from the Mhz offset and
    ''' takes it back when the sum falls to band base minus (-intTmin) or lower.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click '1 MHz(-)
        Dim freq0 As Integer
        Dim freq1 As Integer
        Dim freq2 As Integer
        Dim freq3 As Integer
        If RadioButton1.Checked = True Then
            If intTRXband = Base50MHz Then
                TrxMhz0 = TrxMhz0 - 100000
                freq0 = intTRXband + TrxMhz0 + TrxKhz0
            End If
            If intTRXband = Base144MHz Then
                TrxMhz1 = TrxMhz1 - 100000
                freq1 = intTRXband + TrxMhz1 + TrxKhz1
            End If
            If intTRXband = Base430MHz Then
                TrxMhz2 = TrxMhz2 - 100000
                freq2 = intTRXband + TrxMhz2 + TrxKhz2
            End If
            If intTRXband = Base1200MHz Then
                TrxMhz3 = TrxMhz3 - 100000
                freq3 = intTRXband + TrxMhz3 + TrxKhz3
            End If
            ' The lower bound is the same base minus (-intTmin) that the fine step uses. A coarse
            ' step down is refused whenever it would land at or under that bound, even if some
            ' room remains above it.
            If intTRXband = Base50MHz And freq0 <= Base50MHz - (-intTmin) Then TrxMhz0 = TrxMhz0 + 100000
            If intTRXband = Base144MHz And freq1 <= Base144MHz - (-intTmin) Then TrxMhz1 = TrxMhz1 + 100000
            If intTRXband = Base430MHz And freq2 <= Base430MHz - (-intTmin) Then TrxMhz2 = TrxMhz2 + 100000
            If intTRXband = Base1200MHz And freq3 <= Base1200MHz - (-intTmin) Then TrxMhz3 = TrxMhz3 + 100000
            If intTRXband = Base50MHz Then _trxFrequency0 = intTRXband + TrxMhz0 + TrxKhz0 + intTB2_trx0
            If intTRXband = Base144MHz Then _trxFrequency1 = intTRXband + TrxMhz1 + TrxKhz1 + intTB2_trx1
            If intTRXband = Base430MHz Then _trxFrequency2 = intTRXband + TrxMhz2 + TrxKhz2 + intTB2_trx2
            If intTRXband = Base1200MHz Then _trxFrequency3 = intTRXband + TrxMhz3 + TrxKhz3 + intTB2_trx3
        End If
        If RadioButton1.Checked = False Then
            If intRXband = Base50MHz Then
                RxMhz0 = RxMhz0 - 100000
                freq0 = intRXband + RxMhz0 + RxKhz0
            End If
            If intRXband = Base144MHz Then
                RxMhz1 = RxMhz1 - 100000
                freq1 = intRXband + RxMhz1 + RxKhz1
            End If
            If intRXband = Base430MHz Then
                RxMhz2 = RxMhz2 - 100000
                freq2 = intRXband + RxMhz2 + RxKhz2
            End If
            If intRXband = Base1200MHz Then
                RxMhz3 = RxMhz3 - 100000
                freq3 = intRXband + RxMhz3 + RxKhz3
            End If
            If intRXband = Base50MHz And freq0 <= Base50MHz - (-intTmin) Then RxMhz0 = RxMhz0 + 100000
            If intRXband = Base144MHz And freq1 <= Base144MHz - (-intTmin) Then RxMhz1 = RxMhz1 + 100000
            If intRXband = Base430MHz And freq2 <= Base430MHz - (-intTmin) Then RxMhz2 = RxMhz2 + 100000
            If intRXband = Base1200MHz And freq3 <= Base1200MHz - (-intTmin) Then RxMhz3 = RxMhz3 + 100000
            If intRXband = Base50MHz Then _rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
            If intRXband = Base144MHz Then _rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
            If intRXband = Base430MHz Then _rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
            If intRXband = Base1200MHz Then _rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
        End If
        FREQ_DISP()
        FREQ_SET_CMD()
        TrackBar2.Focus()
    End Sub

    ''' <summary>
    ''' TX fine step. It adds (-intTmin) to the TX Khz offset of the selected band and reverts it
    ''' when the sum meets the band's upper limit. The TX role always uses the intTB1_tx terms and
    ''' returns focus to TrackBar1.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Unlike the TRX and RX handlers, the TX handlers read no radio button, so they always act
        ' on the offsets of the band in intTXband.
        Dim freq0 As Integer
        If intTXband = Base50MHz Then
            TxKhz0 = TxKhz0 + (-intTmin)
            freq0 = intTXband + TxMhz0 + TxKhz0
        End If
        Dim freq1 As Integer
        If intTXband = Base144MHz Then
            TxKhz1 = TxKhz1 + (-intTmin)
            freq1 = intTXband + TxMhz1 + TxKhz1
        End If
        Dim freq2 As Integer
        If intTXband = Base430MHz Then
            TxKhz2 = TxKhz2 + (-intTmin)
            freq2 = intTXband + TxMhz2 + TxKhz2
        End If
        Dim freq3 As Integer
        If intTXband = Base1200MHz Then
            TxKhz3 = TxKhz3 + (-intTmin)
            freq3 = intTXband + TxMhz3 + TxKhz3
        End If
        ' These are the same upper limits as the coarse steps. A sum at or over the limit undoes
        ' the fine step and leaves the offset as it was before the press.
        If intTXband = Base50MHz And freq0 >= 5400000 Then TxKhz0 = TxKhz0 - (-intTmin)
        If intTXband = Base144MHz And freq1 >= 14600000 Then TxKhz1 = TxKhz1 - (-intTmin)
        If intTXband = Base430MHz And freq2 >= 44000000 Then TxKhz2 = TxKhz2 - (-intTmin)
        If intTXband = Base1200MHz And freq3 >= 130000000 Then TxKhz3 = TxKhz3 - (-intTmin)
        ' The TX frequency adds the intTB1_tx term of its band, where the TRX and RX frequencies
        ' add intTB2 terms.
        If intTXband = Base50MHz Then _txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
        If intTXband = Base144MHz Then _txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
        If intTXband = Base430MHz Then _txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
        If intTXband = Base1200MHz Then _txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
        FREQ_DISP()
        FREQ_SET_CMD()
        TrackBar1.Focus()
    End Sub

    ''' <summary>
    ''' TX fine step in the subtracting direction. It is reverted when the sum falls to band base
    ''' minus (-intTmin) or lower.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click 'slider width(-)
        Dim freq0 As Integer
        If intTXband = Base50MHz Then
            TxKhz0 = TxKhz0 - (-intTmin)
            freq0 = intTXband + TxMhz0 + TxKhz0
        End If
        Dim freq1 As Integer
        If intTXband = Base144MHz Then
            TxKhz1 = TxKhz1 - (-intTmin)
            freq1 = intTXband + TxMhz1 + TxKhz1
        End If
        Dim freq2 As Integer
        If intTXband = Base430MHz Then
            TxKhz2 = TxKhz2 - (-intTmin)
            freq2 = intTXband + TxMhz2 + TxKhz2
        End If
        Dim freq3 As Integer
        If intTXband = Base1200MHz Then
            TxKhz3 = TxKhz3 - (-intTmin)
            freq3 = intTXband + TxMhz3 + TxKhz3
        End If
        ' The test is <=, so a sum that lands exactly on base minus (-intTmin) is undone as well.
        If intTXband = Base50MHz And freq0 <= Base50MHz - (-intTmin) Then TxKhz0 = TxKhz0 + (-intTmin)
        If intTXband = Base144MHz And freq1 <= Base144MHz - (-intTmin) Then TxKhz1 = TxKhz1 + (-intTmin)
        If intTXband = Base430MHz And freq2 <= Base430MHz - (-intTmin) Then TxKhz2 = TxKhz2 + (-intTmin)
        If intTXband = Base1200MHz And freq3 <= Base1200MHz - (-intTmin) Then TxKhz3 = TxKhz3 + (-intTmin)
        If intTXband = Base50MHz Then _txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
        If intTXband = Base144MHz Then _txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
        If intTXband = Base430MHz Then _txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
        If intTXband = Base1200MHz Then _txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
        FREQ_DISP()
        FREQ_SET_CMD()
        ' For the TX role, focus returns to TrackBar1.
        TrackBar1.Focus()
    End Sub

    ''' <summary>
    ''' Coarse TX step up: 100000 is added to the TX offset of the current band and taken back when
    ''' the sum meets that band's upper limit. The stored TX frequency then adds intTB1_tx.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click '1 MHz(+)
        Dim freq0 As Integer
        If intTXband = Base50MHz Then
            TxKhz0 = TxKhz0 + 100000
            freq0 = intTXband + TxMhz0 + TxKhz0
        End If
        Dim freq1 As Integer
        If intTXband = Base144MHz Then
            TxKhz1 = TxKhz1 + 100000
            freq1 = intTXband + TxMhz1 + TxKhz1
        End If
        Dim freq2 As Integer
        If intTXband = Base430MHz Then
            TxKhz2 = TxKhz2 + 100000
            freq2 = intTXband + TxMhz2 + TxKhz2
        End If
        Dim freq3 As Integer
        If intTXband = Base1200MHz Then
            TxKhz3 = TxKhz3 + 100000
            freq3 = intTXband + TxMhz3 + TxKhz3
        End If
        ' As in the other step handlers, only the current band's local is non-zero, so only its
        ' own limit can apply.
        If intTXband = Base50MHz And freq0 >= 5400000 Then TxKhz0 = TxKhz0 - 100000
        If intTXband = Base144MHz And freq1 >= 14600000 Then TxKhz1 = TxKhz1 - 100000
        If intTXband = Base430MHz And freq2 >= 44000000 Then TxKhz2 = TxKhz2 - 100000
        If intTXband = Base1200MHz And freq3 >= 130000000 Then TxKhz3 = TxKhz3 - 100000
        If intTXband = Base50MHz Then _txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
        If intTXband = Base144MHz Then _txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
        If intTXband = Base430MHz Then _txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
        If intTXband = Base1200MHz Then _txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
        FREQ_DISP()
        FREQ_SET_CMD()
        TrackBar1.Focus()
    End Sub

    ''' <summary>
    ''' Coarse TX step down, mirroring Button11. The lower bound, base minus (-intTmin), is shared
    ''' with the fine steps, so a step that would reach it is reverted whole.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click '1 MHz(-)
        Dim freq0 As Integer
        If intTXband = Base50MHz Then
            TxKhz0 = TxKhz0 - 100000
            freq0 = intTXband + TxMhz0 + TxKhz0
        End If
        Dim freq1 As Integer
        If intTXband = Base144MHz Then
            TxKhz1 = TxKhz1 - 100000
            freq1 = intTXband + TxMhz1 + TxKhz1
        End If
        Dim freq2 As Integer
        If intTXband = Base430MHz Then
            TxKhz2 = TxKhz2 - 100000
            freq2 = intTXband + TxMhz2 + TxKhz2
        End If
        Dim freq3 As Integer
        If intTXband = Base1200MHz Then
            TxKhz3 = TxKhz3 - 100000
            freq3 = intTXband + TxMhz3 + TxKhz3
        End If
        If intTXband = Base50MHz And freq0 <= Base50MHz - (-intTmin) Then TxKhz0 = TxKhz0 + 100000
        If intTXband = Base144MHz And freq1 <= Base144MHz - (-intTmin) Then TxKhz1 = TxKhz1 + 100000
        If intTXband = Base430MHz And freq2 <= Base430MHz - (-intTmin) Then TxKhz2 = TxKhz2 + 100000
        If intTXband = Base1200MHz And freq3 <= Base1200MHz - (-intTmin) Then TxKhz3 = TxKhz3 + 100000
        If intTXband = Base50MHz Then _txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
        If intTXband = Base144MHz Then _txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
        If intTXband = Base430MHz Then _txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
        If intTXband = Base1200MHz Then _txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
        FREQ_DISP()
        FREQ_SET_CMD()
        TrackBar1.Focus()
    End Sub

    ''' <summary>
    ''' Each press advances the index of the role chosen by the radio buttons and rebuilds only that
    ''' role's frequency for the new band. The three If blocks are tested independently of one
    ''' another.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click 'SAT
        If RadioButton1.Checked = True Then 'TRX
            ' The TRX index runs 0, 1, 2, 3, 0 with no other index to avoid.
            intBAND_trx = intBAND_trx + 1
            If intBAND_trx > 3 Then intBAND_trx = 0
            If intBAND_trx = 0 Then  'TRX
                intTRXband = Base50MHz
            End If
            If intBAND_trx = 1 Then
                intTRXband = Base144MHz
            End If
            If intBAND_trx = 2 Then
                intTRXband = Base430MHz
            End If
            If intBAND_trx = 3 Then
                intTRXband = Base1200MHz
            End If
            If intTRXband = Base50MHz Then _trxFrequency0 = intTRXband + TrxMhz0 + TrxKhz0 + intTB2_trx0
            If intTRXband = Base144MHz Then _trxFrequency1 = intTRXband + TrxMhz1 + TrxKhz1 + intTB2_trx1
            If intTRXband = Base430MHz Then _trxFrequency2 = intTRXband + TrxMhz2 + TrxKhz2 + intTB2_trx2
            If intTRXband = Base1200MHz Then _trxFrequency3 = intTRXband + TrxMhz3 + TrxKhz3 + intTB2_trx3
            FREQ_DISP()
            FREQ_SET_CMD()
            SAT_OFF_MODE_DISP()
            SAT_OFF_MODE_CMD()
            TrackBar2.Focus()
        End If
        If RadioButton2.Checked = True Or RadioButton4.Checked = True Or RadioButton5.Checked = True Then 'RX
            intBAND_rx = intBAND_rx + 1
            If intBAND_rx > 3 Then intBAND_rx = 0
            ' This skip keeps RX off the TX index, and the second wrap covers a skip past 3.
            ' Example: intBAND_rx 2 with intBAND_tx 3 gives 3, which equals TX, so it becomes 4
            ' and wraps to 0, giving Base50MHz. One skip suffices because only one index must be
            ' avoided.
            If intBAND_rx = intBAND_tx Then intBAND_rx = intBAND_rx + 1
            If intBAND_rx > 3 Then intBAND_rx = 0

            If intBAND_rx = 0 Then 'RX
                intRXband = Base50MHz
            End If
            If intBAND_rx = 1 Then
                intRXband = Base144MHz
            End If
            If intBAND_rx = 2 Then
                intRXband = Base430MHz
            End If
            If intBAND_rx = 3 Then
                intRXband = Base1200MHz
            End If
            ' The rebuild applies the new band's stored offsets and its intTB2_rx term, so tuning
            ' left on that band earlier comes back.
            If intRXband = Base50MHz Then _rxFrequency0 = intRXband + RxMhz0 + RxKhz0 + intTB2_rx0
            If intRXband = Base144MHz Then _rxFrequency1 = intRXband + RxMhz1 + RxKhz1 + intTB2_rx1
            If intRXband = Base430MHz Then _rxFrequency2 = intRXband + RxMhz2 + RxKhz2 + intTB2_rx2
            If intRXband = Base1200MHz Then _rxFrequency3 = intRXband + RxMhz3 + RxKhz3 + intTB2_rx3
            FREQ_DISP()
            FREQ_SET_CMD()
            ' The mode calls run after FREQ_SET_CMD, keeping the same display-then-command order.
            SAT_RX_MODE_DISP()
            SAT_RX_MODE_CMD()
            TrackBar2.Focus()
        End If
        If RadioButton3.Checked = True Then 'TX
            intBAND_tx = intBAND_tx + 1
            If intBAND_tx > 3 Then intBAND_tx = 0
            ' The same skip applies to TX against the RX index. Example: intBAND_tx 0 with
            ' intBAND_rx 1 gives 1, which is equal, so it becomes 2, which is Base430MHz.
            If intBAND_tx = intBAND_rx Then intBAND_tx = intBAND_tx + 1
            If intBAND_tx > 3 Then intBAND_tx = 0

            If intBAND_tx = 0 Then  'TX
                intTXband = Base50MHz
            End If
            If intBAND_tx = 1 Then
                intTXband = Base144MHz
            End If
            If intBAND_tx = 2 Then
                intTXband = Base430MHz
            End If
            If intBAND_tx = 3 Then
                intTXband = Base1200MHz
            End If
            ' The TX frequency is rebuilt with the intTB1_tx term of the new band.
            If intTXband = Base50MHz Then _txFrequency0 = intTXband + TxMhz0 + TxKhz0 + intTB1_tx0
            If intTXband = Base144MHz Then _txFrequency1 = intTXband + TxMhz1 + TxKhz1 + intTB1_tx1
            If intTXband = Base430MHz Then _txFrequency2 = intTXband + TxMhz2 + TxKhz2 + intTB1_tx2
            If intTXband = Base1200MHz Then _txFrequency3 = intTXband + TxMhz3 + TxKhz3 + intTB1_tx3
            FREQ_DISP()
            FREQ_SET_CMD()
            SAT_TX_MODE_DISP()
            SAT_TX_MODE_CMD()
            TrackBar1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' PTT_ON runs only when PTT is off and _catEnabled is True. Every other press, including one
    ''' made while CAT is disabled and PTT is already off, takes the Else path: it calls PTT_OFF,
    ''' clears _pttActive and restores the regular look.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click 'PTT ON　Click
        If _pttActive = False And _catEnabled = True Then
            _pttActive = True
            PTT_ON()
            ' Bold red text marks the active state, and the Else path resets the text to regular
            ' weight in the system ControlText colour.
            Button14.Font = New Font("MS UI Gothic", 9, FontStyle.Bold)
            Button14.ForeColor = Color.Red
        Else
            _pttActive = False
            PTT_OFF()
            Button14.Font = New Font("MS UI Gothic", 9, FontStyle.Regular)
            Button14.ForeColor = Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
        End If

        ' Focus goes to TrackBar1 when RadioButton3 is checked and to TrackBar2 for the other
        ' four, matching the trackbar that the step handlers of each role focus.
        If RadioButton1.Checked = True Then TrackBar2.Focus()
        If RadioButton2.Checked = True Then TrackBar2.Focus()
        If RadioButton3.Checked = True Then TrackBar1.Focus()
        If RadioButton4.Checked = True Then TrackBar2.Focus()
        If RadioButton5.Checked = True Then TrackBar2.Focus()
    End Sub

    ''' <summary>
    ''' This sets the booDop flag only, with no display or command call, then applies the same focus
    ''' rule as Button14.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click 'dop
        booDop = True
        If RadioButton1.Checked = True Then TrackBar2.Focus()
        If RadioButton2.Checked = True Then TrackBar2.Focus()
        If RadioButton3.Checked = True Then TrackBar1.Focus()
        If RadioButton4.Checked = True Then TrackBar2.Focus()
        If RadioButton5.Checked = True Then TrackBar2.Focus()
    End Sub

    ''' <summary>
    ''' This clears booDop, again with no display or command call, and then applies the same focus
    ''' rule.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click 'nodop
        booDop = False
        If RadioButton1.Checked = True Then TrackBar2.Focus()
        If RadioButton2.Checked = True Then TrackBar2.Focus()
        If RadioButton3.Checked = True Then TrackBar1.Focus()
        If RadioButton4.Checked = True Then TrackBar2.Focus()
        If RadioButton5.Checked = True Then TrackBar2.Focus()
    End Sub
End Class
