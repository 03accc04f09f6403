''' <summary>
''' メインウィンドウ。現在の衛星 intSTid を Timer1 で毎秒計算して地図と値を表示し、メニューから
''' 各ダイアログを開く。ダイアログは Opener からこのフォームのメニュー、チェックボックスなどを操作する。
''' </summary>
Public Class Form1

    ''' <summary>
    ''' 地図の軌跡の点の数。intTrk = 0 で PictureBox1.Refresh() すると軌跡が消える(Form8 がそうする)。
    ''' </summary>
    Friend intTrk As Integer
    ''' <summary>
    ''' 現在の衛星の直下点経度、緯度(ラジアン)、高度(m)と自局からの方位角、仰角(度)。Timer1 が毎秒
    ''' 書き、Form8 は検索の各ステップで書く。PictureBox1 はここから描き、Form34 はここへ向ける。
    ''' </summary>
    Friend STLOGrad_0, STLATrad_0, STALT_0 As Double
    Friend dblStaAZdeg_0, dblStaELdeg_0 As Double

    ' 軌跡の点(行、列)
    Dim intEicrs(2000) As Integer
    ''' <summary>
    ''' intEicrs holds the row (y) of each track point and this array holds the column (x). Both
    ''' have 2001 slots, indices 0 to 2000, and PictureBox1_Paint fills them in step at index
    ''' intTrk.
    ''' </summary>
    Dim intEkcrs(2000) As Integer

    ' 太陽と月の直下点(ラジアン、経度は東経 0..2π)
    Dim dblSunLOGrad_0, dblSunLATrad_0 As Double
    ''' <summary>
    ''' Timer1_Tick fills these. A negative longitude is shifted by 2π there, so PictureBox1_Paint
    ''' can map it straight to x = degrees × 2.
    ''' </summary>
    Dim dblMoonLOGrad_0, dblMoonLATrad_0 As Double

    ''' <summary>
    ''' Each paint sets this to _bmp1 or _bmp2 according to strMap, so a map chosen with
    ''' RadioButton4 or RadioButton5 shows at the next Refresh.
    ''' </summary>
    Dim _bmp As System.Drawing.Image
    ' Image.FromFile はパスをそのまま libgdiplus に渡し、Mono の MONO_IOMAP が "\" を直さないので Path.Combine でつなぐ
    Dim _bmp1 As System.Drawing.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "MAP.gif"))
    ''' <summary>
    ''' Both images load once, when the form object is built and before Form1_Load runs. A missing
    ''' MAP.gif or MAP2.gif makes Image.FromFile throw at that point, so the form cannot be created.
    ''' </summary>
    Dim _bmp2 As System.Drawing.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "MAP2.gif"))

    '----------- 起動 ------------------------------------------
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ReadQTH must run before the first tick, because it sets intDiff, which Timer1_Tick
        ' passes to TimeZoneClock, and it sets the station position that the map draws.
        ReadQTH()
        ReadCity()
        LoadElements()
        ' 最初の表示を 1 秒待たずに出す
        Timer1_Tick(Timer1, EventArgs.Empty)
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' 自局(QTHDATA の番号なしのキー)を読む。起動時と、Form5 が保存した(booMYQTH)後。
    ''' </summary>
    Private Sub ReadQTH()
        Dim ini As IniFile = New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        MYCALL = ini.GetIniString("QTHDATA", "MYCALL", Nothing)
        ' Val returns 0 for text that does not start with a number. A bad value therefore leaves a
        ' coordinate, the altitude or DIFF at 0, and leaves the SILOG or SILAT flag at 0 (east,
        ' north).
        MYLOGdeg = Val(ini.GetIniString("QTHDATA", "MYLOG", Nothing))  '経度
        intMYLOG = Val(ini.GetIniString("QTHDATA", "SILOG", Nothing))  '0 東経、1 西経
        MYLATdeg = Val(ini.GetIniString("QTHDATA", "MYLAT", Nothing))  '緯度
        intMYLAT = Val(ini.GetIniString("QTHDATA", "SILAT", Nothing))  '0 北緯、1 南緯
        MYALT = Val(ini.GetIniString("QTHDATA", "MYALT", Nothing))     '海抜(m)
        TIMEzone = ini.GetIniString("QTHDATA", "TZONE", Nothing)       '時間帯
        intDiff = Val(ini.GetIniString("QTHDATA", "DIFF", Nothing))    '時間差
        ' 地図の自局の位置(西経、南緯は負)
        MYLOGtdeg = IIf(intMYLOG = 1, -MYLOGdeg, MYLOGdeg)
        MYLATtdeg = IIf(intMYLAT = 1, -MYLATdeg, MYLATdeg)

        ' The labels only show the TIMEzone text. The hour shift itself comes from intDiff, so the
        ' TZONE and DIFF keys have to agree for the displayed times to match their label.
        Me.Text = "gartafen - " & MYCALL
        Label3.Text = "日付(" & TIMEzone & ")"
        Label19.Text = "AOS(" & TIMEzone & ")"
        Label21.Text = "LOS(" & TIMEzone & ")"
    End Sub

    ''' <summary>
    ''' Form20 の 5 都市を読む。起動時と、Form20 が保存した(booMULTI)後。
    ''' </summary>
    Private Sub ReadCity()
        Dim ini As IniFile = New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ' Each city uses six keys with the suffix 01 to 05. DrawCity skips a city whose name is
        ' empty, so clearing CityNameNN is enough to hide that city from the map.
        CityName01 = ini.GetIniString("QTHDATA", "CityName01", Nothing)
        LOGdeg01 = Val(ini.GetIniString("QTHDATA", "LOGdeg01", Nothing))
        intLOG01 = Val(ini.GetIniString("QTHDATA", "LOGew01", Nothing))
        LATdeg01 = Val(ini.GetIniString("QTHDATA", "LATdeg01", Nothing))
        intLAT01 = Val(ini.GetIniString("QTHDATA", "LATns01", Nothing))
        ALT01 = Val(ini.GetIniString("QTHDATA", "ALT01", Nothing))
        CityName02 = ini.GetIniString("QTHDATA", "CityName02", Nothing)
        LOGdeg02 = Val(ini.GetIniString("QTHDATA", "LOGdeg02", Nothing))
        intLOG02 = Val(ini.GetIniString("QTHDATA", "LOGew02", Nothing))
        LATdeg02 = Val(ini.GetIniString("QTHDATA", "LATdeg02", Nothing))
        intLAT02 = Val(ini.GetIniString("QTHDATA", "LATns02", Nothing))
        ALT02 = Val(ini.GetIniString("QTHDATA", "ALT02", Nothing))
        CityName03 = ini.GetIniString("QTHDATA", "CityName03", Nothing)
        LOGdeg03 = Val(ini.GetIniString("QTHDATA", "LOGdeg03", Nothing))
        intLOG03 = Val(ini.GetIniString("QTHDATA", "LOGew03", Nothing))
        LATdeg03 = Val(ini.GetIniString("QTHDATA", "LATdeg03", Nothing))
        intLAT03 = Val(ini.GetIniString("QTHDATA", "LATns03", Nothing))
        ALT03 = Val(ini.GetIniString("QTHDATA", "ALT03", Nothing))
        CityName04 = ini.GetIniString("QTHDATA", "CityName04", Nothing)
        LOGdeg04 = Val(ini.GetIniString("QTHDATA", "LOGdeg04", Nothing))
        intLOG04 = Val(ini.GetIniString("QTHDATA", "LOGew04", Nothing))
        LATdeg04 = Val(ini.GetIniString("QTHDATA", "LATdeg04", Nothing))
        intLAT04 = Val(ini.GetIniString("QTHDATA", "LATns04", Nothing))
        ALT04 = Val(ini.GetIniString("QTHDATA", "ALT04", Nothing))
        CityName05 = ini.GetIniString("QTHDATA", "CityName05", Nothing)
        LOGdeg05 = Val(ini.GetIniString("QTHDATA", "LOGdeg05", Nothing))
        intLOG05 = Val(ini.GetIniString("QTHDATA", "LOGew05", Nothing))
        LATdeg05 = Val(ini.GetIniString("QTHDATA", "LATdeg05", Nothing))
        intLAT05 = Val(ini.GetIniString("QTHDATA", "LATns05", Nothing))
        ALT05 = Val(ini.GetIniString("QTHDATA", "ALT05", Nothing))
    End Sub

    '============ 毎秒の計算  ==============================
    ''' <summary>
    ''' Form31 の Timer1 と同じ手順で衛星 intSTid を計算し、結果を _0 に写して表示する。Form8 と Form9 は
    ''' 別の時刻を計算する間このタイマーを止める。
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Other code sets these flags after saving the station or city settings. Rereading here,
        ' at the start of a tick, makes the new values apply to this tick's calculation and paint.
        ' Clearing the flag keeps the file from being read every second.
        If booMYQTH = True Then
            ReadQTH()
            booMYQTH = False
        End If
        If booMULTI = True Then
            ReadCity()
            booMULTI = False
        End If

        ' UTC の年月日時分秒
        Dim pCtime As New TimeZoneClock(intDiff, 0)
        Dim nen As String = pCtime.Year()
        Dim gatu As String = pCtime.Month()
        Dim niti As String = pCtime.Day()
        Dim ji As String = pCtime.Hour()
        Dim fun As String = pCtime.Minute()
        Dim byou As String = pCtime.Second()
        ' The six strings are taken once per tick and the same ones go to SunMoon, SunPosition and
        ' MoonPosition. The satellite, sun and moon are therefore all computed for one instant.
        Dim pmjd As New CalendarSiderealTime(nen, gatu, niti, ji, fun, byou)
        '//MJD形式に引数をセット
        dblNowmjd = pmjd.GetCivilMjd()
        strJST = pCtime.Now_jst()
        strUTC = pCtime.Now_utc()

        '軌道計算
        ORBCalcu()
        ' ORBCalcu leaves its results in the shared fields. The labels, the map and the rotator
        ' dialogs read only these _0 copies, so they are taken immediately after the call.
        STLOGrad_0 = STLOGrad
        STLATrad_0 = STLATrad
        STALT_0 = STALT
        dblStaAZdeg_0 = dblStaAZdeg
        dblStaELdeg_0 = dblStaELdeg

        '太陽と月
        SunMoon(nen, gatu, niti, ji, fun, byou)
        Dim pSun As New SunPosition(nen, gatu, niti, ji, fun, byou)
        dblSunLOGrad_0 = pSun.Keido()
        ' This wrap brings the longitude into 0..2π, so the map's x stays within 0..720. For
        ' example, -0.5 rad becomes about 5.78 rad, which is 331.4° and x ≈ 663.
        If dblSunLOGrad_0 < 0 Then dblSunLOGrad_0 = dblSunLOGrad_0 + 2 * dblPi
        dblSunLATrad_0 = pSun.SekiI()
        Dim pMoon As New MoonPosition(nen, gatu, niti, ji, fun, byou)
        dblMoonLOGrad_0 = pMoon.Keido()
        If dblMoonLOGrad_0 < 0 Then dblMoonLOGrad_0 = dblMoonLOGrad_0 + 2 * dblPi
        dblMoonLATrad_0 = pMoon.SekiI()

        ' パスが無いか、LOS を過ぎたら次のパスを求める
        If booSTrise_1 = False OrElse CDate(strLOS_1) < System.DateTime.UtcNow Then AosLos1()

        Label2.Text = strStName(intSTid)
        Label4.Text = strJST
        Label6.Text = strUTC
        Label8.Text = Format(dblStaAZdeg_0, "0.0")
        Label10.Text = Format(dblStaELdeg_0, "0.0")
        ' Er and STALT_0 are multiplied by 0.001 to show kilometres, and the radian latitude and
        ' longitude are multiplied by dblDeg to show degrees.
        Label12.Text = Format(Er * 0.001, "0.0")
        Label14.Text = Format(STALT_0 * 0.001, "0.0")
        Label16.Text = Format(STLATrad_0 * dblDeg, "0.00")
        Label18.Text = Format(STLOGrad_0 * dblDeg, "0.00")
        ' AOS、LOS は UTC なので時間差を足して表示する
        If booSTrise_1 = True Then
            ' CDate parses the stored UTC text with the current culture, then the time is shifted
            ' by intDiff hours. For example, a LOS at 15:30:00 UTC with intDiff 9 shows as
            ' 00:30:00 on the next day.
            Label20.Text = Format(CDate(strAOS_1).AddHours(intDiff), "yyyy/MM/dd HH:mm:ss")
            Label22.Text = Format(CDate(strLOS_1).AddHours(intDiff), "yyyy/MM/dd HH:mm:ss")
        Else
            Label20.Text = "--:--:--"
            Label22.Text = "--:--:--"
        End If

        ' Refresh paints at once. Track points are added inside PictureBox1_Paint rather than
        ' here, so any repaint can append one; the duplicate check there stops repeated paints at
        ' one position from adding points.
        PictureBox1.Refresh()
    End Sub

    '============ 地図  ==============================
    ''' <summary>
    ''' Form31 の PictureBox1_Paint を衛星 1 つにしたもの。_0 から描くので、Form8 が検索中に書いた
    ''' 位置もそのまま描かれる。1 度 2 ピクセル、経度 0..360 が左から右、緯度 +90 が上。
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        'MAPの描画
        If strMap = 0 Then
            _bmp = _bmp1
        Else
            _bmp = _bmp2
        End If
        ' dblDia is the number of pixels per degree, and DrawCity shares it. It is set on every
        ' paint before any position is scaled, so 720 × 360 pixels cover 360 × 180 degrees.
        dblDia = 2
        e.Graphics.DrawImage(_bmp, 0, 0, 720, 360)

        Dim i As Integer
        Dim drawPen As Pen
        Dim drawBrush As System.Drawing.Brush

        ' 30 度ごとの格子
        drawPen = New Pen(System.Drawing.Color.Gray)
        ' At 2 px per degree, a 60-pixel step is 30 degrees. This gives 13 vertical and 7
        ' horizontal lines, counting both edges.
        For i = 0 To 720 Step 60
            e.Graphics.DrawLine(drawPen, i, 0, i, 360)
        Next
        For i = 0 To 360 Step 60
            e.Graphics.DrawLine(drawPen, 0, i, 720, i)
        Next

        ' 5 都市
        DrawCity(e.Graphics, CityName01, LOGdeg01, intLOG01, LATdeg01, intLAT01)
        DrawCity(e.Graphics, CityName02, LOGdeg02, intLOG02, LATdeg02, intLAT02)
        DrawCity(e.Graphics, CityName03, LOGdeg03, intLOG03, LATdeg03, intLAT03)
        DrawCity(e.Graphics, CityName04, LOGdeg04, intLOG04, LATdeg04, intLAT04)
        DrawCity(e.Graphics, CityName05, LOGdeg05, intLOG05, LATdeg05, intLAT05)

        ' 自局
        Dim intMyE As Integer
        Dim intMyK As Integer
        ' Formatting with "0" rounds to a whole pixel before CInt. The row flips latitude so that
        ' +90 is row 0 and -90 is row 360. For example, latitude 35.7 gives -(35.7 - 90) × 2 =
        ' 108.6, which rounds to row 109.
        intMyE = CInt(Format(MYLOGtdeg * 2, "0"))
        intMyK = CInt(Format(-(MYLATtdeg - 90) * 2, "0"))
        ' West longitudes come in negative and wrap onto the right half. For example, -100° gives
        ' -200 + 720 = 520 px, which is 260°E on this 0..360 map and the same meridian.
        If intMyE < 0 Then intMyE = 720 + intMyE
        If intMyE > 720 Then intMyE = intMyE - 720
        drawBrush = System.Drawing.Brushes.Red
        e.Graphics.FillEllipse(drawBrush, intMyE - 2, intMyK - 2, 4, 4)
        e.Graphics.DrawEllipse(System.Drawing.Pens.White, intMyE - 2, intMyK - 2, 4, 4)

        ' 太陽と月の直下点
        Dim intSx As Integer
        Dim intSy As Integer
        ' Timer1_Tick has already brought the sun and moon longitudes into 0..2π, so no wrap is
        ' done here. The row uses the same 90 - latitude flip as the station.
        If CheckBox1.Checked = True Then
            intSx = CInt(dblSunLOGrad_0 * dblDeg * dblDia)
            intSy = CInt((90 - dblSunLATrad_0 * dblDeg) * dblDia)
            e.Graphics.FillEllipse(System.Drawing.Brushes.Orange, intSx - 6, intSy - 6, 12, 12)
            e.Graphics.DrawEllipse(System.Drawing.Pens.Red, intSx - 6, intSy - 6, 12, 12)
        End If
        If CheckBox4.Checked = True Then
            intSx = CInt(dblMoonLOGrad_0 * dblDeg * dblDia)
            intSy = CInt((90 - dblMoonLATrad_0 * dblDeg) * dblDia)
            e.Graphics.FillEllipse(System.Drawing.Brushes.Silver, intSx - 5, intSy - 5, 10, 10)
            e.Graphics.DrawEllipse(System.Drawing.Pens.DimGray, intSx - 5, intSy - 5, 10, 10)
        End If

        ' Form8 は止めるときに STLATrad = 100 にする。その衛星と軌道計算エラー(高度が負)は描かない
        If Math.Abs(STLATrad_0) > dblPi / 2 Or STALT_0 < 0 Then Exit Sub

        '---------------------------------------------------------------
        '## 衛星
        drawPen = New Pen(System.Drawing.Color.OrangeRed)
        drawBrush = System.Drawing.Brushes.Red
        Dim dblSTLOGrad As Double = STLOGrad_0
        ' Latitude is negated so that adding 90 gives the row in degrees from the top, (90 - lat)
        ' × 2, the same formula as the station's. The visible-circle code below also rotates with
        ' this negated value.
        Dim dblSTLATXrad As Double = -STLATrad_0
        Dim dblSTALT As Double = STALT_0 * 0.001 '//単位はkmに変換
        Dim intEItmp As Integer = CInt(Format(dblSTLOGrad * dblDeg * dblDia, "0"))   '列
        Dim intEKtmp As Integer = CInt(Format((dblSTLATXrad * dblDeg + 90) * dblDia, "0"))   '行

        ' 軌跡: 前の点と違えば足す。いっぱいになったら始めからにする
        If intTrk = 0 OrElse intEicrs(intTrk - 1) <> intEKtmp OrElse intEkcrs(intTrk - 1) <> intEItmp Then
            ' When all 2001 slots are used, intTrk restarts at 0 and new points overwrite the
            ' oldest. The drawing loop runs only up to intTrk - 1, so the older remainder is no
            ' longer drawn.
            If intTrk > UBound(intEicrs) Then intTrk = 0
            intEicrs(intTrk) = intEKtmp
            intEkcrs(intTrk) = intEItmp
            intTrk = intTrk + 1
        End If
        If CheckBox3.Checked = True Then
            For i = 1 To intTrk - 1
                ' 地図の端(経度 0/360)をまたぐところはつながない
                If Math.Abs(intEkcrs(i) - intEkcrs(i - 1)) < 360 Then
                    e.Graphics.DrawLine(System.Drawing.Pens.Blue, intEkcrs(i - 1), intEicrs(i - 1), intEkcrs(i), intEicrs(i))
                End If
            Next
        End If

        ' strMark "0" 十字、"1" 円、"2" 白縁の塗りつぶし円
        If strMark = "0" Then
            e.Graphics.DrawLine(drawPen, intEItmp, intEKtmp - 4, intEItmp, intEKtmp + 4)
            e.Graphics.DrawLine(drawPen, intEItmp - 4, intEKtmp, intEItmp + 4, intEKtmp)
        End If
        If strMark = "1" Then e.Graphics.DrawEllipse(drawPen, intEItmp - 3, intEKtmp - 3, 6, 6)
        If strMark = "2" Then
            e.Graphics.FillEllipse(drawBrush, intEItmp - 5, intEKtmp - 5, 10, 10)
            e.Graphics.DrawEllipse(System.Drawing.Pens.White, intEItmp - 5, intEKtmp - 5, 10, 10)
        End If

        '可視円(Form31 と同じ計算)
        If CheckBox2.Checked = False Then Exit Sub
        Dim dblEtmp, dblRatmp, dblTtmp, dblXtmp, dblYtmp, dblZtmp As Double
        Dim dblXtmp2, dblYtmp2, dblZtmp2, dblEtmp2, dblTtmp2, dblTtmp3, dblEtmp3 As Double
        Dim dblDtmp As Double
        Dim dblWtmp As Double
        Dim intDtmp, intWtmp, intDtmp2, intWtmp2 As Integer

        ' dblEtmp is dblEa / (dblEa + altitude), and the next line equals the arccos of it, which
        ' is the angle at the Earth's centre from the sub-satellite point to the horizon. For
        ' example, if dblEa were 6378 and the altitude 800, dblEtmp is 0.8885 and the angle is
        ' about 27.3°.
        dblEtmp = dblEa / (dblEa + dblSTALT)
        dblRatmp = -Math.Atan(dblEtmp / Math.Sqrt(-dblEtmp * dblEtmp + 1)) + dblPi / 2
        ' The circle is sampled every 3 degrees around the sub-satellite point. That is 121
        ' samples from 0 to 360 inclusive, so the last sample closes the ring on the first.
        For dblTtmp = 0 To 360 Step 3
            '西から東に
            dblTtmp2 = (180 - dblTtmp) * dblRad
            If dblTtmp2 >= 2 * dblPi Then dblTtmp2 = dblTtmp2 - 2 * dblPi
            ' Each point is first placed on a ring of angular radius dblRatmp around the pole. The
            ' rotation below then tilts the ring to the satellite's latitude, and dblSTLOGrad
            ' shifts it in longitude.
            dblXtmp = Math.Cos(dblTtmp2) * Math.Sin(dblRatmp)
            dblYtmp = Math.Sin(dblTtmp2) * Math.Sin(dblRatmp)
            dblZtmp = Math.Cos(dblRatmp)
            dblEtmp2 = -(dblPi / 2 - dblSTLATXrad) '//Z軸まわりの回転
            dblXtmp2 = Math.Cos(dblEtmp2) * dblXtmp - Math.Sin(dblEtmp2) * dblZtmp
            dblYtmp2 = dblYtmp
            dblZtmp2 = Math.Sin(dblEtmp2) * dblXtmp + Math.Cos(dblEtmp2) * dblZtmp
            ' Atan alone gives -π/2..π/2. The next two lines move the result into the correct
            ' quadrant and then into 0..2π. A zero dblXtmp2 gives ±Infinity in the division, and
            ' Atan then returns ±π/2 rather than failing.
            dblTtmp3 = Math.Atan(dblYtmp2 / dblXtmp2) '//X軸まわりの回転
            If dblXtmp2 < 0 Then dblTtmp3 = dblTtmp3 + dblPi
            If dblTtmp3 < 0 Then dblTtmp3 = 2 * dblPi + dblTtmp3
            dblTtmp3 = (dblTtmp3 + dblSTLOGrad) * dblDeg
            If dblTtmp3 >= 360 Then dblTtmp3 -= 360
            ' The latitude of the point is the atan of z over the horizontal radius, in degrees.
            ' Adding 90 puts it on the same 0..180 row scale the marker uses, and dblDia then
            ' turns that into pixels.
            dblEtmp3 = dblZtmp2 / ((dblXtmp2 ^ 2 + dblYtmp2 ^ 2) ^ 0.5)
            dblEtmp3 = Math.Atan(dblEtmp3)
            dblEtmp3 = dblEtmp3 * dblDeg
            dblEtmp3 = dblEtmp3 + 90

            ' The first sample only seeds dblDtmp and dblWtmp. Every later sample draws a segment
            ' from the previous point to itself.
            If dblTtmp <> 0 Then
                '中心線越え
                If dblDtmp - dblTtmp3 < -250 Then
                    ' Here the previous longitude is more than 250° lower than the current one,
                    ' for example 2° followed by 358°. The segment goes left from the previous
                    ' point to x = 0, then from x = 720 to the current point. Both halves use the
                    ' averaged row, so they meet the edges at the same height.
                    dblWtmp = (dblWtmp + dblEtmp3) / 2
                    intDtmp = CInt(dblDtmp * dblDia)
                    intWtmp = CInt(dblWtmp * dblDia)
                    intDtmp2 = CInt(dblTtmp3 * dblDia)
                    intWtmp2 = CInt(dblEtmp3 * dblDia)
                    e.Graphics.DrawLine(drawPen, intDtmp, intWtmp, 0, intWtmp)
                    e.Graphics.DrawLine(drawPen, 720, intWtmp, intDtmp2, intWtmp2)
                ElseIf dblDtmp - dblTtmp3 > 250 Then
                    dblWtmp = (dblWtmp + dblEtmp3) / 2
                    intDtmp = CInt(dblDtmp * dblDia)
                    intWtmp = CInt(dblWtmp * dblDia)
                    intDtmp2 = CInt(dblTtmp3 * dblDia)
                    intWtmp2 = CInt(dblEtmp3 * dblDia)
                    e.Graphics.DrawLine(drawPen, intDtmp, intWtmp, 720, intWtmp)
                    e.Graphics.DrawLine(drawPen, 0, intWtmp, intDtmp2, intWtmp2)
                Else
                    intDtmp = CInt(dblDtmp * dblDia)
                    intWtmp = CInt(dblWtmp * dblDia)
                    intDtmp2 = CInt(dblTtmp3 * dblDia)
                    intWtmp2 = CInt(dblEtmp3 * dblDia)
                    e.Graphics.DrawLine(drawPen, intDtmp, intWtmp, intDtmp2, intWtmp2)
                End If
            End If
            ' These are saved after drawing, so the next sample compares against this one. The
            ' averaged row from a split branch is replaced here and does not carry over.
            dblDtmp = dblTtmp3
            dblWtmp = dblEtmp3
        Next
    End Sub

    ''' <summary>
    ''' 都市の印と名前。ew 1 は西経、ns 1 は南緯。名前が空の都市は描かない。
    ''' </summary>
    Private Sub DrawCity(ByVal g As Graphics, ByVal strName As String, ByVal dblLOG As Double, ByVal ew As Integer, ByVal dblLAT As Double, ByVal ns As Integer)
        ' The name is the only filter, so a named city with zero coordinates still draws at 0°,
        ' 0°. Only a negative x is wrapped. For example, 74.0 with ew 1 gives -148 + 720 = 572.
        ' dblDia must already be set, which PictureBox1_Paint does before calling this.
        If strName = "" Then Exit Sub
        Dim intX As Integer = CInt(IIf(ew = 1, -dblLOG, dblLOG) * dblDia)
        Dim intY As Integer = CInt((90 - IIf(ns = 1, -dblLAT, dblLAT)) * dblDia)
        If intX < 0 Then intX = 720 + intX
        g.FillRectangle(System.Drawing.Brushes.Green, intX - 2, intY - 2, 4, 4)
        g.DrawString(strName, Me.Font, System.Drawing.Brushes.DarkGreen, intX + 3, intY - 6)
    End Sub

    ''' <summary>
    ''' One handler serves all four check boxes. Each box only changes what PictureBox1_Paint draws,
    ''' so a repaint is enough and no calculation runs again.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged
        PictureBox1.Refresh()
    End Sub

    ' マーク
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        ' This handler fires both for the button being cleared and for the one being checked. The
        ' three tests read the current state, so strMark always ends at the checked button.
        If RadioButton1.Checked = True Then strMark = "0"
        If RadioButton2.Checked = True Then strMark = "1"
        If RadioButton3.Checked = True Then strMark = "2"
        PictureBox1.Refresh()
    End Sub

    ' 地図
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged, RadioButton5.CheckedChanged
        ' As with the mark, the tests read the current state, so strMap ends as "0" or "1" for
        ' whichever map button is checked.
        If RadioButton4.Checked = True Then strMap = "0"
        If RadioButton5.Checked = True Then strMap = "1"
        PictureBox1.Refresh()
    End Sub

    '============ メニュー  ==============================
    ''' <summary>
    ''' ローテーターのダイアログが開いている間は使えない項目。閉じるときにダイアログが戻す。
    ''' </summary>
    Private Sub LockRotator()
        ' The list includes the tracking item (MenuItem34) and the station and city settings
        ' (MenuItem23, MenuItem22), as well as the rotator dialogs. This routine only disables
        ' items and never enables them.
        MenuItem4.Enabled = False
        MenuItem11.Enabled = False
        MenuItem13.Enabled = False
        MenuItem15.Enabled = False
        MenuItem18.Enabled = False
        MenuItem20.Enabled = False
        MenuItem22.Enabled = False
        MenuItem23.Enabled = False
        MenuItem24.Enabled = False
        MenuItem25.Enabled = False
        MenuItem29.Enabled = False
        MenuItem34.Enabled = False
    End Sub

    '終了
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    '衛星の選択
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim myForm As Form6
        myForm = New Form6
        myForm.StartPosition = FormStartPosition.CenterParent
        myForm.Opener = Me
        ' ShowDialog blocks until Form6 closes, so the recalculation below already sees whatever
        ' Form6 changed.
        myForm.ShowDialog(Me)
        myForm.Dispose()
        ' 新しい衛星を計算してから前の衛星の軌跡を消す
        Timer1_Tick(Timer1, EventArgs.Empty)
        ' The tick's repaint has already added the new satellite's first point. Setting intTrk to
        ' 0 afterwards drops every point, so the next Refresh starts the track again from the new
        ' position.
        intTrk = 0
        PictureBox1.Refresh()
    End Sub

    '軌道要素
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim myForm As Form2
        myForm = New Form2
        myForm.StartPosition = FormStartPosition.CenterParent
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    '中間算出値(Timer1 の値を追って表示するのでモードレス)
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim myForm As Form3
        myForm = New Form3
        ' Show returns at once and this form is not disposed here. Each click creates a new Form3,
        ' so several can be open together.
        myForm.Show()
    End Sub

    '算出値
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim myForm As Form7
        myForm = New Form7
        myForm.StartPosition = FormStartPosition.CenterScreen
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    'トラッキング
    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        Dim myForm As Form9
        myForm = New Form9
        myForm.StartPosition = FormStartPosition.CenterParent
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    '観測点(自局)の設定
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Dim myForm As Form5
        myForm = New Form5
        myForm.StartPosition = FormStartPosition.CenterParent
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    '観測点(都市)の設定
    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Dim myForm As Form20
        myForm = New Form20
        myForm.StartPosition = FormStartPosition.CenterParent
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    'FT-736 CATシステムの設定
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim myForm As Form23
        myForm = New Form23
        myForm.StartPosition = FormStartPosition.CenterParent
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    'CS-232 ローテーターの選択
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim myForm As Form36
        myForm = New Form36
        myForm.StartPosition = FormStartPosition.CenterParent
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    'CS-232 軌道検索／追尾(Form8 は閉じるときに戻すが、止めないので、ここで止める)
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim myForm As Form8
        myForm = New Form8
        ' Unlike the other rotator items, this one also disables CheckBox1, CheckBox2 and
        ' CheckBox4. Only the track box stays usable, and the sun, moon and visible-circle
        ' settings keep the state they had when locked.
        LockRotator()
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        CheckBox4.Enabled = False
        myForm.Opener = Me
        ' Show is modeless, so this handler returns at once and Form1 keeps ticking while Form8 is
        ' open.
        myForm.Show()
    End Sub

    'CS-232 オフセット調整(Form18 が自分で止める)
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Dim myForm As Form18
        myForm = New Form18
        myForm.Opener = Me
        myForm.Show()
    End Sub

    'CS-232 フルスケール調整(Form19 が自分で止める)
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Dim myForm As Form19
        myForm = New Form19
        myForm.Opener = Me
        myForm.Show()
    End Sub

    'Fun-232 方位角／仰角の表示
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Dim myForm As Form25
        myForm = New Form25
        LockRotator()
        myForm.Opener = Me
        myForm.Show()
    End Sub

    'Fun-232 オフセット調整
    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        Dim myForm As Form26
        myForm = New Form26
        LockRotator()
        myForm.Opener = Me
        myForm.Show()
    End Sub

    'GS-232B 方位角／仰角の表示
    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Dim myForm As Form37
        myForm = New Form37
        LockRotator()
        myForm.Opener = Me
        myForm.Show()
    End Sub

    'GS-232B 自動追尾(Timer1 の dblStaAZdeg_0、dblStaELdeg_0 へ向ける)
    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Dim myForm As Form34
        myForm = New Form34
        LockRotator()
        myForm.Opener = Me
        myForm.Show()
    End Sub

    'FT-736 ドップラー補正(Form13 が自分で止める)
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim myForm As Form13
        myForm = New Form13
        myForm.Opener = Me
        myForm.Show()
    End Sub

    'IC-9700 ドップラー補正(Form40 が自分で止める)
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Dim myForm As Form40
        myForm = New Form40
        myForm.Opener = Me
        myForm.Show()
    End Sub

    'マルチ衛星位置座標(Form31 は閉じるときに戻すが、止めないので、ここで止める)
    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        Dim myForm As Form31
        myForm = New Form31
        ' MenuItem41 disables itself, so no second Form31 can be opened from here until the item
        ' is enabled again. The city settings item is disabled at the same time.
        MenuItem22.Enabled = False
        MenuItem28.Enabled = False
        MenuItem41.Enabled = False
        myForm.Opener = Me
        myForm.Show()
    End Sub

End Class
