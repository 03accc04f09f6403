<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form31
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form31))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ツールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.衛星AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スケジュールAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.トラッキングAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.衛星BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スケジュールBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.トラッキングBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.衛星CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スケジュールCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.トラッキングCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.衛星ＤToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スケジュールDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.トラッキングDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.衛星EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スケジュールEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.トラッキングEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.衛星FFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スケジュールFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.トラッキングFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.マルチ衛星の選択XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(13, 93)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(721, 361)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(40, 462)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox2.TabIndex = 15
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Text = "可視円"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(666, 460)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 20)
        Me.Button1.TabIndex = 16
        Me.Button1.TabStop = False
        Me.Button1.Text = "閉じる"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.OrangeRed
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Lime
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(144, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(265, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Yellow
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(387, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Cyan
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(511, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 14)
        Me.Label5.TabIndex = 21
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(108, 46)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(42, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 14)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "--:--:--"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "LOS"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(42, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 14)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "--:--:--"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(2, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 14)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "AOS"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(136, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(108, 46)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(42, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 14)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "--:--:--"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "LOS"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(42, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 14)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "--:--:--"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 14)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "AOS"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Location = New System.Drawing.Point(257, 42)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(108, 46)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(42, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 14)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "--:--:--"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "LOS"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(42, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 14)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "--:--:--"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(2, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 14)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "AOS"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Location = New System.Drawing.Point(379, 42)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(108, 46)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(42, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 14)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "--:--:--"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "LOS"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(42, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 14)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "--:--:--"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(2, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 14)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "AOS"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Location = New System.Drawing.Point(503, 42)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(108, 46)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(42, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 14)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "--:--:--"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 26)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "LOS"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(42, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 14)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "--:--:--"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(2, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 14)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "AOS"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Violet
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(635, 30)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 14)
        Me.Label26.TabIndex = 27
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Location = New System.Drawing.Point(627, 42)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(108, 46)
        Me.GroupBox6.TabIndex = 28
        Me.GroupBox6.TabStop = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(42, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 14)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "--:--:--"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 26)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "LOS"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(42, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 14)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "--:--:--"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(2, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 14)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "AOS"
        '
        'Timer6
        '
        Me.Timer6.Interval = 1000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ツールToolStripMenuItem, Me.設定SToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(746, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ツールToolStripMenuItem
        '
        Me.ツールToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ツールToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.衛星AToolStripMenuItem, Me.衛星BToolStripMenuItem, Me.衛星CToolStripMenuItem, Me.衛星ＤToolStripMenuItem, Me.衛星EToolStripMenuItem, Me.衛星FFToolStripMenuItem})
        Me.ツールToolStripMenuItem.Name = "ツールToolStripMenuItem"
        Me.ツールToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ツールToolStripMenuItem.Text = "ツール(&T)"
        '
        '衛星AToolStripMenuItem
        '
        Me.衛星AToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.衛星AToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スケジュールAToolStripMenuItem, Me.トラッキングAToolStripMenuItem})
        Me.衛星AToolStripMenuItem.Name = "衛星AToolStripMenuItem"
        Me.衛星AToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.衛星AToolStripMenuItem.Text = "衛星A"
        '
        'スケジュールAToolStripMenuItem
        '
        Me.スケジュールAToolStripMenuItem.Name = "スケジュールAToolStripMenuItem"
        Me.スケジュールAToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.スケジュールAToolStripMenuItem.Text = "スケジュールA"
        '
        'トラッキングAToolStripMenuItem
        '
        Me.トラッキングAToolStripMenuItem.Name = "トラッキングAToolStripMenuItem"
        Me.トラッキングAToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.トラッキングAToolStripMenuItem.Text = "トラッキングA"
        '
        '衛星BToolStripMenuItem
        '
        Me.衛星BToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.衛星BToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スケジュールBToolStripMenuItem, Me.トラッキングBToolStripMenuItem})
        Me.衛星BToolStripMenuItem.Name = "衛星BToolStripMenuItem"
        Me.衛星BToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.衛星BToolStripMenuItem.Text = "衛星B"
        '
        'スケジュールBToolStripMenuItem
        '
        Me.スケジュールBToolStripMenuItem.Name = "スケジュールBToolStripMenuItem"
        Me.スケジュールBToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.スケジュールBToolStripMenuItem.Text = "スケジュールB"
        '
        'トラッキングBToolStripMenuItem
        '
        Me.トラッキングBToolStripMenuItem.Name = "トラッキングBToolStripMenuItem"
        Me.トラッキングBToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.トラッキングBToolStripMenuItem.Text = "トラッキングB"
        '
        '衛星CToolStripMenuItem
        '
        Me.衛星CToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.衛星CToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スケジュールCToolStripMenuItem, Me.トラッキングCToolStripMenuItem})
        Me.衛星CToolStripMenuItem.Name = "衛星CToolStripMenuItem"
        Me.衛星CToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.衛星CToolStripMenuItem.Text = "衛星C"
        '
        'スケジュールCToolStripMenuItem
        '
        Me.スケジュールCToolStripMenuItem.Name = "スケジュールCToolStripMenuItem"
        Me.スケジュールCToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.スケジュールCToolStripMenuItem.Text = "スケジュールC"
        '
        'トラッキングCToolStripMenuItem
        '
        Me.トラッキングCToolStripMenuItem.Name = "トラッキングCToolStripMenuItem"
        Me.トラッキングCToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.トラッキングCToolStripMenuItem.Text = "トラッキングC"
        '
        '衛星ＤToolStripMenuItem
        '
        Me.衛星ＤToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.衛星ＤToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スケジュールDToolStripMenuItem, Me.トラッキングDToolStripMenuItem})
        Me.衛星ＤToolStripMenuItem.Name = "衛星ＤToolStripMenuItem"
        Me.衛星ＤToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.衛星ＤToolStripMenuItem.Text = "衛星D"
        '
        'スケジュールDToolStripMenuItem
        '
        Me.スケジュールDToolStripMenuItem.Name = "スケジュールDToolStripMenuItem"
        Me.スケジュールDToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.スケジュールDToolStripMenuItem.Text = "スケジュールD"
        '
        'トラッキングDToolStripMenuItem
        '
        Me.トラッキングDToolStripMenuItem.Name = "トラッキングDToolStripMenuItem"
        Me.トラッキングDToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.トラッキングDToolStripMenuItem.Text = "トラッキングD"
        '
        '衛星EToolStripMenuItem
        '
        Me.衛星EToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.衛星EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スケジュールEToolStripMenuItem, Me.トラッキングEToolStripMenuItem})
        Me.衛星EToolStripMenuItem.Name = "衛星EToolStripMenuItem"
        Me.衛星EToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.衛星EToolStripMenuItem.Text = "衛星E"
        '
        'スケジュールEToolStripMenuItem
        '
        Me.スケジュールEToolStripMenuItem.Name = "スケジュールEToolStripMenuItem"
        Me.スケジュールEToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.スケジュールEToolStripMenuItem.Text = "スケジュールE"
        '
        'トラッキングEToolStripMenuItem
        '
        Me.トラッキングEToolStripMenuItem.Name = "トラッキングEToolStripMenuItem"
        Me.トラッキングEToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.トラッキングEToolStripMenuItem.Text = "トラッキングE"
        '
        '衛星FFToolStripMenuItem
        '
        Me.衛星FFToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.衛星FFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スケジュールFToolStripMenuItem, Me.トラッキングFToolStripMenuItem})
        Me.衛星FFToolStripMenuItem.Name = "衛星FFToolStripMenuItem"
        Me.衛星FFToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.衛星FFToolStripMenuItem.Text = "衛星F"
        '
        'スケジュールFToolStripMenuItem
        '
        Me.スケジュールFToolStripMenuItem.Name = "スケジュールFToolStripMenuItem"
        Me.スケジュールFToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.スケジュールFToolStripMenuItem.Text = "スケジュールF"
        '
        'トラッキングFToolStripMenuItem
        '
        Me.トラッキングFToolStripMenuItem.Name = "トラッキングFToolStripMenuItem"
        Me.トラッキングFToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.トラッキングFToolStripMenuItem.Text = "トラッキングF"
        '
        '設定SToolStripMenuItem
        '
        Me.設定SToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.設定SToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.マルチ衛星の選択XToolStripMenuItem})
        Me.設定SToolStripMenuItem.Name = "設定SToolStripMenuItem"
        Me.設定SToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.設定SToolStripMenuItem.Text = "設定(&S)"
        '
        'マルチ衛星の選択XToolStripMenuItem
        '
        Me.マルチ衛星の選択XToolStripMenuItem.Name = "マルチ衛星の選択XToolStripMenuItem"
        Me.マルチ衛星の選択XToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.マルチ衛星の選択XToolStripMenuItem.Text = "マルチ衛星の選択(&X)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 31)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(13, 12)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "A"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(131, 31)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 12)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "B"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(252, 31)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 12)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "C"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(374, 31)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 12)
        Me.Label34.TabIndex = 33
        Me.Label34.Text = "D"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(498, 31)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(12, 12)
        Me.Label35.TabIndex = 34
        Me.Label35.Text = "E"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(622, 31)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(12, 12)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "F"
        '
        'Form31
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 484)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form31"
        Me.Text = "マルチ衛星位置座標"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ツールToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 衛星AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スケジュールAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 衛星BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 衛星CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 衛星ＤToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 衛星EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents 衛星FFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スケジュールBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スケジュールCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スケジュールDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スケジュールEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スケジュールFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents マルチ衛星の選択XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents トラッキングAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents トラッキングBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents トラッキングCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents トラッキングDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents トラッキングEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents トラッキングFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
