''' <summary>
''' 軌道要素の読み込み(nasabare.txt)、ORBCalcu/ORBCalcu1、パス(AosLosM1)、太陽と、それを使うダイアログ(Form6, Form2, Form7)。
''' </summary>
Public Class OrbitTests

    Private Function Ini() As IniFile
        Return New IniFile(Application.StartupPath & "\GARTAFEN.INI")
    End Function

    ' 東京(東経、北緯)を自局にして要素を読み直す
    Private Sub Station()
        ' Re-reading the elements after setting Tokyo undoes any dblStElem rows an earlier test
        ' overwrote. intDiff = 0 keeps times in UTC.
        MYLOGdeg = 139.77 : MYLATdeg = 35.68 : MYALT = 40 : intMYLOG = 0 : intMYLAT = 0 : intDiff = 0
        LoadElements()
    End Sub

    ' 時刻 dat(UTC)の衛星 id の仰角(度)
    Private Function ElevAt(ByVal id As Integer, ByVal dat As Date) As Double
        ' Days since the MJD epoch give dblNowmjd directly. No zone offset is removed, so dat must
        ' be UTC.
        dblNowmjd = (dat - #11/17/1858#).TotalDays
        ORBCalcu1(id, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        Return dblStaELdeg
    End Function

    <Fact>
    Public Sub LoaderReadsShippedElementsAndClampsSatid()
        ' 99 is past the eight loaded sets, so the loader must clamp SATID to the last index, 7.
        ' It is set back to 0 at the end.
        Ini.SetIniString("SELECT", "SATID", "99")
        Station()
        Assert.Equal(8, intSTmax)
        Assert.Equal(7, intSTid)
        Assert.Equal("ISS (ZARYA)", strStName(0))
        Assert.Equal("QO-100", strStName(7))
        Assert.Equal(2026.0#, dblStElem(0, 0))
        ' Column 0 is the epoch year, column 1 the epoch day and column 4 the eccentricity as a
        ' plain fraction. lngStRev holds the revolution number.
        Assert.Equal(345.51736111, dblStElem(0, 1))
        Assert.Equal(0.0003871, dblStElem(0, 4))
        Assert.Equal(-0.00000041, dblStElem(1, 8))
        Assert.Equal(60318L, lngStRev(0))
        Ini.SetIniString("SELECT", "SATID", "0")
    End Sub

    ' 半径 7000 km の赤道円軌道。元期 J2000.0 (GMST 280.46062°)に西経 100° の真上にいる
    <Fact>
    Public Sub CircularEquatorialOrbitSeenFromBelowAndAside()
        Station()
        Dim a As Double = 7000000.0#
        ' Index 7 is the mean motion in revolutions per day, about 14.82 for a = 7000 km. Index 6
        ' is the only nonzero angle, so with zero eccentricity and inclination the satellite sits
        ' at 280.46062° − 100° = 180.46062° of right ascension, above 100° W.
        Dim elem() As Double = {2000, 1.5, 0, 0, 0, 0, 180.46062, Math.Sqrt(398600441800000.0# / a ^ 3) * 86400 / (2 * Math.PI), 0}
        For k As Integer = 0 To 8
            dblStElem(0, k) = elem(k)
        Next
        ' 51544.5 is the MJD of J2000.0, so no time has passed since the epoch.
        dblNowmjd = 51544.5

        ' 真下(ベッセル楕円体の赤道半径 6377397.155 m)
        ORBCalcu1(0, 100, 0, 0, 1, 0)
        Assert.Equal(-100.0#, MYLOGtdeg)
        Assert.Equal(260.0#, STLOGrad * dblDeg, 2)
        Assert.Equal(0.0#, STLATrad * dblDeg, 2)
        Assert.Equal(a - 6377397.155, STALT, 0)
        Assert.Equal(a - 6377397.155, Er, 0)
        Assert.Equal(90.0#, dblStaELdeg, 2)
        Assert.Equal(0.0#, dblRSpeed, 0)

        ' 10° 東(西経 90°): 衛星は西に見え、東へ回ってくるので近づく
        Dim R As Double = 6377397.155, d As Double = 10 * dblRad
        ' The law of cosines over the 10° central angle gives about 1321 km from station to
        ' satellite.
        Dim rng As Double = Math.Sqrt(R ^ 2 + a ^ 2 - 2 * R * a * Math.Cos(d))
        ORBCalcu1(0, 90, 0, 0, 1, 0)
        ' 恒星時の式の差(約 0.0003°)で距離が数十 m ずれる
        Assert.InRange(Er, rng - 100, rng + 100)
        Assert.Equal(Math.Atan2(Math.Cos(d) - R / a, Math.Sin(d)) * dblDeg, dblStaELdeg, 2)
        Assert.Equal(270.0#, dblStaAZdeg, 2)
        ' This is the satellite's angular rate minus Earth's sidereal rate, about 1.005e-3 rad/s.
        ' Differentiating the range formula gives about −5.9 km/s, negative because the distance
        ' is shrinking.
        Dim w As Double = Math.Sqrt(398600441800000.0# / a ^ 3) - 2 * Math.PI * 1.00273791 / 86400
        Assert.Equal(-R * a * Math.Sin(d) * w / rng, dblRSpeed, 0)
    End Sub

    <Fact>
    Public Sub UncomputableSetGivesNegativeAltitude()
        Station()
        dblNowmjd = 61390
        ' Eccentricity 1.2 describes no closed orbit, and ORBCalcu1 must report it with a negative
        ' altitude.
        dblStElem(2, 4) = 1.2
        ORBCalcu1(2, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        Assert.True(STALT < 0)
        STALT = 0
        ' STALT was reset, so this assert rests on this call alone. Id intSTmax is one past the
        ' last loaded set.
        ORBCalcu1(intSTmax, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        Assert.True(STALT < 0)
    End Sub

    <Fact>
    Public Sub AosLosM1FindsThePassAndKeepsIt()
        Station()
        AosLosM1(0, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        Assert.True(booSTrise_M)
        Dim datAos As Date = strAOS_M, datLos As Date = strLOS_M
        Assert.True(datLos > DateTime.UtcNow And datLos > datAos)
        ' Each ElevAt leaves its range rate in dblRSpeed, so the sign checks read that instant:
        ' approaching just after AOS and receding just before LOS.
        Assert.True(ElevAt(0, datAos.AddSeconds(-1)) <= 0)
        Assert.True(ElevAt(0, datAos.AddSeconds(1)) > 0)
        Assert.True(dblRSpeed < 0)
        Assert.True(ElevAt(0, datLos.AddSeconds(-1)) > 0)
        Assert.True(dblRSpeed > 0)
        Assert.True(ElevAt(0, datLos) <= 0)
        ' With strAOS_M emptied, a second search must give the same AOS.
        strAOS_M = ""
        AosLosM1(0, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        Assert.Equal(datAos, CDate(strAOS_M))
    End Sub

    ' ブエノスアイレス(西経 58.38°、南緯 34.60°)、2026/12/21 16:00 UTC の太陽(別の略算で 78.69°)
    <Fact>
    Public Sub SunElevationAtWesternSouthernStation()
        ' The magnitudes stay positive; intMYLOG = 1 and intMYLAT = 1 make them west and south.
        ' SunMoon must leave MYLOGdeg as given.
        MYLOGdeg = 58.38 : MYLATdeg = 34.6 : intMYLOG = 1 : intMYLAT = 1
        SunMoon("2026", "12", "21", "16", "00", "00")
        Assert.Equal(78.69, dblSunELrad * dblDeg, 1)
        Assert.Equal(58.38, MYLOGdeg)
    End Sub

    <Fact>
    Public Sub Form6PicksSatellite()
        Station()
        intSTid = 0
        Dim f As New Form6
        f.Show()
        ' Choosing index 3 must save SATID, switch intSTid and recompute the orbit, which the
        ' eccentricity, altitude and rise flag then show.
        f.ListBox1.SelectedIndex = 3
        f.Button1.PerformClick()
        Assert.Equal("3", Ini.GetIniString("SELECT", "SATID"))
        Assert.Equal(3, intSTid)
        Assert.Equal(dblStElem(3, 4), dblECCEN)
        Assert.True(STALT > 400000)
        Assert.True(booSTrise_1)
        Ini.SetIniString("SELECT", "SATID", "0")
    End Sub

    <Fact>
    Public Sub Form2ShowsElementsOfCurrentSatellite()
        Station()
        intSTid = 1
        Dim f As New Form2
        f.Show()
        Assert.Equal("AO-07", f.Label1.Text)
        Assert.Equal("2026", f.Label2.Text)
        Assert.Equal("101.9952", f.Label4.Text)
        Assert.Equal("0.0012407", f.Label6.Text)
        Assert.Equal("12.53696371", f.Label9.Text)
        Assert.Equal("38512", f.Label11.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Form7ShowsOrbCalcuValues()
        Station()
        intSTid = 0
        dblNowmjd = 61390.25
        ORBCalcu()
        Dim f As New Form7
        f.Show()
        Assert.Equal("ISS (ZARYA)", f.Label40.Text)
        Assert.Equal(CStr(STALT), f.Label43.Text)
        Assert.Equal(CStr(Er), f.Label30.Text)
        Assert.Equal(CStr(dblStaELdeg), f.Label34.Text)
        f.Close()
    End Sub

End Class
