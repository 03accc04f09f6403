' Rotates an in-plane position (Xop, Yop) into the reference frame. It applies the argument of
' perigee, then the inclination, then the node, all in radians. The in-plane z component is taken
' as zero, so the perifocal z terms of the rotation are absent. The three methods share the same
' stored angles, and each returns one axis.
Imports System.Math

Public Class PerifocalToEci
    Private Xk, Yk, Omg, w, Inc As Double
    Public Sub New(Xop As Double, Yop As Double, RAANrad As Double,
                   APrad As Double, INCrad As Double)
        Xk = Xop : Yk = Yop : Omg = RAANrad : w = APrad : Inc = INCrad
    End Sub
    Public Function PositionX() As Double
        Return Xk * (Cos(Omg) * Cos(w) - Sin(Omg) * Cos(Inc) * Sin(w)) -
               Yk * (Cos(Omg) * Sin(w) + Sin(Omg) * Cos(Inc) * Cos(w))
    End Function
    Public Function PositionY() As Double
        Return Xk * (Sin(Omg) * Cos(w) + Cos(Omg) * Cos(Inc) * Sin(w)) -
               Yk * (Sin(Omg) * Sin(w) - Cos(Omg) * Cos(Inc) * Cos(w))
    End Function
    Public Function PositionZ() As Double
        ' Only the inclination lifts the point out of the reference plane, so Inc = 0 gives 0.
        Return Xk * Sin(Inc) * Sin(w) + Yk * Sin(Inc) * Cos(w)
    End Function
End Class
