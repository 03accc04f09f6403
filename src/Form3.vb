''' <summary>
''' Shows a live read-out of intermediate values from an orbit and station-pointing calculation. On
''' every Timer1 tick the form copies shared variables into numbered labels: orbital elements,
''' coordinate sets, azimuth and elevation, and time strings. It only reads that state, so the
''' figures are as fresh as the last computation and the timer interval. Button1 closes the window.
''' </summary>
Public Class Form3

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        '-- 中間算出値表示更新 --'
        Label1.Text = dblEPOCHmjd
        Label2.Text = dblINCrad
        Label3.Text = dblECCEN
        Label4.Text = dblMM_1
        Label5.Text = dblMArad_1
        Label6.Text = dblSMA
        Label7.Text = dblRAANrad_1
        Label8.Text = dblAPrad_1
        Label9.Text = dblEArad
        Label10.Text = dblTArad
        Label11.Text = dblRV
        Label12.Text = dblXop
        Label13.Text = dblYop
        Label14.Text = Xgec
        Label15.Text = Ygec
        Label16.Text = Zgec
        Label17.Text = dblGMSTrad
        Label18.Text = Xggc
        Label19.Text = Yggc
        Label20.Text = Zggc
        Label21.Text = Xjgc
        Label22.Text = Yjgc
        Label23.Text = Zjgc
        Label24.Text = KXjgc
        Label25.Text = KYjgc
        Label26.Text = KZjgc
        Label27.Text = Xr
        Label28.Text = Yr
        Label29.Text = Zr
        Label30.Text = Er
        Label31.Text = dblStaAZrad
        Label32.Text = dblStaELrad
        Label33.Text = dblStaAZdeg
        Label34.Text = dblStaELdeg
        Label35.Text = MA
        Label36.Text = dblNowmjd
        Label37.Text = strJST
        Label38.Text = strUTC
        Label39.Text = dblTIMEmjd

        ' intSTid must be a valid index into strStName, or the tick throws.
        Label40.Text = strStName(intSTid)
        Label41.Text = STLOGrad
        Label42.Text = STLATrad
        Label43.Text = STALT
        ' Unlike the other radian values, the sun angles are multiplied by dblDeg before display.
        Label44.Text = dblSunAZrad * dblDeg
        Label45.Text = dblSunELrad * dblDeg

        Label47.Text = strABC

    End Sub


End Class
