Imports System.Math

Public Class OrbitalPerturbation
    Private RAAN, AP, DAY, SMA, INC As Double
    Private DENO, NUME, ANSWER As Double
    Public Sub New(R As Double, A As Double, S As Double, I As Double, D As Double)
        ' Scales S by 0.001 before the ratio with dblEa.
        RAAN = R : AP = A : SMA = S * 0.001 : INC = I : DAY = D
    End Sub
    Public Function RightAAN() As Double
        NUME = 31.319999999999997 * (Cos(INC))
        DENO = dblPi * (SMA / dblEa) ^ 3.5
        ANSWER = RAAN - NUME / DENO * DAY
        ' Only one 360 is removed, and negative results are left as they are.
        If ANSWER > 360 Then ANSWER -= 360
        Return ANSWER * dblRad
    End Function
    Public Function ArgP() As Double
        ' This factor is zero when sin²(INC) = 0.8, so the argument of perigee then stays fixed.
        NUME = 31.319999999999997 * (2 - 2.5 * (Sin(INC)) ^ 2)
        DENO = dblPi * (SMA / dblEa) ^ 3.5
        ANSWER = AP + NUME / DENO * DAY
        If ANSWER > 360 Then ANSWER -= 360
        Return ANSWER * dblRad
    End Function
End Class
