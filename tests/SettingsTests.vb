''' <summary>
''' 設定ダイアログ(Form5, FORM36, Form20, Form23)が実行ファイルのフォルダーの GARTAFEN.INI に保存すること。
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' Builds a new IniFile on each call, so every assertion reads what the dialog has just written
    ''' to GARTAFEN.INI beside the executable.
    ''' </summary>
    Private Function Ini() As IniFile
        Return New IniFile(Application.StartupPath & "\GARTAFEN.INI")
    End Function

    <Fact>
    Public Sub Form5SavesOwnStationAndForm1Follows()
        Dim strPath As String = Application.StartupPath & "\GARTAFEN.INI"
        ' The file's bytes are kept so the Finally block can put the file back exactly as it was,
        ' whatever the test wrote.
        Dim bytOld() As Byte = IO.File.ReadAllBytes(strPath)
        Dim f1 As New Form1
        Try
            f1.Show()
            Dim f As New Form5
            ' The test then expects Form1's title, labels and the shared values to follow the
            ' save, which is how it checks that f1 was updated.
            f.Opener = f1
            f.Show()
            f.RadioButton1.Checked = True
            f.TextBox1.Text = "LU1ZZZ"
            f.TextBox2.Text = "58.38"
            ' Index 1 is stored as SILOG "1" and turns the longitude negative: 58.38 is expected
            ' back as MYLOGtdeg -58.38.
            f.ComboBox1.SelectedIndex = 1
            f.TextBox3.Text = "34.6"
            f.ComboBox2.SelectedIndex = 1
            f.TextBox4.Text = "25"
            f.TextBox5.Text = "ART"
            f.TextBox6.Text = "-3"
            f.Button1.PerformClick()
            ' Each pair is a key in [QTHDATA] and its expected text. Combo choices are stored as
            ' their index digits.
            For Each kv As String() In {({"MYCALL", "LU1ZZZ"}), ({"MYLOG", "58.38"}), ({"SILOG", "1"}), ({"MYLAT", "34.6"}), ({"SILAT", "1"}), ({"MYALT", "25"}), ({"TZONE", "ART"}), ({"DIFF", "-3"})}
                Assert.Equal(kv(1), Ini.GetIniString("QTHDATA", kv(0), Nothing))
            Next
            Dim t As Date = Now.AddSeconds(3)
            ' Pumps messages for up to 3 seconds while booMYQTH stays True. If the flag never
            ' clears, the loop ends at the deadline and the assertions below fail instead of
            ' hanging.
            Do While booMYQTH And Now < t
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Assert.Equal("gartafen - LU1ZZZ", f1.Text)
            Assert.Equal("AOS(ART)", f1.Label19.Text)
            Assert.Equal("LOS(ART)", f1.Label21.Text)
            Assert.Equal(-3, intDiff)
            Assert.Equal(-58.38, MYLOGtdeg)
            Assert.Equal(-34.6, MYLATtdeg)
        Finally
            f1.Close()
            IO.File.WriteAllBytes(strPath, bytOld)
            ' 元の自局を読み直す
            Dim g As New Form5
            g.Show()
            g.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Form36SavesRotatorType()
        Dim f As New Form36
        f.Show()
        f.RadioButton2.Checked = True
        f.Button1.PerformClick()
        ' RadioButton2 is written as RTYPE "1" and is also mirrored in strRtype.
        Assert.Equal("1", Ini.GetIniString("FUN232RT", "RTYPE", Nothing))
        Assert.Equal("1", strRtype)
        f = New Form36
        f.Show()
        ' A fresh Form36 reads the stored type back on load. The test then saves RadioButton1 to
        ' leave RTYPE at "0".
        Assert.True(f.RadioButton2.Checked)
        f.RadioButton1.Checked = True
        f.Button1.PerformClick()
        Assert.Equal("0", Ini.GetIniString("FUN232RT", "RTYPE", Nothing))
    End Sub

    <Fact>
    Public Sub Form20SavesFiveSitesAndLoadsThemAgain()
        Dim f As New Form20
        f.Show()
        f.TextBox1.Text = "京都"
        f.TextBox2.Text = "135.75"
        ' TextBox1/2 hold site 1 and TextBox17/18 hold site 5, matching the keys CityName01 and
        ' LOGdeg05.
        f.TextBox17.Text = "Honolulu"
        f.TextBox18.Text = "157.86"
        f.ComboBox9.SelectedIndex = 1
        f.Button1.PerformClick()
        Assert.Equal("京都", Ini.GetIniString("QTHDATA", "CityName01", Nothing))
        Assert.Equal("157.86", Ini.GetIniString("QTHDATA", "LOGdeg05", Nothing))
        Assert.Equal("1", Ini.GetIniString("QTHDATA", "LOGew05", Nothing))
        ' Saving also updates the in-memory multi-site flag and CityName05, not only the file.
        Assert.True(booMULTI)
        Assert.Equal("Honolulu", CityName05)
        f = New Form20
        f.Show()
        Assert.Equal("京都", f.TextBox1.Text)
        Assert.Equal(1, f.ComboBox9.SelectedIndex)
        f.Close()
    End Sub

    <Fact>
    Public Sub Form23SavesCatTimingAndDopplerRange()
        Dim f As New Form23
        f.Show()
        f.RadioButton3.Checked = True
        f.TextBox1.Text = "12"
        f.TextBox2.Text = "7"
        f.Button1.PerformClick()
        ' RadioButton3 maps to SCROL_MIN -25000, while RadioButton1 below maps to -10000.
        Assert.Equal("-25000", Ini.GetIniString("DOPPLER", "SCROL_MIN", Nothing))
        Assert.Equal("12", Ini.GetIniString("FT736CAT", "INTVAL1", Nothing))
        Assert.Equal("7", Ini.GetIniString("FT736CAT", "INTVAL2", Nothing))
        f = New Form23
        f.Show()
        Assert.True(f.RadioButton3.Checked)
        f.RadioButton1.Checked = True
        f.Button1.PerformClick()
        Assert.Equal("-10000", Ini.GetIniString("DOPPLER", "SCROL_MIN", Nothing))
        ' 取り消した刻みは残らず、何も変えずに OK すると表示の刻みを保存する
        f = New Form23
        f.Show()
        f.RadioButton2.Checked = True
        f.Button2.PerformClick()
        ' Button2 closes without saving, so the RadioButton2 choice leaves intTmin at the -10000
        ' saved before.
        Assert.Equal(-10000, intTmin)
        f = New Form23
        f.Show()
        f.Button1.PerformClick()
        Assert.Equal("-10000", Ini.GetIniString("DOPPLER", "SCROL_MIN", Nothing))
    End Sub

End Class
