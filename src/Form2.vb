''' <summary>
''' Shows the details of one entry picked by Module1.intSTid, so that index must be set before the
''' form loads. On Load it copies that entry's name, its nine element values (columns 0 to 8) and
''' its lngStRev value from Module1's shared arrays into eleven labels; the button closes the form.
''' </summary>
Public Class Form2
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing is the only action the form offers.
        Me.Close()

    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If intSTid is outside the arrays' bounds, this line throws IndexOutOfRangeException and
        ' the labels are not filled.
        Me.Label1.Text = Module1.strStName(Module1.intSTid)
        Me.Label2.Text = Module1.dblStElem(Module1.intSTid, 0)
        Me.Label3.Text = Module1.dblStElem(Module1.intSTid, 1)
        Me.Label4.Text = Module1.dblStElem(Module1.intSTid, 2)
        Me.Label5.Text = Module1.dblStElem(Module1.intSTid, 3)
        Me.Label6.Text = Module1.dblStElem(Module1.intSTid, 4)
        Me.Label7.Text = Module1.dblStElem(Module1.intSTid, 5)
        Me.Label8.Text = Module1.dblStElem(Module1.intSTid, 6)
        Me.Label9.Text = Module1.dblStElem(Module1.intSTid, 7)
        Me.Label10.Text = Module1.dblStElem(Module1.intSTid, 8)
        Me.Label11.Text = Module1.lngStRev(Module1.intSTid)
    End Sub
End Class
