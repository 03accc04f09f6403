<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label1103 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form7))
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label1103 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.Label40.Location = New System.Drawing.Point(192, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 161
        Me.Label40.Text = "Label40"
        Me.Label140.Location = New System.Drawing.Point(48, 24)
        Me.Label140.Name = "Label140"
        Me.Label140.TabIndex = 160
        Me.Label140.Text = "衛星名"
        Me.Label39.Location = New System.Drawing.Point(504, 528)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 159
        Me.Label39.Text = "Label39"
        Me.Label139.Location = New System.Drawing.Point(352, 528)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(112, 23)
        Me.Label139.TabIndex = 158
        Me.Label139.Text = "元期からの経過日数"
        Me.Label38.Location = New System.Drawing.Point(504, 504)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(144, 23)
        Me.Label38.TabIndex = 157
        Me.Label38.Text = "Label38"
        Me.Label37.Location = New System.Drawing.Point(504, 480)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(144, 23)
        Me.Label37.TabIndex = 156
        Me.Label37.Text = "Label37"
        Me.Label138.Location = New System.Drawing.Point(352, 504)
        Me.Label138.Name = "Label138"
        Me.Label138.TabIndex = 155
        Me.Label138.Text = "UTC"
        Me.Label137.Location = New System.Drawing.Point(352, 480)
        Me.Label137.Name = "Label137"
        Me.Label137.TabIndex = 154
        Me.Label137.Text = "JST"
        Me.Label36.Location = New System.Drawing.Point(504, 456)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(144, 23)
        Me.Label36.TabIndex = 153
        Me.Label36.Text = "Label36"
        Me.Label136.Location = New System.Drawing.Point(352, 456)
        Me.Label136.Name = "Label136"
        Me.Label136.TabIndex = 152
        Me.Label136.Text = "現在のMJD(日)"
        Me.Label35.Location = New System.Drawing.Point(504, 432)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 151
        Me.Label35.Text = "Label35"
        Me.Label135.Location = New System.Drawing.Point(352, 432)
        Me.Label135.Name = "Label135"
        Me.Label135.TabIndex = 150
        Me.Label135.Text = "MA"
        Me.Label34.Location = New System.Drawing.Point(504, 408)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(144, 23)
        Me.Label34.TabIndex = 149
        Me.Label34.Text = "Label34"
        Me.Label33.Location = New System.Drawing.Point(504, 384)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(144, 23)
        Me.Label33.TabIndex = 148
        Me.Label33.Text = "Label33"
        Me.Label134.Location = New System.Drawing.Point(352, 408)
        Me.Label134.Name = "Label134"
        Me.Label134.TabIndex = 147
        Me.Label134.Text = "衛星の仰角(deg)"
        Me.Label133.Location = New System.Drawing.Point(352, 384)
        Me.Label133.Name = "Label133"
        Me.Label133.TabIndex = 146
        Me.Label133.Text = "衛星の方位(deg)"
        Me.Label32.Location = New System.Drawing.Point(504, 360)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(144, 23)
        Me.Label32.TabIndex = 145
        Me.Label32.Text = "Label32"
        Me.Label31.Location = New System.Drawing.Point(504, 336)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(144, 23)
        Me.Label31.TabIndex = 144
        Me.Label31.Text = "Label31"
        Me.Label132.Location = New System.Drawing.Point(352, 360)
        Me.Label132.Name = "Label132"
        Me.Label132.TabIndex = 143
        Me.Label132.Text = "衛星の高度(rad)"
        Me.Label131.Location = New System.Drawing.Point(352, 336)
        Me.Label131.Name = "Label131"
        Me.Label131.TabIndex = 142
        Me.Label131.Text = "衛星の方位角(rad)"
        Me.Label30.Location = New System.Drawing.Point(504, 312)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(144, 23)
        Me.Label30.TabIndex = 141
        Me.Label30.Text = "Label30"
        Me.Label130.Location = New System.Drawing.Point(352, 312)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(120, 23)
        Me.Label130.TabIndex = 140
        Me.Label130.Text = "衛星までの距離(m)"
        Me.Label29.Location = New System.Drawing.Point(504, 288)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(144, 23)
        Me.Label29.TabIndex = 139
        Me.Label29.Text = "Label29"
        Me.Label28.Location = New System.Drawing.Point(504, 264)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(144, 23)
        Me.Label28.TabIndex = 138
        Me.Label28.Text = "Label28"
        Me.Label27.Location = New System.Drawing.Point(504, 240)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(144, 23)
        Me.Label27.TabIndex = 137
        Me.Label27.Text = "Label27"
        Me.Label129.Location = New System.Drawing.Point(352, 288)
        Me.Label129.Name = "Label129"
        Me.Label129.TabIndex = 136
        Me.Label129.Text = "J系測心Z座標(m)"
        Me.Label128.Location = New System.Drawing.Point(352, 264)
        Me.Label128.Name = "Label128"
        Me.Label128.TabIndex = 135
        Me.Label128.Text = "J系測心Y座標(m)"
        Me.Label127.Location = New System.Drawing.Point(352, 240)
        Me.Label127.Name = "Label127"
        Me.Label127.TabIndex = 134
        Me.Label127.Text = "J系測心X座標(m)"
        Me.Label26.Location = New System.Drawing.Point(504, 216)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(144, 23)
        Me.Label26.TabIndex = 133
        Me.Label26.Text = "Label26"
        Me.Label25.Location = New System.Drawing.Point(504, 192)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(144, 23)
        Me.Label25.TabIndex = 132
        Me.Label25.Text = "Label25"
        Me.Label24.Location = New System.Drawing.Point(504, 168)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(144, 23)
        Me.Label24.TabIndex = 131
        Me.Label24.Text = "Label24"
        Me.Label126.Location = New System.Drawing.Point(352, 216)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(144, 23)
        Me.Label126.TabIndex = 130
        Me.Label126.Text = "観測点のJ系地心Z座標(m)"
        Me.Label125.Location = New System.Drawing.Point(352, 192)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(144, 23)
        Me.Label125.TabIndex = 129
        Me.Label125.Text = "観測点のJ系地心Y座標(m)"
        Me.Label124.Location = New System.Drawing.Point(352, 168)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(144, 23)
        Me.Label124.TabIndex = 128
        Me.Label124.Text = "観測点のJ系地心X座標(m)"
        Me.Label23.Location = New System.Drawing.Point(504, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(144, 23)
        Me.Label23.TabIndex = 127
        Me.Label23.Text = "Label23"
        Me.Label22.Location = New System.Drawing.Point(504, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 23)
        Me.Label22.TabIndex = 126
        Me.Label22.Text = "Label22"
        Me.Label21.Location = New System.Drawing.Point(504, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(144, 23)
        Me.Label21.TabIndex = 125
        Me.Label21.Text = "Label21"
        Me.Label123.Location = New System.Drawing.Point(352, 72)
        Me.Label123.Name = "Label123"
        Me.Label123.TabIndex = 124
        Me.Label123.Text = "Ｊ系地心Ｚ座標(m)"
        Me.Label122.Location = New System.Drawing.Point(352, 48)
        Me.Label122.Name = "Label122"
        Me.Label122.TabIndex = 123
        Me.Label122.Text = "Ｊ系地心Ｙ座標(m)"
        Me.Label121.Location = New System.Drawing.Point(352, 24)
        Me.Label121.Name = "Label121"
        Me.Label121.TabIndex = 122
        Me.Label121.Text = "Ｊ系地心Ｘ座標(m)"
        Me.Label20.Location = New System.Drawing.Point(192, 504)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(144, 23)
        Me.Label20.TabIndex = 121
        Me.Label20.Text = "Label20"
        Me.Label19.Location = New System.Drawing.Point(192, 480)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(144, 24)
        Me.Label19.TabIndex = 120
        Me.Label19.Text = "Label19"
        Me.Label18.Location = New System.Drawing.Point(192, 456)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(144, 23)
        Me.Label18.TabIndex = 119
        Me.Label18.Text = "Label18"
        Me.Label120.Location = New System.Drawing.Point(48, 504)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(104, 23)
        Me.Label120.TabIndex = 118
        Me.Label120.Text = "Ｇ系地心Ｚ座標(m)"
        Me.Label119.Location = New System.Drawing.Point(48, 480)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(112, 23)
        Me.Label119.TabIndex = 117
        Me.Label119.Text = "Ｇ系地心Ｙ座標(m)"
        Me.Label118.Location = New System.Drawing.Point(48, 456)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(104, 23)
        Me.Label118.TabIndex = 116
        Me.Label118.Text = "Ｇ系地心Ｘ座標(m)"
        Me.Label17.Location = New System.Drawing.Point(192, 432)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(144, 23)
        Me.Label17.TabIndex = 115
        Me.Label17.Text = "Label17"
        Me.Label16.Location = New System.Drawing.Point(192, 408)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 23)
        Me.Label16.TabIndex = 114
        Me.Label16.Text = "Label16"
        Me.Label15.Location = New System.Drawing.Point(192, 384)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 23)
        Me.Label15.TabIndex = 113
        Me.Label15.Text = "Label15"
        Me.Label116.Location = New System.Drawing.Point(48, 408)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(112, 23)
        Me.Label116.TabIndex = 112
        Me.Label116.Text = "地心赤道Ｚ座標(m)"
        Me.Label115.Location = New System.Drawing.Point(48, 384)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(112, 23)
        Me.Label115.TabIndex = 111
        Me.Label115.Text = "地心赤道Ｙ座標(m)"
        Me.Label114.Location = New System.Drawing.Point(48, 360)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(112, 23)
        Me.Label114.TabIndex = 110
        Me.Label114.Text = "地心赤道Ｘ座標(m)"
        Me.Label14.Location = New System.Drawing.Point(192, 360)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 23)
        Me.Label14.TabIndex = 109
        Me.Label14.Text = "Label14"
        Me.Label117.Location = New System.Drawing.Point(48, 432)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(136, 23)
        Me.Label117.TabIndex = 108
        Me.Label117.Text = "グリニッジ平均恒星時(rad)"
        Me.Label13.Location = New System.Drawing.Point(192, 336)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 23)
        Me.Label13.TabIndex = 107
        Me.Label13.Text = "Label13"
        Me.Label12.Location = New System.Drawing.Point(192, 312)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 23)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "Label12"
        Me.Label113.Location = New System.Drawing.Point(48, 336)
        Me.Label113.Name = "Label113"
        Me.Label113.TabIndex = 105
        Me.Label113.Text = "軌道面Ｙ座標(m)"
        Me.Label112.Location = New System.Drawing.Point(48, 312)
        Me.Label112.Name = "Label112"
        Me.Label112.TabIndex = 104
        Me.Label112.Text = "軌道面Ｘ座標(m)"
        Me.Label11.Location = New System.Drawing.Point(192, 288)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 23)
        Me.Label11.TabIndex = 103
        Me.Label11.Text = "Label11"
        Me.Label111.Location = New System.Drawing.Point(48, 288)
        Me.Label111.Name = "Label111"
        Me.Label111.TabIndex = 102
        Me.Label111.Text = "軌道面動径(m)"
        Me.Label10.Location = New System.Drawing.Point(192, 264)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 23)
        Me.Label10.TabIndex = 101
        Me.Label10.Text = "Label10"
        Me.Label110.Location = New System.Drawing.Point(48, 264)
        Me.Label110.Name = "Label110"
        Me.Label110.TabIndex = 100
        Me.Label110.Text = "真近点離角(rad)"
        Me.Label9.Location = New System.Drawing.Point(192, 240)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 23)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "Label9"
        Me.Label109.Location = New System.Drawing.Point(48, 240)
        Me.Label109.Name = "Label109"
        Me.Label109.TabIndex = 98
        Me.Label109.Text = "離心近点角(rad)"
        Me.Button1.Location = New System.Drawing.Point(432, 568)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 97
        Me.Button1.Text = "閉じる"
        Me.Label108.Location = New System.Drawing.Point(48, 216)
        Me.Label108.Name = "Label108"
        Me.Label108.TabIndex = 96
        Me.Label108.Text = "近地点引数(rad)"
        Me.Label107.Location = New System.Drawing.Point(48, 192)
        Me.Label107.Name = "Label107"
        Me.Label107.TabIndex = 95
        Me.Label107.Text = "昇交点赤経(rad)"
        Me.Label106.Location = New System.Drawing.Point(48, 168)
        Me.Label106.Name = "Label106"
        Me.Label106.TabIndex = 94
        Me.Label106.Text = "軌道長半径(m)"
        Me.Label105.Location = New System.Drawing.Point(48, 144)
        Me.Label105.Name = "Label105"
        Me.Label105.TabIndex = 93
        Me.Label105.Text = "平均近点角(rad)"
        Me.Label104.Location = New System.Drawing.Point(48, 120)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(112, 23)
        Me.Label104.TabIndex = 92
        Me.Label104.Text = "平均運動(rev/day)"
        Me.Label1103.Location = New System.Drawing.Point(48, 96)
        Me.Label1103.Name = "Label1103"
        Me.Label1103.Size = New System.Drawing.Size(112, 23)
        Me.Label1103.TabIndex = 91
        Me.Label1103.Text = "離心率 e"
        Me.Label102.Location = New System.Drawing.Point(48, 72)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 24)
        Me.Label102.TabIndex = 90
        Me.Label102.Text = "軌道傾斜角 Inc(rad)"
        Me.Label101.Location = New System.Drawing.Point(48, 48)
        Me.Label101.Name = "Label101"
        Me.Label101.TabIndex = 89
        Me.Label101.Text = "MJD(元期)"
        Me.Label8.Location = New System.Drawing.Point(192, 216)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 23)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Label8"
        Me.Label7.Location = New System.Drawing.Point(192, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 23)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Label7"
        Me.Label6.Location = New System.Drawing.Point(192, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 23)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Label6"
        Me.Label5.Location = New System.Drawing.Point(192, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 23)
        Me.Label5.TabIndex = 85
        Me.Label5.Text = "Label5"
        Me.Label4.Location = New System.Drawing.Point(192, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 23)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "Label4"
        Me.Label3.Location = New System.Drawing.Point(192, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 23)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Label3"
        Me.Label2.Location = New System.Drawing.Point(192, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 23)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "Label2"
        Me.Label1.Location = New System.Drawing.Point(192, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 23)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "Label1"
        Me.Label141.Location = New System.Drawing.Point(352, 96)
        Me.Label141.Name = "Label141"
        Me.Label141.TabIndex = 162
        Me.Label141.Text = "J系経度(rad)"
        Me.Label142.Location = New System.Drawing.Point(352, 120)
        Me.Label142.Name = "Label142"
        Me.Label142.TabIndex = 163
        Me.Label142.Text = "J系緯度(rad)"
        Me.Label143.Location = New System.Drawing.Point(352, 144)
        Me.Label143.Name = "Label143"
        Me.Label143.TabIndex = 164
        Me.Label143.Text = "J系高さ(m)"
        Me.Label41.Location = New System.Drawing.Point(504, 96)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(144, 23)
        Me.Label41.TabIndex = 165
        Me.Label41.Text = "Label41"
        Me.Label42.Location = New System.Drawing.Point(504, 120)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(144, 23)
        Me.Label42.TabIndex = 166
        Me.Label42.Text = "Label42"
        Me.Label43.Location = New System.Drawing.Point(504, 144)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(144, 23)
        Me.Label43.TabIndex = 167
        Me.Label43.Text = "Label43"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(688, 614)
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
        Me.MinimizeBox = False
        Me.Name = "Form7"
        Me.Text = "Form7"
        Me.ResumeLayout(False)

    End Sub
End Class
