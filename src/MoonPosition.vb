Option Strict Off
Option Explicit On
''' <summary>
''' Computes the Moon's position for one date and time given as strings. All the work happens in the
''' constructor; the functions only return stored results, angles in radians and Distance in metres.
''' </summary>
Public Class MoonPosition
    '****************************************************************************'
    '入力変数
    '西暦（年月日）と（時分秒）
    '‥‥ｙｙｙｙ＝西暦（４桁）
    '‥‥mm＝月（２桁）、dd＝日（２桁）
    '‥‥hh＝時（２桁）、mi＝分（２桁）、ss＝秒（２桁）
    'dbl＝倍精度
    Dim dblW0, dblW, dblF, dblY, dblX, dblR, dblS, dblZ, dblT, dblU As Double
    Dim dblAA(3), dblAAA, dblBB(4), dblBBB, dblA, dblJ, dblsinJ, dblcosJ As Double
    ''' <summary>
    ''' dblAsinJ has 64 slots (0 to 63) for the 64 longitude terms, and the 48 latitude terms reuse
    ''' it. dblAcosJ holds the 9 parallax terms.
    ''' </summary>
    Dim dblAsinJ(63), dblAcosJ(8) As Double
    Dim i As Integer
    Dim dblLs, dblBs, dblSp As Double
    Dim dblUu, dblVv, dblWw, dblLl, dblMm, dblNn As Double
    Dim dblBetta, dblLambda, dblEpsDeg, dblEpsRad As Double
    Dim dblCmjd, dblLt, dblTu, dblTg0, dblTg, dblTgRad, dblKTgRad As Double
    Dim dblSekiKei, dblSekiI As Double
    Dim dblST1, dblST2, dblST3, dblST4, dblST5, dblST6, dblST7, dblST8 As Double
    Dim dblST9, dblST10, dblST11, dblST12, dblST13, dblST14, dblST15, dblST16 As Double
    Dim dblST17, dblST18 As Double
    Dim dblHoui, dblKoudo As Double
    Dim intY, intMo, intD, intH, intMi, intS As Integer
    Dim intMth, intYer As Integer
    Dim dblEaMeters As Double
    Public Sub New(ByVal nen As String, ByVal gatu As String, ByVal niti As String, ByVal ji As String, ByVal fun As String, ByVal byou As String)
        ' Val reads leading digits and returns 0, without raising, for text that does not start
        ' with a number. The Double is then rounded to Integer, so fractional seconds are lost,
        ' and values beyond the Integer range throw OverflowException.
        intY = Val(nen)
        intMo = Val(gatu)
        intD = Val(niti)
        intH = Val(ji)
        intMi = Val(fun)
        intS = Val(byou)

        'Ｗ　＝　（（ｙｙｙｙ　－　１９００）　／　４　）※剰余演算≫整数
        dblW0 = (intY - 1900) / 4
        ' Int rounds down, not toward zero, so F stays in [0, 1) even for years before 1900.
        dblW = Int(dblW0)

        ''Ｆ　＝　Ｗ　－　Ｗ０
        dblF = dblW0 - dblW

        ''Ｙ　＝　１４６１　×　Ｗ０　※剰余演算≫整数
        dblY = 1461.0# * dblW0
        dblY = Int(dblY)

        ''Ｘ　＝　（　mm　＋　７　）　／　１０　※剰余演算≫整数
        dblX = (intMo + 7) / 10
        ' X is 0 for January and February and 1 for March to December.
        dblX = Int(dblX)

        ''Ｒ　＝　１　－　Ｆ　※剰余演算≫整数
        dblR = 1 - dblF
        ' R is 1 only when F = 0, that is when (year − 1900) is a multiple of 4, and 0 otherwise.
        ' The (X − 1) * R term in Z uses it to take one day off January and February of those
        ' years.
        dblR = Int(dblR)

        ''Ｓ　＝　０．４４　×　（　mm　＋　４．４　）　※剰余演算≫整数
        dblS = 0.44 * (intMo + 4.4)
        ' S removes the excess of the 31-days-per-month count from March on; March gives 3,
        ' December gives 7.
        dblS = Int(dblS)

        ' 6378140 is the Earth's equatorial radius in metres, so Distance comes out in metres.
        dblEaMeters = 6378140.0#
        'Ｚ　＝　Ｙ　＋　（31 ＊ mm）　＋　ｄｄ　＋　（Ｘ　－　１）　＊　Ｒ　－　Ｘ　＊　Ｓ　－　２７４２４

        intMth = intMo
        intYer = intY
        ' January and February count as months 13 and 14 of the year before, so the leap day falls
        ' at the end of the counted year in the formula below. Worked number: 2000-01-01 becomes
        ' year 1999, month 13, and the modified Julian date comes to 51544.
        If intMo = 1 Or intMo = 2 Then
            intMth = intMo + 12
            intYer = intY - 1
        End If

        '(2.28) 修正ユリウス日
        dblCmjd = Int(365.25 * intYer) + Int(intYer / 400.0#) - Int(intYer / 100.0#) + Int(30.59 * (intMth - 2.0#)) + intD - 678912.0#
        ' Adds the time of day as a fraction of a day; 12:00:00 adds 0.5.
        dblCmjd = dblCmjd + (intH * 3600 + intMi * 60 + intS) / 86400.0#

        '(2.11) 地方平均太陽時
        dblLt = dblCmjd - Int(dblCmjd)

        '(2.10) ユリウス世紀
        dblTu = Int(dblCmjd) - 15019.5
        ' Tu counts Julian centuries from MJD 15019.5 and uses only the whole day, so it stays the
        ' same all through one date. For 2000-01-01 it is (51544 − 15019.5) / 36525 ≈ 0.99999. The
        ' series below use dblT in years, while sidereal time and the obliquity use dblTu in
        ' centuries. Both come from the same inputs by separate routes, so date handling has to
        ' change in both.
        dblTu = dblTu / 36525.0#

        '(2.16)平均恒星時
        dblTg0 = (23925.836 + 8640184.542 * dblTu + 0.0929 * dblTu ^ 2) / 86400
        ' Keeps only the fraction of a day, the mean sidereal time at 0h.
        dblTg0 = dblTg0 - Int(dblTg0)
        ' Elapsed solar time is stretched by 1.00273791 sidereal days per solar day; Lt = 0.5 adds
        ' 0.501369.
        dblTg = dblTg0 + dblLt + dblLt * 0.00273791
        dblTg = dblTg - Int(dblTg)
        dblTgRad = (dblTg - Int(dblTg)) * 360.0# * dblRad

        ' Adding the site longitude gives the local sidereal angle, which counts longitudes east
        ' of Greenwich as positive. It is left unwrapped because it is only used through Cos and
        ' Sin.
        dblKTgRad = dblTgRad + MYLOGdeg * dblRad

        '=====================================================
        'Ｚ　＝　Ｙ　＋　（31 ＊ mm）　＋　ｄｄ　＋　（Ｘ　－　１）　＊　Ｒ　－　Ｘ　＊　Ｓ　－　２７４２４
        dblZ = dblY + 31 * intMo + intD + (dblX - 1) * dblR - dblX * dblS - 27424
        'ｔ，ｕの単位に注意
        'ｔ　＝　（　Ｚ　＋　Ｕ　）　／　３６５．２５
        'Ｔ　＝　｛（０．０３１７　＊　ｔ　＋　１．４３）　＊　１／１００００００｝　＋　ｔ
        'Ｕ　＝　（ｈｈ　／　２４）　＋　（ｍｉ　／　１４４０）　＋　（ｓｓ　／　８６４００）　＋　（（ｙｙｙｙ　－　１９３０）　／　８６４００）
        dblU = intH / 24 + intMi / 1440 + intS / 86400 + (intY - 1930) / 86400
        ' T counts Julian years of 365.25 days. Worked number: 2000-01-01 00:00 gives W0 = 25, F =
        ' 0, Y = 36525, X = 0, R = 1, S = 2, Z = 9132 and T ≈ 25.0. The last term of U adds (year
        ' − 1930) seconds; for 2024 that is 94 s, about 0.00109 day.
        dblT = (dblZ + dblU) / 365.25#
        ' Small extra shift; at T = 25 it adds about 2.2 × 10⁻⁶ years.
        dblT = dblT + (0.0317 * dblT + 1.43) * 0.000001
        'ａ１　＝　０．００４　＊　ｓｉｎ（｛９３．８　－　１．３３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２　＝　０．００２　＊　ｓｉｎ（｛２４８．６　－　１９．３４　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３　＝　０．０００６　＊　ｓｉｎ（｛６６　＋　０．２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４　＝　０．０００６　＊　ｓｉｎ（｛２４９　－　１９．３　＊　Ｔ｝　＊　Ｒａｄ）
        'Ａ　＝　ａ１　＋　ａ２　＋　ａ３　＋　ａ４

        dblA = 0.004
        dblJ = 93.8 - 1.33 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAA(0) = dblA * dblsinJ

        dblA = 0.002
        dblJ = 248.6 - 19.34 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAA(1) = dblA * dblsinJ

        dblA = 0.0006
        dblJ = 66.0# + 0.2 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAA(2) = dblA * dblsinJ

        dblA = 0.0006
        dblJ = 249.0# - 19.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAA(3) = dblA * dblsinJ

        ' A is at most 0.0072° in size and only enters the argument of the 6.2887 term below. Its
        ' first two terms also appear on their own as longitude terms 27 and 38.
        dblAAA = dblAA(0) + dblAA(1) + dblAA(2) + dblAA(3)

        '
        'ａ１　＝　１２４．８７５４　＋　４８１２．６７８８１　＊　Ｔ
        'ａ２　＝　６．２８８７　＊　ｓｉｎ（｛３３８．９１５　＋　４７７１．９８８６　＊　Ｔ＋Ａ｝　＊　Ｒａｄ）
        'ａ３　＝　１．２７４　＊　ｓｉｎ（｛１０７．２４８　－　４１３３．３５３６　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４　＝　０．６５８３　＊　ｓｉｎ（｛５１．６６８　＋　８９０５．３４２２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５　＝　０．２１３６　＊　ｓｉｎ（｛３１７．８３１　＋　９５４３．９７７３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ６　＝　０．１８５６　＊　ｓｉｎ（｛１７６．５３１　＋　３５９．９９０５　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ７　＝　０．１１４３　＊　ｓｉｎ（｛２９２．４６３　＋　９６６４．０４０４　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ８　＝　０．０５８８　＊　ｓｉｎ（｛８６．１６　＋　６３８．６３５　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ９　＝　０．０５７２　＊　ｓｉｎ（｛１０３．７８　－　３７７３．３６３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１０　＝　０．０５３３　＊　ｓｉｎ（｛３０．５８　＋　１３６７７．３３１　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１１　＝　０．０４５９　＊　ｓｉｎ（｛１２４．８６　－　８５４５．３５２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１２　＝　０．０４１　＊　ｓｉｎ（｛３４２．３８　＋　４４１１．９９８　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１３　＝　０．０３４８　＊　ｓｉｎ（｛２５．８３　＋　４４５２．６７１　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１４　＝　０．０３０５　＊　ｓｉｎ（｛１５５．４５　＋　５１３１．９７９　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１５　＝　０．０１５３　＊　ｓｉｎ（｛２４０．７９　＋　７５８．６９８　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１６　＝　０．０１２５　＊　ｓｉｎ（｛２７１．３８　＋　１４４３６．０２９　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１７　＝　０．０１１　＊　ｓｉｎ（｛２２６．４５　－　４８９２．０５２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１８　＝　０．０１０７　＊　ｓｉｎ（｛５５．５８　－　１３０３８．６９６　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ１９　＝　０．０１　＊　ｓｉｎ（｛２９６．７５　＋　１４３１５．９６６　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２０　＝　０．００８５　＊　ｓｉｎ（｛３４．５　－　８２６６．７１　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２１　＝　０．００７９　＊　ｓｉｎ（｛２９０．７　－　４４９３．３４　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２２　＝　０．００６８　＊　ｓｉｎ（｛２２８．２　＋　９２６５．３３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２３　＝　０．００５２　＊　ｓｉｎ（｛１３３．１　＋　３１９．３２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２４　＝　０．００５　＊　ｓｉｎ（｛２０２．４　＋　４８１２．６６　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２５　＝　０．００４８　＊　ｓｉｎ（｛６８．６　－　１９．３４　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２６　＝　０．００４　＊　ｓｉｎ（｛３４．１　＋　１３３１７．３４　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２７　＝　０．００４　＊　ｓｉｎ（｛９．５　＋　１８４４９．３２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２８　＝　０．００４　＊　ｓｉｎ（｛９３．８　－　１．３３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ２９　＝　０．００３９　＊　ｓｉｎ（｛１０３．３　＋　１７８１０．６８　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３０　＝　０．００３７　＊　ｓｉｎ（｛６５．１　＋　５４１０．６２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３１　＝　０．００２７　＊　ｓｉｎ（｛３２１．３　＋　９１８３．９９　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３２　＝　０．００２６　＊　ｓｉｎ（｛１７４．８　－　１３７９７．３９　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３３　＝　０．００２４　＊　ｓｉｎ（｛８２．７　＋　９９８．６３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３４　＝　０．００２４　＊　ｓｉｎ（｛４．７　＋　９２２４．６６　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３５　＝　０．００２２　＊　ｓｉｎ（｛１２１．４　－　８１８５．３６　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３６　＝　０．００２１　＊　ｓｉｎ（｛１３４．４　＋　９９０３．９７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３７　＝　０．００２１　＊　ｓｉｎ（｛１７３．１　＋　７１９．９８　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３８　＝　０．００２１　＊　ｓｉｎ（｛１００．３　－　３４１３．３７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ３９　＝　０．００２　＊　ｓｉｎ（｛２４８．６　－　１９．３４　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４０　＝　０．００１８　＊　ｓｉｎ（｛９８．１　＋　４０１３．２９　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４１　＝　０．００１６　＊　ｓｉｎ（｛３４４．１　＋　１８５６９．３８　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４２　＝　０．００１２　＊　ｓｉｎ（｛５２．１　－　１２６７８．７１　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４３　＝　０．００１１　＊　ｓｉｎ（｛２５０．３　＋　１９２０８．０２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４４　＝　０．０００９　＊　ｓｉｎ（｛８１　－　８５８６　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４５　＝　０．０００８　＊　ｓｉｎ（｛２０７　＋　１４０３７．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４６　＝　０．０００８　＊　ｓｉｎ（｛３１　－　７９０６．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４７　＝　０．０００７　＊　ｓｉｎ（｛３４６　＋　４０５２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４８　＝　０．０００７　＊　ｓｉｎ（｛２９４　－　４８５３．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ４９　＝　０．０００７　＊　ｓｉｎ（｛９０　＋　２７８．６　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５０　＝　０．０００６　＊　ｓｉｎ（｛２３７　＋　１１１８．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５１　＝　０．０００５　＊　ｓｉｎ（｛８２　＋　２２５８２．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５２　＝　０．０００５　＊　ｓｉｎ（｛２７６　＋　１９０８８　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５３　＝　０．０００５　＊　ｓｉｎ（｛７３　－　１７４５０．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５４　＝　０．０００５　＊　ｓｉｎ（｛１１２　＋　５０９１．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５５　＝　０．０００４　＊　ｓｉｎ（｛１１６　－　３９８．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５６　＝　０．０００４　＊　ｓｉｎ（｛２５　－　１２０．１　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５７　＝　０．０００４　＊　ｓｉｎ（｛１８１　＋　９５８４．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５８　＝　０．０００４　＊　ｓｉｎ（｛１８　＋　７２０　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ５９　＝　０．０００３　＊　ｓｉｎ（｛６０　－　３８１４　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ６０　＝　０．０００３　＊　ｓｉｎ（｛１３　－　３４９４．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ６１　＝　０．０００３　＊　ｓｉｎ（｛１３　＋　１８０８９．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ６２　＝　０．０００３　＊　ｓｉｎ（｛１５２　＋　５４９２　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ６３　＝　０．０００３　＊　ｓｉｎ（｛３１７　－　４０．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ａ６４　＝　０．０００３　＊　ｓｉｎ（｛３４８　＋　２３２２１．３　＊　Ｔ｝　＊　Ｒａｄ）
        '
        'Ｌｓ　＝　ａ１　＋　ａ２　＋　ａ３　＋　ａ４　＋　ａ５　＋　ａ６　＋　ａ７　＋　ａ８　＋　ａ９　＋　ａ１０　＋　ａ１１　＋　ａ１２　＋　ａ１３　＋　ａ１４　＋　ａ１５　＋　ａ１６　＋　ａ１７　＋　ａ１８　＋　ａ１９　＋　ａ２０　＋　ａ２１　＋　ａ２２　＋　ａ２３　＋　ａ２４　＋　ａ２５　＋　ａ２６　＋　ａ２７　＋　ａ２８　＋　ａ２９　＋　ａ３０　＋　ａ３１　＋　ａ３２　＋　ａ３３　＋　ａ３４　＋　ａ３５　＋　ａ３６　＋　ａ３７　＋　ａ３８　＋　ａ３９　＋　ａ４０　＋　ａ４１　＋　ａ４２　＋　ａ４３　＋　ａ４４　＋　ａ４５　＋　ａ４６　＋　ａ４７　＋　ａ４８　＋　ａ４９　＋　ａ５０　＋　ａ５１　＋　ａ５２　＋　ａ５３　＋　ａ５４　＋　ａ５５　＋　ａ５６　＋　ａ５７　＋　ａ５８　＋　ａ５９　＋　ａ６０　＋　ａ６１　＋　ａ６２　＋　ａ６３　＋　ａ６４
        dblAsinJ(0) = 124.8754 + 4812.67881 * dblT
        dblA = 6.2887
        dblJ = 338.915 + 4771.9886 * dblT + dblAAA
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(1) = dblA * dblsinJ

        dblA = 1.274
        dblJ = 107.248 - 4133.3536 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(2) = dblA * dblsinJ

        dblA = 0.6583
        dblJ = 51.668 + 8905.3422 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(3) = dblA * dblsinJ

        dblA = 0.2136
        dblJ = 317.831 + 9543.9773 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(4) = dblA * dblsinJ

        dblA = 0.1856
        dblJ = 176.531 + 359.9905 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(5) = dblA * dblsinJ

        dblA = 0.1143
        dblJ = 292.463 + 9664.0404 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(6) = dblA * dblsinJ

        dblA = 0.0588
        dblJ = 86.16 + 638.635 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(7) = dblA * dblsinJ

        dblA = 0.0572
        dblJ = 103.78 - 3773.363 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(8) = dblA * dblsinJ

        dblA = 0.0533
        dblJ = 30.58 + 13677.331 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(9) = dblA * dblsinJ

        dblA = 0.0459
        dblJ = 124.86 - 8545.352 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(10) = dblA * dblsinJ

        dblA = 0.041
        dblJ = 342.38 + 4411.998 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(11) = dblA * dblsinJ

        dblA = 0.0348
        dblJ = 25.83 + 4452.671 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(12) = dblA * dblsinJ

        dblA = 0.0305
        dblJ = 155.45 + 5131.979 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(13) = dblA * dblsinJ

        dblA = 0.0153
        dblJ = 240.79 + 758.698 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(14) = dblA * dblsinJ

        dblA = 0.0125
        dblJ = 271.38 + 14436.029 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(15) = dblA * dblsinJ

        dblA = 0.011
        dblJ = 226.45 - 4892.052 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(16) = dblA * dblsinJ

        dblA = 0.0107
        dblJ = 55.58 - 13038.696 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(17) = dblA * dblsinJ

        dblA = 0.01
        dblJ = 296.75 + 14315.966 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(18) = dblA * dblsinJ

        dblA = 0.0085
        dblJ = 34.5 - 8266.71 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(19) = dblA * dblsinJ

        dblA = 0.0079
        dblJ = 290.7 - 4493.34 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(20) = dblA * dblsinJ

        dblA = 0.0068
        dblJ = 228.2 + 9265.33 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(21) = dblA * dblsinJ

        dblA = 0.0052
        dblJ = 133.1 + 319.32 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(22) = dblA * dblsinJ

        dblA = 0.005
        dblJ = 202.4 + 4812.66 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(23) = dblA * dblsinJ

        dblA = 0.0048
        dblJ = 68.6 - 19.34 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(24) = dblA * dblsinJ

        dblA = 0.004
        dblJ = 34.1 + 13317.34 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(25) = dblA * dblsinJ

        dblA = 0.004
        dblJ = 9.5 + 18449.32 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(26) = dblA * dblsinJ

        dblA = 0.004
        dblJ = 93.8 - 1.33 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(27) = dblA * dblsinJ

        dblA = 0.0039
        dblJ = 103.3 + 17810.68 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(28) = dblA * dblsinJ

        dblA = 0.0037
        dblJ = 65.1 + 5410.62 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(29) = dblA * dblsinJ

        dblA = 0.0027
        dblJ = 321.3 + 9183.99 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(30) = dblA * dblsinJ

        dblA = 0.0026
        dblJ = 174.8 - 13797.39 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(31) = dblA * dblsinJ

        dblA = 0.0024
        dblJ = 82.7 + 998.63 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(32) = dblA * dblsinJ

        dblA = 0.0024
        dblJ = 4.7 + 9224.66 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(33) = dblA * dblsinJ

        dblA = 0.0022
        dblJ = 121.4 - 8185.36 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(34) = dblA * dblsinJ

        dblA = 0.0021
        dblJ = 134.4 + 9903.97 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(35) = dblA * dblsinJ

        dblA = 0.0021
        dblJ = 173.1 + 719.98 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(36) = dblA * dblsinJ

        dblA = 0.0021
        dblJ = 100.3 - 3413.37 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(37) = dblA * dblsinJ

        dblA = 0.002
        dblJ = 248.6 - 19.34 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(38) = dblA * dblsinJ

        dblA = 0.0018
        dblJ = 98.1 + 4013.29 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(39) = dblA * dblsinJ

        dblA = 0.0016
        dblJ = 344.1 + 18569.38 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(40) = dblA * dblsinJ

        dblA = 0.0012
        dblJ = 52.1 - 12678.71 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(41) = dblA * dblsinJ

        dblA = 0.0011
        dblJ = 250.3 + 19208.02 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(42) = dblA * dblsinJ

        dblA = 0.0009
        dblJ = 81 - 8586 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(43) = dblA * dblsinJ

        dblA = 0.0008
        dblJ = 207 + 14037.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(44) = dblA * dblsinJ

        dblA = 0.0008
        dblJ = 31 - 7906.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(45) = dblA * dblsinJ

        dblA = 0.0007
        dblJ = 346 + 4052 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(46) = dblA * dblsinJ

        dblA = 0.0007
        dblJ = 294 - 4853.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(47) = dblA * dblsinJ

        dblA = 0.0007
        dblJ = 90 + 278.6 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(48) = dblA * dblsinJ

        dblA = 0.0006
        dblJ = 237 + 1118.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(49) = dblA * dblsinJ

        dblA = 0.0005
        dblJ = 82 + 22582.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(50) = dblA * dblsinJ

        dblA = 0.0005
        dblJ = 276 + 19088 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(51) = dblA * dblsinJ

        dblA = 0.0005
        dblJ = 73 - 17450.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(52) = dblA * dblsinJ

        dblA = 0.0005
        dblJ = 112 + 5091.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(53) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 116 - 398.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(54) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 25 - 120.1 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(55) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 181 + 9584.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(56) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 18 + 720 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(57) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 60 - 3814 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(58) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 13 - 3494.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(59) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 13 + 18089.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(60) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 152 + 5492 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(61) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 317 - 40.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(62) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 348 + 23221.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(63) = dblA * dblsinJ

        For i = 0 To 63
            ' dblLs, dblBs and dblSp start from the field default of 0 and are only ever added to.
            ' Each instance must therefore run these sums once; running them again on the same
            ' object would double them.
            dblLs = dblAsinJ(i) + dblLs
        Next i
        ' Int rounds down, so a negative sum also lands in [0, 360); for example, −10 becomes 350.
        dblLs = dblLs - 360.0# * Int(dblLs / 360.0#)

        'bb_bs
        'ｂ１　＝　０．０２６７　＊　ｓｉｎ（｛６８．６４　－　１９．３４１　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２　＝　０．００４３　＊　ｓｉｎ（｛３４２　－　１９．３６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３　＝　０．００４　＊　ｓｉｎ（｛９３．８　－　１．３３　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４　＝　０．００２　＊　ｓｉｎ（｛２４８．６　－　１９．３４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ５　＝　０．０００５　＊　ｓｉｎ（｛３５８　－　１９．４　＊　Ｔ｝　＊　Ｒａｄ）
        'Ｂ　＝　ｂ１　＋　ｂ２　＋　ｂ３　＋　ｂ４　＋　ｂ５
        dblA = 0.0267
        dblJ = 68.64 - 19.341 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblBB(0) = dblA * dblsinJ

        dblA = 0.0043
        dblJ = 342.0# - 19.36 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblBB(1) = dblA * dblsinJ

        dblA = 0.004
        dblJ = 93.8 - 1.33 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblBB(2) = dblA * dblsinJ

        dblA = 0.002
        dblJ = 248.6 - 19.34 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblBB(3) = dblA * dblsinJ

        dblA = 0.0005
        dblJ = 358.0# - 19.4 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblBB(4) = dblA * dblsinJ

        ' B only shifts the argument of the 5.1282 term below.
        dblBBB = dblBB(0) + dblBB(1) + dblBB(2) + dblBB(3) + dblBB(4)

        'bb_bs
        'ｂ１　＝　０
        'ｂ２　＝　５．１２８２　＊　ｓｉｎ（｛２３６．２３１　＋　４８３２．０２０２　＊　Ｔ＋Ｂ｝　＊　Ｒａｄ）
        'ｂ３　＝　０．２８０６　＊　ｓｉｎ（｛２１５．１４７　＋　９６０４．００８８　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４　＝　０．２７７７　＊　ｓｉｎ（｛７７．３１６　＋　６０．０３１６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ５　＝　０．１７３２　＊　ｓｉｎ（｛４．５６３　－　４０７３．３２２　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ６　＝　０．０５５４　＊　ｓｉｎ（｛３０８．９８　＋　８９６５．３７４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ７　＝　０．０４６３　＊　ｓｉｎ（｛３４３．４８　＋　６９８．６６７　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ８　＝　０．０３２６　＊　ｓｉｎ（｛２８７．９　＋　１３７３７．３６２　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ９　＝　０．０１７２　＊　ｓｉｎ（｛１９４．０６　＋　１４３７５．９９７　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１０　＝　０．００９３　＊　ｓｉｎ（｛２５．６　－　８８４５．３１　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１１　＝　０．００８８　＊　ｓｉｎ（｛９８．４　－　４７１１．９６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１２　＝　０．００８２　＊　ｓｉｎ（｛１．１　－　３７１３．３３　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１３　＝　０．００４３　＊　ｓｉｎ（｛３２２．４　＋　５４７０．６６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１４　＝　０．００４２　＊　ｓｉｎ（｛２６６．８　＋　１８５０９．３５　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１５　＝　０．００３４　＊　ｓｉｎ（｛１８８　－　４４３３．３１　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１６　＝　０．００２５　＊　ｓｉｎ（｛３１２．５　＋　８６０５．３８　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１７　＝　０．００２２　＊　ｓｉｎ（｛２９１．４　＋　１３３７７．３７　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１８　＝　０．００２１　＊　ｓｉｎ（｛３４０　＋　１０５８．６６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ１９　＝　０．００１９　＊　ｓｉｎ（｛２１８．６　＋　９２４４．０２　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２０　＝　０．００１８　＊　ｓｉｎ（｛２９１．８　－　８２０６．６８　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２１　＝　０．００１８　＊　ｓｉｎ（｛５２．８　＋　５１９２．０１　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２２　＝　０．００１７　＊　ｓｉｎ（｛１６８．７　＋　１４４９６．０６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２３　＝　０．００１６　＊　ｓｉｎ（｛７３．８　＋　４２０．０２　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２４　＝　０．００１５　＊　ｓｉｎ（｛２６２．１　＋　９２８４．６９　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２５　＝　０．００１５　＊　ｓｉｎ（｛３１．７　＋　９９６４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２６　＝　０．００１４　＊　ｓｉｎ（｛２６０．８　－　２９９．９６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２７　＝　０．００１３　＊　ｓｉｎ（｛２３９．７　＋　４４７２．０３　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２８　＝　０．００１３　＊　ｓｉｎ（｛３０．４　＋　３７９．３５　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ２９　＝　０．００１２　＊　ｓｉｎ（｛３０４．９　＋　４８１２．６８　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３０　＝　０．００１２　＊　ｓｉｎ（｛１２．４　－　４８５１．３６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３１　＝　０．００１１　＊　ｓｉｎ（｛１７３　＋　１９１４７．９９　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３２　＝　０．００１　＊　ｓｉｎ（｛３１２．９　－　１２９７８．６６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３３　＝　０．０００８　＊　ｓｉｎ（｛１　＋　１７８７０．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３４　＝　０．０００８　＊　ｓｉｎ（｛１９０　＋　９７２４．１　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３５　＝　０．０００７　＊　ｓｉｎ（｛２２　＋　１３０９８．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３６　＝　０．０００６　＊　ｓｉｎ（｛１１７　＋　５５９０．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３７　＝　０．０００６　＊　ｓｉｎ（｛４７　－　１３６１７．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３８　＝　０．０００５　＊　ｓｉｎ（｛２２　－　８４８５．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ３９　＝　０．０００５　＊　ｓｉｎ（｛１５０　＋　４１９３．４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４０　＝　０．０００４　＊　ｓｉｎ（｛１１９　－　９４８３．９　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４１　＝　０．０００４　＊　ｓｉｎ（｛２４６　＋　２３２８１．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４２　＝　０．０００４　＊　ｓｉｎ（｛３０１　＋　１０２４２．６　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４３　＝　０．０００４　＊　ｓｉｎ（｛１２６　＋　９３２５．４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４４　＝　０．０００４　＊　ｓｉｎ（｛１０４　＋　１４０９７．４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４５　＝　０．０００３　＊　ｓｉｎ（｛３４０　＋　２２６４２．７　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４６　＝　０．０００３　＊　ｓｉｎ（｛２７０　＋　１８１４９．４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４７　＝　０．０００３　＊　ｓｉｎ（｛３５８　－　３３５３．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ｂ４８　＝　０．０００３　＊　ｓｉｎ（｛１４８　＋　１９２６８　＊　Ｔ｝　＊　Ｒａｄ）
        'Ｂｓ　＝　ｂ１　＋　ｂ２　＋　ｂ３　＋　ｂ４　＋　ｂ５　＋　ｂ６　＋　ｂ７　＋　ｂ８　＋　ｂ９　＋　ｂ１０　＋　ｂ１１　＋　ｂ１２　＋　ｂ１３　＋　ｂ１４　＋　ｂ１５　＋　ｂ１６　＋　ｂ１７　＋　ｂ１８　＋　ｂ１９　＋　ｂ２０　＋　ｂ２１　＋　ｂ２２　＋　ｂ２３　＋　ｂ２４　＋　ｂ２５　＋　ｂ２６　＋　ｂ２７　＋　ｂ２８　＋　ｂ２９　＋　ｂ３０　＋　ｂ３１　＋　ｂ３２　＋　ｂ３３　＋　ｂ３４　＋　ｂ３５　＋　ｂ３６　＋　ｂ３７　＋　ｂ３８　＋　ｂ３９　＋　ｂ４０　＋　ｂ４１　＋　ｂ４２　＋　ｂ４３　＋　ｂ４４　＋　ｂ４５　＋　ｂ４６　＋　ｂ４７　＋　ｂ４８

        dblAsinJ(0) = 0
        dblA = 5.1282
        dblJ = 236.231 + 4832.0202 * dblT + dblBBB
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(1) = dblA * dblsinJ

        dblA = 0.2806
        dblJ = 215.147 + 9604.0088 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(2) = dblA * dblsinJ

        dblA = 0.2777
        dblJ = 77.316 + 60.0316 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(3) = dblA * dblsinJ

        dblA = 0.1732
        dblJ = 4.563 - 4073.322 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(4) = dblA * dblsinJ

        dblA = 0.0554
        dblJ = 308.98 + 8965.374 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(5) = dblA * dblsinJ

        dblA = 0.0463
        dblJ = 343.48 + 698.667 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(6) = dblA * dblsinJ

        dblA = 0.0326
        dblJ = 287.9 + 13737.362 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(7) = dblA * dblsinJ

        dblA = 0.0172
        dblJ = 194.06 + 14375.997 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(8) = dblA * dblsinJ

        dblA = 0.0093
        dblJ = 25.6 - 8845.31 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(9) = dblA * dblsinJ

        dblA = 0.0088
        dblJ = 98.4 - 4711.96 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(10) = dblA * dblsinJ

        dblA = 0.0082
        dblJ = 1.1 - 3713.33 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(11) = dblA * dblsinJ

        dblA = 0.0043
        dblJ = 322.4 + 5470.66 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(12) = dblA * dblsinJ

        dblA = 0.0042
        dblJ = 266.8 + 18509.35 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(13) = dblA * dblsinJ

        dblA = 0.0034
        dblJ = 188 - 4433.31 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(14) = dblA * dblsinJ

        dblA = 0.0025
        dblJ = 312.5 + 8605.38 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(15) = dblA * dblsinJ

        dblA = 0.0022
        dblJ = 291.4 + 13377.37 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(16) = dblA * dblsinJ

        dblA = 0.0021
        dblJ = 340 + 1058.66 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(17) = dblA * dblsinJ

        dblA = 0.0019
        dblJ = 218.6 + 9244.02 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(18) = dblA * dblsinJ

        dblA = 0.0018
        dblJ = 291.8 - 8206.68 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(19) = dblA * dblsinJ

        dblA = 0.0018
        dblJ = 52.8 + 5192.01 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(20) = dblA * dblsinJ

        dblA = 0.0017
        dblJ = 168.7 + 14496.06 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(21) = dblA * dblsinJ

        dblA = 0.0016
        dblJ = 73.8 + 420.02 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(22) = dblA * dblsinJ

        dblA = 0.0015
        dblJ = 262.1 + 9284.69 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(23) = dblA * dblsinJ

        dblA = 0.0015
        dblJ = 31.7 + 9964 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(24) = dblA * dblsinJ

        dblA = 0.0014
        dblJ = 260.8 - 299.96 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(25) = dblA * dblsinJ

        dblA = 0.0013
        dblJ = 239.7 + 4472.03 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(26) = dblA * dblsinJ

        dblA = 0.0013
        dblJ = 30.4 + 379.35 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(27) = dblA * dblsinJ

        dblA = 0.0012
        dblJ = 304.9 + 4812.68 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(28) = dblA * dblsinJ

        dblA = 0.0012
        dblJ = 12.4 - 4851.36 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(29) = dblA * dblsinJ

        dblA = 0.0011
        dblJ = 173 + 19147.99 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(30) = dblA * dblsinJ

        dblA = 0.001
        dblJ = 312.9 - 12978.66 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(31) = dblA * dblsinJ

        dblA = 0.0008
        dblJ = 1 + 17870.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(32) = dblA * dblsinJ

        dblA = 0.0008
        dblJ = 190 + 9724.1 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(33) = dblA * dblsinJ

        dblA = 0.0007
        dblJ = 22 + 13098.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(34) = dblA * dblsinJ

        dblA = 0.0006
        dblJ = 117 + 5590.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(35) = dblA * dblsinJ

        dblA = 0.0006
        dblJ = 47 - 13617.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(36) = dblA * dblsinJ

        dblA = 0.0005
        dblJ = 22 - 8485.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(37) = dblA * dblsinJ

        dblA = 0.0005
        dblJ = 150 + 4193.4 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(38) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 119 - 9483.9 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(39) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 246 + 23281.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(40) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 301 + 10242.6 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(41) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 126 + 9325.4 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(42) = dblA * dblsinJ

        dblA = 0.0004
        dblJ = 104 + 14097.4 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(43) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 340 + 22642.7 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(44) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 270 + 18149.4 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(45) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 358 - 3353.3 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(46) = dblA * dblsinJ

        dblA = 0.0003
        dblJ = 148 + 19268 * dblT
        dblsinJ = Math.Sin(dblJ * dblRad)
        dblAsinJ(47) = dblA * dblsinJ

        ' The latitude sum is not wrapped; its terms add up to no more than about 6.1° either way.
        For i = 0 To 47
            dblBs = dblAsinJ(i) + dblBs
        Next i

        'ｐ１　＝　０．９５０７
        'ｐ２　＝　０．０５１８　＊　ｃｏｓ（｛３３８．９２　＋　４７７１．９８９　＊　Ｔ｝　＊　Ｒａｄ）
        'ｐ３　＝　０．００９５　＊　ｃｏｓ（｛２８７．２　－　４１３３．３５　＊　Ｔ｝　＊　Ｒａｄ）
        'ｐ４　＝　０．００７８　＊　ｃｏｓ（｛５１．７　＋　８９０５．３４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｐ５　＝　０．００２８　＊　ｃｏｓ（｛３１７．８　＋　９５４３．９８　＊　Ｔ｝　＊　Ｒａｄ）
        'ｐ６　＝　０．０００９　＊　ｃｏｓ（｛３１　＋　１３６７７．３　＊　Ｔ｝　＊　Ｒａｄ）
        'ｐ７　＝　０．０００５　＊　ｃｏｓ（｛３０５　－　８５４５．４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｐ８　＝　０．０００４　＊　ｃｏｓ（｛２８４　－　３７７３．４　＊　Ｔ｝　＊　Ｒａｄ）
        'ｐ９　＝　０．０００３　＊　ｃｏｓ（｛３４２　＋　４４１２　＊　Ｔ｝　＊　Ｒａｄ）
        'Ｓｐ　＝　ｐ１　＋　ｐ２　＋　ｐ３　＋　ｐ４　＋　ｐ５　＋　ｐ６　＋　ｐ７　＋　ｐ８　＋　ｐ９
        dblAcosJ(0) = 0.9507
        dblA = 0.0518
        dblJ = 338.92 + 4771.989 * dblT
        dblcosJ = Math.Cos(dblJ * dblRad)
        dblAcosJ(1) = dblA * dblcosJ

        dblA = 0.0095
        dblJ = 287.2 - 4133.35 * dblT
        dblcosJ = Math.Cos(dblJ * dblRad)
        dblAcosJ(2) = dblA * dblcosJ

        dblA = 0.0078
        dblJ = 51.7 + 8905.34 * dblT
        dblcosJ = Math.Cos(dblJ * dblRad)
        dblAcosJ(3) = dblA * dblcosJ

        dblA = 0.0028
        dblJ = 317.8 + 9543.98 * dblT
        dblcosJ = Math.Cos(dblJ * dblRad)
        dblAcosJ(4) = dblA * dblcosJ

        dblA = 0.0009
        dblJ = 31 + 13677.3 * dblT
        dblcosJ = Math.Cos(dblJ * dblRad)
        dblAcosJ(5) = dblA * dblcosJ

        dblA = 0.0005
        dblJ = 305 - 8545.4 * dblT
        dblcosJ = Math.Cos(dblJ * dblRad)
        dblAcosJ(6) = dblA * dblcosJ

        dblA = 0.0004
        dblJ = 284 - 3773.4 * dblT
        dblcosJ = Math.Cos(dblJ * dblRad)
        dblAcosJ(7) = dblA * dblcosJ

        dblA = 0.0003
        dblJ = 342 + 4412 * dblT
        dblcosJ = Math.Cos(dblJ * dblRad)
        dblAcosJ(8) = dblA * dblcosJ

        For i = 0 To 8
            dblSp = dblAcosJ(i) + dblSp
        Next i
        ' The parallax sum stays between 0.876° and 1.025°, so this wrap leaves it unchanged.
        dblSp = dblSp - 360.0# * Int(dblSp / 360.0#)

        ' Ls and Bs are in degrees; from here on the trigonometry works in radians.
        dblLambda = dblLs * dblRad
        dblBetta = dblBs * dblRad

        '地心直交座標
        'ｕ　＝　ｃｏｓ（β）＊　ｃｏｓ（λ）
        'ｖ　＝　ｃｏｓ（β）＊　ｓｉｎ（λ）
        'ｗ　＝　ｓｉｎ（β）

        dblUu = Math.Cos(dblBetta) * Math.Cos(dblLambda)
        dblVv = Math.Cos(dblBetta) * Math.Sin(dblLambda)
        dblWw = Math.Sin(dblBetta)

        'ｆ１　＝　２３．４５２２９４　－　０．０１３０１２５　＊　Ｔ　－　０．０００００１６４　＊　Ｔ＾２　＋　０．００００００５０３　＊　Ｔ＾３

        '二次元座標変換
        'ｆ　＝　ｆ１　＊　Ｒａｄ
        'ｌ＝ｕ
        'ｍ　＝　ｖ　＊　ｃｏｓ（ｆ）　－　ｗ　＊　ｓｉｎ（ｆ）
        'ｎ　＝　ｖ　＊　ｓｉｎ（ｆ）　＋　ｗ　＊　ｃｏｓ（ｆ）

        dblEpsDeg = 23.452294 - 0.0130125 * dblTu - 0.00000164 * dblTu ^ 2 + 0.000000503 * dblTu ^ 3
        dblEpsRad = dblEpsDeg * dblRad
        dblLl = dblUu
        ' Rotating about the x axis by the obliquity turns ecliptic axes into equatorial ones; l,
        ' m, n stays a unit vector.
        dblMm = dblVv * Math.Cos(dblEpsRad) - dblWw * Math.Sin(dblEpsRad)
        dblNn = dblVv * Math.Sin(dblEpsRad) + dblWw * Math.Cos(dblEpsRad)

        ' The quadrant fixes put right ascension in [0, 2π). If l is exactly 0, the division gives
        ' ±Infinity and Atan returns ±π/2 without an exception.
        dblSekiKei = Math.Atan(dblMm / dblLl)
        If dblLl < 0 Then dblSekiKei = dblSekiKei + dblPi
        If dblSekiKei < 0 Then dblSekiKei = dblSekiKei + 2 * dblPi

        ' n is the sine of the declination because the vector has length 1; the result lies in
        ' [−π/2, π/2].
        dblSekiI = Math.Asin(dblNn)

        '高度、方位の計算
        'ｓｔ１　＝　Ｋ＿Ｔｇ＿Ｒａｄ　－　赤経
        'ｓｔ２　＝　ｃｏｓ（ｓｔ１）
        'ｓｔ３　＝　ｓｉｎ（ｓｔ１）
        'ｓｔ４　＝　ｃｏｓ（MYLAT　＊　Rad）
        'ｓｔ５　＝　ｓｉｎ（MYLAT　＊　Rad）
        'ｓｔ６　＝　ｃｏｓ（赤緯）
        'ｓｔ７　＝　ｓｉｎ（赤緯）

        dblST1 = dblKTgRad - dblSekiKei
        dblST2 = Math.Cos(dblST1)
        dblST3 = Math.Sin(dblST1)
        dblST4 = Math.Cos(MYLATdeg * dblRad)
        dblST5 = Math.Sin(MYLATdeg * dblRad)
        dblST6 = Math.Cos(dblSekiI)
        dblST7 = Math.Sin(dblSekiI)

        '高度
        'ｓｔ８　＝　ｓｔ５　＊　ｓｔ７
        'ｓｔ９　＝　ｓｔ４　＊　ｓｔ６　＊　ｓｔ２
        'ｓｔ１０　＝　ｓｔ８　＋　ｓｔ９
        'Koudo　＝　ａｓｉｎ（ｓｔ１０）
        dblST8 = dblST5 * dblST7
        dblST9 = dblST4 * dblST6 * dblST2
        dblST10 = dblST8 + dblST9

        ' Altitude in radians above the horizon, from the site latitude MYLATdeg and the hour
        ' angle.
        dblST11 = Math.Asin(dblST10)

        '方位
        'ｓｔ１２　＝　－ｓｔ４　＊　ｓｔ７
        'ｓｔ１３　＝　ｓｔ５　＊　ｓｔ６　＊　ｓｔ２
        'ｓｔ１４　＝　ｓｔ１２　＋　ｓｔ１３
        'ｓｔ１６　＝　（ｓｔ６　＊　ｓｔ３）　／　ｓｔ１４
        'Houi　＝　ａｔａｎ（ｓｔ１６）
        dblST12 = -dblST4 * dblST7
        dblST13 = dblST5 * dblST6 * dblST2
        dblST14 = dblST12 + dblST13
        dblST15 = dblST6 * dblST3
        ' When st14 is exactly 0 the division gives ±Infinity and Atan returns ±π/2, which is
        ' still the east or west point. Only at the zenith, where st15 is also 0, is the result
        ' NaN.
        dblST16 = dblST15 / dblST14

        dblHoui = Math.Atan(dblST16)
        ' Atan gives an angle measured from the south, in (−π/2, π/2). st14 is the cosine of that
        ' azimuth times the cosine of the altitude. Adding π when st14 is positive, and 2π below
        ' when the result is negative, turns it into an azimuth from the north through the east,
        ' in [0, 2π). Check: for an object on the meridian to the south (hour angle 0, latitude
        ' above declination), st15 = 0 and st14 > 0, so the result is π.
        If dblST14 > 0 Then dblHoui = dblHoui + dblPi
        If dblHoui < 0 Then dblHoui = dblHoui + 2 * dblPi
    End Sub
    Public Function Distance() As Double
        ' Earth radius divided by the parallax in radians, the small-angle form of a / sin p.
        ' Worked number: Sp = 0.9507° = 0.016593 rad gives about 384,390 km.
        Distance = dblEaMeters / (dblSp * dblRad)
    End Function
    Public Function SekiKei() As Double
        SekiKei = dblSekiKei
    End Function
    Public Function SekiI() As Double
        SekiI = dblSekiI
    End Function
    Public Function High() As Double
        High = dblST11
    End Function
    Public Function Houi() As Double
        Houi = dblHoui
    End Function
    Public Function GreenwichSiderealTime() As Double
        ' Returns radians in [0, 2π), not hours.
        GreenwichSiderealTime = dblTgRad
    End Function
    Public Function Keido() As Double
        ' Right ascension minus the Greenwich sidereal angle. It is not wrapped, so the value lies
        ' between −2π and 2π.
        Keido = dblSekiKei - dblTgRad
    End Function
    Public Function EclipticLongitude() As Double
        EclipticLongitude = dblLs * dblRad
    End Function
    Public Function EclipticLatitude() As Double
        EclipticLatitude = dblBs * dblRad
    End Function
End Class
