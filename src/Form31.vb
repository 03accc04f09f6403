' Shows up to six chosen satellites on one world map and keeps a pass countdown for each. Load
' reads the six satellite ids from the INI file and starts six timers. Each timer serves one slot.
' It runs the orbit calculation, copies the shared results into that slot's fields, and updates
' the slot's name and countdown labels. Timer1 also repaints the picture box. PictureBox1_Paint
' then reads all six slots' fields to draw each sub-satellite mark and footprint circle. The menu
' handlers pause the timers around the selection dialog, or pass one slot's id through intSTid_MX
' to a schedule or tracking dialog.
Imports System.Math
Public Class Form31

    ''' <summary>
    ''' Each array has a single element (0,0). intSTid and intTrk are both 0 in this code, so every
    ''' write goes to that element. Eicrs holds the current satellite's sub-point row in pixels and
    ''' Ekcrs its column.
    ''' </summary>
    Dim intEicrs(0, 0) As Integer
    Dim intEkcrs(0, 0) As Integer
    ''' <summary>
    ''' Never assigned in this form, so it stays 0 and always indexes the single column of the
    ''' arrays above.
    ''' </summary>
    Dim intTrk As Integer

    ''' <summary>
    ''' Per-slot copy of the shared ORBCalcu1 outputs for satellite A: longitude and latitude in
    ''' radians, altitude in metres (Paint multiplies by 0.001 to get km). Only Timer1 writes these
    ''' and only Paint reads them.
    ''' </summary>
    Dim STLOGrad_M0 As Double
    Dim STLATrad_M0 As Double
    Dim STALT_M0 As Double

    ''' <summary>
    ''' Slots M1 to M5 repeat the M0 layout for satellites B to F. Each set is written only by its
    ''' own timer (Timer2 to Timer6), so a slot's drawing reflects that timer's latest tick.
    ''' </summary>
    Dim STLOGrad_M1 As Double
    Dim STLATrad_M1 As Double
    Dim STALT_M1 As Double

    Dim STLOGrad_M2 As Double
    Dim STLATrad_M2 As Double
    Dim STALT_M2 As Double

    Dim STLOGrad_M3 As Double
    Dim STLATrad_M3 As Double
    Dim STALT_M3 As Double

    Dim STLOGrad_M4 As Double
    Dim STLATrad_M4 As Double
    Dim STALT_M4 As Double

    Dim STLOGrad_M5 As Double
    Dim STLATrad_M5 As Double
    Dim STALT_M5 As Double

    ''' <summary>
    ''' Cached start and end of the current pass for each slot. They are subtracted from
    ''' DateTime.UtcNow, so the values are taken as UTC. They are refreshed only when the previous
    ''' LOS countdown has gone negative or reached exactly 00:00:00.
    ''' </summary>
    Dim dtmAOS_M0 As Date
    Dim dtmLOS_M0 As Date
    Dim dtmAOS_M1 As Date
    Dim dtmLOS_M1 As Date
    Dim dtmAOS_M2 As Date
    Dim dtmLOS_M2 As Date
    Dim dtmAOS_M3 As Date
    Dim dtmLOS_M3 As Date
    Dim dtmAOS_M4 As Date
    Dim dtmLOS_M4 As Date
    Dim dtmAOS_M5 As Date
    Dim dtmLOS_M5 As Date

    ''' <summary>
    ''' Must hold the Form1 instance that opened this form. Both close paths convert it to Form1 to
    ''' re-enable its menus, so any other value makes that conversion or the member access fail.
    ''' </summary>
    Public Opener As System.Windows.Forms.Form
    ''' <summary>
    ''' Scratch span shared by all six timer handlers. It is valid only within one handler and is
    ''' overwritten twice per tick (AOS, then LOS).
    ''' </summary>
    Dim tsRemain As TimeSpan
    ''' <summary>
    ''' Set on every paint to one of the two preloaded images, so switching maps needs no file
    ''' access during painting.
    ''' </summary>
    Dim _bmp As System.Drawing.Image
    ''' <summary>
    ''' Image.FromFile runs while the form object is constructed. A missing MAP.gif or MAP2.gif in
    ''' the startup folder therefore throws before Form31_Load ever runs.
    ''' </summary>
    Dim _bmp1 As System.Drawing.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "MAP.gif"))
    Dim _bmp2 As System.Drawing.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "MAP2.gif"))

    Private Sub Form31_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Val keeps only a leading number and returns 0 for text that does not start with one,
        ' e.g. "12abc" gives 12 and "abc" gives 0. The range checks below then catch ids that are
        ' too large or negative.
        Dim ini As IniFile = New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        intSTid_M0 = Val(ini.GetIniString("SELECT", "SATID_M0", Nothing))
        intSTid_M1 = Val(ini.GetIniString("SELECT", "SATID_M1", Nothing))
        intSTid_M2 = Val(ini.GetIniString("SELECT", "SATID_M2", Nothing))
        intSTid_M3 = Val(ini.GetIniString("SELECT", "SATID_M3", Nothing))
        intSTid_M4 = Val(ini.GetIniString("SELECT", "SATID_M4", Nothing))
        intSTid_M5 = Val(ini.GetIniString("SELECT", "SATID_M5", Nothing))
        ' An id past the last index, intSTmax - 1, or below 0 falls back to satellite 0.
        If intSTid_M0 > intSTmax - 1 Or intSTid_M0 < 0 Then intSTid_M0 = 0
        If intSTid_M1 > intSTmax - 1 Or intSTid_M1 < 0 Then intSTid_M1 = 0
        If intSTid_M2 > intSTmax - 1 Or intSTid_M2 < 0 Then intSTid_M2 = 0
        If intSTid_M3 > intSTmax - 1 Or intSTid_M3 < 0 Then intSTid_M3 = 0
        If intSTid_M4 > intSTmax - 1 Or intSTid_M4 < 0 Then intSTid_M4 = 0
        If intSTid_M5 > intSTmax - 1 Or intSTid_M5 < 0 Then intSTid_M5 = 0
        ' The timers are enabled only after all six ids have been read and clamped, so no tick
        ' ever passes an out-of-range id to ORBCalcu1 or strStName.
        Timer1.Enabled = True
        Timer2.Enabled = True
        Timer3.Enabled = True
        Timer4.Enabled = True
        Timer5.Enabled = True
        Timer6.Enabled = True
    End Sub

    ''' <summary>
    ''' Paints an equirectangular map 720 by 360 pixels at 2 px per degree. The steps are:
    ''' background image, 30-degree grid, observer dot, then for each of the six slots a sub-point
    ''' mark and, when CheckBox2 is ticked, the footprint outline. A point's x is longitude in
    ''' degrees times 2 and its y is (90 − latitude) times 2, so north is at the top.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        'MAPの描画
        If strMap = 0 Then
            ' strMap is compared with the number 0, and any other value selects the second map.
            _bmp = _bmp1
        Else
            _bmp = _bmp2
        End If
        ' dblDia is the scale in pixels per degree: 360° × 2 = 720 wide and 180° × 2 = 360 tall,
        ' matching the DrawImage size below. It is assigned on every paint before any of the pixel
        ' conversions use it.
        dblDia = 2

        ' The image is stretched to 720 × 360 whatever its own size, so the grid and coordinates
        ' below assume that size.
        e.Graphics.DrawImage(_bmp, 0, 0, 720, 360)
        Dim dblSTLOGrad As Double
        Dim dblSTLATXrad As Double
        Dim dblSTALT As Double  '//単位はkm
        Dim dblEtmp As Double
        Dim dblRatmp As Double
        Dim dblTtmp As Double
        Dim dblXtmp As Double
        Dim dblYtmp As Double
        Dim dblZtmp As Double
        Dim dblXtmp2 As Double
        Dim dblYtmp2 As Double
        Dim dblZtmp2 As Double
        Dim dblEtmp2 As Double
        Dim dblTtmp2 As Double
        Dim dblTtmp3 As Double
        Dim dblEtmp3 As Double
        Dim intSTid As Integer
        Dim dblDtmp As Double
        Dim dblWtmp As Double
        Dim intDtmp As Integer
        Dim intWtmp As Integer
        Dim intEItmp As Integer
        Dim intEKtmp As Integer
        Dim intDtmp2 As Integer
        Dim intWtmp2 As Integer
        Dim intMyE As Integer
        Dim intMyK As Integer
        Dim drawPen As Pen

        drawPen = System.Drawing.Pens.Gray
        ' Grid lines every 60 px, i.e. every 30° of longitude (vertical lines) and of latitude
        ' (horizontal lines). The vertical lines are drawn to y=720, past the map's 360-px height.
        e.Graphics.DrawLine(drawPen, 0, 0, 0, 720)
        e.Graphics.DrawLine(drawPen, 60, 0, 60, 720)
        e.Graphics.DrawLine(drawPen, 120, 0, 120, 720)
        e.Graphics.DrawLine(drawPen, 180, 0, 180, 720)
        e.Graphics.DrawLine(drawPen, 240, 0, 240, 720)
        e.Graphics.DrawLine(drawPen, 300, 0, 300, 720)
        e.Graphics.DrawLine(drawPen, 360, 0, 360, 720)
        e.Graphics.DrawLine(drawPen, 420, 0, 420, 720)
        e.Graphics.DrawLine(drawPen, 480, 0, 480, 720)
        e.Graphics.DrawLine(drawPen, 540, 0, 540, 720)
        e.Graphics.DrawLine(drawPen, 600, 0, 600, 720)
        e.Graphics.DrawLine(drawPen, 660, 0, 660, 720)
        e.Graphics.DrawLine(drawPen, 720, 0, 720, 720)
        e.Graphics.DrawLine(drawPen, 0, 0, 720, 0)
        e.Graphics.DrawLine(drawPen, 0, 60, 720, 60)
        e.Graphics.DrawLine(drawPen, 0, 120, 720, 120)
        e.Graphics.DrawLine(drawPen, 0, 180, 720, 180)
        e.Graphics.DrawLine(drawPen, 0, 240, 720, 240)
        e.Graphics.DrawLine(drawPen, 0, 300, 720, 300)
        e.Graphics.DrawLine(drawPen, 0, 360, 720, 360)

        ' Observer position in pixels: x = round(lon × 2), y = round((90 − lat) × 2). For example,
        ' lon 139.7 and lat 35.7 give x = 279 and y = round(108.6) = 109.
        intMyE = CInt(Format(MYLOGtdeg * 2, "0"))
        intMyK = CInt(Format(-(MYLATtdeg - 90) * 2, "0"))
        ' Folds the column into 0..720 once in each direction, e.g. lon −75 gives −150, which
        ' becomes 570 (285°E). A value more than one turn outside the range is not folded further.
        If intMyE < 0 Then intMyE = 720 + intMyE
        If intMyE > 720 Then intMyE = intMyE - 720
        Dim drawBrush As System.Drawing.Brush
        drawBrush = System.Drawing.Brushes.Red
        ' A 4×4 red dot with a white ring, offset by 2 so it is centred on the observer pixel.
        e.Graphics.FillEllipse(drawBrush, intMyE - 2, intMyK - 2, 4, 4)
        e.Graphics.DrawEllipse(System.Drawing.Pens.White, intMyE - 2, intMyK - 2, 4, 4)

        '---------------------------------------------------------------
        '## 衛星A
        drawPen = System.Drawing.Pens.OrangeRed
        ' Satellite A uses OrangeRed for the mark outline, the cross and the footprint, and a red
        ' fill for mark style "2".
        drawBrush = System.Drawing.Brushes.Red
        dblSTLOGrad = STLOGrad_M0
        ' Latitude is negated here so that, after the rotation below and the +90° shift, the
        ' footprint centre lands on row 90 − latitude, matching the screen's downward y.
        dblSTLATXrad = -STLATrad_M0
        dblSTALT = STALT_M0 * 0.001 '//単位はkmに変換
        '//地球中心O、衛星S、衛星直下点Gとする
        '//     ┌－－－－┐
        '//　　　│　　　　　│
        '//　　　│　　　　　│　ー→Ｎ方向（Z’）
        '//　　　│　　　　　│
        '//　　　│　　　　　│
        '//　　　│　　　　　│
        '//     O－－－－G （0経度方向X'）
        '//      ＼　　　　／
        '//       ＼θ９０－β is　　　S＝β
        '//        re  φs＝θ＋β（ここで求める値)
        '//　　　　　　　 ＼　　　／
        '//         　　　  ＼　／
        '//                ＼／
        '//                 re
        '//
        'Δ：∠GOSの大きさ　90-Δ：∠OSGの大きさ
        'Δ＝acos（GO/OS）
        'は衛星高度 H  ;  ただし、UP＝OG/OS=Ea/(Ea＋H)

        dblEtmp = dblEa / (dblEa + dblSTALT)
        ' dblEtmp = Ea/(Ea+H) is the cosine of the footprint's angular radius. The expression
        ' equals π/2 − asin(x), which is acos(x). For example, Ea = 6378 and H = 400 give x ≈
        ' 0.9410 and a radius of ≈ 0.345 rad ≈ 19.8°. At H = 0, x = 1 and the square root is 0.
        ' Double division then gives +Infinity, Atan returns π/2, and the radius collapses to 0.
        dblRatmp = -Atan(dblEtmp / Sqrt(-dblEtmp * dblEtmp + 1)) + dblPi / 2

        ' Angles 0, 3, …, 360 give 121 points, and the last point coincides with the first, which
        ' closes the circle. The t=0 pass only draws the sub-point mark and seeds the "previous
        ' point" used by later segments.
        For dblTtmp = 0 To 360 Step 3
            '西から東に

            dblTtmp2 = (180 - dblTtmp) * dblRad
            If dblTtmp2 >= 2 * dblPi Then dblTtmp2 = dblTtmp2 - 2 * dblPi
            ' A point on a small circle of angular radius dblRatmp around the +Z axis, as a unit
            ' vector. dblTtmp2 sweeps from π down to −π as t goes from 0 to 360.
            dblXtmp = Cos(dblTtmp2) * Sin(dblRatmp)
            dblYtmp = Sin(dblTtmp2) * Sin(dblRatmp)
            dblZtmp = Cos(dblRatmp)
            ' The rotation mixes X and Z and leaves Y unchanged. With E = −(π/2 + lat), the circle
            ' centre (0,0,1) moves to (cos lat, 0, −sin lat), so the centre sits at longitude 0
            ' and latitude −lat in this frame.
            dblEtmp2 = -(dblPi / 2 - dblSTLATXrad) '//Z軸まわりの回転
            dblXtmp2 = Cos(dblEtmp2) * dblXtmp - Sin(dblEtmp2) * dblZtmp
            dblYtmp2 = dblYtmp
            dblZtmp2 = Sin(dblEtmp2) * dblXtmp + Cos(dblEtmp2) * dblZtmp

            ' Full-circle longitude of the rotated point: Atan gives −π/2..π/2, adding π when x<0
            ' restores the left half-plane, and adding 2π to a negative result gives 0..2π. The
            ' satellite longitude is then added, the sum converted to degrees and folded once past
            ' 360. If x is exactly 0, double division yields ±Infinity and Atan returns ±π/2
            ' without an exception.
            dblTtmp3 = Atan(dblYtmp2 / dblXtmp2) '//X軸まわりの回転
            If dblXtmp2 < 0 Then dblTtmp3 = dblTtmp3 + dblPi
            If dblTtmp3 < 0 Then dblTtmp3 = 2 * dblPi + dblTtmp3
            dblTtmp3 = (dblTtmp3 + dblSTLOGrad) * dblDeg
            If dblTtmp3 >= 360 Then dblTtmp3 -= 360
            ' Latitude from z over the horizontal length, converted to degrees. Adding 90 turns it
            ' into a row in degrees (0 at top, 180 at bottom). For example, satellite latitude 35°
            ' puts the centre at −35 + 90 = 55°, i.e. 110 px.
            dblEtmp3 = dblZtmp2 / ((dblXtmp2 ^ 2 + dblYtmp2 ^ 2) ^ 0.5)
            dblEtmp3 = Atan(dblEtmp3)
            dblEtmp3 = dblEtmp3 * dblDeg
            dblEtmp3 = dblEtmp3 + 90


            ' Sub-point row (90 − lat) × 2 and column lon × 2, rounded. For example, lat 35° and
            ' lon 140° give row 110 and column 280. The values depend only on the sub-point, so
            ' every iteration writes the same numbers, and only the t=0 branch reads them. Unlike
            ' the footprint points, the column is not folded into 0..720.
            intEicrs(intSTid, intTrk) = CInt(Format((dblSTLATXrad * dblDeg + 90) * dblDia, "0"))
            intEkcrs(intSTid, intTrk) = CInt(Format(dblSTLOGrad * dblDeg * dblDia, "0"))
            ' With intTrk at 0, this copy targets the same element just written.
            intEicrs(intSTid, 0) = intEicrs(intSTid, intTrk)
            intEkcrs(intSTid, 0) = intEkcrs(intSTid, intTrk)

            ' First point only: draws the mark at the sub-point. strMark "0" draws a 9-px cross,
            ' "1" a 6-px circle, and "2" a 10-px filled disc with a white ring. Any other value
            ' draws no mark.
            If dblTtmp = 0 Then
                intEItmp = intEkcrs(intSTid, 0)
                intEKtmp = intEicrs(intSTid, 0)
                If strMark = "0" Then
                    e.Graphics.DrawLine(drawPen, intEItmp, intEKtmp - 4, intEItmp, intEKtmp + 4)
                    e.Graphics.DrawLine(drawPen, intEItmp - 4, intEKtmp, intEItmp + 4, intEKtmp)
                End If
                If strMark = "1" Then e.Graphics.DrawEllipse(drawPen, intEItmp - 3, intEKtmp - 3, 6, 6)
                If strMark = "2" Then
                    e.Graphics.FillEllipse(drawBrush, intEItmp - 5, intEKtmp - 5, 10, 10)
                    e.Graphics.DrawEllipse(System.Drawing.Pens.White, intEItmp - 5, intEKtmp - 5, 10, 10)
                End If
            Else

                '中心線越え
                If CheckBox2.Checked = True Then

                    ' dblDtmp and dblWtmp hold the previous point's x and y in degrees.
                    ' Consecutive points are only 3° apart around the circle, so a horizontal jump
                    ' over 250° means the outline crossed the map's left/right seam. Example:
                    ' previous 2° and current 358° give −356. The line then runs from (4, w) to
                    ' the left edge at x=0, and from the right edge at x=720 to (716, y).
                    If dblDtmp - dblTtmp3 < -250 Then
                        ' Both seam ends use the average of the two rows, so the halves leave and
                        ' re-enter the map at the same height.
                        dblWtmp = (dblWtmp + dblEtmp3) / 2
                        ' CInt rounds halves to the nearest even integer, e.g. 4.5 becomes 4 and
                        ' 5.5 becomes 6.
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
                        ' Ordinary segment between neighbouring points. No footprint line of any
                        ' kind is drawn while CheckBox2 is unticked.
                        intDtmp = CInt(dblDtmp * dblDia)
                        intWtmp = CInt(dblWtmp * dblDia)
                        intDtmp2 = CInt(dblTtmp3 * dblDia)
                        intWtmp2 = CInt(dblEtmp3 * dblDia)
                        e.Graphics.DrawLine(drawPen, intDtmp, intWtmp, intDtmp2, intWtmp2)
                    End If
                End If

            End If


            ' The current point becomes the previous one. These values carry over into the next
            ' satellite's loop, but that loop starts at t=0, which draws no segment, so two
            ' satellites' outlines are never joined.
            dblDtmp = dblTtmp3
            dblWtmp = dblEtmp3

        Next
        '---------------------------------------------------------------
        '## 衛星B
        drawPen = System.Drawing.Pens.Lime
        ' Satellite B (slot M1) uses Lime for the pen and the fill. The computation below matches
        ' satellite A step for step.
        drawBrush = System.Drawing.Brushes.Lime
        dblSTLOGrad = STLOGrad_M1
        dblSTLATXrad = -STLATrad_M1
        dblSTALT = STALT_M1 * 0.001 '//単位はkmに変換
        ' Footprint radius from B's altitude, using the same acos identity as for A.
        dblEtmp = dblEa / (dblEa + dblSTALT)
        dblRatmp = -Atan(dblEtmp / Sqrt(-dblEtmp * dblEtmp + 1)) + dblPi / 2
        ' The same 121-point sweep around B's footprint circle.
        For dblTtmp = 0 To 360 Step 3
            '西から東に

            dblTtmp2 = (180 - dblTtmp) * dblRad
            If dblTtmp2 >= 2 * dblPi Then dblTtmp2 = dblTtmp2 - 2 * dblPi
            dblXtmp = Cos(dblTtmp2) * Sin(dblRatmp)
            dblYtmp = Sin(dblTtmp2) * Sin(dblRatmp)
            dblZtmp = Cos(dblRatmp)
            dblEtmp2 = -(dblPi / 2 - dblSTLATXrad) '//Z軸まわりの回転
            dblXtmp2 = Cos(dblEtmp2) * dblXtmp - Sin(dblEtmp2) * dblZtmp
            dblYtmp2 = dblYtmp
            dblZtmp2 = Sin(dblEtmp2) * dblXtmp + Cos(dblEtmp2) * dblZtmp

            dblTtmp3 = Atan(dblYtmp2 / dblXtmp2) '//X軸まわりの回転
            If dblXtmp2 < 0 Then dblTtmp3 = dblTtmp3 + dblPi
            If dblTtmp3 < 0 Then dblTtmp3 = 2 * dblPi + dblTtmp3
            dblTtmp3 = (dblTtmp3 + dblSTLOGrad) * dblDeg
            If dblTtmp3 >= 360 Then dblTtmp3 -= 360
            dblEtmp3 = dblZtmp2 / ((dblXtmp2 ^ 2 + dblYtmp2 ^ 2) ^ 0.5)
            dblEtmp3 = Atan(dblEtmp3)
            dblEtmp3 = dblEtmp3 * dblDeg
            dblEtmp3 = dblEtmp3 + 90


            ' B's sub-point, stored into the same single array element that A used. Each satellite
            ' overwrites the element before its own t=0 branch reads it.
            intEicrs(intSTid, intTrk) = CInt(Format((dblSTLATXrad * dblDeg + 90) * dblDia, "0"))
            intEkcrs(intSTid, intTrk) = CInt(Format(dblSTLOGrad * dblDeg * dblDia, "0"))
            intEicrs(intSTid, 0) = intEicrs(intSTid, intTrk)
            intEkcrs(intSTid, 0) = intEkcrs(intSTid, intTrk)

            If dblTtmp = 0 Then
                intEItmp = intEkcrs(intSTid, 0)
                intEKtmp = intEicrs(intSTid, 0)
                If strMark = "0" Then
                    e.Graphics.DrawLine(drawPen, intEItmp, intEKtmp - 4, intEItmp, intEKtmp + 4)
                    e.Graphics.DrawLine(drawPen, intEItmp - 4, intEKtmp, intEItmp + 4, intEKtmp)
                End If
                If strMark = "1" Then e.Graphics.DrawEllipse(drawPen, intEItmp - 3, intEKtmp - 3, 6, 6)
                If strMark = "2" Then
                    e.Graphics.FillEllipse(drawBrush, intEItmp - 5, intEKtmp - 5, 10, 10)
                    e.Graphics.DrawEllipse(System.Drawing.Pens.White, intEItmp - 5, intEKtmp - 5, 10, 10)
                End If
            Else
                '中心線越え
                If CheckBox2.Checked = True Then
                    ' Seam handling for B. It uses the same 250° threshold, which a 3° step can
                    ' only exceed at the 0/360 wrap.
                    If dblDtmp - dblTtmp3 < -250 Then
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
            End If

            ' Keeps B's last point as the previous one for the next sweep.
            dblDtmp = dblTtmp3
            dblWtmp = dblEtmp3
        Next
        '---------------------------------------------------------------
        '## 衛星C
        drawPen = System.Drawing.Pens.White
        ' Satellite C (slot M2) uses White for both pen and fill, so mark style "2" shows as a
        ' plain white disc.
        drawBrush = System.Drawing.Brushes.White
        dblSTLOGrad = STLOGrad_M2
        dblSTLATXrad = -STLATrad_M2
        dblSTALT = STALT_M2 * 0.001 '//単位はkmに変換
        ' C's footprint radius, computed from the M2 altitude after its conversion to km.
        dblEtmp = dblEa / (dblEa + dblSTALT)
        dblRatmp = -Atan(dblEtmp / Sqrt(-dblEtmp * dblEtmp + 1)) + dblPi / 2
        ' Same 121-point sweep, this time for C.
        For dblTtmp = 0 To 360 Step 3
            '西から東に

            dblTtmp2 = (180 - dblTtmp) * dblRad
            If dblTtmp2 >= 2 * dblPi Then dblTtmp2 = dblTtmp2 - 2 * dblPi
            dblXtmp = Cos(dblTtmp2) * Sin(dblRatmp)
            dblYtmp = Sin(dblTtmp2) * Sin(dblRatmp)
            dblZtmp = Cos(dblRatmp)
            dblEtmp2 = -(dblPi / 2 - dblSTLATXrad) '//Z軸まわりの回転
            dblXtmp2 = Cos(dblEtmp2) * dblXtmp - Sin(dblEtmp2) * dblZtmp
            dblYtmp2 = dblYtmp
            dblZtmp2 = Sin(dblEtmp2) * dblXtmp + Cos(dblEtmp2) * dblZtmp

            dblTtmp3 = Atan(dblYtmp2 / dblXtmp2) '//X軸まわりの回転
            If dblXtmp2 < 0 Then dblTtmp3 = dblTtmp3 + dblPi
            If dblTtmp3 < 0 Then dblTtmp3 = 2 * dblPi + dblTtmp3
            dblTtmp3 = (dblTtmp3 + dblSTLOGrad) * dblDeg
            If dblTtmp3 >= 360 Then dblTtmp3 -= 360
            dblEtmp3 = dblZtmp2 / ((dblXtmp2 ^ 2 + dblYtmp2 ^ 2) ^ 0.5)
            dblEtmp3 = Atan(dblEtmp3)
            dblEtmp3 = dblEtmp3 * dblDeg
            dblEtmp3 = dblEtmp3 + 90


            ' C's sub-point in pixels, written to element (0,0) before the t=0 branch reads it.
            intEicrs(intSTid, intTrk) = CInt(Format((dblSTLATXrad * dblDeg + 90) * dblDia, "0"))
            intEkcrs(intSTid, intTrk) = CInt(Format(dblSTLOGrad * dblDeg * dblDia, "0"))
            intEicrs(intSTid, 0) = intEicrs(intSTid, intTrk)
            intEkcrs(intSTid, 0) = intEkcrs(intSTid, intTrk)

            If dblTtmp = 0 Then
                intEItmp = intEkcrs(intSTid, 0)
                intEKtmp = intEicrs(intSTid, 0)
                If strMark = "0" Then
                    e.Graphics.DrawLine(drawPen, intEItmp, intEKtmp - 4, intEItmp, intEKtmp + 4)
                    e.Graphics.DrawLine(drawPen, intEItmp - 4, intEKtmp, intEItmp + 4, intEKtmp)
                End If
                If strMark = "1" Then e.Graphics.DrawEllipse(drawPen, intEItmp - 3, intEKtmp - 3, 6, 6)
                If strMark = "2" Then
                    e.Graphics.FillEllipse(drawBrush, intEItmp - 5, intEKtmp - 5, 10, 10)
                    e.Graphics.DrawEllipse(System.Drawing.Pens.White, intEItmp - 5, intEKtmp - 5, 10, 10)
                End If
            Else
                '中心線越え
                If CheckBox2.Checked = True Then
                    ' Seam crossings for C, handled like A and B.
                    If dblDtmp - dblTtmp3 < -250 Then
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
            End If

            ' C's last point is carried forward. The next satellite's t=0 step keeps it from
            ' drawing a joining line.
            dblDtmp = dblTtmp3
            dblWtmp = dblEtmp3
        Next
        '---------------------------------------------------------------
        '## 衛星D
        drawPen = System.Drawing.Pens.Yellow
        ' Satellite D (slot M3) uses Yellow for pen and fill.
        drawBrush = System.Drawing.Brushes.Yellow
        dblSTLOGrad = STLOGrad_M3
        dblSTLATXrad = -STLATrad_M3
        dblSTALT = STALT_M3 * 0.001 '//単位はkmに変換
        ' D's footprint radius. An altitude of 0 gives a radius of 0, so the circle collapses onto
        ' the sub-point.
        dblEtmp = dblEa / (dblEa + dblSTALT)
        dblRatmp = -Atan(dblEtmp / Sqrt(-dblEtmp * dblEtmp + 1)) + dblPi / 2

        ' D's sweep: same angles, same rotation, same seam rules.
        For dblTtmp = 0 To 360 Step 3
            '西から東に

            dblTtmp2 = (180 - dblTtmp) * dblRad
            If dblTtmp2 >= 2 * dblPi Then dblTtmp2 = dblTtmp2 - 2 * dblPi
            dblXtmp = Cos(dblTtmp2) * Sin(dblRatmp)
            dblYtmp = Sin(dblTtmp2) * Sin(dblRatmp)
            dblZtmp = Cos(dblRatmp)
            dblEtmp2 = -(dblPi / 2 - dblSTLATXrad) '//Z軸まわりの回転
            dblXtmp2 = Cos(dblEtmp2) * dblXtmp - Sin(dblEtmp2) * dblZtmp
            dblYtmp2 = dblYtmp
            dblZtmp2 = Sin(dblEtmp2) * dblXtmp + Cos(dblEtmp2) * dblZtmp

            dblTtmp3 = Atan(dblYtmp2 / dblXtmp2) '//X軸まわりの回転
            If dblXtmp2 < 0 Then dblTtmp3 = dblTtmp3 + dblPi
            If dblTtmp3 < 0 Then dblTtmp3 = 2 * dblPi + dblTtmp3
            dblTtmp3 = (dblTtmp3 + dblSTLOGrad) * dblDeg
            If dblTtmp3 >= 360 Then dblTtmp3 -= 360
            dblEtmp3 = dblZtmp2 / ((dblXtmp2 ^ 2 + dblYtmp2 ^ 2) ^ 0.5)
            dblEtmp3 = Atan(dblEtmp3)
            dblEtmp3 = dblEtmp3 * dblDeg
            dblEtmp3 = dblEtmp3 + 90


            ' D's sub-point. Its column is lon × 2 without folding, so a negative longitude would
            ' give a negative column.
            intEicrs(intSTid, intTrk) = CInt(Format((dblSTLATXrad * dblDeg + 90) * dblDia, "0"))
            intEkcrs(intSTid, intTrk) = CInt(Format(dblSTLOGrad * dblDeg * dblDia, "0"))
            intEicrs(intSTid, 0) = intEicrs(intSTid, intTrk)
            intEkcrs(intSTid, 0) = intEkcrs(intSTid, intTrk)

            If dblTtmp = 0 Then
                intEItmp = intEkcrs(intSTid, 0)
                intEKtmp = intEicrs(intSTid, 0)
                If strMark = "0" Then
                    e.Graphics.DrawLine(drawPen, intEItmp, intEKtmp - 4, intEItmp, intEKtmp + 4)
                    e.Graphics.DrawLine(drawPen, intEItmp - 4, intEKtmp, intEItmp + 4, intEKtmp)
                End If
                If strMark = "1" Then e.Graphics.DrawEllipse(drawPen, intEItmp - 3, intEKtmp - 3, 6, 6)
                If strMark = "2" Then
                    e.Graphics.FillEllipse(drawBrush, intEItmp - 5, intEKtmp - 5, 10, 10)
                    e.Graphics.DrawEllipse(System.Drawing.Pens.White, intEItmp - 5, intEKtmp - 5, 10, 10)
                End If
            Else
                '中心線越え
                If CheckBox2.Checked = True Then
                    ' D's wrap from the left side to the right side, split at the shared midpoint
                    ' row.
                    If dblDtmp - dblTtmp3 < -250 Then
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
            End If

            ' D's last point becomes the previous point for E's loop.
            dblDtmp = dblTtmp3
            dblWtmp = dblEtmp3

        Next
        '---------------------------------------------------------------
        '## 衛星E
        drawPen = System.Drawing.Pens.Cyan
        ' Satellite E (slot M4) uses Cyan for pen and fill.
        drawBrush = System.Drawing.Brushes.Cyan
        dblSTLOGrad = STLOGrad_M4
        dblSTLATXrad = -STLATrad_M4
        dblSTALT = STALT_M4 * 0.001 '//単位はkmに変換
        ' E's footprint radius from its altitude in km.
        dblEtmp = dblEa / (dblEa + dblSTALT)
        dblRatmp = -Atan(dblEtmp / Sqrt(-dblEtmp * dblEtmp + 1)) + dblPi / 2

        ' E's 121-point footprint sweep.
        For dblTtmp = 0 To 360 Step 3
            '西から東に

            dblTtmp2 = (180 - dblTtmp) * dblRad
            If dblTtmp2 >= 2 * dblPi Then dblTtmp2 = dblTtmp2 - 2 * dblPi
            dblXtmp = Cos(dblTtmp2) * Sin(dblRatmp)
            dblYtmp = Sin(dblTtmp2) * Sin(dblRatmp)
            dblZtmp = Cos(dblRatmp)
            dblEtmp2 = -(dblPi / 2 - dblSTLATXrad) '//Z軸まわりの回転
            dblXtmp2 = Cos(dblEtmp2) * dblXtmp - Sin(dblEtmp2) * dblZtmp
            dblYtmp2 = dblYtmp
            dblZtmp2 = Sin(dblEtmp2) * dblXtmp + Cos(dblEtmp2) * dblZtmp

            dblTtmp3 = Atan(dblYtmp2 / dblXtmp2) '//X軸まわりの回転
            If dblXtmp2 < 0 Then dblTtmp3 = dblTtmp3 + dblPi
            If dblTtmp3 < 0 Then dblTtmp3 = 2 * dblPi + dblTtmp3
            dblTtmp3 = (dblTtmp3 + dblSTLOGrad) * dblDeg
            If dblTtmp3 >= 360 Then dblTtmp3 -= 360
            dblEtmp3 = dblZtmp2 / ((dblXtmp2 ^ 2 + dblYtmp2 ^ 2) ^ 0.5)
            dblEtmp3 = Atan(dblEtmp3)
            dblEtmp3 = dblEtmp3 * dblDeg
            dblEtmp3 = dblEtmp3 + 90


            ' E's sub-point row and column, placed in the single array element.
            intEicrs(intSTid, intTrk) = CInt(Format((dblSTLATXrad * dblDeg + 90) * dblDia, "0"))
            intEkcrs(intSTid, intTrk) = CInt(Format(dblSTLOGrad * dblDeg * dblDia, "0"))
            intEicrs(intSTid, 0) = intEicrs(intSTid, intTrk)
            intEkcrs(intSTid, 0) = intEkcrs(intSTid, intTrk)

            If dblTtmp = 0 Then
                intEItmp = intEkcrs(intSTid, 0)
                intEKtmp = intEicrs(intSTid, 0)
                If strMark = "0" Then
                    e.Graphics.DrawLine(drawPen, intEItmp, intEKtmp - 4, intEItmp, intEKtmp + 4)
                    e.Graphics.DrawLine(drawPen, intEItmp - 4, intEKtmp, intEItmp + 4, intEKtmp)
                End If
                If strMark = "1" Then e.Graphics.DrawEllipse(drawPen, intEItmp - 3, intEKtmp - 3, 6, 6)
                If strMark = "2" Then
                    e.Graphics.FillEllipse(drawBrush, intEItmp - 5, intEKtmp - 5, 10, 10)
                    e.Graphics.DrawEllipse(System.Drawing.Pens.White, intEItmp - 5, intEKtmp - 5, 10, 10)
                End If
            Else
                '中心線越え
                If CheckBox2.Checked = True Then
                    ' Seam tests for E, comparing the previous x with the current x.
                    If dblDtmp - dblTtmp3 < -250 Then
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
            End If

            ' E's final point carries into F's loop, which begins at t=0 and draws no segment.
            dblDtmp = dblTtmp3
            dblWtmp = dblEtmp3

        Next
        '---------------------------------------------------------------
        '## 衛星F
        drawPen = System.Drawing.Pens.Violet
        ' Satellite F (slot M5) uses Violet for pen and fill. It is the last slot drawn, so its
        ' outline is painted over those of A to E.
        drawBrush = System.Drawing.Brushes.Violet
        dblSTLOGrad = STLOGrad_M5
        dblSTLATXrad = -STLATrad_M5
        dblSTALT = STALT_M5 * 0.001 '//単位はkmに変換
        ' F's footprint radius, the last one computed in this paint.
        dblEtmp = dblEa / (dblEa + dblSTALT)
        dblRatmp = -Atan(dblEtmp / Sqrt(-dblEtmp * dblEtmp + 1)) + dblPi / 2

        ' F's sweep, identical in shape to the other five.
        For dblTtmp = 0 To 360 Step 3
            '西から東に

            dblTtmp2 = (180 - dblTtmp) * dblRad
            If dblTtmp2 >= 2 * dblPi Then dblTtmp2 = dblTtmp2 - 2 * dblPi
            dblXtmp = Cos(dblTtmp2) * Sin(dblRatmp)
            dblYtmp = Sin(dblTtmp2) * Sin(dblRatmp)
            dblZtmp = Cos(dblRatmp)
            dblEtmp2 = -(dblPi / 2 - dblSTLATXrad) '//Z軸まわりの回転
            dblXtmp2 = Cos(dblEtmp2) * dblXtmp - Sin(dblEtmp2) * dblZtmp
            dblYtmp2 = dblYtmp
            dblZtmp2 = Sin(dblEtmp2) * dblXtmp + Cos(dblEtmp2) * dblZtmp

            dblTtmp3 = Atan(dblYtmp2 / dblXtmp2) '//X軸まわりの回転
            If dblXtmp2 < 0 Then dblTtmp3 = dblTtmp3 + dblPi
            If dblTtmp3 < 0 Then dblTtmp3 = 2 * dblPi + dblTtmp3
            dblTtmp3 = (dblTtmp3 + dblSTLOGrad) * dblDeg
            If dblTtmp3 >= 360 Then dblTtmp3 -= 360
            dblEtmp3 = dblZtmp2 / ((dblXtmp2 ^ 2 + dblYtmp2 ^ 2) ^ 0.5)
            dblEtmp3 = Atan(dblEtmp3)
            dblEtmp3 = dblEtmp3 * dblDeg
            dblEtmp3 = dblEtmp3 + 90


            ' F's sub-point, which feeds the t=0 mark below.
            intEicrs(intSTid, intTrk) = CInt(Format((dblSTLATXrad * dblDeg + 90) * dblDia, "0"))
            intEkcrs(intSTid, intTrk) = CInt(Format(dblSTLOGrad * dblDeg * dblDia, "0"))
            intEicrs(intSTid, 0) = intEicrs(intSTid, intTrk)
            intEkcrs(intSTid, 0) = intEkcrs(intSTid, intTrk)

            If dblTtmp = 0 Then
                intEItmp = intEkcrs(intSTid, 0)
                intEKtmp = intEicrs(intSTid, 0)
                If strMark = "0" Then
                    e.Graphics.DrawLine(drawPen, intEItmp, intEKtmp - 4, intEItmp, intEKtmp + 4)
                    e.Graphics.DrawLine(drawPen, intEItmp - 4, intEKtmp, intEItmp + 4, intEKtmp)
                End If
                If strMark = "1" Then e.Graphics.DrawEllipse(drawPen, intEItmp - 3, intEKtmp - 3, 6, 6)
                If strMark = "2" Then
                    e.Graphics.FillEllipse(drawBrush, intEItmp - 5, intEKtmp - 5, 10, 10)
                    e.Graphics.DrawEllipse(System.Drawing.Pens.White, intEItmp - 5, intEKtmp - 5, 10, 10)
                End If
            Else
                '中心線越え
                If CheckBox2.Checked = True Then
                    ' F's seam handling, using the 250° threshold like the others.
                    If dblDtmp - dblTtmp3 < -250 Then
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
            End If

            ' F's last point stays in the locals until the paint handler ends.
            dblDtmp = dblTtmp3
            dblWtmp = dblEtmp3

        Next
    End Sub

    ''' <summary>
    ''' Updates slot A on each tick. It refreshes the shared time values, runs the orbit calculation
    ''' for satellite A, stores the position for painting, and updates the countdown labels. It is
    ''' the only handler that repaints the map.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' A new clock is built on every tick from the shared offset intDiff, and the MJD and time
        ' strings are stored in shared variables before the orbit calls. Whatever reads them
        ' during those calls therefore sees this tick's time.
        Dim pCtime As New TimeZoneClock(intDiff, 0)
        Dim pmjd As New CalendarSiderealTime(pCtime.Year(), pCtime.Month(), pCtime.Day(), pCtime.Hour(), pCtime.Minute(), pCtime.Second())
        '//MJD形式に引数をセット
        dblNowmjd = pmjd.GetCivilMjd()
        strJST = pCtime.Now_jst()
        strUTC = pCtime.Now_utc()

        ' ORBCalcu1 leaves its results in the shared STLOGrad, STLATrad and STALT. They are copied
        ' at once because each of the other five handlers calls the same routine with its own id
        ' and overwrites them.
        ORBCalcu1(intSTid_M0, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        STLOGrad_M0 = STLOGrad
        STLATrad_M0 = STLATrad
        STALT_M0 = STALT

        ' Shows the satellite's name, looked up by the clamped id.
        Label1.Text = strStName(intSTid_M0)

        ' The rise flag from AosLosM1 is copied to booSTrise_A. Every handler writes that same
        ' variable, so it reflects whichever handler ran last.
        AosLosM1(intSTid_M0, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        booSTrise_A = booSTrise_M
        ' With no rise, both countdown labels show dashes and the cached pass times are left
        ' unchanged.
        If booSTrise_A = False Then
            Label7.Text = "--:--:--"
            Label9.Text = "--:--:--"
        Else
            ' Detects a finished pass from last tick's LOS string. Format on a negative component
            ' gives a leading minus. For example, −30 s formats as "00:00:-30" (minus at position
            ' 7), and −5 min as "00:-05:-00" (minus at position 4). Once the minus is at position
            ' 1 the later positions shift, but position 1 already catches it. An exact "00:00:00"
            ' also counts as finished.
            If Mid(strLOSms_M0, 1, 1) = "-" Or Mid(strLOSms_M0, 4, 1) = "-" Or Mid(strLOSms_M0, 7, 1) = "-" Or strLOSms_M0 = "00:00:00" Then
                ' AosLosM1 is run again and its pass start and end replace the cached dates. The
                ' countdowns below then run toward the new pass.
                AosLosM1(intSTid_M0, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
                dtmAOS_M0 = strAOS_M
                dtmLOS_M0 = strLOS_M
            End If

            ' Only the Hours, Minutes and Seconds parts of the span are formatted, so whole days
            ' are left out. For example, 26 h 5 min shows as "02:05:00".
            tsRemain = dtmAOS_M0 - System.DateTime.UtcNow
            strAOSms_M0 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            tsRemain = dtmLOS_M0 - System.DateTime.UtcNow
            strLOSms_M0 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            ' A negative AOS countdown means the pass has begun. Label9 then shows time left until
            ' LOS and Label7 shows dashes. Otherwise Label7 counts down to AOS and Label9 shows
            ' dashes.
            If Mid(strAOSms_M0, 1, 1) = "-" Or Mid(strAOSms_M0, 4, 1) = "-" Or Mid(strAOSms_M0, 7, 1) = "-" Then
                Label7.Text = "--:--:--"
                Label9.Text = strLOSms_M0
            Else
                Label7.Text = strAOSms_M0
                Label9.Text = "--:--:--"
            End If
        End If

        ' Only Timer1 triggers a repaint, so the map refreshes at Timer1's rate. Slots B to F are
        ' drawn with whatever their own timers last stored.
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Slot B: the same sequence as Timer1_Tick, using intSTid_M1, the M1 fields, name Label2, AOS
    ''' Label12 and LOS Label10. It does not repaint the map.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim pCtime As New TimeZoneClock(intDiff, 0)
        Dim pmjd As New CalendarSiderealTime(pCtime.Year(), pCtime.Month(), pCtime.Day(), pCtime.Hour(), pCtime.Minute(), pCtime.Second())
        '//MJD形式に引数をセット
        dblNowmjd = pmjd.GetCivilMjd()
        strJST = pCtime.Now_jst()
        strUTC = pCtime.Now_utc()

        ' The shared results are copied into the M1 fields right after the call, before another
        ' handler can overwrite them.
        ORBCalcu1(intSTid_M1, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        STLOGrad_M1 = STLOGrad
        STLATrad_M1 = STLATrad
        STALT_M1 = STALT
        Label2.Text = strStName(intSTid_M1)
        AosLosM1(intSTid_M1, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        booSTrise_A = booSTrise_M
        If booSTrise_A = False Then
            Label12.Text = "--:--:--"
            Label10.Text = "--:--:--"
        Else
            ' The B pass times are refreshed only after the last LOS countdown turned negative or
            ' hit zero.
            If Mid(strLOSms_M1, 1, 1) = "-" Or Mid(strLOSms_M1, 4, 1) = "-" Or Mid(strLOSms_M1, 7, 1) = "-" Or strLOSms_M1 = "00:00:00" Then
                AosLosM1(intSTid_M1, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
                dtmAOS_M1 = strAOS_M
                dtmLOS_M1 = strLOS_M
            End If

            ' Countdowns are measured against UtcNow, the same reference as the other slots.
            tsRemain = dtmAOS_M1 - System.DateTime.UtcNow
            strAOSms_M1 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            tsRemain = dtmLOS_M1 - System.DateTime.UtcNow
            strLOSms_M1 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            ' A negative AOS means B is in a pass, so the LOS countdown goes to Label10. Otherwise
            ' Label12 shows the wait until AOS.
            If Mid(strAOSms_M1, 1, 1) = "-" Or Mid(strAOSms_M1, 4, 1) = "-" Or Mid(strAOSms_M1, 7, 1) = "-" Then
                Label12.Text = "--:--:--"
                Label10.Text = strLOSms_M1
            Else
                Label12.Text = strAOSms_M1
                Label10.Text = "--:--:--"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot C: uses intSTid_M2 and the M2 fields, with name Label3, AOS Label16 and LOS Label14. No
    ''' repaint is triggered here.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Dim pCtime As New TimeZoneClock(intDiff, 0)
        Dim pmjd As New CalendarSiderealTime(pCtime.Year(), pCtime.Month(), pCtime.Day(), pCtime.Hour(), pCtime.Minute(), pCtime.Second())
        '//MJD形式に引数をセット
        dblNowmjd = pmjd.GetCivilMjd()
        strJST = pCtime.Now_jst()
        strUTC = pCtime.Now_utc()

        ' Position for C is copied from the shared outputs into the M2 fields for the next paint.
        ORBCalcu1(intSTid_M2, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        STLOGrad_M2 = STLOGrad
        STLATrad_M2 = STLATrad
        STALT_M2 = STALT
        Label3.Text = strStName(intSTid_M2)

        AosLosM1(intSTid_M2, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        booSTrise_A = booSTrise_M
        If booSTrise_A = False Then
            Label16.Text = "--:--:--"
            Label14.Text = "--:--:--"
        Else
            ' C's cached pass times are replaced only when the previous LOS string shows a minus
            ' sign or reads 00:00:00.
            If Mid(strLOSms_M2, 1, 1) = "-" Or Mid(strLOSms_M2, 4, 1) = "-" Or Mid(strLOSms_M2, 7, 1) = "-" Or strLOSms_M2 = "00:00:00" Then
                AosLosM1(intSTid_M2, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
                dtmAOS_M2 = strAOS_M
                dtmLOS_M2 = strLOS_M
            End If

            ' Span components only. Days are dropped, as in the other handlers.
            tsRemain = dtmAOS_M2 - System.DateTime.UtcNow
            strAOSms_M2 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            tsRemain = dtmLOS_M2 - System.DateTime.UtcNow
            strLOSms_M2 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")

            ' Label16 counts down to AOS before the pass, and Label14 counts down to LOS during
            ' it.
            If Mid(strAOSms_M2, 1, 1) = "-" Or Mid(strAOSms_M2, 4, 1) = "-" Or Mid(strAOSms_M2, 7, 1) = "-" Then
                Label16.Text = "--:--:--"
                Label14.Text = strLOSms_M2
            Else
                Label16.Text = strAOSms_M2
                Label14.Text = "--:--:--"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Slot D: uses intSTid_M3 and the M3 fields, with name Label4, AOS Label20 and LOS Label18.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim pCtime As New TimeZoneClock(intDiff, 0)
        Dim pmjd As New CalendarSiderealTime(pCtime.Year(), pCtime.Month(), pCtime.Day(), pCtime.Hour(), pCtime.Minute(), pCtime.Second())
        '//MJD形式に引数をセット
        dblNowmjd = pmjd.GetCivilMjd()
        strJST = pCtime.Now_jst()
        strUTC = pCtime.Now_utc()

        ' D's orbit result is copied into the M3 fields straight after the shared call.
        ORBCalcu1(intSTid_M3, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        STLOGrad_M3 = STLOGrad
        STLATrad_M3 = STLATrad
        STALT_M3 = STALT
        Label4.Text = strStName(intSTid_M3)

        AosLosM1(intSTid_M3, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        booSTrise_A = booSTrise_M
        If booSTrise_A = False Then
            Label20.Text = "--:--:--"
            Label18.Text = "--:--:--"
        Else
            ' The D pass is refreshed under the same end-of-pass test as the other slots.
            If Mid(strLOSms_M3, 1, 1) = "-" Or Mid(strLOSms_M3, 4, 1) = "-" Or Mid(strLOSms_M3, 7, 1) = "-" Or strLOSms_M3 = "00:00:00" Then
                AosLosM1(intSTid_M3, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
                dtmAOS_M3 = strAOS_M
                dtmLOS_M3 = strLOS_M
            End If

            ' Remaining times are measured from the current UTC instant.
            tsRemain = dtmAOS_M3 - System.DateTime.UtcNow
            strAOSms_M3 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            tsRemain = dtmLOS_M3 - System.DateTime.UtcNow
            strLOSms_M3 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            ' Chooses the AOS or the LOS countdown for D, depending on whether the AOS time has
            ' passed.
            If Mid(strAOSms_M3, 1, 1) = "-" Or Mid(strAOSms_M3, 4, 1) = "-" Or Mid(strAOSms_M3, 7, 1) = "-" Then
                Label20.Text = "--:--:--"
                Label18.Text = strLOSms_M3
            Else
                Label20.Text = strAOSms_M3
                Label18.Text = "--:--:--"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot E: uses intSTid_M4 and the M4 fields, with name Label5, AOS Label24 and LOS Label22.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Dim pCtime As New TimeZoneClock(intDiff, 0)
        Dim pmjd As New CalendarSiderealTime(pCtime.Year(), pCtime.Month(), pCtime.Day(), pCtime.Hour(), pCtime.Minute(), pCtime.Second())
        '//MJD形式に引数をセット
        dblNowmjd = pmjd.GetCivilMjd()
        strJST = pCtime.Now_jst()
        strUTC = pCtime.Now_utc()

        ' E's position is stored in the M4 fields. Paint reads them on Timer1's next repaint.
        ORBCalcu1(intSTid_M4, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        STLOGrad_M4 = STLOGrad
        STLATrad_M4 = STLATrad
        STALT_M4 = STALT
        Label5.Text = strStName(intSTid_M4)

        AosLosM1(intSTid_M4, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        booSTrise_A = booSTrise_M
        If booSTrise_A = False Then

            Label24.Text = "--:--:--"
            Label22.Text = "--:--:--"
        Else
            ' E's pass times are refreshed once the stored LOS countdown has run out.
            If Mid(strLOSms_M4, 1, 1) = "-" Or Mid(strLOSms_M4, 4, 1) = "-" Or Mid(strLOSms_M4, 7, 1) = "-" Or strLOSms_M4 = "00:00:00" Then
                AosLosM1(intSTid_M4, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
                dtmAOS_M4 = strAOS_M
                dtmLOS_M4 = strLOS_M
            End If

            ' Only the hour, minute and second parts of each span are formatted.
            tsRemain = dtmAOS_M4 - System.DateTime.UtcNow
            strAOSms_M4 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            tsRemain = dtmLOS_M4 - System.DateTime.UtcNow
            strLOSms_M4 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            ' Label24 shows the wait until AOS, or Label22 shows the time left until LOS once the
            ' pass has begun.
            If Mid(strAOSms_M4, 1, 1) = "-" Or Mid(strAOSms_M4, 4, 1) = "-" Or Mid(strAOSms_M4, 7, 1) = "-" Then
                Label24.Text = "--:--:--"
                Label22.Text = strLOSms_M4
            Else
                Label24.Text = strAOSms_M4
                Label22.Text = "--:--:--"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot F: uses intSTid_M5 and the M5 fields, with name Label26, AOS Label29 and LOS Label27.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick

        Dim pCtime As New TimeZoneClock(intDiff, 0)
        Dim pmjd As New CalendarSiderealTime(pCtime.Year(), pCtime.Month(), pCtime.Day(), pCtime.Hour(), pCtime.Minute(), pCtime.Second())
        '//MJD形式に引数をセット
        dblNowmjd = pmjd.GetCivilMjd()
        strJST = pCtime.Now_jst()
        strUTC = pCtime.Now_utc()

        ' F's position is copied out of the shared globals before any other handler can run
        ' ORBCalcu1 again.
        ORBCalcu1(intSTid_M5, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        STLOGrad_M5 = STLOGrad
        STLATrad_M5 = STLATrad
        STALT_M5 = STALT
        Label26.Text = strStName(intSTid_M5)

        AosLosM1(intSTid_M5, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        booSTrise_A = booSTrise_M
        If booSTrise_A = False Then

            Label29.Text = "--:--:--"
            Label27.Text = "--:--:--"

        Else
            ' F's cached pass is replaced after its LOS countdown goes negative or reaches zero.
            If Mid(strLOSms_M5, 1, 1) = "-" Or Mid(strLOSms_M5, 4, 1) = "-" Or Mid(strLOSms_M5, 7, 1) = "-" Or strLOSms_M5 = "00:00:00" Then
                AosLosM1(intSTid_M5, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
                dtmAOS_M5 = strAOS_M
                dtmLOS_M5 = strLOS_M
            End If

            ' Both countdowns for F are measured against UtcNow.
            tsRemain = dtmAOS_M5 - System.DateTime.UtcNow
            strAOSms_M5 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            tsRemain = dtmLOS_M5 - System.DateTime.UtcNow
            strLOSms_M5 = Format(tsRemain.Hours, "00") & ":" & Format(tsRemain.Minutes, "00") & ":" & Format(tsRemain.Seconds, "00")
            ' Label29 counts down to AOS, or Label27 to LOS once the AOS time has passed.
            If Mid(strAOSms_M5, 1, 1) = "-" Or Mid(strAOSms_M5, 4, 1) = "-" Or Mid(strAOSms_M5, 7, 1) = "-" Then
                Label29.Text = "--:--:--"
                Label27.Text = strLOSms_M5
            Else
                Label29.Text = strAOSms_M5
                Label27.Text = "--:--:--"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-enables three of the opener's menu items, then closes. Closing also raises Form31_Closed,
    ''' which enables the same items again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frm1 As Form1 = Opener
        frm1.MenuItem41.Enabled = True
        frm1.MenuItem22.Enabled = True
        frm1.MenuItem28.Enabled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the window's own close box, so the opener's menu items come
    ''' back however the form is dismissed.
    ''' </summary>
    Private Sub Form31_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim frm1 As Form1 = Opener
        frm1.MenuItem41.Enabled = True
        frm1.MenuItem22.Enabled = True
        frm1.MenuItem28.Enabled = True
    End Sub


    ''' <summary>
    ''' All six timers stay stopped while the Form32 dialog is open modally, so no slot is
    ''' recomputed until it closes. They are restarted afterwards whatever the dialog's result. The
    ''' form is disposed explicitly because ShowDialog does not dispose it on close.
    ''' </summary>
    Private Sub マルチ衛星の選択XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マルチ衛星の選択XToolStripMenuItem.Click
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer4.Enabled = False
        Timer5.Enabled = False
        Timer6.Enabled = False
        Dim myForm As Form32

        myForm = New Form32
        myForm.StartPosition = FormStartPosition.CenterParent
        myForm.ShowDialog(Me)
        myForm.Dispose()
        Timer1.Enabled = True
        Timer2.Enabled = True
        Timer3.Enabled = True
        Timer4.Enabled = True
        Timer5.Enabled = True
        Timer6.Enabled = True
    End Sub

    ''' <summary>
    ''' Passes satellite A's id to Form33 through the shared intSTid_MX. The id must be set before
    ''' ShowDialog for the dialog to see it. Disposal is explicit because a form shown modally is
    ''' not disposed when it closes.
    ''' </summary>
    Private Sub スケジュールAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スケジュールAToolStripMenuItem.Click
        Dim myForm As Form33

        myForm = New Form33
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M0
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Same as schedule A, but passes satellite B's id (slot M1).
    ''' </summary>
    Private Sub スケジュールBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スケジュールBToolStripMenuItem.Click
        Dim myForm As Form33

        myForm = New Form33
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M1
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the schedule dialog for satellite C by passing intSTid_M2 through intSTid_MX.
    ''' </summary>
    Private Sub スケジュールCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スケジュールCToolStripMenuItem.Click
        Dim myForm As Form33

        myForm = New Form33
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M2
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Schedule dialog for satellite D. The shared id is set before the modal call.
    ''' </summary>
    Private Sub スケジュールDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スケジュールDToolStripMenuItem.Click
        Dim myForm As Form33

        myForm = New Form33
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M3
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Schedule dialog for satellite E, with Opener set to this form.
    ''' </summary>
    Private Sub スケジュールEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スケジュールEToolStripMenuItem.Click
        Dim myForm As Form33

        myForm = New Form33
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M4
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Schedule dialog for satellite F, using slot M5's id.
    ''' </summary>
    Private Sub スケジュールFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スケジュールFToolStripMenuItem.Click
        Dim myForm As Form33

        myForm = New Form33
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M5
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub


    ''' <summary>
    ''' Opens the Form39 tracking dialog for satellite A. It passes the id through intSTid_MX before
    ''' ShowDialog and disposes the dialog after it closes. The six timers keep running during this
    ''' dialog.
    ''' </summary>
    Private Sub トラッキングAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles トラッキングAToolStripMenuItem.Click
        Dim myForm As Form39

        myForm = New Form39
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M0
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Tracking dialog for satellite B, using slot M1's id.
    ''' </summary>
    Private Sub トラッキングBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles トラッキングBToolStripMenuItem.Click
        Dim myForm As Form39

        myForm = New Form39
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M1
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Tracking dialog for satellite C, with intSTid_MX set to intSTid_M2.
    ''' </summary>
    Private Sub トラッキングCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles トラッキングCToolStripMenuItem.Click
        Dim myForm As Form39

        myForm = New Form39
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M2
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Tracking dialog for satellite D, using slot M3's id.
    ''' </summary>
    Private Sub トラッキングDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles トラッキングDToolStripMenuItem.Click
        Dim myForm As Form39

        myForm = New Form39
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M3
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Tracking dialog for satellite E, passing intSTid_M4.
    ''' </summary>
    Private Sub トラッキングEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles トラッキングEToolStripMenuItem.Click
        Dim myForm As Form39

        myForm = New Form39
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M4
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    ''' <summary>
    ''' Tracking dialog for satellite F, passing intSTid_M5 in the shared id variable.
    ''' </summary>
    Private Sub トラッキングFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles トラッキングFToolStripMenuItem.Click
        Dim myForm As Form39

        myForm = New Form39
        myForm.StartPosition = FormStartPosition.CenterScreen
        intSTid_MX = intSTid_M5
        myForm.Opener = Me
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

End Class
