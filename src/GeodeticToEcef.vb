''' <summary>
''' Converts a longitude and latitude in degrees (longitude first) and an altitude in meters into
''' Cartesian coordinates, using the same ellipsoid constants as GeodeticConverter. The work runs in
''' kilometers, and each accessor scales back to meters.
''' </summary>
Public Class GeodeticToEcef

    Dim Xj As Double
    Dim Yj As Double
    Dim Zj As Double

    Dim a As Double
    Dim e2 As Double
    Dim N As Double
    Dim h As Double
    Dim Fai As Double
    Dim Lambda As Double

    Public Sub New(ByVal MYLOGdeg As Double, ByVal MYLATdeg As Double, _
        ByVal MYALT As Double)


        e2 = 0.006674372230614
        a = 6377.397155

        Lambda = MYLOGdeg * dblRad
        Fai = MYLATdeg * dblRad
        h = MYALT * 0.001

        ' N is the prime-vertical radius. Z uses N(1 − e²) in place of N because the ellipse is
        ' flattened toward its axis.
        N = a / (1 - e2 * (Math.Sin(Fai)) ^ 2) ^ 0.5

        Xj = (N + h) * Math.Cos(Fai) * Math.Cos(Lambda)
        Yj = (N + h) * Math.Cos(Fai) * Math.Sin(Lambda)
        Zj = (N * (1 - e2) + h) * Math.Sin(Fai)

    End Sub

    Public Function EcefXMeters() As Double

        EcefXMeters = Xj * 1000

    End Function

    Public Function EcefYMeters() As Double

        EcefYMeters = Yj * 1000

    End Function

    Public Function EcefZMeters() As Double

        EcefZMeters = Zj * 1000

    End Function

End Class
