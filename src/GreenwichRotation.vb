''' <summary>
''' Stores a vector and an angle in radians, then rotates the vector about Z by −GMST. Each accessor
''' returns one component, and Z passes through unchanged.
''' </summary>
Public Class GreenwichRotation

    Dim Xs As Double
    Dim Ys As Double
    Dim Zs As Double
    Dim Tg As Double

    Public Sub New(ByVal Xsys As Double, ByVal Ysys As Double, _
        ByVal Zsys As Double, ByVal GMST As Double)

        Xs = Xsys
        Ys = Ysys
        Zs = Zsys
        Tg = GMST

    End Sub

    Public Function GreenwichX() As Double

        ' For GMST = π/2, the vector (1, 0, z) becomes (0, −1, z).
        GreenwichX = Xs * Math.Cos(Tg) + Ys * Math.Sin(Tg)

    End Function

    Public Function GreenwichY() As Double

        GreenwichY = -Xs * Math.Sin(Tg) + Ys * Math.Cos(Tg)

    End Function

    Public Function GreenwichZ() As Double

        GreenwichZ = Zs

    End Function

End Class
