''' <summary>
''' メインウィンドウ Form1: 毎秒の計算、メニューから開くダイアログ、地図の描画、トラッキング。
''' </summary>
Public Class Form1Tests

    ' ローテーターのダイアログが開いている間、止まる項目
    Private Shared ReadOnly RotatorSet() As Integer = {4, 11, 13, 15, 18, 20, 22, 23, 24, 25, 29, 34}

    ''' <summary>
    ''' Reads the form's non-public instance property "MenuItem" &amp; n by reflection, so a number
    ''' with no such property makes GetProperty return Nothing and the call throw
    ''' NullReferenceException; the Object from GetValue is converted to MenuItem late.
    ''' </summary>
    Private Function Item(ByVal f As Form1, ByVal n As Integer) As MenuItem
        Return f.GetType().GetProperty("MenuItem" & n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f, Nothing)
    End Function

    ''' <summary>
    ''' 地図を描いた画像。
    ''' </summary>
    Private Function Snap(ByVal f As Form1) As Bitmap
        ' The 721 by 361 size matches a map at 2 pixels per degree (column = longitude × 2, row =
        ' 180 − latitude × 2), so 190° E, 10° N lands on column 380, row 160. Calls that discard
        ' the result use DrawToBitmap only to make PictureBox1 paint once.
        Snap = New Bitmap(721, 361)
        f.PictureBox1.DrawToBitmap(Snap, New Rectangle(0, 0, 721, 361))
    End Function

    ''' <summary>
    ''' 画像の area の中の色 c の点の数。
    ''' </summary>
    Private Function Count(ByVal b As Bitmap, ByVal c As Color, ByVal area As Rectangle) As Integer
        Dim n As Integer
        ' Only exact ARGB matches count. Right and Bottom are exclusive, so the 21×21 rectangle at
        ' (370,150) covers columns 370–390 and rows 150–170, and an empty rectangle gives 0.
        For x As Integer = area.Left To area.Right - 1
            For y As Integer = area.Top To area.Bottom - 1
                If b.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub Timer1TickComputesTheCurrentSatellite()
        Dim f As New Form1
        f.Show()
        ' Zeroing STALT_0 and clearing Label14 means the asserts pass only if a Timer1 tick has
        ' computed a new position and rewritten the label.
        f.STALT_0 = 0
        f.Label14.Text = ""
        Dim t As Date = Now.AddSeconds(3)
        ' Waits up to 3 seconds, pumping messages with DoEvents so Timer1 can fire; if no tick
        ' sets the altitude it stays 0 and the range check below fails.
        Do While f.STALT_0 = 0 And Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' The altitude is in metres (150 km to 50,000 km), and Label14 shows it in km with one
        ' decimal, e.g. 408123 gives "408.1".
        Assert.InRange(f.STALT_0, 150000.0, 50000000.0)
        Assert.InRange(f.STLOGrad_0, 0.0, 2 * Math.PI)
        Assert.InRange(f.dblStaELdeg_0, -90.0, 90.0)
        Assert.Equal(strStName(intSTid), f.Label2.Text)
        Assert.Equal(Format(f.STALT_0 * 0.001, "0.0"), f.Label14.Text)
        Assert.Equal(Format(f.dblStaAZdeg_0, "0.0"), f.Label8.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub MenuItemsOpenTheirDialogsAndLockItems()
        ' (項目, ダイアログ, Opener があるか, ダイアログの間止まる項目)
        Dim cases() As Object = {
            New Object() {5, GetType(Form6), True, New Integer() {}},
            New Object() {6, GetType(Form2), False, New Integer() {}},
            New Object() {7, GetType(Form3), False, New Integer() {}},
            New Object() {8, GetType(Form7), False, New Integer() {}},
            New Object() {34, GetType(Form9), True, New Integer() {}},
            New Object() {23, GetType(Form5), True, New Integer() {}},
            New Object() {22, GetType(Form20), True, New Integer() {}},
            New Object() {11, GetType(Form23), False, New Integer() {}},
            New Object() {18, GetType(Form36), False, New Integer() {}},
            New Object() {41, GetType(Form31), True, New Integer() {22, 28, 41}},
            New Object() {4, GetType(Form8), True, RotatorSet},
            New Object() {20, GetType(Form25), True, RotatorSet},
            New Object() {24, GetType(Form26), True, RotatorSet},
            New Object() {25, GetType(Form37), True, RotatorSet},
            New Object() {29, GetType(Form34), True, RotatorSet},
            New Object() {13, GetType(Form18), True, RotatorSet},
            New Object() {15, GetType(Form19), True, RotatorSet},
            New Object() {12, GetType(Form13), True, New Integer() {2, 11, 22, 23, 32}},
            New Object() {14, GetType(Form40), True, New Integer() {2, 11, 22, 23, 32}}}
        Dim f As New Form1
        f.Show()
        ' モーダルのダイアログと、ポートにつながらないときのメッセージはタイマーで閉じる
        Dim shown As New List(Of Form)
        ' PerformClick on an item that shows a modal dialog blocks until that dialog closes. This
        ' timer's Tick still runs inside that modal loop, closes the first modal form it finds
        ' (one per tick) and keeps it in shown. Modeless dialogs have Modal False and stay open.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each frm As Form In Application.OpenForms
                                        If frm.Modal Then
                                            shown.Add(frm)
                                            frm.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        For Each c As Object() In cases
            Dim typ As Type = c(1)
            ' Cleared for each case so that a modal form from an earlier case cannot be matched.
            shown.Clear()
            Item(f, c(0)).PerformClick()
            Dim dlg As Form = Nothing
            ' A modeless dialog is still in OpenForms after the click, while a modal one has
            ' already been closed by the timer and is looked up in shown instead. If two forms of
            ' the type are open, the last one listed wins.
            For Each frm As Form In Application.OpenForms
                If frm.GetType() Is typ Then dlg = frm
            Next
            If dlg Is Nothing Then dlg = shown.Find(Function(x) x.GetType() Is typ)
            Assert.True(dlg IsNot Nothing, typ.Name)
            ' Opener is reached late-bound, so a dialog type without that member would throw
            ' MissingMemberException; such cases carry False.
            If c(2) Then Assert.Same(f, CObj(dlg).Opener)
            ' The locked items are checked while the dialog is still open and again after Close,
            ' so the items must be disabled exactly while the dialog lives.
            For Each n As Integer In c(3)
                Assert.False(Item(f, n).Enabled, typ.Name & " MenuItem" & n)
            Next
            ' Or evaluates all three, so the assert needs CheckBox1, CheckBox2 and CheckBox4 all
            ' disabled while Form8 is open.
            If typ Is GetType(Form8) Then Assert.False(f.CheckBox1.Enabled Or f.CheckBox2.Enabled Or f.CheckBox4.Enabled)
            dlg.Close()
            For Each n As Integer In c(3)
                Assert.True(Item(f, n).Enabled, typ.Name & " MenuItem" & n)
            Next
        Next
        closer.Stop()
        f.Close()
    End Sub

    <Fact>
    Public Sub CheckBoxesAndRadioButtonsChangeTheMap()
        Dim f As New Form1
        f.Show()
        ' Timer1 is stopped so that no tick overwrites the position set by hand below.
        f.Timer1.Enabled = False
        ' 東経 190 度、北緯 10 度、高度 800 km: 印は列 380、行 160
        f.STLOGrad_0 = 190 * dblRad
        f.STLATrad_0 = 10 * dblRad
        f.STALT_0 = 800000
        Dim all As New Rectangle(0, 0, 721, 361)
        ' The box is centred on the mark at column 380, row 160.
        Dim sat As New Rectangle(370, 150, 21, 21)
        Dim b As Bitmap
        f.CheckBox1.Checked = True
        f.CheckBox2.Checked = True
        f.CheckBox3.Checked = True
        f.CheckBox4.Checked = True
        f.RadioButton3.Checked = True
        b = Snap(f)
        Assert.True(Count(b, Color.Red, sat) > 50)
        Assert.True(Count(b, Color.OrangeRed, all) - Count(b, Color.OrangeRed, sat) > 200)  '可視円
        Assert.True(Count(b, Color.Orange, all) > 50)  '太陽
        Assert.True(Count(b, Color.Silver, all) > 30)  '月
        ' With RadioButton1, the centre pixel must be orange-red and no red may remain in the box.
        ' With RadioButton2, the centre pixel is some other colour, but more than 10 orange-red
        ' pixels stay in the box.
        f.RadioButton1.Checked = True
        b = Snap(f)
        Assert.Equal(0, Count(b, Color.Red, sat))
        Assert.Equal(Color.OrangeRed.ToArgb(), b.GetPixel(380, 160).ToArgb())
        f.RadioButton2.Checked = True
        b = Snap(f)
        Assert.NotEqual(Color.OrangeRed.ToArgb(), b.GetPixel(380, 160).ToArgb())
        Assert.True(Count(b, Color.OrangeRed, sat) > 10)
        ' 軌跡: 2 点目で線が引かれる
        f.intTrk = 0
        ' The first paint records the trail's first point at column 380. Moving to 200° E (column
        ' 400) makes the next paint draw the blue line.
        Snap(f)
        f.STLOGrad_0 = 200 * dblRad
        Assert.True(Count(Snap(f), Color.Blue, all) > 10)
        f.CheckBox1.Checked = False
        f.CheckBox2.Checked = False
        f.CheckBox3.Checked = False
        f.CheckBox4.Checked = False
        b = Snap(f)
        Assert.Equal(0, Count(b, Color.Blue, all))
        Assert.Equal(0, Count(b, Color.Orange, all))
        Assert.Equal(0, Count(b, Color.Silver, all))
        ' With all four boxes off, every orange-red pixel must lie in the box around column 400,
        ' row 160, which is the new position. So nothing but the mark may be drawn in that colour.
        Assert.Equal(Count(b, Color.OrangeRed, New Rectangle(390, 150, 21, 21)), Count(b, Color.OrangeRed, all))
        ' Form8 が止めた衛星(緯度 100 ラジアン)は描かない
        f.CheckBox2.Checked = True
        ' 100 radians is far outside ±π/2 and is the latitude value that the comment above ties to
        ' a satellite stopped by Form8.
        f.STLATrad_0 = 100
        Assert.Equal(0, Count(Snap(f), Color.OrangeRed, all))
        ' For RadioButton5, only the global strMap is checked, not the pixels.
        f.RadioButton5.Checked = True
        Assert.Equal("1", strMap)
        f.Close()
    End Sub

    <Fact>
    Public Sub TrackingListsAPassFromItsFirstMinute()
        Dim f As New Form1
        f.Show()
        ' Selects satellite 0 in the global intSTid before the pass list is computed; the header
        ' assert expects that satellite's name.
        intSTid = 0
        Dim d As New Form9
        d.Opener = f
        d.Show()
        d.DateTimePicker1.Value = New Date(2026, 12, 12)
        ' The list is computed within the click. After it, the header, the first-row check shared
        ' with Form31Tests and a still-enabled Timer1 are asserted.
        d.Button1.PerformClick()
        Assert.StartsWith("== ISS (ZARYA) ORBIT #", d.TextBox1.Text)
        Form31Tests.FirstRowIsTheRise(d.TextBox1.Text, 0)
        Assert.True(f.Timer1.Enabled)
        d.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub ChoosingASatelliteLeavesNoTrackOfTheOldOne()
        Dim f As New Form1
        f.Show()
        f.CheckBox3.Checked = True
        ' Adding 3 modulo intSTmax picks a different satellite when there are more than 3,
        ' wrapping around, e.g. from 8 of 10 to 1.
        Dim id As Integer = (intSTid + 3) Mod intSTmax
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    ' Runs once: the timer stops itself as soon as Form6 is open,
                                    ' then picks the index and clicks Button1. The menu click
                                    ' below blocks until that dialog closes.
                                    For Each frm As Form6 In Application.OpenForms.OfType(Of Form6)
                                        closer.Stop()
                                        frm.ListBox1.SelectedIndex = id
                                        frm.Button1.PerformClick()
                                        Exit For
                                    Next
                                End Sub
        closer.Start()
        Item(f, 5).PerformClick()
        ' Timer1 is stopped so that the paint from Snap is the only point added to the trail.
        f.Timer1.Enabled = False
        Snap(f)
        ' 軌跡の最初の点は新しい衛星の今の位置
        Dim c As New TimeZoneClock(intDiff, 0)
        dblNowmjd = New CalendarSiderealTime(c.Year, c.Month, c.Day, c.Hour, c.Minute, c.Second).GetCivilMjd
        ORBCalcu1(id, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        Dim flg As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' The trail arrays are private, so they are read by reflection: intEicrs holds rows,
        ' intEkcrs holds columns, and element 0 is the first point.
        Dim row() As Integer = GetType(Form1).GetField("intEicrs", flg).GetValue(f)
        Dim col() As Integer = GetType(Form1).GetField("intEkcrs", flg).GetValue(f)
        ' Allows one pixel either way around column = longitude° × 2 and row = 180 − latitude° ×
        ' 2, e.g. 190° and 10° give columns 379–381 and rows 159–161.
        Assert.InRange(col(0), STLOGrad * dblDeg * 2 - 1, STLOGrad * dblDeg * 2 + 1)
        Assert.InRange(row(0), 179 - STLATrad * dblDeg * 2, 181 - STLATrad * dblDeg * 2)
        f.Close()
        ' Puts SATID under SELECT in GARTAFEN.INI back to 0 after the test has chosen another
        ' satellite.
        Call New IniFile(Application.StartupPath & "\GARTAFEN.INI").SetIniString("SELECT", "SATID", "0")
    End Sub

End Class
