''' <summary>
''' On load, copies module-level orbit, coordinate, time and station values into Label1 to Label43
''' as text, and Button1 closes the form. The values are read only once, in Load, so later changes
''' to them are not shown until the form is loaded again.
''' </summary>
Public Class Form7

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each numeric value is turned into text by Visual Basic's implicit conversion, which
        ' formats it with the current culture.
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

        ' The station name is looked up with intSTid, so it matches the station that Label41 to
        ' Label43 describe.
        Label40.Text = strStName(intSTid)
        Label41.Text = STLOGrad
        Label42.Text = STLATrad
        Label43.Text = STALT

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub
End Class
