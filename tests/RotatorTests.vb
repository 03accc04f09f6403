''' <summary>
''' ローテーターのダイアログを、COM4(GARTAFEN.INI の CS232PRT)の pty につないだ機器の代わり
''' (socat + devices.exe)に対して動かし、機器が受け取ったコマンドとダイアログの表示を確かめる。
''' </summary>
Public Class RotatorTests
    Inherits StandInTests

    <Fact>
    Public Sub Form37ShowsPolledPosition()
        Attach("gs232b")
        Dim f As New Form37
        f.Opener = New Form1
        f.Show()
        ' Polling runs on its own schedule, so the test waits for the azimuth text before
        ' asserting.
        Pump(2000, Function() f.Label3.Text = "180°")
        Assert.Equal("180°", f.Label3.Text)
        ' Elevation is padded to three characters, and an empty Label5 means no error was shown.
        Assert.Equal("  0°", f.Label4.Text)
        Assert.Equal("", f.Label5.Text)
        Assert.True(Got("P36") And Got("VA0") And Got("VE0") And Got("C2"))
        f.Close()
    End Sub

    ' 仰角の数字がない途中までの返答でも止まらず、その後に返答がなければ Err25 を出す(FORM37、Form25)
    <Theory>
    <InlineData("gs232b", "AZ=18")>
    <InlineData("fun232", "C2" & vbCrLf & "AZ=18")>
    Public Sub PositionDialogsSurviveShortReplyThenReportSilence(ByVal strDev As String, ByVal strReply As String)
        Attach(strDev, strReply)
        ' Object with late binding lets one body set Opener and call Show on either dialog type.
        Dim f As Object
        If strDev = "gs232b" Then f = New Form37 Else f = New Form25
        f.Opener = New Form1
        f.Show()
        ' Controls.Find with True searches nested containers, and index 0 throws if no Label5
        ' exists.
        Dim lbl As Label = CType(f, Form).Controls.Find("Label5", True)(0)
        Pump(6000, Function() lbl.Text <> "")
        Assert.Equal("RS-232C Err25", lbl.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Form25ShowsPolledPosition()
        Attach("fun232")
        Dim f As New Form25
        f.Opener = New Form1
        f.Show()
        Pump(2000, Function() f.Label3.Text = "180°")
        Assert.Equal("180°", f.Label3.Text)
        Assert.Equal("  0°", f.Label4.Text)
        Assert.True(Got("P36") And Got("ZN") And Got("C2"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Form34TracksSatelliteThenSunAzimuthOnly()
        Attach("gs232b")
        Dim frm1 As New Form1
        frm1.dblStaAZdeg_0 = 150
        frm1.dblStaELdeg_0 = 30
        intADJaz = 5
        intADJel = 0
        strStName = New String() {"AO-7"}
        intSTid = 0
        Dim f As New Form34
        f.Opener = frm1
        f.Show()
        f.Button1.PerformClick()
        ' Waits until the reported position moves off 180°/0° toward the target. The ranges allow
        ' any point on the way.
        Pump(3000, Function() Val(f.Label3.Text) < 180 And Val(f.Label4.Text) > 0)
        Assert.InRange(Val(f.Label3.Text), 155, 179)
        Assert.InRange(Val(f.Label4.Text), 1, 30)
        Assert.Equal("AO-7", f.Label6.Text)
        ' W155 030 is azimuth 150 + intADJaz 5 and elevation 30 + intADJel 0, with the elevation
        ' padded to three digits.
        Assert.True(Got("W155 030"))
        f.Button2.PerformClick()
        dblSunAZrad = 200 * dblRad
        f.RadioButton3.Checked = True
        f.RadioButton5.Checked = True
        f.Button1.PerformClick()
        ' M carries azimuth only: the sun's 200° plus intADJaz 5 gives 205.
        Pump(1000, Function() Got("M205"))
        Assert.True(Got("S") And Got("M205"))
        ' 負の補正で 0 度を下回る方位は 360 度を足して送る(-3 は 357)
        dblSunAZrad = 2 * dblRad
        intADJaz = -5
        f.Button2.PerformClick()
        f.Button1.PerformClick()
        Pump(1000, Function() Got("M357"))
        Assert.True(Got("M357"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Form18ShowsOffsetReadingsWithoutError()
        Attach("cs232")
        Dim f As New Form18
        f.Opener = New Form1
        f.Show()
        f.Button1.PerformClick()
        ' A fixed wait with no condition, so Label7 is checked only after 6.5 s in which an error
        ' could have appeared.
        Pump(6500)
        Assert.Equal("AZ=+0180+0180 EL=+0000+0000", f.Label1.Text)
        Assert.Equal("", f.Label7.Text)
        Assert.True(Got("O2"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Form26ShowsOffsetReadings()
        Attach("fun232")
        Dim f As New Form26
        f.Opener = New Form1
        f.Show()
        Pump(2000, Function() f.Label1.Text <> "")
        Assert.Equal("AZ180 180 EL000 000", f.Label1.Text)
        Assert.True(Got("VA0") And Got("O2"))
        f.Close()
        ' Closing the dialog must send S.
        Pump(500, Function() Got("S"))
        Assert.True(Got("S"))
    End Sub

    <Fact>
    Public Sub Form19ShowsFullScaleReadings()
        Attach("cs232")
        Dim f As New Form19
        f.Opener = New Form1
        f.Show()
        f.Button1.PerformClick()
        Pump(2000, Function() f.Label1.Text.StartsWith("+"))
        Assert.Equal("+0180+0000", f.Label1.Text)
        Assert.True(Got("F2"))
        f.Close()
    End Sub

    ' 北緯 78 度では AO-07(傾斜 102 度、周期約 115 分)のパスが 2 時間以内にある
    <Fact>
    Public Sub Form8FindsNextPassTransfersProgramAndShowsProgress()
        Attach("cs232")
        ' The station is set before LoadElements, as Station in OrbitTests does.
        MYLOGdeg = 15.6 : MYLATdeg = 78.2 : MYALT = 10 : intMYLOG = 0 : intMYLAT = 0
        LoadElements()
        intSTid = 1
        intADJaz = 0
        intADJel = 0
        Dim f As New Form8
        f.Opener = New Form1
        f.Show()
        ' 刻みの欄は打ち込めない(打った文字では刻みが 0 秒のままで、探す繰り返しが終わらなかった)
        f.ComboBox1.Text = "7"
        f.ComboBox2.Text = "7"
        Assert.Equal({"自動", "自動"}, {f.ComboBox1.Text, f.ComboBox2.Text})
        ' Indexes 8 and 1 give a 30-second step, which Label10 shows after the search.
        f.ComboBox1.SelectedIndex = 8
        f.ComboBox2.SelectedIndex = 1
        f.Button1.PerformClick()
        Assert.True(f.Button3.Enabled)
        Assert.Equal("30 秒", f.Label10.Text)
        f.Button3.PerformClick()
        ' 転送-AOS 時間(秒)とステップ数(30 秒ごと)
        Assert.InRange(Val(f.Label15.Text) - 30 * Val(f.Label17.Text), -15, 15)
        Pump(2000, Function() Val(f.Label28.Text) > 0)
        Dim strW As String = lstLog.Find(Function(l) l.StartsWith("cs232 < W030 "))
        Assert.NotNull(strW)
        Assert.True(Got("T"))
        Assert.Equal("+0001", f.Label28.Text)
        ' IndexOf is zero-based and Mid one-based, so +2 starts Mid just after the "(". Val reads
        ' the leading number there, which Label29 must show as +0000.
        Assert.Equal(Format(Val(Mid(strW, strW.IndexOf("(") + 2)), "+0000"), f.Label29.Text)
        Assert.True(f.GroupBox3.Enabled)
        ' 止めて探し直し、AOS まで 1.5 ステップを切ってから転送しても、進み具合は最大を超えない
        f.Button2.PerformClick()
        f.Button1.PerformClick()
        ' Private datAos is set by reflection to 20 s ahead, under 1.5 steps of 30 s (45 s).
        GetType(Form8).GetField("datAos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, DateTime.UtcNow.AddSeconds(20))
        f.Button3.PerformClick()
        Assert.Equal("CS232へWコマンドを転送しました。", f.Label24.Text)
        ' 1 秒刻みで 1900 ステップを超えるパス(1 日 2 周の軌道)は、探せるが転送できない
        f.Button2.PerformClick()
        ' Index 7 is the mean motion, so 2.0 revolutions per day gives a 12-hour orbit whose pass
        ' exceeds 1900 one-second steps.
        dblStElem(1, 7) = 2.0
        f.ComboBox1.SelectedIndex = 0
        f.ComboBox2.SelectedIndex = 5
        f.Button1.PerformClick()
        Assert.Equal("ステップ数オーバーのため転送できません。", f.Label24.Text)
        Assert.False(f.Button3.Enabled)
        f.Close()
        ' 閉じると Form1 の Timer1 が動き出すので、見せていない Form1 も捨てる
        CType(f.Opener, Form1).Dispose()
        ' Reloads to undo the mean motion written into row 1.
        LoadElements()
    End Sub

End Class
