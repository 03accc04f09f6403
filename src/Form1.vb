Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend intTrk As Integer
    Friend STLOGrad_0, STLATrad_0, STALT_0 As Double
    Friend dblStaAZdeg_0, dblStaELdeg_0 As Double

End Class
