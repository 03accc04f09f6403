''' <summary>
''' Keeps the program-wide state in public fields and computes satellite geometry into them.
''' LoadElements fills strStName, dblStElem and lngStRev from the element file. ORBCalcu1 takes one
''' satellite, the UTC time already placed in dblNowmjd, and an observer. From these it writes
''' position, azimuth, elevation, range, range rate, subpoint, phase and orbit number into fields
''' that the next call overwrites. AosLosM1 finds a pass by calling ORBCalcu1 repeatedly through
''' Elev and Edge, caches the result, and recomputes the original time before returning.
''' LoadElements must run first.
''' </summary>
Module Module1

    ' 定数
    Public Const dblPi As Double = Math.PI
    Public Const dblRad As Double = dblPi / 180.0#
    Public Const dblDeg As Double = 180.0# / dblPi
    Public Const dblEa As Double = 6378.14 ' 地球の赤道半径(km)

    ' 衛星の軌道要素
    Public intSTmax As Integer
    Public intSTid As Integer
    Public strStName() As String
    Public dblStElem(,) As Double
    Public lngStRev() As Long
    Public dblStRevx As Double
    Public strABC As String

    ' 観測点(自局)
    Public MYCALL, YOURNAME, TIMEzone, strQTH As String
    Public MYLOGdeg, MYLATdeg, MYALT, MYLOGtdeg, MYLATtdeg As Double
    Public intMYLOG, intMYLAT, intDiff As Integer
    Public booMYQTH As Boolean
    Public MYCALL1, MYCALL2, MYCALL3, TIMEzone1, TIMEzone2, TIMEzone3 As String
    Public MYLOGdeg1, MYLOGdeg2, MYLOGdeg3, MYLATdeg1, MYLATdeg2, MYLATdeg3, MYALT1, MYALT2, MYALT3 As Double
    Public intMYLOG1, intMYLOG2, intMYLOG3, intMYLAT1, intMYLAT2, intMYLAT3, intDiff1, intDiff2, intDiff3 As Integer

    ' 観測点(都市)
    Public CityName01, CityName02, CityName03, CityName04, CityName05 As String
    Public LOGdeg01, LOGdeg02, LOGdeg03, LOGdeg04, LOGdeg05 As Double
    Public LATdeg01, LATdeg02, LATdeg03, LATdeg04, LATdeg05 As Double
    Public ALT01, ALT02, ALT03, ALT04, ALT05 As Double
    Public intLOG01, intLOG02, intLOG03, intLOG04, intLOG05 As Integer
    Public intLAT01, intLAT02, intLAT03, intLAT04, intLAT05 As Integer
    Public booMULTI As Boolean

    ' 時刻
    Public dblNowmjd, dblEPOCHmjd, dblTIMEmjd As Double
    Public strJST, strUTC As String

    ' 算出値
    Public dblINCrad, dblECCEN, dblMM_1, dblMArad_1, dblSMA, dblRAANrad_1, dblAPrad_1 As Double
    Public dblEArad, dblTArad, dblRV, dblXop, dblYop As Double
    Public Xgec, Ygec, Zgec, dblGMSTrad, Xggc, Yggc, Zggc, Xjgc, Yjgc, Zjgc As Double
    Public KXjgc, KYjgc, KZjgc, Xr, Yr, Zr, Er As Double
    Public dblStaAZrad, dblStaELrad, dblStaAZdeg, dblStaELdeg, MA As Double
    Public STLOGrad, STLATrad, STALT As Double
    Public dblSunAZrad, dblSunELrad, dblMoonAZrad, dblMoonELrad As Double
    Public dblRSpeed As Double ' 距離変化率(m/s)、遠ざかる時が正

    ' マルチ衛星
    Public intSTid_M0, intSTid_M1, intSTid_M2, intSTid_M3, intSTid_M4, intSTid_M5, intSTid_MX As Integer
    Public strAOSms_M0, strAOSms_M1, strAOSms_M2, strAOSms_M3, strAOSms_M4, strAOSms_M5 As String
    Public strLOSms_M0, strLOSms_M1, strLOSms_M2, strLOSms_M3, strLOSms_M4, strLOSms_M5 As String
    Public booSTrise_M, booSTrise_A, booSTrise_232 As Boolean
    Public strAOS_M, strLOS_M As String

    ' ローテーター
    Public strCOMno, strPARITY, strRtype, strMetxt As String
    Public intBAURATE, intDATA, intSTOP, intVDET_AZ, intVDET_EL, intADJaz, intADJel As Integer
    Public bo3645, bons, rdxa As Boolean

    ' CAT
    Public strCOMno_1, strPARITY_1 As String
    Public intBAURATE_1, intDATA_1, intSTOP_1 As Integer

    ' ドップラー
    Public booDop As Boolean
    Public intTmin, intTmax, intTtyp As Integer
    Public intTB1_tx0, intTB1_tx1, intTB1_tx2, intTB1_tx3 As Integer
    Public intTB2_trx0, intTB2_trx1, intTB2_trx2, intTB2_trx3 As Integer
    Public intTB2_rx0, intTB2_rx1, intTB2_rx2, intTB2_rx3 As Integer

    ' 次のパス(AosLos1 の結果、UTC)
    Public booSTrise_1 As Boolean
    Public strAOS_1, strLOS_1 As String

    ' 地図
    Public strMap, strMark As String
    Public dblDia As Double

    ' 地心重力定数(m^3/s^2)と地球の自転角速度(rad/s)
    Private Const dblGM As Double = 398600441800000.0#
    Private Const dblWe As Double = 0.0000729211515#

    ' パス探索の刻みと範囲(秒)
    Private Const intStep As Integer = 30
    ''' <summary>
    ''' Edge looks at most 172,800 s (two days) ahead or back in 30 s steps, up to 5,760 orbit
    ''' evaluations before refining to the second.
    ''' </summary>
    Private Const intSpan As Integer = 172800

    ' AosLosM1 が見つけたパス(衛星と観測点ごと): AOS, LOS, 探し直す時刻(UTC)
    Private dicPass As New Dictionary(Of String, Date())

    ' 軌道要素ファイル(nasabare.txt)を読み込む
    Public Sub LoadElements()
        Dim lstLine As New List(Of String)
        Dim strL1, strL2 As String
        Dim i As Integer

        ' 衛星名、1行目、2行目の3行で1衛星
        For Each strL1 In System.IO.File.ReadAllLines(Application.StartupPath & "\nasabare.txt")
            If strL1.Trim() <> "" Then lstLine.Add(strL1)
        Next
        ' Lines are taken in threes after blank lines are removed; a trailing group of one or two
        ' lines is ignored.
        intSTmax = lstLine.Count \ 3
        ReDim strStName(intSTmax - 1), lngStRev(intSTmax - 1), dblStElem(intSTmax - 1, 8)

        ' Columns follow the NORAD two-line element format; slots are 0 epoch year, 1 epoch day, 2
        ' inclination, 3 RAAN, 4 eccentricity, 5 argument of perigee, 6 mean anomaly, 7 mean
        ' motion in rev/day, 8 half the first derivative of mean motion.
        For i = 0 To intSTmax - 1
            strStName(i) = lstLine(i * 3).Trim()
            strL1 = lstLine(i * 3 + 1) : strL2 = lstLine(i * 3 + 2)
            ' 元期の年は2桁: 57〜99 は 19xx 年、00〜56 は 20xx 年
            dblStElem(i, 0) = Val(Mid(strL1, 19, 2)) + If(Val(Mid(strL1, 19, 2)) < 57, 2000, 1900)
            dblStElem(i, 1) = Val(Mid(strL1, 21, 12))
            dblStElem(i, 2) = Val(Mid(strL2, 9, 8))
            dblStElem(i, 3) = Val(Mid(strL2, 18, 8))
            ' 離心率は小数点を省いて書かれている
            dblStElem(i, 4) = Val("0." & Mid(strL2, 27, 7))
            dblStElem(i, 5) = Val(Mid(strL2, 35, 8))
            dblStElem(i, 6) = Val(Mid(strL2, 44, 8))
            dblStElem(i, 7) = Val(Mid(strL2, 53, 11))
            dblStElem(i, 8) = Val(Mid(strL1, 34, 10))
            lngStRev(i) = Val(Mid(strL2, 64, 5))
        Next i
        ' Cached passes were found with the old elements, so they are thrown away.
        dicPass.Clear()

        ' 衛星の選択(Form6 が書く)
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        intSTid = Val(ini.GetIniString("SELECT", "SATID"))
        ' Val of a missing or non-numeric SATID is 0, and the two clamps keep the index inside the
        ' loaded list.
        If intSTid > intSTmax - 1 Then intSTid = intSTmax - 1
        If intSTid < 0 Then intSTid = 0
    End Sub

    ' 衛星 intSTid と自局の算出値
    Public Sub ORBCalcu()
        ORBCalcu1(intSTid, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
    End Sub

    ' 衛星 id と観測点(ew, ns: 1 = 西経、南緯)の dblNowmjd(UTC)の算出値。計算できないときは STALT = -1
    Public Sub ORBCalcu1(ByVal id As Integer, ByVal lonDeg As Double, ByVal latDeg As Double, ByVal altM As Double, ByVal ew As Integer, ByVal ns As Integer)
        ' 西経と南緯は負
        If ew = 1 Then lonDeg = -lonDeg
        If ns = 1 Then latDeg = -latDeg
        MYLOGtdeg = lonDeg : MYLATtdeg = latDeg

        Try
            dblEPOCHmjd = New JulianDateConverter(CInt(dblStElem(id, 0)), dblStElem(id, 1)).ToModifiedJulianDate()
            ' Days since the element epoch; negative when dblNowmjd lies before the epoch.
            dblTIMEmjd = dblNowmjd - dblEPOCHmjd
            dblINCrad = dblStElem(id, 2) * dblRad
            dblECCEN = dblStElem(id, 4)
            ' 平均近点角が n0・t + (ṅ/2)・t² 回転だけ進むように
            dblMM_1 = dblStElem(id, 7) + dblStElem(id, 8) * dblTIMEmjd
            ' 楕円軌道でなければ KeplerSolver が収束しない
            If dblECCEN < 0 Or dblECCEN >= 1 Or dblMM_1 <= 0 Then STALT = -1 : Exit Sub
            ' Kepler's third law with n converted from rev/day to rad/s: 15 rev/day gives n ≈
            ' 0.0010908 rad/s and a ≈ 6,945,000 m.
            dblSMA = (dblGM / (dblMM_1 * 2 * dblPi / 86400) ^ 2) ^ (1 / 3)
            dblMArad_1 = New MeanAnomalyCalculator(dblMM_1, dblStElem(id, 6), dblTIMEmjd).MAnomaly()
            ' RAAN and argument of perigee for the current time are derived from their epoch
            ' values, the semi-major axis, the inclination and the elapsed days.
            Dim pert As New OrbitalPerturbation(dblStElem(id, 3), dblStElem(id, 5), dblSMA, dblINCrad, dblTIMEmjd)
            dblRAANrad_1 = pert.RightAAN()
            dblAPrad_1 = pert.ArgP()
            dblEArad = New KeplerSolver(dblMArad_1, dblECCEN).EAnomaly()
            dblTArad = New TrueAnomalyCalculator(dblECCEN, dblEArad).TrueA()
            dblRV = New OrbitalRadiusCalculator(dblSMA, dblECCEN, dblEArad).RVector()
            dblXop = dblRV * Math.Cos(dblTArad)
            dblYop = dblRV * Math.Sin(dblTArad)
            Dim eci As New PerifocalToEci(dblXop, dblYop, dblRAANrad_1, dblAPrad_1, dblINCrad)
            Xgec = eci.PositionX() : Ygec = eci.PositionY() : Zgec = eci.PositionZ()
            dblGMSTrad = New SiderealTime(dblEPOCHmjd, dblTIMEmjd).GreenwichSiderealRadians()
            Dim grw As New GreenwichRotation(Xgec, Ygec, Zgec, dblGMSTrad)
            Xggc = grw.GreenwichX() : Yggc = grw.GreenwichY() : Zggc = grw.GreenwichZ()
            ' G系とJ系(ベッセル楕円体)の原点のずれ(1km 未満)は無視する
            Xjgc = Xggc : Yjgc = Yggc : Zjgc = Zggc
            Dim kyk As New GeodeticToEcef(lonDeg, latDeg, altM)
            KXjgc = kyk.EcefXMeters() : KYjgc = kyk.EcefYMeters() : KZjgc = kyk.EcefZMeters()
            ' LookAngles に渡す Xr, Yr, Zr を先に求める
            Xr = Xjgc - KXjgc : Yr = Yjgc - KYjgc : Zr = Zjgc - KZjgc
            Er = Math.Sqrt(Xr ^ 2 + Yr ^ 2 + Zr ^ 2)
            Dim look As New LookAngles(Xr, Yr, Zr, lonDeg, latDeg)
            dblStaAZrad = look.GetAzimuth() : dblStaELrad = look.GetElevation()
            dblStaAZdeg = dblStaAZrad * dblDeg : dblStaELdeg = dblStaELrad * dblDeg

            ' 距離変化率: 軌道面の速度を G系へ回し、自転の分を引いて視線方向へ射影する
            Dim dblVp As Double = Math.Sqrt(dblGM / (dblSMA * (1 - dblECCEN ^ 2)))
            Dim vop As New PerifocalToEci(-dblVp * Math.Sin(dblTArad), dblVp * (dblECCEN + Math.Cos(dblTArad)), dblRAANrad_1, dblAPrad_1, dblINCrad)
            Dim vgr As New GreenwichRotation(vop.PositionX(), vop.PositionY(), vop.PositionZ(), dblGMSTrad)
            dblRSpeed = (Xr * (vgr.GreenwichX() + dblWe * Yggc) + Yr * (vgr.GreenwichY() - dblWe * Xggc) + Zr * vgr.GreenwichZ()) / Er

            Dim geo As New GeodeticConverter(Xjgc, Yjgc, Zjgc)
            ' STALT also serves as the failure flag, set to -1 by the early exit and by the Catch.
            STLOGrad = geo.Keido() : STLATrad = geo.Latitude() : STALT = geo.Height()
            ' AMSAT 式のフェーズ(0〜256)
            MA = dblMArad_1 / (2 * dblPi) * 256
            ' 周回番号は昇交点で増える
            Dim dblU As Double = (dblStElem(id, 5) + dblStElem(id, 6)) / 360
            dblStRevx = lngStRev(id) + dblU - Int(dblU) + dblStElem(id, 7) * dblTIMEmjd + dblStElem(id, 8) * dblTIMEmjd ^ 2
        Catch ex As Exception
            ' Any exception in the helper classes is reported the same way as a non-elliptic
            ' orbit.
            STALT = -1
        End Try
    End Sub

    ' 衛星 intSTid の現在または次のパス
    Public Sub AosLos1()
        AosLosM1(intSTid, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        booSTrise_1 = booSTrise_M : strAOS_1 = strAOS_M : strLOS_1 = strLOS_M
    End Sub

    ' 衛星 id の現在または次のパス(UTC)。LOS を過ぎるまでは前に見つけたパスを返す
    Public Sub AosLosM1(ByVal id As Integer, ByVal lonDeg As Double, ByVal latDeg As Double, ByVal altM As Double, ByVal ew As Integer, ByVal ns As Integer)
        ' The key includes the observer, so the same satellite seen from different places is
        ' searched and cached separately.
        Dim strKey As String = id & "," & lonDeg & "," & latDeg & "," & altM & "," & ew & "," & ns
        Dim datNow As Date = DateTime.UtcNow
        Dim datP() As Date = Nothing

        ' datP holds AOS, LOS and recheck time; a new search runs only for a new key or once the
        ' recheck time has passed, which for a found pass is its LOS.
        If Not dicPass.TryGetValue(strKey, datP) OrElse datNow > datP(2) Then
            Dim dblSave As Double = dblNowmjd
            ' Dropping the sub-second ticks puts every Edge result on a whole second.
            Dim datT As Date = datNow.AddTicks(-(datNow.Ticks Mod TimeSpan.TicksPerSecond))
            Dim datAos, datLos As Date
            If Elev(id, datT, lonDeg, latDeg, altM, ew, ns) > 0 Then
                ' 見えている: AOS は過去
                datAos = Edge(id, datT, -1, True, lonDeg, latDeg, altM, ew, ns)
                datLos = Edge(id, datT, 1, True, lonDeg, latDeg, altM, ew, ns)
            Else
                ' Forward with booUp False returns the last second still below, so one second
                ' later is the AOS, and the LOS search starts from there.
                datAos = Edge(id, datT, 1, False, lonDeg, latDeg, altM, ew, ns)
                If datAos <> Date.MinValue Then
                    datAos = datAos.AddSeconds(1)
                    datLos = Edge(id, datAos, 1, True, lonDeg, latDeg, altM, ew, ns)
                End If
            End If
            If datAos = Date.MinValue Or datLos = Date.MinValue Then
                ' 見つからなければ1時間後に探し直す
                datP = New Date() {Date.MinValue, Date.MinValue, datNow.AddHours(1)}
            Else
                ' LOS は沈んだ最初の秒
                datLos = datLos.AddSeconds(1)
                datP = New Date() {datAos, datLos, datLos}
            End If
            dicPass(strKey) = datP
            ' 探索で変えた算出値を元の時刻に戻す
            dblNowmjd = dblSave
            ORBCalcu1(id, lonDeg, latDeg, altM, ew, ns)
        End If

        ' False only when no pass was found, since both times are then Date.MinValue.
        booSTrise_M = datP(1) > datP(0)
        strAOS_M = Format(datP(0), "yyyy/MM/dd HH:mm:ss")
        strLOS_M = Format(datP(1), "yyyy/MM/dd HH:mm:ss")
    End Sub

    ' 時刻 datT(UTC)の衛星の仰角(度)。計算できないときは -90
    Private Function Elev(ByVal id As Integer, ByVal datT As Date, ByVal lonDeg As Double, ByVal latDeg As Double, ByVal altM As Double, ByVal ew As Integer, ByVal ns As Integer) As Double
        ' MJD of the date plus the time of day as a fraction, e.g. 06:00:00 adds 0.25.
        dblNowmjd = New MjdConverter(datT.Year, datT.Month, datT.Day).YearMonthDayToMjd() + datT.TimeOfDay.TotalSeconds / 86400
        ORBCalcu1(id, lonDeg, latDeg, altM, ew, ns)
        ' A failed computation reads as -90, below the horizon, so Edge treats it as the satellite
        ' being down.
        If STALT < 0 Then Return -90
        Return dblStaELdeg
    End Function

    ' datT から intDir(1 = 未来、-1 = 過去)へ進み、仰角が正(booUp)のままである最後の秒。探索範囲に無ければ Date.MinValue
    Private Function Edge(ByVal id As Integer, ByVal datT As Date, ByVal intDir As Integer, ByVal booUp As Boolean, ByVal lonDeg As Double, ByVal latDeg As Double, ByVal altM As Double, ByVal ew As Integer, ByVal ns As Integer) As Date
        Dim i As Integer
        ' The first 30 s sample in the other state ends the coarse scan; i steps back 30 s to a
        ' sample still in state booUp and the 1 s loop walks forward. E.g. with the last up second
        ' at 74 s, the scan stops at 90, i returns to 60, climbs to 74, and datT + 74 s is
        ' returned.
        For i = intStep To intSpan Step intStep
            If (Elev(id, datT.AddSeconds(intDir * i), lonDeg, latDeg, altM, ew, ns) > 0) <> booUp Then
                ' 粗い刻みで越えたので1秒刻みで詰める
                i -= intStep
                Do While (Elev(id, datT.AddSeconds(intDir * (i + 1)), lonDeg, latDeg, altM, ew, ns) > 0) = booUp
                    i += 1
                Loop
                Return datT.AddSeconds(intDir * i)
            End If
        Next i
        ' Reached when the elevation keeps the same sign for the whole two days.
        Return Date.MinValue
    End Function

    ' 太陽と月の方位・高度(UTC の年月日時分秒、自局 MYLOGdeg, MYLATdeg)
    Public Sub SunMoon(ByVal nen As String, ByVal gatu As String, ByVal niti As String, ByVal ji As String, ByVal fun As String, ByVal byou As String)
        ' SunPosition と MoonPosition は東経・北緯を正として読むので、その間だけ西経・南緯を負にする
        Dim dblLog As Double = MYLOGdeg, dblLat As Double = MYLATdeg
        If intMYLOG = 1 Then MYLOGdeg = -MYLOGdeg
        If intMYLAT = 1 Then MYLATdeg = -MYLATdeg
        Dim sun As New SunPosition(nen, gatu, niti, ji, fun, byou)
        dblSunAZrad = sun.Houi() : dblSunELrad = sun.High()
        Dim moon As New MoonPosition(nen, gatu, niti, ji, fun, byou)
        dblMoonAZrad = moon.Houi() : dblMoonELrad = moon.High()
        MYLOGdeg = dblLog : MYLATdeg = dblLat
    End Sub

End Module
