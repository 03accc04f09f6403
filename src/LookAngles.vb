Public Class LookAngles

    Dim X1, Y1, Z1, X2, Y2, Z2, keido, ido, TanEaz As Double
    Dim Eaz, SinEel, Eel As Double


    Public Sub New(X0 As Double, Y0 As Double, Z0 As Double, MYLOGdeg As Double, MYLATdeg As Double)

        X1 = X0 : Y1 = Y0 : Z1 = Z0

        '画面で入力された度数を、ラジアンに換算

        keido = MYLOGdeg * dblRad : ido = MYLATdeg * dblRad

        'X,Y,Z座標をZ軸周りに経度分回転 第一視野を基準

        X1 = X0 * Math.Cos(keido) + Y0 * Math.Sin(keido)
        Y1 = X0 * -Math.Sin(keido) + Y0 * Math.Cos(keido)
        Z1 = Z0

        'X,Y,Z座標をY軸周りにマイナス緯度分回転

        X2 = X1 * Math.Sin(ido) - Z1 * Math.Cos(ido)
        Y2 = Y1
        Z2 = X1 * Math.Cos(ido) + Z1 * Math.Sin(ido)

        'GWSの計算結果を利用して、地平座標計算

        TanEaz = -Y2 / X2
        ' Atan only returns -pi/2 to pi/2, so a negative X2 adds pi to reach the other half-plane,
        ' and the next line wraps the result into 0 to 2*pi.
        Eaz = Math.Atan(TanEaz)
        If X2 < 0 Then Eaz = Eaz + dblPi
        If Eaz < 0 Then Eaz = Eaz + 2 * dblPi

        '　仰角演算　ArcSinと同等の計算式　= ATan(Sin / Sqrt(-Sin * Sin + 1))

        SinEel = Z2 / Math.Sqrt(X0 ^ 2 + Y0 ^ 2 + Z0 ^ 2)
        ' This is arcsine written with Atan, with Z2 divided by the length of the passed vector.
        Eel = Math.Atan(SinEel / Math.Pow(-SinEel * SinEel + 1, 0.5))
        ' Turns the azimuth by half a turn and keeps it below 2*pi.
        Eaz = Eaz + dblPi : If Eaz >= 2 * dblPi Then Eaz = Eaz - 2 * dblPi
    End Sub

	'方位

	Function GetAzimuth() As Double
        Return Eaz
	End Function

	'仰角

	Function GetElevation() As Double
        Return Eel
	End Function
End Class
