''' <summary>
''' Computes, once in the constructor, an arc angle from dblEa and the height Eh. It scales that
''' angle by El and exposes the resulting arc lengths and their combination through getters.
''' </summary>
Public Class EarthShadowGeometry

    Dim dblArcCosXd, dblEh, dblXd, dblXq, dblEl, dblGs, dblGq, dblDx As Double

    Sub New(El As Double, Eh As Double)

        dblEl = El : dblEh = Eh

        dblArcCosXd = dblEa / (dblEa + dblEh)
        ' Arccosine written with Atan: pi/2 minus atan(x / sqrt(1 - x²)).
        dblXd = -Math.Atan(dblArcCosXd / Math.Sqrt(-dblArcCosXd * dblArcCosXd + 1)) + dblPi / 2
        dblXq = dblXd / dblPi / 2 * dblEl
        dblGs = dblEa * dblXd
        dblGq = dblEa * dblXq
        ' Equals twice dblGs minus dblGq.
        dblDx = dblGs - dblGq + dblGs

    End Sub

	Function ShadowDistance() As Double
		Return dblDx
	End Function

	Function ArcQ() As Double
		Return dblXq
	End Function

	Function ShadowArcS() As Double
		Return dblGs
	End Function

	Function ShadowArcQ() As Double
		Return dblGq
	End Function
End Class
