' Computes the orbital radius r = a(1 − e·cos E), in the units of SMAmeter, from the eccentric
' anomaly in radians.
Imports System.Math

Public Class OrbitalRadiusCalculator
    Private SMA, ECCEN, EA As Double
    Public Sub New(SMAmeter As Double, e As Double, EArad As Double)
        SMA = SMAmeter : ECCEN = e : EA = EArad
    End Sub
    Public Function RVector() As Double
        Return SMA * (1 - ECCEN * Cos(EA))
    End Function
End Class
