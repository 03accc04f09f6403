''' <summary>
''' Turns a modified Julian date into Greenwich mean sidereal time in radians. The date is passed as
''' an epoch plus an offset, and the two are summed only when GreenwichSiderealRadians runs.
''' </summary>
Public Class SiderealTime


    Dim CMJD As Double
    Dim EPOCH As Double
    Dim TIME As Double

    Dim dblLt As Double
    Dim dblTu As Double
    Dim dblTg0 As Double
    Dim dblTg As Double

    Public Sub New(ByVal EPOCHmjd As Double, ByVal TIMEmjd As Double)

        EPOCH = EPOCHmjd
        TIME = TIMEmjd

    End Sub

    Public Function GreenwichSiderealRadians() As Double


        CMJD = EPOCH + TIME

        dblLt = CMJD - Int(CMJD)

        dblTu = Int(CMJD) - 15019.5

        dblTu = dblTu / 36525

        ' Sidereal time at 0h as a day fraction, from Julian centuries since MJD 15019.5. The
        ' elapsed day fraction dblLt is then added, scaled by 1.00273791.
        dblTg0 = (23925.836 + 8640184.542 * dblTu + 0.0929 * dblTu ^ 2) / 86400

        dblTg0 = dblTg0 - Int(dblTg0)

        dblTg = dblTg0 + dblLt + (dblLt * 0.00273791)

        GreenwichSiderealRadians = (dblTg - Int(dblTg)) * 360 * dblRad

    End Function

End Class
