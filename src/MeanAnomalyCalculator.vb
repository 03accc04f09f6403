''' <summary>
''' Computes the mean anomaly from mean motion in revolutions, elapsed time and the epoch anomaly in
''' degrees, and returns it in radians.
''' </summary>
Public Class MeanAnomalyCalculator
    Public MeanMotion, MeanAnomalyAtEpoch, DAY As Double
    Public Sub New(MM As Double, MA As Double, D As Double)
        MeanMotion = MM : MeanAnomalyAtEpoch = MA : DAY = D
    End Sub
    Public Function MAnomaly() As Double
        Dim dblM As Double = MeanMotion * DAY
        ' Keeps only the fractional revolution. For example, 2.5 × 1.2 = 3.0 leaves 0, so the
        ' result is just the epoch anomaly.
        dblM -= Int(dblM)
        dblM = dblM * 360 + MeanAnomalyAtEpoch
        ' Removes 360 only once.
        If dblM > 360 Then dblM -= 360
        Return dblM * dblRad
    End Function
End Class
