' Derives the true anomaly in radians from the eccentricity and the eccentric anomaly.
Imports System.Math

Public Class TrueAnomalyCalculator
    Private TA, TanVK, ECCEN, EA As Double
    Public Sub New(e As Double, EArad As Double)
        ECCEN = e : EA = EArad
    End Sub
    Public Function TrueA() As Double
        TanVK = (1 - (ECCEN ^ 2)) ^ 0.5 * Sin(EA) / (Cos(EA) - ECCEN)
        ' Atan alone gives −π/2..π/2.
        TA = Atan(TanVK)
        ' Adds π when the denominator is negative, which puts the angle in the correct half-plane.
        If Cos(EA) - ECCEN < 0 Then TA += dblPi
        ' Wraps the result into 0..2π.
        If TA < 0 Then TA = 2 * dblPi + TA
        Return TA
    End Function
End Class
