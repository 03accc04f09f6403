<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label1103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(160, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label2.Location = New System.Drawing.Point(160, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Label2"
        Me.Label3.Location = New System.Drawing.Point(160, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Label3"
        Me.Label4.Location = New System.Drawing.Point(160, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Label4"
        Me.Label5.Location = New System.Drawing.Point(160, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Label5"
        Me.Label6.Location = New System.Drawing.Point(160, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Label6"
        Me.Label7.Location = New System.Drawing.Point(160, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 23)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Label7"
        Me.Label8.Location = New System.Drawing.Point(160, 224)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 23)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Label8"
        Me.Label101.Location = New System.Drawing.Point(16, 56)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(100, 23)
        Me.Label101.TabIndex = 8
        Me.Label101.Text = "MJD(元期)"
        Me.Label102.Location = New System.Drawing.Point(16, 80)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 24)
        Me.Label102.TabIndex = 9
        Me.Label102.Text = "軌道傾斜角 Inc(rad)"
        Me.Label1103.Location = New System.Drawing.Point(16, 104)
        Me.Label1103.Name = "Label1103"
        Me.Label1103.Size = New System.Drawing.Size(112, 23)
        Me.Label1103.TabIndex = 10
        Me.Label1103.Text = "離心率 e"
        Me.Label104.Location = New System.Drawing.Point(16, 128)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(112, 23)
        Me.Label104.TabIndex = 11
        Me.Label104.Text = "平均運動(rev/day)"
        Me.Label105.Location = New System.Drawing.Point(16, 152)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(100, 23)
        Me.Label105.TabIndex = 12
        Me.Label105.Text = "平均近点角(rad)"
        Me.Label106.Location = New System.Drawing.Point(16, 176)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(100, 23)
        Me.Label106.TabIndex = 13
        Me.Label106.Text = "軌道長半径(m)"
        Me.Label107.Location = New System.Drawing.Point(16, 200)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(100, 23)
        Me.Label107.TabIndex = 14
        Me.Label107.Text = "昇交点赤経(rad)"
        Me.Label108.Location = New System.Drawing.Point(16, 224)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(100, 23)
        Me.Label108.TabIndex = 15
        Me.Label108.Text = "近地点引数(rad)"
        Me.Button1.Location = New System.Drawing.Point(271, 592)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "閉じる"
        Me.Label109.Location = New System.Drawing.Point(16, 248)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(100, 23)
        Me.Label109.TabIndex = 17
        Me.Label109.Text = "離心近点角(rad)"
        Me.Label9.Location = New System.Drawing.Point(160, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 23)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Label9"
        Me.Label110.Location = New System.Drawing.Point(16, 272)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(100, 23)
        Me.Label110.TabIndex = 19
        Me.Label110.Text = "真近点離角(rad)"
        Me.Label10.Location = New System.Drawing.Point(160, 272)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 23)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Label10"
        Me.Label111.Location = New System.Drawing.Point(16, 296)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(100, 23)
        Me.Label111.TabIndex = 21
        Me.Label111.Text = "軌道面動径(m)"
        Me.Label11.Location = New System.Drawing.Point(160, 296)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 23)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Label11"
        Me.Label112.Location = New System.Drawing.Point(16, 320)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(100, 23)
        Me.Label112.TabIndex = 23
        Me.Label112.Text = "軌道面Ｘ座標(m)"
        Me.Label113.Location = New System.Drawing.Point(16, 344)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(100, 23)
        Me.Label113.TabIndex = 24
        Me.Label113.Text = "軌道面Ｙ座標(m)"
        Me.Label12.Location = New System.Drawing.Point(160, 320)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 23)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Label12"
        Me.Label13.Location = New System.Drawing.Point(160, 344)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 23)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Label13"
        Me.Label117.Location = New System.Drawing.Point(16, 440)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(136, 23)
        Me.Label117.TabIndex = 27
        Me.Label117.Text = "グリニッジ平均恒星時(rad)"
        Me.Label14.Location = New System.Drawing.Point(160, 368)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 23)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Label14"
        Me.Label114.Location = New System.Drawing.Point(16, 368)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(112, 23)
        Me.Label114.TabIndex = 29
        Me.Label114.Text = "地心赤道Ｘ座標(m)"
        Me.Label115.Location = New System.Drawing.Point(16, 392)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(112, 23)
        Me.Label115.TabIndex = 30
        Me.Label115.Text = "地心赤道Ｙ座標(m)"
        Me.Label116.Location = New System.Drawing.Point(16, 416)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(112, 23)
        Me.Label116.TabIndex = 31
        Me.Label116.Text = "地心赤道Ｚ座標(m)"
        Me.Label15.Location = New System.Drawing.Point(160, 392)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 23)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Label15"
        Me.Label16.Location = New System.Drawing.Point(160, 416)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 23)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Label16"
        Me.Label17.Location = New System.Drawing.Point(160, 440)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(144, 23)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Label17"
        Me.Label118.Location = New System.Drawing.Point(16, 464)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(104, 23)
        Me.Label118.TabIndex = 35
        Me.Label118.Text = "Ｇ系地心Ｘ座標(m)"
        Me.Label119.Location = New System.Drawing.Point(16, 488)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(112, 23)
        Me.Label119.TabIndex = 36
        Me.Label119.Text = "Ｇ系地心Ｙ座標(m)"
        Me.Label120.Location = New System.Drawing.Point(16, 512)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(104, 23)
        Me.Label120.TabIndex = 37
        Me.Label120.Text = "Ｇ系地心Ｚ座標(m)"
        Me.Label18.Location = New System.Drawing.Point(160, 464)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(144, 23)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Label18"
        Me.Label19.Location = New System.Drawing.Point(160, 488)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(144, 24)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Label19"
        Me.Label20.Location = New System.Drawing.Point(160, 512)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(144, 23)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Label20"
        Me.Label121.Location = New System.Drawing.Point(320, 32)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(100, 23)
        Me.Label121.TabIndex = 41
        Me.Label121.Text = "Ｊ系地心Ｘ座標(m)"
        Me.Label122.Location = New System.Drawing.Point(320, 56)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(100, 23)
        Me.Label122.TabIndex = 42
        Me.Label122.Text = "Ｊ系地心Ｙ座標(m)"
        Me.Label123.Location = New System.Drawing.Point(320, 80)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(100, 23)
        Me.Label123.TabIndex = 43
        Me.Label123.Text = "Ｊ系地心Ｚ座標(m)"
        Me.Label21.Location = New System.Drawing.Point(472, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(144, 23)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "Label21"
        Me.Label22.Location = New System.Drawing.Point(472, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 23)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "Label22"
        Me.Label23.Location = New System.Drawing.Point(472, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(144, 23)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "Label23"
        Me.Label124.Location = New System.Drawing.Point(320, 176)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(144, 23)
        Me.Label124.TabIndex = 47
        Me.Label124.Text = "観測点のJ系地心X座標(m)"
        Me.Label125.Location = New System.Drawing.Point(320, 200)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(144, 23)
        Me.Label125.TabIndex = 48
        Me.Label125.Text = "観測点のJ系地心Y座標(m)"
        Me.Label126.Location = New System.Drawing.Point(320, 224)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(144, 23)
        Me.Label126.TabIndex = 49
        Me.Label126.Text = "観測点のJ系地心Z座標(m)"
        Me.Label24.Location = New System.Drawing.Point(472, 176)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(144, 23)
        Me.Label24.TabIndex = 50
        Me.Label24.Text = "Label24"
        Me.Label25.Location = New System.Drawing.Point(472, 200)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(144, 23)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "Label25"
        Me.Label26.Location = New System.Drawing.Point(472, 224)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(144, 23)
        Me.Label26.TabIndex = 52
        Me.Label26.Text = "Label26"
        Me.Label127.Location = New System.Drawing.Point(320, 248)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(100, 23)
        Me.Label127.TabIndex = 53
        Me.Label127.Text = "J系測心X座標(m)"
        Me.Label128.Location = New System.Drawing.Point(320, 272)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(100, 23)
        Me.Label128.TabIndex = 54
        Me.Label128.Text = "J系測心Y座標(m)"
        Me.Label129.Location = New System.Drawing.Point(320, 296)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(100, 23)
        Me.Label129.TabIndex = 55
        Me.Label129.Text = "J系測心Z座標(m)"
        Me.Label27.Location = New System.Drawing.Point(472, 248)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(144, 23)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "Label27"
        Me.Label28.Location = New System.Drawing.Point(472, 272)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(144, 23)
        Me.Label28.TabIndex = 57
        Me.Label28.Text = "Label28"
        Me.Label29.Location = New System.Drawing.Point(472, 296)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(144, 23)
        Me.Label29.TabIndex = 58
        Me.Label29.Text = "Label29"
        Me.Label130.Location = New System.Drawing.Point(320, 320)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(120, 23)
        Me.Label130.TabIndex = 59
        Me.Label130.Text = "衛星までの距離(m)"
        Me.Label30.Location = New System.Drawing.Point(472, 320)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(144, 23)
        Me.Label30.TabIndex = 60
        Me.Label30.Text = "Label30"
        Me.Label131.Location = New System.Drawing.Point(320, 344)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(100, 23)
        Me.Label131.TabIndex = 61
        Me.Label131.Text = "衛星の方位角(rad)"
        Me.Label132.Location = New System.Drawing.Point(320, 368)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(100, 23)
        Me.Label132.TabIndex = 62
        Me.Label132.Text = "衛星の高度(rad)"
        Me.Label31.Location = New System.Drawing.Point(472, 344)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(144, 23)
        Me.Label31.TabIndex = 63
        Me.Label31.Text = "Label31"
        Me.Label32.Location = New System.Drawing.Point(472, 368)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(144, 23)
        Me.Label32.TabIndex = 64
        Me.Label32.Text = "Label32"
        Me.Label133.Location = New System.Drawing.Point(320, 392)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(100, 23)
        Me.Label133.TabIndex = 65
        Me.Label133.Text = "衛星の方位(deg)"
        Me.Label134.Location = New System.Drawing.Point(320, 416)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(100, 23)
        Me.Label134.TabIndex = 66
        Me.Label134.Text = "衛星の仰角(deg)"
        Me.Label33.Location = New System.Drawing.Point(472, 392)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(144, 23)
        Me.Label33.TabIndex = 67
        Me.Label33.Text = "Label33"
        Me.Label34.Location = New System.Drawing.Point(472, 416)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(144, 23)
        Me.Label34.TabIndex = 68
        Me.Label34.Text = "Label34"
        Me.Label135.Location = New System.Drawing.Point(320, 440)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(100, 23)
        Me.Label135.TabIndex = 69
        Me.Label135.Text = "MA"
        Me.Label35.Location = New System.Drawing.Point(472, 440)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 23)
        Me.Label35.TabIndex = 70
        Me.Label35.Text = "Label35"
        Me.Label136.Location = New System.Drawing.Point(320, 464)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(100, 23)
        Me.Label136.TabIndex = 71
        Me.Label136.Text = "現在のMJD(日)"
        Me.Label36.Location = New System.Drawing.Point(472, 464)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(144, 23)
        Me.Label36.TabIndex = 72
        Me.Label36.Text = "Label36"
        Me.Label137.Location = New System.Drawing.Point(320, 488)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(100, 23)
        Me.Label137.TabIndex = 73
        Me.Label137.Text = "JST"
        Me.Label138.Location = New System.Drawing.Point(320, 512)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(100, 23)
        Me.Label138.TabIndex = 74
        Me.Label138.Text = "UTC"
        Me.Label37.Location = New System.Drawing.Point(472, 488)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(144, 23)
        Me.Label37.TabIndex = 75
        Me.Label37.Text = "Label37"
        Me.Label38.Location = New System.Drawing.Point(472, 512)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(144, 23)
        Me.Label38.TabIndex = 76
        Me.Label38.Text = "Label38"
        Me.Label139.Location = New System.Drawing.Point(320, 535)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(112, 23)
        Me.Label139.TabIndex = 77
        Me.Label139.Text = "元期からの経過日数"
        Me.Label39.Location = New System.Drawing.Point(472, 535)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(100, 23)
        Me.Label39.TabIndex = 78
        Me.Label39.Text = "Label39"
        Me.Timer1.Enabled = True
        Me.Label140.Location = New System.Drawing.Point(16, 32)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(100, 23)
        Me.Label140.TabIndex = 79
        Me.Label140.Text = "衛星名"
        Me.Label40.Location = New System.Drawing.Point(160, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 23)
        Me.Label40.TabIndex = 80
        Me.Label40.Text = "Label40"
        Me.Label43.Location = New System.Drawing.Point(472, 152)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(144, 23)
        Me.Label43.TabIndex = 173
        Me.Label43.Text = "Label43"
        Me.Label42.Location = New System.Drawing.Point(472, 128)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(144, 23)
        Me.Label42.TabIndex = 172
        Me.Label42.Text = "Label42"
        Me.Label41.Location = New System.Drawing.Point(472, 104)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(144, 23)
        Me.Label41.TabIndex = 171
        Me.Label41.Text = "Label41"
        Me.Label143.Location = New System.Drawing.Point(320, 152)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(100, 23)
        Me.Label143.TabIndex = 170
        Me.Label143.Text = "J系高さ(m)"
        Me.Label142.Location = New System.Drawing.Point(320, 128)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(100, 23)
        Me.Label142.TabIndex = 169
        Me.Label142.Text = "J系緯度(rad)"
        Me.Label141.Location = New System.Drawing.Point(320, 104)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(100, 23)
        Me.Label141.TabIndex = 168
        Me.Label141.Text = "J系経度(rad)"
        Me.Label144.Location = New System.Drawing.Point(16, 535)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(100, 23)
        Me.Label144.TabIndex = 174
        Me.Label144.Text = "太陽の方位"
        Me.Label145.Location = New System.Drawing.Point(16, 558)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(100, 23)
        Me.Label145.TabIndex = 175
        Me.Label145.Text = "太陽の高度"
        Me.Label44.Location = New System.Drawing.Point(160, 535)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(100, 23)
        Me.Label44.TabIndex = 176
        Me.Label44.Text = "Label44"
        Me.Label45.Location = New System.Drawing.Point(160, 558)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 23)
        Me.Label45.TabIndex = 177
        Me.Label45.Text = "Label45"
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(320, 558)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(41, 12)
        Me.Label46.TabIndex = 178
        Me.Label46.Text = "抽出値"
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(367, 558)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(44, 12)
        Me.Label47.TabIndex = 179
        Me.Label47.Text = "Label47"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(640, 632)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label145)
        Me.Controls.Add(Me.Label144)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label143)
        Me.Controls.Add(Me.Label142)
        Me.Controls.Add(Me.Label141)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label140)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label139)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label138)
        Me.Controls.Add(Me.Label137)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label136)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label135)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label134)
        Me.Controls.Add(Me.Label133)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label132)
        Me.Controls.Add(Me.Label131)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label130)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label129)
        Me.Controls.Add(Me.Label128)
        Me.Controls.Add(Me.Label127)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label126)
        Me.Controls.Add(Me.Label125)
        Me.Controls.Add(Me.Label124)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label123)
        Me.Controls.Add(Me.Label122)
        Me.Controls.Add(Me.Label121)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label120)
        Me.Controls.Add(Me.Label119)
        Me.Controls.Add(Me.Label118)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label116)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.Label114)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label117)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label113)
        Me.Controls.Add(Me.Label112)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label111)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label109)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.Label1103)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form3"
        Me.Text = "中間算出値"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label1103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
End Class
