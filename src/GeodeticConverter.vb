''' <summary>
''' Converts Earth-centred Cartesian coordinates given in meters into latitude, longitude and
''' ellipsoidal height. All of the work runs once in the constructor, and the accessors only read
''' the stored fields. The constructor scales the input to kilometers, iterates for the tangent of
''' latitude, places longitude in its quadrant, and derives height from the final tangent. Latitude
''' and Keido return radians, and Height returns meters.
''' </summary>
Public Class GeodeticConverter

    Dim dblU As Double
    Dim dblV As Double
    Dim dblW As Double
    Dim dblIdo As Double
    Dim dblKeido As Double
    Dim dblHeight As Double

    Dim dblE2 As Double
    Dim dblEa As Double
    Dim dblA As Double
    Dim dblB As Double
    Dim dblC As Double
    Dim dblD As Double
    Dim dblE As Double
    Dim dblF As Double
    Dim dblG As Double
    Dim dblH As Double
    Dim dbltan As Double
    Dim i As Integer


    Public Sub New(ByVal X As Double, ByVal Y As Double, ByVal Z As Double)

        dblE2 = 0.006674372230614
        dblEa = 6377.397155

        dblU = X * 0.001
        dblV = Y * 0.001
        dblW = Z * 0.001

        dblE = (dblU ^ 2 + dblV ^ 2) ^ 0.5

        dblF = dblW / dblE
        dblG = dblEa * dblE2 / dblE

        dbltan = 0

        ' Six passes of t = W/E + G·t/√(1 + (1 − e²)t²), starting from t = 0. The first pass
        ' yields W/E, and later passes add the ellipsoid's correction.
        For i = 0 To 5

            dblH = dblF + dblG * (dbltan / (1 + (1 - dblE2) * dbltan ^ 2) ^ 0.5)
            dbltan = dblH

        Next i

        dblIdo = Math.Atan(dbltan)

        dblKeido = Math.Atan(dblV / dblU)

        ' Atan covers only a half turn, so a negative U adds dblPi and a still-negative angle adds
        ' 2·dblPi. For example, U = −1 and V = −1 gives π/4 + dblPi.
        If dblU < 0 Then

            dblKeido = dblKeido + dblPi

        End If

        If dblKeido < 0 Then

            dblKeido = dblKeido + 2 * dblPi

        End If

        '楕円面上の高度(km)の計算
        dblB = (1 + Math.Tan(dblIdo) ^ 2) ^ 0.5
        ' W / tan(latitude), written from the iteration's fixed point so it stays finite on the
        ' equator, where W and the tangent are both zero.
        dblC = dblE - dblG * dblE / (1 + (1 - dblE2) * Math.Tan(dblIdo) ^ 2) ^ 0.5
        dblD = dblEa * (1 - dblE2) / (1 + (1 - dblE2) * Math.Tan(dblIdo) ^ 2) ^ 0.5
        ' C − D equals E − a/√(1 + (1 − e²)t²), so multiplying by the secant gives E/cos(latitude)
        ' minus the prime-vertical radius, in kilometers.
        dblHeight = dblB * (dblC - dblD)

    End Sub

    Public Function Latitude() As Double

        Latitude = dblIdo

    End Function

    Public Function Keido() As Double

        Keido = dblKeido

    End Function

    Public Function Height() As Double

        Height = dblHeight * 1000

    End Function

    Public Function SecantLatitude() As Double

        SecantLatitude = dblB

    End Function

    Public Function ZOverTangent() As Double

        ZOverTangent = dblC

    End Function

    Public Function RadiusTerm() As Double

        RadiusTerm = dblD

    End Function

End Class
