Public Class MeanAnomalyCalculator
    Public MeanMotion, MeanAnomalyAtEpoch, DAY As Double
    Public Sub New(MM As Double, MA As Double, D As Double)
        MeanMotion = MM : MeanAnomalyAtEpoch = MA : DAY = D
    End Sub
    Public Function MAnomaly() As Double
        MeanMotion *= DAY
        ' Drops whole revolutions: 1234.75 leaves 0.75, that is 270 degrees.
        MeanMotion -= Int(MeanMotion)
        MeanMotion = MeanMotion * 360 + MeanAnomalyAtEpoch
        ' One subtraction suffices while the epoch anomaly stays within 0 to 360.
        If MeanMotion > 360 Then MeanMotion -= 360
        Return MeanMotion * dblRad
    End Function
End Class
