' Builds and sends frequency-set sequences for the TRX, RX and TX roles, saves the DOPPLER
' settings to an INI file, and shows the selected mode in combo boxes. The mode display routines
' turn a band index from 0 to 3 into one of the four band base values in intTRXband, intRXband or
' intTXband. The F_SET senders later compare those same fields to choose which stored frequency to
' cut into four bytes. hozon rebuilds each stored frequency from its base, its Mhz and Khz fields
' and a track offset, re-splits the Mhz and Khz parts, and writes them out with band choices,
' modes and track offsets. Every band-indexed field uses the suffix order 0 to 3, matching
' Base50MHz, Base144MHz, Base430MHz and Base1200MHz.
Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the mode text for either the TRX band or the RX band, whichever of SAT_OFF_MODE_DISP
    ''' and SAT_RX_MODE_DISP wrote it last.
    ''' </summary>
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Mode index per role and band, with suffixes 0 to 3 in the same band order as the other
    ''' per-band fields; values 0 to 5 map to LSB, USB, CW, CW-N, FM and FM-N, and the raw integers
    ''' are saved under the MODE_ keys.
    ''' </summary>
    Private intMODE_trx0 As Integer
    Private intMODE_trx1 As Integer
    Private intMODE_trx2 As Integer
    Private intMODE_trx3 As Integer
    Private intMODE_rx0 As Integer
    Private intMODE_rx1 As Integer
    Private intMODE_rx2 As Integer
    Private intMODE_rx3 As Integer
    Private intMODE_tx0 As Integer
    Private intMODE_tx1 As Integer
    Private intMODE_tx2 As Integer
    Private intMODE_tx3 As Integer

    ''' <summary>
    ''' Sends four data bytes and then the command byte &amp;H1 for the TRX frequency of the band
    ''' held in intTRXband, which SAT_OFF_MODE_DISP sets from intBAND_trx. The chosen frequency is
    ''' read as text and cut into pieces with Mid, and each piece becomes one byte through
    ''' FrequencyCode.GetFrequency.
    ''' </summary>
    Private Sub SAT_OFF_TRX_F_SETcmd()
        Dim a1, a2, a3, a4 As Byte

        ' The branches compare intTRXband with the four band bases Base50MHz, Base144MHz,
        ' Base430MHz and Base1200MHz. If none matches, a1 to a4 stay 0 and four zero bytes are
        ' still sent ahead of the command.
        If intTRXband = Base50MHz Then
            ' For this band the first byte is the constant 5, and the first character of the
            ' frequency text is skipped; characters 2 to 7 give three pairs. Text "50123456" would
            ' give the pieces "01", "23" and "45".
            a1 = 5
            a2 = New FrequencyCode(Mid(_trxFrequency0, 2, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_trxFrequency0, 4, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_trxFrequency0, 6, 2)).GetFrequency()
        End If
        ' These are separate If blocks rather than ElseIf, so at most one runs only while the four
        ' bases differ; otherwise a later block overwrites an earlier one. This band and the next
        ' take four two-character pairs from the start, so text "14580000" would give "14", "58",
        ' "00" and "00".
        If intTRXband = Base144MHz Then
            a1 = New FrequencyCode(Mid(_trxFrequency1, 1, 2)).GetFrequency()
            a2 = New FrequencyCode(Mid(_trxFrequency1, 3, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_trxFrequency1, 5, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_trxFrequency1, 7, 2)).GetFrequency()
        End If

        If intTRXband = Base430MHz Then
            a1 = New FrequencyCode(Mid(_trxFrequency2, 1, 2)).GetFrequency()
            a2 = New FrequencyCode(Mid(_trxFrequency2, 3, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_trxFrequency2, 5, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_trxFrequency2, 7, 2)).GetFrequency()
        End If

        If intTRXband = Base1200MHz Then
            ' Here the first piece is three characters, so every later piece starts one character
            ' further on. Text "129612345" would give "129", "61", "23" and "45".
            a1 = New FrequencyCode(Mid(_trxFrequency3, 1, 3)).GetFrequency()
            a2 = New FrequencyCode(Mid(_trxFrequency3, 4, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_trxFrequency3, 6, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_trxFrequency3, 8, 2)).GetFrequency()
        End If

        'IF_OUT
        obj.Send_I(a1) 'data_1
        ' The four data bytes always go out in the order a1 to a4 before the command byte, and
        ' every send, the command byte included, is followed by Nop2; keep that pattern when
        ' adding or reordering bytes.
        Call Nop2()
        obj.Send_I(a2) 'data_2
        Call Nop2()
        obj.Send_I(a3) 'data_3 
        Call Nop2()
        obj.Send_I(a4) 'data_4  
        Call Nop2()

        'F_SET COMMAND
        obj.Send(Chr(&H1))
        Call Nop2()

    End Sub

    ''' <summary>
    ''' Uses the same band selection and byte split as the TRX sender, keyed on intRXband, which
    ''' SAT_RX_MODE_DISP sets, and on the _rxFrequency fields. If no band matches, four zero bytes
    ''' still go out, and only the trailing command byte &amp;H1E differs.
    ''' </summary>
    Private Sub SAT_RX_F_SETcmd()
        Dim a1, a2, a3, a4 As Byte

        If intRXband = Base50MHz Then
            a1 = 5
            a2 = New FrequencyCode(Mid(_rxFrequency0, 2, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_rxFrequency0, 4, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_rxFrequency0, 6, 2)).GetFrequency()
        End If
        If intRXband = Base144MHz Then
            a1 = New FrequencyCode(Mid(_rxFrequency1, 1, 2)).GetFrequency()
            a2 = New FrequencyCode(Mid(_rxFrequency1, 3, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_rxFrequency1, 5, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_rxFrequency1, 7, 2)).GetFrequency()
        End If

        If intRXband = Base430MHz Then
            a1 = New FrequencyCode(Mid(_rxFrequency2, 1, 2)).GetFrequency()
            a2 = New FrequencyCode(Mid(_rxFrequency2, 3, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_rxFrequency2, 5, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_rxFrequency2, 7, 2)).GetFrequency()
        End If

        If intRXband = Base1200MHz Then
            a1 = New FrequencyCode(Mid(_rxFrequency3, 1, 3)).GetFrequency()
            a2 = New FrequencyCode(Mid(_rxFrequency3, 4, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_rxFrequency3, 6, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_rxFrequency3, 8, 2)).GetFrequency()
        End If

        'IF_OUT
        obj.Send_I(a1) 'data_1
        Call Nop2()
        obj.Send_I(a2) 'data_2
        Call Nop2()
        obj.Send_I(a3) 'data_3 
        Call Nop2()
        obj.Send_I(a4) 'data_4  
        Call Nop2()

        'F_SET COMMAND
        obj.Send(Chr(&H1E))
        Call Nop2()

    End Sub

    ''' <summary>
    ''' Uses the same band selection and byte split, keyed on intTXband from SAT_TX_MODE_DISP and on
    ''' the _txFrequency fields. The trailing command is the single character "." sent with
    ''' obj.Send, like the command bytes of the other two senders.
    ''' </summary>
    Private Sub SAT_TX_F_SETcmd()
        Dim a1, a2, a3, a4 As Byte

        If intTXband = Base50MHz Then
            a1 = 5
            a2 = New FrequencyCode(Mid(_txFrequency0, 2, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_txFrequency0, 4, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_txFrequency0, 6, 2)).GetFrequency()
        End If
        If intTXband = Base144MHz Then
            a1 = New FrequencyCode(Mid(_txFrequency1, 1, 2)).GetFrequency()
            a2 = New FrequencyCode(Mid(_txFrequency1, 3, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_txFrequency1, 5, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_txFrequency1, 7, 2)).GetFrequency()
        End If

        If intTXband = Base430MHz Then
            a1 = New FrequencyCode(Mid(_txFrequency2, 1, 2)).GetFrequency()
            a2 = New FrequencyCode(Mid(_txFrequency2, 3, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_txFrequency2, 5, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_txFrequency2, 7, 2)).GetFrequency()
        End If

        If intTXband = Base1200MHz Then
            a1 = New FrequencyCode(Mid(_txFrequency3, 1, 3)).GetFrequency()
            a2 = New FrequencyCode(Mid(_txFrequency3, 4, 2)).GetFrequency()
            a3 = New FrequencyCode(Mid(_txFrequency3, 6, 2)).GetFrequency()
            a4 = New FrequencyCode(Mid(_txFrequency3, 8, 2)).GetFrequency()
        End If

        'IF_OUT
        obj.Send_I(a1) 'data_1
        Call Nop2()
        obj.Send_I(a2) 'data_2
        Call Nop2()
        obj.Send_I(a3) 'data_3 
        Call Nop2()
        obj.Send_I(a4) 'data_4  
        Call Nop2()

        'F_SET COMMAND
        obj.Send(".")
        Call Nop2()

    End Sub

    ''' <summary>
    ''' Writes band choices, split frequencies, modes and track offsets to GARTAFEN.INI in the
    ''' startup folder, under the DOPPLER section.
    ''' </summary>
    Private Sub hozon()

        ' The path is built from Application.StartupPath, so the file goes to the application's
        ' startup folder whatever the current directory is.
        Dim cINI As New IniFile(System.Windows.Forms.Application.StartupPath & "\GARTAFEN.INI")

        ' These are band indexes 0 to 3, the same values the MODE_DISP routines turn into band
        ' bases.
        cINI.SetIniString("DOPPLER", "BAND_TRX", intBAND_trx)
        cINI.SetIniString("DOPPLER", "BAND_RX", intBAND_rx)
        cINI.SetIniString("DOPPLER", "BAND_TX", intBAND_tx)

        ' Rebuilds each stored frequency from its band base, the current Mhz and Khz fields and
        ' the track offset. This has to run before the re-split below, which works from these
        ' sums. The F_SET senders read these same fields, so they see the rebuilt values.
        _trxFrequency0 = Base50MHz + TrxMhz0 + TrxKhz0 + intTB2_trx0
        _trxFrequency1 = Base144MHz + TrxMhz1 + TrxKhz1 + intTB2_trx1
        _trxFrequency2 = Base430MHz + TrxMhz2 + TrxKhz2 + intTB2_trx2
        _trxFrequency3 = Base1200MHz + TrxMhz3 + TrxKhz3 + intTB2_trx3

        _rxFrequency0 = Base50MHz + RxMhz0 + RxKhz0 + intTB2_rx0
        _rxFrequency1 = Base144MHz + RxMhz1 + RxKhz1 + intTB2_rx1
        _rxFrequency2 = Base430MHz + RxMhz2 + RxKhz2 + intTB2_rx2
        _rxFrequency3 = Base1200MHz + RxMhz3 + RxKhz3 + intTB2_rx3

        ' TX adds the intTB1 offsets while TRX and RX add intTB2, which matches the TX_TRACKB1 and
        ' TRACKB2 keys written below.
        _txFrequency0 = Base50MHz + TxMhz0 + TxKhz0 + intTB1_tx0
        _txFrequency1 = Base144MHz + TxMhz1 + TxKhz1 + intTB1_tx1
        _txFrequency2 = Base430MHz + TxMhz2 + TxKhz2 + intTB1_tx2
        _txFrequency3 = Base1200MHz + TxMhz3 + TxKhz3 + intTB1_tx3

        ' Re-splits the offset above the base, track included. Fix truncates toward zero, so Mhz
        ' becomes that offset rounded toward zero to a multiple of 100000. An offset of 230000
        ' gives Fix(2.3) = 2, so 200000, and an offset of -150000 gives -100000.
        TrxMhz0 = CInt(Fix((_trxFrequency0 - Base50MHz) / 100000) * 100000)
        TrxMhz1 = CInt(Fix((_trxFrequency1 - Base144MHz) / 100000) * 100000)
        TrxMhz2 = CInt(Fix((_trxFrequency2 - Base430MHz) / 100000) * 100000)
        TrxMhz3 = CInt(Fix((_trxFrequency3 - Base1200MHz) / 100000) * 100000)

        ' Khz takes what is left after removing the track offset and Mhz, so Base + Mhz + Khz +
        ' track keeps its value. Mhz 100000, Khz 50000 and track 80000 give an offset of 230000,
        ' then Mhz 200000 and Khz -50000. With track 0 the fields come back unchanged as 100000
        ' and 50000, so Khz turns negative only when a carry is moved into Mhz.
        TrxKhz0 = _trxFrequency0 - intTB2_trx0 - Base50MHz - TrxMhz0
        TrxKhz1 = _trxFrequency1 - intTB2_trx1 - Base144MHz - TrxMhz1
        TrxKhz2 = _trxFrequency2 - intTB2_trx2 - Base430MHz - TrxMhz2
        TrxKhz3 = _trxFrequency3 - intTB2_trx3 - Base1200MHz - TrxMhz3

        ' The RX split follows the same rule with the intTB2_rx offsets, so the same sum is kept
        ' for each RX band.
        RxMhz0 = CInt(Fix((_rxFrequency0 - Base50MHz) / 100000) * 100000)
        RxMhz1 = CInt(Fix((_rxFrequency1 - Base144MHz) / 100000) * 100000)
        RxMhz2 = CInt(Fix((_rxFrequency2 - Base430MHz) / 100000) * 100000)
        RxMhz3 = CInt(Fix((_rxFrequency3 - Base1200MHz) / 100000) * 100000)

        RxKhz0 = _rxFrequency0 - intTB2_rx0 - Base50MHz - RxMhz0
        RxKhz1 = _rxFrequency1 - intTB2_rx1 - Base144MHz - RxMhz1
        RxKhz2 = _rxFrequency2 - intTB2_rx2 - Base430MHz - RxMhz2
        RxKhz3 = _rxFrequency3 - intTB2_rx3 - Base1200MHz - RxMhz3

        TxMhz0 = CInt(Fix((_txFrequency0 - Base50MHz) / 100000) * 100000)
        TxMhz1 = CInt(Fix((_txFrequency1 - Base144MHz) / 100000) * 100000)
        TxMhz2 = CInt(Fix((_txFrequency2 - Base430MHz) / 100000) * 100000)
        TxMhz3 = CInt(Fix((_txFrequency3 - Base1200MHz) / 100000) * 100000)

        ' TX subtracts intTB1 here, matching the way its frequency was built above; using intTB2
        ' in only one of the two places would break the sum rule.
        TxKhz0 = _txFrequency0 - intTB1_tx0 - Base50MHz - TxMhz0
        TxKhz1 = _txFrequency1 - intTB1_tx1 - Base144MHz - TxMhz1
        TxKhz2 = _txFrequency2 - intTB1_tx2 - Base430MHz - TxMhz2
        TxKhz3 = _txFrequency3 - intTB1_tx3 - Base1200MHz - TxMhz3

        ' These are the re-split values rather than those the form held on entry, so the saved Mhz
        ' and Khz fields agree with the rebuilt frequencies.
        cINI.SetIniString("DOPPLER", "TRX_MHZ0", TrxMhz0)
        cINI.SetIniString("DOPPLER", "TRX_MHZ1", TrxMhz1)
        cINI.SetIniString("DOPPLER", "TRX_MHZ2", TrxMhz2)
        cINI.SetIniString("DOPPLER", "TRX_MHZ3", TrxMhz3)
        cINI.SetIniString("DOPPLER", "TRX_KHZ0", TrxKhz0)
        cINI.SetIniString("DOPPLER", "TRX_KHZ1", TrxKhz1)
        cINI.SetIniString("DOPPLER", "TRX_KHZ2", TrxKhz2)
        cINI.SetIniString("DOPPLER", "TRX_KHZ3", TrxKhz3)
        cINI.SetIniString("DOPPLER", "RX_MHZ0", RxMhz0)
        cINI.SetIniString("DOPPLER", "RX_MHZ1", RxMhz1)
        cINI.SetIniString("DOPPLER", "RX_MHZ2", RxMhz2)
        cINI.SetIniString("DOPPLER", "RX_MHZ3", RxMhz3)
        cINI.SetIniString("DOPPLER", "RX_KHZ0", RxKhz0)
        cINI.SetIniString("DOPPLER", "RX_KHZ1", RxKhz1)
        cINI.SetIniString("DOPPLER", "RX_KHZ2", RxKhz2)
        cINI.SetIniString("DOPPLER", "RX_KHZ3", RxKhz3)
        cINI.SetIniString("DOPPLER", "TX_MHZ0", TxMhz0)
        cINI.SetIniString("DOPPLER", "TX_MHZ1", TxMhz1)
        cINI.SetIniString("DOPPLER", "TX_MHZ2", TxMhz2)
        cINI.SetIniString("DOPPLER", "TX_MHZ3", TxMhz3)
        cINI.SetIniString("DOPPLER", "TX_KHZ0", TxKhz0)
        cINI.SetIniString("DOPPLER", "TX_KHZ1", TxKhz1)
        cINI.SetIniString("DOPPLER", "TX_KHZ2", TxKhz2)
        cINI.SetIniString("DOPPLER", "TX_KHZ3", TxKhz3)
        ' Modes are saved as the raw 0 to 5 integers that the MODE_DISP routines turn into text.
        cINI.SetIniString("DOPPLER", "MODE_TRX0", intMODE_trx0)
        cINI.SetIniString("DOPPLER", "MODE_TRX1", intMODE_trx1)
        cINI.SetIniString("DOPPLER", "MODE_TRX2", intMODE_trx2)
        cINI.SetIniString("DOPPLER", "MODE_TRX3", intMODE_trx3)
        cINI.SetIniString("DOPPLER", "MODE_RX0", intMODE_rx0)
        cINI.SetIniString("DOPPLER", "MODE_RX1", intMODE_rx1)
        cINI.SetIniString("DOPPLER", "MODE_RX2", intMODE_rx2)
        cINI.SetIniString("DOPPLER", "MODE_RX3", intMODE_rx3)
        cINI.SetIniString("DOPPLER", "MODE_TX0", intMODE_tx0)
        cINI.SetIniString("DOPPLER", "MODE_TX1", intMODE_tx1)
        cINI.SetIniString("DOPPLER", "MODE_TX2", intMODE_tx2)
        cINI.SetIniString("DOPPLER", "MODE_TX3", intMODE_tx3)
        ' Track offsets are stored apart from the Mhz and Khz values, which exclude them; the sum
        ' rule above holds only together with these same offsets.
        cINI.SetIniString("DOPPLER", "TRX_TRACKB2_0", intTB2_trx0)
        cINI.SetIniString("DOPPLER", "TRX_TRACKB2_1", intTB2_trx1)
        cINI.SetIniString("DOPPLER", "TRX_TRACKB2_2", intTB2_trx2)
        cINI.SetIniString("DOPPLER", "TRX_TRACKB2_3", intTB2_trx3)
        cINI.SetIniString("DOPPLER", "RX_TRACKB2_0", intTB2_rx0)
        cINI.SetIniString("DOPPLER", "RX_TRACKB2_1", intTB2_rx1)
        cINI.SetIniString("DOPPLER", "RX_TRACKB2_2", intTB2_rx2)
        cINI.SetIniString("DOPPLER", "RX_TRACKB2_3", intTB2_rx3)
        cINI.SetIniString("DOPPLER", "TX_TRACKB1_0", intTB1_tx0)
        cINI.SetIniString("DOPPLER", "TX_TRACKB1_1", intTB1_tx1)
        cINI.SetIniString("DOPPLER", "TX_TRACKB1_2", intTB1_tx2)
        cINI.SetIniString("DOPPLER", "TX_TRACKB1_3", intTB1_tx3)

    End Sub
    ''' <summary>
    ''' Maps intBAND_trx from 0 to 3 to a band base in intTRXband, which SAT_OFF_TRX_F_SETcmd then
    ''' compares, and shows that band's TRX mode in ComboBox4. An index outside 0 to 3 changes
    ''' neither intTRXband nor the combo box, and a mode outside 0 to 5 leaves the text as it was.
    ''' </summary>
    Private Sub SAT_OFF_MODE_DISP()

        If intBAND_trx = 0 Then
            intTRXband = Base50MHz
            ' The order LSB, USB, CW, CW-N, FM, FM-N has to match the integers saved under the
            ' MODE_ keys; reordering it would relabel the stored values.
            If intMODE_trx0 = 0 Then ComboBox4.Text = "LSB"
            If intMODE_trx0 = 1 Then ComboBox4.Text = "USB"
            If intMODE_trx0 = 2 Then ComboBox4.Text = "CW"
            If intMODE_trx0 = 3 Then ComboBox4.Text = "CW-N"
            If intMODE_trx0 = 4 Then ComboBox4.Text = "FM"
            If intMODE_trx0 = 5 Then ComboBox4.Text = "FM-N"
        End If
        If intBAND_trx = 1 Then
            intTRXband = Base144MHz
            If intMODE_trx1 = 0 Then ComboBox4.Text = "LSB"
            If intMODE_trx1 = 1 Then ComboBox4.Text = "USB"
            If intMODE_trx1 = 2 Then ComboBox4.Text = "CW"
            If intMODE_trx1 = 3 Then ComboBox4.Text = "CW-N"
            If intMODE_trx1 = 4 Then ComboBox4.Text = "FM"
            If intMODE_trx1 = 5 Then ComboBox4.Text = "FM-N"
        End If
        If intBAND_trx = 2 Then
            intTRXband = Base430MHz
            If intMODE_trx2 = 0 Then ComboBox4.Text = "LSB"
            If intMODE_trx2 = 1 Then ComboBox4.Text = "USB"
            If intMODE_trx2 = 2 Then ComboBox4.Text = "CW"
            If intMODE_trx2 = 3 Then ComboBox4.Text = "CW-N"
            If intMODE_trx2 = 4 Then ComboBox4.Text = "FM"
            If intMODE_trx2 = 5 Then ComboBox4.Text = "FM-N"
        End If
        If intBAND_trx = 3 Then
            intTRXband = Base1200MHz
            If intMODE_trx3 = 0 Then ComboBox4.Text = "LSB"
            If intMODE_trx3 = 1 Then ComboBox4.Text = "USB"
            If intMODE_trx3 = 2 Then ComboBox4.Text = "CW"
            If intMODE_trx3 = 3 Then ComboBox4.Text = "CW-N"
            If intMODE_trx3 = 4 Then ComboBox4.Text = "FM"
            If intMODE_trx3 = 5 Then ComboBox4.Text = "FM-N"
        End If
    End Sub
    ''' <summary>
    ''' Applies the same mapping for RX into intRXband and also writes ComboBox4, so after both
    ''' routines run the box shows the mode of whichever ran last.
    ''' </summary>
    Private Sub SAT_RX_MODE_DISP()

        If intBAND_rx = 0 Then
            intRXband = Base50MHz
            If intMODE_rx0 = 0 Then ComboBox4.Text = "LSB"
            If intMODE_rx0 = 1 Then ComboBox4.Text = "USB"
            If intMODE_rx0 = 2 Then ComboBox4.Text = "CW"
            If intMODE_rx0 = 3 Then ComboBox4.Text = "CW-N"
            If intMODE_rx0 = 4 Then ComboBox4.Text = "FM"
            If intMODE_rx0 = 5 Then ComboBox4.Text = "FM-N"
        End If
        If intBAND_rx = 1 Then
            intRXband = Base144MHz
            If intMODE_rx1 = 0 Then ComboBox4.Text = "LSB"
            If intMODE_rx1 = 1 Then ComboBox4.Text = "USB"
            If intMODE_rx1 = 2 Then ComboBox4.Text = "CW"
            If intMODE_rx1 = 3 Then ComboBox4.Text = "CW-N"
            If intMODE_rx1 = 4 Then ComboBox4.Text = "FM"
            If intMODE_rx1 = 5 Then ComboBox4.Text = "FM-N"
        End If
        If intBAND_rx = 2 Then
            intRXband = Base430MHz
            If intMODE_rx2 = 0 Then ComboBox4.Text = "LSB"
            If intMODE_rx2 = 1 Then ComboBox4.Text = "USB"
            If intMODE_rx2 = 2 Then ComboBox4.Text = "CW"
            If intMODE_rx2 = 3 Then ComboBox4.Text = "CW-N"
            If intMODE_rx2 = 4 Then ComboBox4.Text = "FM"
            If intMODE_rx2 = 5 Then ComboBox4.Text = "FM-N"
        End If
        If intBAND_rx = 3 Then
            intRXband = Base1200MHz
            If intMODE_rx3 = 0 Then ComboBox4.Text = "LSB"
            If intMODE_rx3 = 1 Then ComboBox4.Text = "USB"
            If intMODE_rx3 = 2 Then ComboBox4.Text = "CW"
            If intMODE_rx3 = 3 Then ComboBox4.Text = "CW-N"
            If intMODE_rx3 = 4 Then ComboBox4.Text = "FM"
            If intMODE_rx3 = 5 Then ComboBox4.Text = "FM-N"
        End If
    End Sub
    ''' <summary>
    ''' Same mapping for TX, into intTXband and ComboBox3.
    ''' </summary>
    Private Sub SAT_TX_MODE_DISP()

        ' Index 0 selects Base50MHz, and indexes 1 to 3 follow the same band order as the TRX and
        ' RX routines; the mode text goes to ComboBox3 instead of ComboBox4.
        If intBAND_tx = 0 Then
            intTXband = Base50MHz
            If intMODE_tx0 = 0 Then ComboBox3.Text = "LSB"
            If intMODE_tx0 = 1 Then ComboBox3.Text = "USB"
            If intMODE_tx0 = 2 Then ComboBox3.Text = "CW"
            If intMODE_tx0 = 3 Then ComboBox3.Text = "CW-N"
            If intMODE_tx0 = 4 Then ComboBox3.Text = "FM"
            If intMODE_tx0 = 5 Then ComboBox3.Text = "FM-N"
        End If
        If intBAND_tx = 1 Then
            intTXband = Base144MHz
            If intMODE_tx1 = 0 Then ComboBox3.Text = "LSB"
            If intMODE_tx1 = 1 Then ComboBox3.Text = "USB"
            If intMODE_tx1 = 2 Then ComboBox3.Text = "CW"
            If intMODE_tx1 = 3 Then ComboBox3.Text = "CW-N"
            If intMODE_tx1 = 4 Then ComboBox3.Text = "FM"
            If intMODE_tx1 = 5 Then ComboBox3.Text = "FM-N"
        End If
        If intBAND_tx = 2 Then
            intTXband = Base430MHz
            If intMODE_tx2 = 0 Then ComboBox3.Text = "LSB"
            If intMODE_tx2 = 1 Then ComboBox3.Text = "USB"
            If intMODE_tx2 = 2 Then ComboBox3.Text = "CW"
            If intMODE_tx2 = 3 Then ComboBox3.Text = "CW-N"
            If intMODE_tx2 = 4 Then ComboBox3.Text = "FM"
            If intMODE_tx2 = 5 Then ComboBox3.Text = "FM-N"
        End If
        If intBAND_tx = 3 Then
            intTXband = Base1200MHz
            If intMODE_tx3 = 0 Then ComboBox3.Text = "LSB"
            If intMODE_tx3 = 1 Then ComboBox3.Text = "USB"
            If intMODE_tx3 = 2 Then ComboBox3.Text = "CW"
            If intMODE_tx3 = 3 Then ComboBox3.Text = "CW-N"
            If intMODE_tx3 = 4 Then ComboBox3.Text = "FM"
            If intMODE_tx3 = 5 Then ComboBox3.Text = "FM-N"
        End If
    End Sub
End Class
