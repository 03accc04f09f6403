''' <summary>
''' For one date and time, builds an ecliptic longitude and a distance from periodic series, rotates
''' that direction into equatorial angles, and then derives altitude and azimuth. Everything runs
''' inside the constructor, and the accessors only return stored results. The parsed date feeds two
''' separate day counts: a modified Julian date that drives sidereal time and the tilt angle, and a
''' count from 1900 that drives the series. The outer values MYLOGdeg and MYLATdeg are read only
''' during construction, so they must be set before New; later changes to them do not update any
''' result.
''' </summary>
Public Class SunPosition

    Dim dblW0 As Double
    Dim dblW As Double
    Dim dblF As Double
    Dim dblY As Double
    Dim dblX As Double
    Dim dblR As Double
    Dim dblS As Double
    Dim dblZ As Double
    Dim dblT As Double
    Dim dblU As Double
    Dim dblA As Double
    Dim dblJ As Double
    Dim dblsinJ As Double
    Dim dblcosJ As Double
    Dim dblAsinJ(19) As Double
    Dim dblAcosJ(4) As Double
    Dim i As Integer
    Dim dblLs As Double
    Dim dblq As Double
    Dim dblRs As Double
    Dim dblUu As Double
    Dim dblVv As Double
    Dim dblWw As Double
    Dim dblLl As Double
    Dim dblMm As Double
    Dim dblNn As Double
    Dim dblBetta As Double
    Dim dblLambda As Double
    Dim dblEpsDeg As Double
    Dim dblEpsRad As Double
    Dim dblCmjd As Double
    Dim dblLt As Double
    Dim dblTu As Double
    Dim dblTg0 As Double
    Dim dblTg As Double
    Dim dblTgRad As Double
    Dim dblKTgRad As Double
    Dim dblSekiKei As Double
    Dim dblSekiI As Double
    Dim dblST1 As Double
    Dim dblST2 As Double
    Dim dblST3 As Double
    Dim dblST4 As Double
    Dim dblST5 As Double
    Dim dblST6 As Double
    Dim dblST7 As Double
    Dim dblST8 As Double
    Dim dblST9 As Double
    Dim dblST10 As Double
    Dim dblST11 As Double
    Dim dblST12 As Double
    Dim dblST13 As Double
    Dim dblST14 As Double
    Dim dblST15 As Double
    Dim dblST16 As Double
    Dim dblST17 As Double
    Dim dblST18 As Double

    Dim dblHoui As Double
    Dim dblKoudo As Double
    Dim intY As Integer
    Dim intMo As Integer
    Dim intD As Integer
    Dim intH As Integer
    Dim intMi As Integer
    Dim intS As Integer
    Dim intMth As Integer
    Dim intYer As Integer

    Public Sub New(ByVal nen As String, ByVal gatu As String, ByVal niti As String, _
        ByVal ji As String, ByVal fun As String, ByVal byou As String)

        ' Val reads the leading number of each string and gives 0 when there is none, so
        ' unreadable text becomes zeros instead of an error. CInt then rounds any fraction.
        intY = CInt(Val(nen))
        intMo = CInt(Val(gatu))
        intD = CInt(Val(niti))
        intH = CInt(Val(ji))
        intMi = CInt(Val(fun))
        intS = CInt(Val(byou))

        ' W0 counts four-year groups since 1900, and F is its fraction. R = Int(1 − F) is 1 only
        ' when year − 1900 is a multiple of 4, and Y = Int(365.25·(year − 1900)) counts whole days
        ' since then.
        dblW0 = (intY - 1900) / 4

        dblW = Int(dblW0)

        dblF = dblW0 - dblW

        dblY = 1461 * dblW0

        dblY = Int(dblY)

        ' X is 0 for January and February and 1 for later months. So dblZ subtracts either R, the
        ' leap day Y already counted before it happened, or S, the month-length correction.
        dblX = (intMo + 7) / 10

        dblX = Int(dblX)

        dblR = 1 - dblF

        dblR = Int(dblR)

        dblS = 0.44 * (intMo + 4.4)

        dblS = Int(dblS)


        intMth = intMo
        intYer = intY

        ' Treating January and February as months 13 and 14 of the previous year lets the
        ' 30.59-day month term run without a leap test. For 2000-01-01 the sum is 730134 + 4 − 19
        ' + 336 + 1 − 678912 = 51544.
        If intMo = 1 Or intMo = 2 Then

            intMth = intMo + 12
            intYer = intY - 1

        End If

        dblCmjd = Int(365.25 * intYer) + Int(intYer / 400) - Int(intYer / 100) + _
            Int(30.59 * (intMth - 2)) + intD - 678912

        dblCmjd = dblCmjd + (intH * 3600 + intMi * 60 + intS) / 86400

        dblLt = dblCmjd - Int(dblCmjd)

        ' dblTu is Julian centuries since MJD 15019.5, counted from the date at 0h. The same value
        ' later drives the tilt angle.
        dblTu = Int(dblCmjd) - 15019.5

        dblTu = dblTu / 36525

        ' These are the same steps as SiderealTime: wrap the 0h value to a day fraction, add the
        ' elapsed day fraction scaled by 1.00273791, wrap again, and convert the fraction to
        ' radians.
        dblTg0 = (23925.836 + 8640184.542 * dblTu + 0.0929 * dblTu ^ 2) / 86400

        dblTg0 = dblTg0 - Int(dblTg0)

        dblTg = dblTg0 + dblLt + (dblLt * 0.00273791)

        dblTg = dblTg - Int(dblTg)

        dblTgRad = (dblTg - Int(dblTg)) * 360 * dblRad

        ' Shifting by MYLOGdeg gives the sidereal angle used for the hour angle below. It is not
        ' wrapped, so it can exceed a full turn.
        dblKTgRad = dblTgRad + MYLOGdeg * dblRad

        ' January 1 gives 31 + 1 = 32 beyond Y, and March 1 gives 93 + 1 − Int(3.256) = 91, which
        ' is 59 days later. When R = 1, January drops one more day, making the gap 60.
        dblZ = dblY + 31 * intMo + intD + (dblX - 1) * dblR - dblX * dblS - 27424

        ' dblU is the time of day in days plus (year − 1930) seconds. dblT then divides the total
        ' day count by 365.25 to give years.
        dblU = intH / 24 + intMi / 1440 + intS / 86400 + (intY - 1930) / 86400

        dblT = (dblZ + dblU) / 365.25

        dblT = dblT + (0.0317 * dblT + 1.43) * 0.000001

        ' Element 0 holds the linear term, not a sine. Elements 1 to 19 each add
        ' amplitude·sin(phase + rate·T) in degrees.
        dblAsinJ(0) = 279.0358 + 360.00769 * dblT

        dblA = 1.9159 - 0.00005 * dblT

        dblJ = 356.531 + 359.991 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(1) = dblA * dblsinJ

        dblA = 0.02

        dblJ = 353.06 + 719.981 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(2) = dblA * dblsinJ

        dblA = -0.0048

        dblJ = 248.64 - 19.341 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(3) = dblA * dblsinJ

        dblA = 0.002

        dblJ = 285 + 329.64 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(4) = dblA * dblsinJ

        dblA = 0.0018

        dblJ = 334.2 - 4452.67 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(5) = dblA * dblsinJ

        dblA = 0.0018

        dblJ = 293.7 - 0.2 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(6) = dblA * dblsinJ

        dblA = 0.0015

        dblJ = 242.4 + 450.37 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(7) = dblA * dblsinJ


        dblA = 0.0013

        dblJ = 211.1 + 225.18 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(8) = dblA * dblsinJ

        dblA = 0.0008

        dblJ = 208 + 659.29 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(9) = dblA * dblsinJ

        dblA = 0.0007

        dblJ = 53.5 + 90.38 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(10) = dblA * dblsinJ

        dblA = 0.0007

        dblJ = 12.1 - 30.35 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(11) = dblA * dblsinJ

        dblA = 0.0006

        dblJ = 239.1 + 337.18 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(12) = dblA * dblsinJ

        dblA = 0.0005

        dblJ = 10.1 - 1.5 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(13) = dblA * dblsinJ

        dblA = 0.0005

        dblJ = 99.1 - 22.81 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(14) = dblA * dblsinJ

        dblA = 0.0004

        dblJ = 264.8 + 315.56 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(15) = dblA * dblsinJ

        dblA = 0.0004

        dblJ = 233.8 + 299.3 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(16) = dblA * dblsinJ

        dblA = -0.0004

        dblJ = 198.1 + 720.02 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(17) = dblA * dblsinJ

        dblA = 0.0003

        dblJ = 349.6 + 1079.97 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(18) = dblA * dblsinJ

        dblA = 0.0003

        dblJ = 241.2 - 44.43 * dblT

        dblsinJ = Math.Sin(dblJ * dblRad)

        dblAsinJ(19) = dblA * dblsinJ

        ' dblLs starts at 0 in each new instance and the constructor runs once, so the 20 terms
        ' are summed once.
        For i = 0 To 19

            dblLs = dblAsinJ(i) + dblLs

        Next i

        ' Int floors, so this wraps either sign into [0, 360); for example, 725.3 becomes 5.3 and
        ' −10 becomes 350.
        dblLs = dblLs - 360 * Int(dblLs / 360)

        ' The cosine series sums into dblq, whose power of ten becomes dblRs. Element 0 also
        ' carries a constant 0.00003.
        dblA = -0.007261 + 0.0000002 * dblT

        dblJ = 356.53 + 359.991 * dblT

        dblcosJ = Math.Cos(dblJ * dblRad)

        dblAcosJ(0) = dblA * dblcosJ + 0.00003

        dblA = -0.000091

        dblJ = 353.1 + 719.98 * dblT

        dblcosJ = Math.Cos(dblJ * dblRad)

        dblAcosJ(1) = dblA * dblcosJ

        dblA = 0.000013

        dblJ = 205.8 + 4452.67 * dblT

        dblcosJ = Math.Cos(dblJ * dblRad)

        dblAcosJ(2) = dblA * dblcosJ

        dblA = 0.000007

        dblJ = 62 + 450.4 * dblT

        dblcosJ = Math.Cos(dblJ * dblRad)

        dblAcosJ(3) = dblA * dblcosJ

        dblA = 0.000007

        dblJ = 105 + 329.6 * dblT

        dblcosJ = Math.Cos(dblJ * dblRad)

        dblAcosJ(4) = dblA * dblcosJ

        For i = 0 To 4

            dblq = dblAcosJ(i) + dblq

        Next i

        dblRs = 10 ^ dblq

        dblLambda = dblLs * dblRad

        ' With dblBetta fixed at 0, dblWw is 0 and the unit vector is (cos λ, sin λ, 0).
        dblBetta = 0

        dblUu = Math.Cos(dblBetta) * Math.Cos(dblLambda)
        dblVv = Math.Cos(dblBetta) * Math.Sin(dblLambda)
        dblWw = Math.Sin(dblBetta)

        ' The tilt angle is a cubic in dblTu, equal to 23.452294 degrees at dblTu = 0. Rotating
        ' about the first axis by this angle gives (Ll, Mm, Nn).
        dblEpsDeg = 23.452294 - 0.0130125 * dblTu - 0.00000164 * dblTu ^ 2 + _
            0.000000503 * dblTu ^ 3

        dblEpsRad = dblEpsDeg * dblRad

        dblLl = dblUu
        dblMm = dblVv * Math.Cos(dblEpsRad) - dblWw * Math.Sin(dblEpsRad)
        dblNn = dblVv * Math.Sin(dblEpsRad) + dblWw * Math.Cos(dblEpsRad)

        dblSekiKei = Math.Atan(dblMm / dblLl)

        ' A negative dblLl adds a half turn, and a result still negative adds a full turn, keeping
        ' SekiKei in [0, 2π).
        If dblLl < 0 Then

            dblSekiKei = dblSekiKei + dblPi

        End If

        If dblSekiKei < 0 Then

            dblSekiKei = dblSekiKei + 2 * dblPi

        End If

        dblSekiI = Math.Asin(dblNn)

        ' ST1 is the shifted sidereal angle minus SekiKei. ST10 = sin(lat)·sin(SekiI) +
        ' cos(lat)·cos(SekiI)·cos(ST1), with lat taken from MYLATdeg, and High returns its
        ' arcsine.
        dblST1 = dblKTgRad - dblSekiKei
        dblST2 = Math.Cos(dblST1)
        dblST3 = Math.Sin(dblST1)

        dblST4 = Math.Cos(MYLATdeg * dblRad)
        dblST5 = Math.Sin(MYLATdeg * dblRad)

        dblST6 = Math.Cos(dblSekiI)
        dblST7 = Math.Sin(dblSekiI)

        dblST8 = dblST5 * dblST7
        dblST9 = dblST4 * dblST6 * dblST2

        dblST10 = dblST8 + dblST9

        dblST11 = Math.Asin(dblST10)

        ' ST16 = cos(SekiI)·sin(ST1) / (sin(lat)·cos(SekiI)·cos(ST1) − cos(lat)·sin(SekiI)), the
        ' tangent that Atan reads for Houi.
        dblST12 = -dblST4 * dblST7
        dblST13 = dblST5 * dblST6 * dblST2

        dblST14 = dblST12 + dblST13

        dblST15 = dblST6 * dblST3

        dblST16 = dblST15 / dblST14

        dblHoui = Math.Atan(dblST16)

        ' Adding dblPi when ST14 is positive, then 2·dblPi if the result is still negative, keeps
        ' Houi within a full turn. With ST1 = 0 and SekiI below the latitude, ST15 is 0 and ST14
        ' is positive, so Houi equals dblPi.
        If dblST14 > 0 Then

            dblHoui = dblHoui + dblPi

        End If

        If dblHoui < 0 Then

            dblHoui = dblHoui + 2 * dblPi

        End If

    End Sub

    Public Function DistanceMeters() As Double

        ' dblRs is a multiple of 1.4959787×10¹¹ meters, so dblq = 0 gives exactly that distance.
        DistanceMeters = dblRs * 1.4959787 * 10 ^ 11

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

    ''' <summary>
    ''' Returns the angle before the MYLOGdeg shift.
    ''' </summary>
    Public Function SiderealTime() As Double

        SiderealTime = dblTgRad

    End Function

    Public Function Keido() As Double

        ' The difference is not wrapped, so it can be negative; for example, SekiKei 0.5 with
        ' sidereal 6.0 gives −5.5.
        Keido = dblSekiKei - dblTgRad

    End Function

End Class
