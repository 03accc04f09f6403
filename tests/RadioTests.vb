''' <summary>
''' 無線機のダイアログ(Form13 FT-736、Form40 IC-9700)を、COM3(GARTAFEN.INI の CATPRT)の pty に
''' つないだ機器の代わりに対して動かし、機器が受け取ったフレームとダイアログの周波数の表示を確かめる。
''' </summary>
Public Class RadioTests
    Inherits StandInTests

    <Fact>
    Public Sub Form13SetsBandModeFrequenciesAndFollowsDoppler()
        Attach("ft736")
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ' Zeroes presets 0–3 of each key so values saved earlier cannot change the frequencies
        ' shown. Preset 1 then gets TX_TRACKB1 = 5000.
        For Each strK As String In {"TRX_MHZ", "TRX_KHZ", "RX_MHZ", "RX_KHZ", "TX_MHZ", "TX_KHZ", "TRX_TRACKB2_", "RX_TRACKB2_", "TX_TRACKB1_", "MODE_TRX", "MODE_RX", "MODE_TX"}
            For i As Integer = 0 To 3
                ini.SetIniString("DOPPLER", strK & i, "0")
            Next
        Next
        ini.SetIniString("DOPPLER", "TX_TRACKB1_1", "5000")
        ini.SetIniString("DOPPLER", "SCROL_MIN", "-10000")
        ini.SetIniString("DOPPLER", "BAND_TRX", "1")
        ini.SetIniString("DOPPLER", "BAND_RX", "2")
        ini.SetIniString("DOPPLER", "BAND_TX", "1")
        dblRSpeed = 0
        Dim f As New Form13
        f.Opener = New Form1
        f.Show()
        f.Button1.PerformClick()
        f.Button12.PerformClick()
        f.Button5.PerformClick()
        Assert.Equal("430.100.00", f.Label11.Text)
        ' スライダーを動かしたときと同じく Value を変えて Scroll を起こす
        f.TrackBar2.Value = -1234
        ' Setting Value alone does not raise Scroll, so the protected OnScroll is reached through
        ' reflection.
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.TrackBar2, {EventArgs.Empty})
        Assert.Equal("430.112.34", f.Label11.Text)
        f.ComboBox4.SelectedIndex = 4
        f.RadioButton4.Checked = True
        Assert.Equal("430.000.00", f.Label11.Text)
        Assert.Equal("144.050.00", f.Label3.Text)
        ' 補正を入れてから距離変化率が 0 から -1000 m/s になると、受信は +1.45 kHz、送信は -0.49 kHz
        f.Button13.PerformClick()
        dblRSpeed = -1000
        ' The wait ends on the shifted transmit frame, so the labels are read after the correction
        ' has run.
        Pump(1500, Function() Got("SAT TX FREQ 144.049.51"))
        Assert.Equal("430.001.45", f.Label11.Text)
        Assert.Equal("144.049.51", f.Label3.Text)
        ' 受信固定・ノーマルで距離変化率が 0 m/s に戻ると、受信はそのままで送信が +1.45 +0.49 kHz
        f.ComboBox5.SelectedIndex = 1
        f.RadioButton7.Checked = True
        dblRSpeed = 0
        Pump(1500, Function() f.Label3.Text <> "144.049.51")
        Assert.Equal("144.051.45", f.Label3.Text)
        Assert.Equal("430.001.45", f.Label11.Text)
        ' 送信中に閉じても、CAT OFF の前に PTT OFF が届く
        f.Button14.PerformClick()
        f.Close()
        ' The log is checked only after CAT OFF, the last frame expected on closing, has arrived.
        Pump(500, Function() Got("CAT OFF"))
        Assert.True(Got("PTT ON") And Got("PTT OFF"))
        Assert.True(Got("CAT ON") And Got("FREQ 430.100.00") And Got("FREQ 430.112.34") And Got("MODE FM") And Got("SAT ON"))
        Assert.True(Got("SAT RX FREQ 430.001.45") And Got("SAT TX FREQ 144.049.51") And Got("CAT OFF"))
    End Sub

    <Fact>
    Public Sub Form40ReadsBandsSwitchesSatelliteAndStepsBothBands()
        Attach("ic9700")
        ' One name at index 0 with intSTid = 0, whichever element sets are loaded.
        strStName = New String() {"AO-7"}
        intSTid = 0
        dblRSpeed = 3000
        Dim f As New Form40
        f.Opener = New Form1
        f.Show()
        f.Button1.PerformClick()
        Assert.Equal("145.800.00", f.Label11.Text)
        Assert.Equal("USB", f.Label6.Text)
        Assert.Equal("435.600.00", f.Label3.Text)
        Assert.Equal("LSB", f.Label7.Text)
        f.Button12.PerformClick()
        ' 最初の補正の刻みで基準を取り、距離変化率が 1000 m/s 減ると MAIN +490 Hz、SUB -1450 Hz
        f.Button13.PerformClick()
        ' The kHz suffix on Label13 shows that the first correction step, which takes 3000 m/s as
        ' its baseline, has run. Only then is the range rate lowered by 1000 m/s.
        Pump(2500, Function() f.Label13.Text.EndsWith("kHz"))
        dblRSpeed = 2000
        Pump(2500, Function() Got("FEFEA2E0055085594304FD"))
        Pump(500, Function() f.Label11.Text = "145.800.49")
        Assert.True(Got("FEFEA2E0059004804501FD"))
        Assert.Equal("145.800.49", f.Label11.Text)
        Assert.Equal("435.598.55", f.Label3.Text)
        f.Close()
        ' Closing sends several frames. The wait ends on one of them, and the rest are then looked
        ' up in the log.
        Pump(500, Function() Got("FEFEA2E01A05012701FD"))
        Assert.True(Got("FEFEA2E01A05012700FD") And Got("FEFEA2E007D201FD") And Got("FEFEA2E003FD") And Got("FEFEA2E0165A01FD"))
        Assert.True(Got("FEFEA2E0165A00FD") And Got("FEFEA2E01A05012701FD"))
    End Sub

    ' 切断した後で閉じても、その間にローテーターのダイアログが開いたポートには送らず、閉じない
    <Fact>
    Public Sub Form40ClosedAfterDisconnectLeavesRotatorPortAlone()
        Attach("ic9700")
        Attach("gs232b")
        strStName = New String() {"AO-7"}
        intSTid = 0
        Dim frm1 As New Form1
        frm1.dblStaAZdeg_0 = 150
        intADJaz = 0
        Dim f As New Form40
        f.Opener = frm1
        f.Show()
        ' Pressed twice to connect and then disconnect before the rotator dialog opens its port.
        f.Button1.PerformClick()
        f.Button1.PerformClick()
        Dim f34 As New Form34
        f34.Opener = frm1
        f34.Show()
        f.Close()
        f34.RadioButton5.Checked = True
        f34.Button1.PerformClick()
        ' M150 is frm1's azimuth of 150° plus intADJaz 0. Receiving it after Form40 closed shows
        ' the rotator port was left open.
        Pump(1000, Function() Got("M150"))
        Assert.True(Got("M150"))
        f34.Close()
    End Sub

    ' ポートが開かなければ、メッセージの後もつながない状態のまま
    <Fact>
    Public Sub Form40StaysDisconnectedWhenPortFails()
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("CATSET", "CATPRT", "COM9")
        IO.File.Delete("COM9")
        strStName = New String() {"AO-7"}
        intSTid = 0
        Dim f As New Form40
        f.Opener = New Form1
        f.Show()
        ' The failed open puts up a modal form that keeps Button1's click from returning. This
        ' timer closes it 300 ms later, and First throws if no modal form is open.
        Dim tm As New Timer With {.Interval = 300}
        AddHandler tm.Tick, Sub()
                                tm.Stop()
                                Application.OpenForms.OfType(Of Form).First(Function(m) m.Modal).Close()
                            End Sub
        tm.Start()
        f.Button1.PerformClick()
        ' After the failure, polling, the frequency label and Button12 all stay off.
        Assert.False(f.Timer3.Enabled)
        Assert.False(f.Label11.Visible)
        Assert.False(f.Button12.Enabled)
        f.Close()
    End Sub

End Class
