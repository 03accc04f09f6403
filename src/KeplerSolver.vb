' Solves Kepler's equation E = M + e·sin(E) for the eccentric anomaly by fixed-point iteration,
' taking the mean anomaly and eccentricity in radians.
Imports System.Math

Public Class KeplerSolver
    Private EArad, MArad, ECCEN, Ec As Double
    Public Sub New(MA As Double, e As Double)
        MArad = MA : ECCEN = e
    End Sub
    Public Function EAnomaly() As Double
        ' The first guess is one iteration step applied to M itself.
        Ec = MArad + ECCEN * Sin(MArad)
        Do
            EArad = MArad + ECCEN * Sin(Ec)
            ' Stops once two successive estimates differ by no more than 1e-12 radians.
            If Not (Abs(Ec - EArad) > 0.000000000001) Then Exit Do
            Ec = EArad
        Loop
        Return EArad
    End Function
End Class
