' Lets the user pick one of four Doppler scroll steps and edit two FT736CAT interval values, all
' kept in GARTAFEN.INI in the program folder. Load copies the INI values into the radio buttons
' and text boxes. The radio handlers put the chosen step into the shared variables intTmin,
' intTtyp and intTmax. Button1 saves those variables and the intervals, clears the saved TRX, RX
' and TX frequency history and the twelve shared track values, then closes the form. Button2
' closes without writing and reloads the three step variables from the INI.
Option Strict Off
Option Explicit On

Public Class Form23
    Private Sub Form23_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Holds the saved SCROL_MIN step; only the four values tested below select a button.
        Dim intSCROL_MIN As Integer
        Dim intINTVAL1 As Integer
        Dim intINTVAL2 As Integer
        Dim objIniFile As IniFile
        ' Each handler builds its own local IniFile on this path, so nothing read here is kept
        ' past Load.
        objIniFile = New IniFile(Application.StartupPath & "\GARTAFEN.INI")


        'iniファイル読み込み（ドップラー）
        intSCROL_MIN = Val(objIniFile.GetIniString("DOPPLER", "SCROL_MIN", Nothing))
        ' Val turns an absent or non-numeric entry into 0, which matches no case, so the designer
        ' default (100kHz) stays checked. Checking it again raises no event, so its step is set
        ' here first. Each constant must equal the one its radio handler assigns.
        RadioButton1_CheckedChanged(RadioButton1, EventArgs.Empty)
        If intSCROL_MIN = -10000 Then
            RadioButton1.Checked = True
        End If
        If intSCROL_MIN = -20000 Then
            RadioButton2.Checked = True
        End If
        If intSCROL_MIN = -25000 Then
            RadioButton3.Checked = True
        End If
        If intSCROL_MIN = -50000 Then
            RadioButton4.Checked = True
        End If


        ' A missing or non-numeric interval reads as 0, so its box shows 0 and Button1 later saves
        ' 0 back.
        intINTVAL1 = Val(objIniFile.GetIniString("FT736CAT", "INTVAL1", Nothing))
        intINTVAL2 = Val(objIniFile.GetIniString("FT736CAT", "INTVAL2", Nothing))

        ' Option Strict Off lets the Integer go into Text by implicit conversion, so 250 shows as
        ' "250".
        TextBox1.Text = intINTVAL1
        TextBox2.Text = intINTVAL2
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Only intTmin differs among the four radio handlers; every one sets intTtyp and intTmax
        ' to 0, and Button1 saves those as SCROL_TYP and SCROL_MAX.
        intTmin = -10000
        intTtyp = 0
        intTmax = 0

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        intTmin = -20000
        intTtyp = 0
        intTmax = 0

    End Sub


    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        intTmin = -25000
        intTtyp = 0
        intTmax = 0

    End Sub


    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        intTmin = -50000
        intTtyp = 0
        intTmax = 0

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim objIniFile As IniFile
        objIniFile = New IniFile(Application.StartupPath & "\GARTAFEN.INI")

        ' intTmin, intTtyp and intTmax are set by the radio handlers, and by Load for the designer
        ' default, so the saved step is the last button that raised CheckedChanged.
        objIniFile.SetIniString("DOPPLER", "SCROL_MIN", intTmin)
        objIniFile.SetIniString("DOPPLER", "SCROL_TYP", intTtyp)
        objIniFile.SetIniString("DOPPLER", "SCROL_MAX", intTmax)

        ' The track values are zeroed before the writes below because those writes save these same
        ' fields, which keeps memory and the INI in step.
        intTB1_tx0 = 0
        intTB1_tx1 = 0
        intTB1_tx2 = 0
        intTB1_tx3 = 0
        intTB2_trx0 = 0
        intTB2_trx1 = 0
        intTB2_trx2 = 0
        intTB2_trx3 = 0
        intTB2_rx0 = 0
        intTB2_rx1 = 0
        intTB2_rx2 = 0
        intTB2_rx3 = 0

        '履歴の初期化
        objIniFile.SetIniString("DOPPLER", "TRX_MHZ0", 0)
        objIniFile.SetIniString("DOPPLER", "TRX_MHZ1", 0)
        objIniFile.SetIniString("DOPPLER", "TRX_MHZ2", 0)
        objIniFile.SetIniString("DOPPLER", "TRX_MHZ3", 0)
        objIniFile.SetIniString("DOPPLER", "TRX_KHZ0", 0)
        objIniFile.SetIniString("DOPPLER", "TRX_KHZ1", 0)
        objIniFile.SetIniString("DOPPLER", "TRX_KHZ2", 0)
        objIniFile.SetIniString("DOPPLER", "TRX_KHZ3", 0)

        ' The RX and TX histories are cleared in the same way as the TRX one, with four MHz slots
        ' and four kHz slots each.
        objIniFile.SetIniString("DOPPLER", "RX_MHZ0", 0)
        objIniFile.SetIniString("DOPPLER", "RX_MHZ1", 0)
        objIniFile.SetIniString("DOPPLER", "RX_MHZ2", 0)
        objIniFile.SetIniString("DOPPLER", "RX_MHZ3", 0)
        objIniFile.SetIniString("DOPPLER", "RX_KHZ0", 0)
        objIniFile.SetIniString("DOPPLER", "RX_KHZ1", 0)
        objIniFile.SetIniString("DOPPLER", "RX_KHZ2", 0)
        objIniFile.SetIniString("DOPPLER", "RX_KHZ3", 0)

        objIniFile.SetIniString("DOPPLER", "TX_MHZ0", 0)
        objIniFile.SetIniString("DOPPLER", "TX_MHZ1", 0)
        objIniFile.SetIniString("DOPPLER", "TX_MHZ2", 0)
        objIniFile.SetIniString("DOPPLER", "TX_MHZ3", 0)
        objIniFile.SetIniString("DOPPLER", "TX_KHZ0", 0)
        objIniFile.SetIniString("DOPPLER", "TX_KHZ1", 0)
        objIniFile.SetIniString("DOPPLER", "TX_KHZ2", 0)
        objIniFile.SetIniString("DOPPLER", "TX_KHZ3", 0)

        ' Each track value written here was just set to 0, so all twelve keys end up 0.
        objIniFile.SetIniString("DOPPLER", "TRX_TRACKB2_0", intTB2_trx0)
        objIniFile.SetIniString("DOPPLER", "TRX_TRACKB2_1", intTB2_trx1)
        objIniFile.SetIniString("DOPPLER", "TRX_TRACKB2_2", intTB2_trx2)
        objIniFile.SetIniString("DOPPLER", "TRX_TRACKB2_3", intTB2_trx3)
        objIniFile.SetIniString("DOPPLER", "RX_TRACKB2_0", intTB2_rx0)
        objIniFile.SetIniString("DOPPLER", "RX_TRACKB2_1", intTB2_rx1)
        objIniFile.SetIniString("DOPPLER", "RX_TRACKB2_2", intTB2_rx2)
        objIniFile.SetIniString("DOPPLER", "RX_TRACKB2_3", intTB2_rx3)
        objIniFile.SetIniString("DOPPLER", "TX_TRACKB1_0", intTB1_tx0)
        objIniFile.SetIniString("DOPPLER", "TX_TRACKB1_1", intTB1_tx1)
        objIniFile.SetIniString("DOPPLER", "TX_TRACKB1_2", intTB1_tx2)
        objIniFile.SetIniString("DOPPLER", "TX_TRACKB1_3", intTB1_tx3)

        ' The box text is saved as typed, with no check; Load reads it through Val, so "12x" comes
        ' back as 12 and "x" as 0.
        objIniFile.SetIniString("FT736CAT", "INTVAL1", TextBox1.Text)
        objIniFile.SetIniString("FT736CAT", "INTVAL2", TextBox2.Text)


        ' Close runs only after every key above has been written.
        Me.Close()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closing writes nothing, and the step a radio click set goes back to the saved one.
        Dim objIniFile As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ' A missing key gives 0 here, as it does in Load, so the step becomes 0 if it was never
        ' saved.
        intTmin = Val(objIniFile.GetIniString("DOPPLER", "SCROL_MIN", Nothing))
        intTtyp = Val(objIniFile.GetIniString("DOPPLER", "SCROL_TYP", Nothing))
        intTmax = Val(objIniFile.GetIniString("DOPPLER", "SCROL_MAX", Nothing))
        Me.Close()

    End Sub
End Class
