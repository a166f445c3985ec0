Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(163, 20)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(29, 12)
        Me.Label109.TabIndex = 26
        Me.Label109.Text = "上側"
        '
        'Txt_gm0111
        '
        Me.Txt_gm0111.Location = New System.Drawing.Point(217, 110)
        Me.Txt_gm0111.Name = "Txt_gm0111"
        Me.Txt_gm0111.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0111.TabIndex = 3
        '
        'Txt_gm0110
        '
        Me.Txt_gm0110.Location = New System.Drawing.Point(142, 110)
        Me.Txt_gm0110.Name = "Txt_gm0110"
        Me.Txt_gm0110.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0110.TabIndex = 2
        '
        'Txt_gm0109
        '
        Me.Txt_gm0109.Location = New System.Drawing.Point(219, 171)
        Me.Txt_gm0109.Name = "Txt_gm0109"
        Me.Txt_gm0109.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0109.TabIndex = 23
        '
        'Txt_gm0108
        '
        Me.Txt_gm0108.Location = New System.Drawing.Point(144, 171)
        Me.Txt_gm0108.Name = "Txt_gm0108"
        Me.Txt_gm0108.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0108.TabIndex = 22
        '
        'Pic_gm0011
        '
        Me.Pic_gm0011.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0011.InitialImage = Nothing
        Me.Pic_gm0011.Location = New System.Drawing.Point(59, 41)
        Me.Pic_gm0011.Name = "Pic_gm0011"
        Me.Pic_gm0011.Size = New System.Drawing.Size(508, 169)
        Me.Pic_gm0011.TabIndex = 9
        Me.Pic_gm0011.TabStop = False
        '
        'Tab_P022
        '
        Me.Tab_P022.Controls.Add(Me.Bt_Help0202)
        Me.Tab_P022.Controls.Add(Me.GroupBox50)
        Me.Tab_P022.Controls.Add(Me.Pic_gm0012)
        Me.Tab_P022.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P022.Name = "Tab_P022"
        Me.Tab_P022.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P022.TabIndex = 2
        Me.Tab_P022.Text = "橋面工"
        Me.Tab_P022.UseVisualStyleBackColor = True
        '
        'Bt_Help0202
        '
        Me.Bt_Help0202.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0202.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0202.Name = "Bt_Help0202"
        Me.Bt_Help0202.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0202.TabIndex = 20
        Me.Bt_Help0202.Text = "ヘルプ"
        Me.Bt_Help0202.UseVisualStyleBackColor = True
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.Txt_gm0120)
        Me.GroupBox50.Controls.Add(Me.Label217)
        Me.GroupBox50.Controls.Add(Me.Gpb_gm221)
        Me.GroupBox50.Controls.Add(Me.GroupBox53)
        Me.GroupBox50.Controls.Add(Me.Gpb_gm220)
        Me.GroupBox50.Location = New System.Drawing.Point(32, 44)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(304, 337)
        Me.GroupBox50.TabIndex = 0
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "地覆"
        '
        'Txt_gm0120
        '
        Me.Txt_gm0120.Location = New System.Drawing.Point(151, 20)
        Me.Txt_gm0120.Name = "Txt_gm0120"
        Me.Txt_gm0120.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0120.TabIndex = 0
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(46, 23)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(62, 12)
        Me.Label217.TabIndex = 41
        Me.Label217.Text = "舗装厚 (m)"
        '
        'Gpb_gm221
        '
        Me.Gpb_gm221.Controls.Add(Me.Label268)
        Me.Gpb_gm221.Controls.Add(Me.Txt_gm0119)
        Me.Gpb_gm221.Controls.Add(Me.Label216)
        Me.Gpb_gm221.Controls.Add(Me.Gpb_gm223)
        Me.Gpb_gm221.Location = New System.Drawing.Point(161, 82)
        Me.Gpb_gm221.Name = "Gpb_gm221"
        Me.Gpb_gm221.Size = New System.Drawing.Size(132, 120)
        Me.Gpb_gm221.TabIndex = 2
        Me.Gpb_gm221.TabStop = False
        Me.Gpb_gm221.Text = "陸側地覆"
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(98, 24)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(22, 12)
        Me.Label268.TabIndex = 43
        Me.Label268.Text = "(m)"
        '
        'Txt_gm0119
        '
        Me.Txt_gm0119.Location = New System.Drawing.Point(30, 18)
        Me.Txt_gm0119.Name = "Txt_gm0119"
        Me.Txt_gm0119.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0119.TabIndex = 0
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(10, 21)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(17, 12)
        Me.Label216.TabIndex = 4
        Me.Label216.Text = "幅"
        '
        'Gpb_gm223
        '
        Me.Gpb_gm223.Controls.Add(Me.Op_gm0106)
        Me.Gpb_gm223.Controls.Add(Me.Op_gm0105)
        Me.Gpb_gm223.Location = New System.Drawing.Point(8, 50)
        Me.Gpb_gm223.Name = "Gpb_gm223"
        Me.Gpb_gm223.Size = New System.Drawing.Size(115, 60)
        Me.Gpb_gm223.TabIndex = 1
        Me.Gpb_gm223.TabStop = False
        Me.Gpb_gm223.Text = "形状"
        '
        'Op_gm0106
        '
        Me.Op_gm0106.AutoSize = True
        Me.Op_gm0106.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0106.Name = "Op_gm0106"
        Me.Op_gm0106.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0106.TabIndex = 1
        Me.Op_gm0106.TabStop = True
        Me.Op_gm0106.Text = "パターンB"
        Me.Op_gm0106.UseVisualStyleBackColor = True
        '
        'Op_gm0105
        '
        Me.Op_gm0105.AutoSize = True
        Me.Op_gm0105.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0105.Name = "Op_gm0105"
        Me.Op_gm0105.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0105.TabIndex = 0
        Me.Op_gm0105.TabStop = True
        Me.Op_gm0105.Text = "パターンA"
        Me.Op_gm0105.UseVisualStyleBackColor = True
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.Label221)
        Me.GroupBox53.Controls.Add(Me.Label222)
        Me.GroupBox53.Controls.Add(Me.Txt_gm0122)
        Me.GroupBox53.Controls.Add(Me.Label223)
        Me.GroupBox53.Controls.Add(Me.Label220)
        Me.GroupBox53.Controls.Add(Me.Label219)
        Me.GroupBox53.Controls.Add(Me.Txt_gm0121)
        Me.GroupBox53.Controls.Add(Me.Label218)
        Me.GroupBox53.Location = New System.Drawing.Point(11, 255)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(282, 72)
        Me.GroupBox53.TabIndex = 3
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "単位体積重量"
        '
        'Label221
        '
        Me.Label221.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label221.Location = New System.Drawing.Point(242, 42)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(6, 8)
        Me.Label221.TabIndex = 50
        Me.Label221.Text = "3"
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(211, 46)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(46, 12)
        Me.Label222.TabIndex = 49
        Me.Label222.Text = "(kN/m )"
        '
        'Txt_gm0122
        '
        Me.Txt_gm0122.Location = New System.Drawing.Point(140, 39)
        Me.Txt_gm0122.Name = "Txt_gm0122"
        Me.Txt_gm0122.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0122.TabIndex = 1
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(34, 42)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(29, 12)
        Me.Label223.TabIndex = 47
        Me.Label223.Text = "舗装"
        '
        'Label220
        '
        Me.Label220.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label220.Location = New System.Drawing.Point(242, 20)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(6, 8)
        Me.Label220.TabIndex = 46
        Me.Label220.Text = "3"
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(211, 24)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(46, 12)
        Me.Label219.TabIndex = 45
        Me.Label219.Text = "(kN/m )"
        '
        'Txt_gm0121
        '
        Me.Txt_gm0121.Location = New System.Drawing.Point(140, 17)
        Me.Txt_gm0121.Name = "Txt_gm0121"
        Me.Txt_gm0121.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0121.TabIndex = 0
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(34, 20)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(29, 12)
        Me.Label218.TabIndex = 43
        Me.Label218.Text = "地覆"
        '
        'Gpb_gm220
        '
        Me.Gpb_gm220.Controls.Add(Me.Label267)
        Me.Gpb_gm220.Controls.Add(Me.Txt_gm0118)
        Me.Gpb_gm220.Controls.Add(Me.Label215)
        Me.Gpb_gm220.Controls.Add(Me.Gpb_gm222)
        Me.Gpb_gm220.Location = New System.Drawing.Point(11, 82)
        Me.Gpb_gm220.Name = "Gpb_gm220"
        Me.Gpb_gm220.Size = New System.Drawing.Size(132, 120)
        Me.Gpb_gm220.TabIndex = 1
        Me.Gpb_gm220.TabStop = False
        Me.Gpb_gm220.Text = "海側地覆"
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(99, 24)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(22, 12)
        Me.Label267.TabIndex = 42
        Me.Label267.Text = "(m)"
        '
        'Txt_gm0118
        '
        Me.Txt_gm0118.Location = New System.Drawing.Point(30, 18)
        Me.Txt_gm0118.Name = "Txt_gm0118"
        Me.Txt_gm0118.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0118.TabIndex = 0
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(10, 21)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(17, 12)
        Me.Label215.TabIndex = 4
        Me.Label215.Text = "幅"
        '
        'Gpb_gm222
        '
        Me.Gpb_gm222.Controls.Add(Me.Op_gm0104)
        Me.Gpb_gm222.Controls.Add(Me.Op_gm0103)
        Me.Gpb_gm222.Location = New System.Drawing.Point(8, 50)
        Me.Gpb_gm222.Name = "Gpb_gm222"
        Me.Gpb_gm222.Size = New System.Drawing.Size(115, 60)
        Me.Gpb_gm222.TabIndex = 1
        Me.Gpb_gm222.TabStop = False
        Me.Gpb_gm222.Text = "形状"
        '
        'Op_gm0104
        '
        Me.Op_gm0104.AutoSize = True
        Me.Op_gm0104.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0104.Name = "Op_gm0104"
        Me.Op_gm0104.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0104.TabIndex = 1
        Me.Op_gm0104.TabStop = True
        Me.Op_gm0104.Text = "パターンB"
        Me.Op_gm0104.UseVisualStyleBackColor = True
        '
        'Op_gm0103
        '
        Me.Op_gm0103.AutoSize = True
        Me.Op_gm0103.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0103.Name = "Op_gm0103"
        Me.Op_gm0103.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0103.TabIndex = 0
        Me.Op_gm0103.TabStop = True
        Me.Op_gm0103.Text = "パターンA"
        Me.Op_gm0103.UseVisualStyleBackColor = True
        '
        'Pic_gm0012
        '
        Me.Pic_gm0012.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0012.InitialImage = Nothing
        Me.Pic_gm0012.Location = New System.Drawing.Point(374, 48)
        Me.Pic_gm0012.Name = "Pic_gm0012"
        Me.Pic_gm0012.Size = New System.Drawing.Size(367, 333)
        Me.Pic_gm0012.TabIndex = 9
        Me.Pic_gm0012.TabStop = False
        '
        'Tab_C003
        '
        Me.Tab_C003.Controls.Add(Me.Tab_P030)
        Me.Tab_C003.Controls.Add(Me.Tab_P031)
        Me.Tab_C003.Controls.Add(Me.Tab_P032)
        Me.Tab_C003.Controls.Add(Me.Tab_P033)
        Me.Tab_C003.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C003.Location = New System.Drawing.Point(97, 423)
        Me.Tab_C003.Name = "Tab_C003"
        Me.Tab_C003.SelectedIndex = 0
        Me.Tab_C003.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C003.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C003.TabIndex = 3
        '
        'Tab_P030
        '
        Me.Tab_P030.Controls.Add(Me.Bt_Help0300)
        Me.Tab_P030.Controls.Add(Me.GroupBox66)
        Me.Tab_P030.Controls.Add(Me.GroupBox20)
        Me.Tab_P030.Controls.Add(Me.GroupBox14)
        Me.Tab_P030.Controls.Add(Me.Pic_gm0020)
        Me.Tab_P030.Controls.Add(Me.GroupBox13)
        Me.Tab_P030.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P030.Name = "Tab_P030"
        Me.Tab_P030.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P030.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P030.TabIndex = 0
        Me.Tab_P030.Text = "ホロー桁（断面）"
        Me.Tab_P030.UseVisualStyleBackColor = True
        '
        'Bt_Help0300
        '
        Me.Bt_Help0300.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0300.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0300.Name = "Bt_Help0300"
        Me.Bt_Help0300.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0300.TabIndex = 21
        Me.Bt_Help0300.Text = "ヘルプ"
        Me.Bt_Help0300.UseVisualStyleBackColor = True
        '
        'GroupBox66
        '
        Me.GroupBox66.Controls.Add(Me.Op_gm0201)
        Me.GroupBox66.Controls.Add(Me.Op_gm0200)
        Me.GroupBox66.Location = New System.Drawing.Point(387, 388)
        Me.GroupBox66.Name = "GroupBox66"
        Me.GroupBox66.Size = New System.Drawing.Size(344, 41)
        Me.GroupBox66.TabIndex = 3
        Me.GroupBox66.TabStop = False
        Me.GroupBox66.Text = "場所打ち換算断面－桁間部の計算"
        '
        'Op_gm0201
        '
        Me.Op_gm0201.AutoSize = True
        Me.Op_gm0201.Location = New System.Drawing.Point(208, 18)
        Me.Op_gm0201.Name = "Op_gm0201"
        Me.Op_gm0201.Size = New System.Drawing.Size(123, 16)
        Me.Op_gm0201.TabIndex = 1
        Me.Op_gm0201.TabStop = True
        Me.Op_gm0201.Text = "全断面を用いて計算"
        Me.Op_gm0201.UseVisualStyleBackColor = True
        '
        'Op_gm0200
        '
        Me.Op_gm0200.AutoSize = True
        Me.Op_gm0200.Location = New System.Drawing.Point(17, 17)
        Me.Op_gm0200.Name = "Op_gm0200"
        Me.Op_gm0200.Size = New System.Drawing.Size(152, 16)
        Me.Op_gm0200.TabIndex = 0
        Me.Op_gm0200.TabStop = True
        Me.Op_gm0200.Text = "中立軸より上を用いて計算"
        Me.Op_gm0200.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label277)
        Me.GroupBox20.Controls.Add(Me.Label275)
        Me.GroupBox20.Controls.Add(Me.Label251)
        Me.GroupBox20.Controls.Add(Me.Label184)
        Me.GroupBox20.Controls.Add(Me.Txt_gm0260)
        Me.GroupBox20.Controls.Add(Me.Txt_gm0259)
        Me.GroupBox20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(42, 357)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(300, 60)
        Me.GroupBox20.TabIndex = 2
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "主桁－連接部　有効高さ"
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(220, 42)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(29, 12)
        Me.Label277.TabIndex = 35
        Me.Label277.Text = "(mm)"
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(220, 20)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(29, 12)
        Me.Label275.TabIndex = 34
        Me.Label275.Text = "(mm)"
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(100, 39)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(29, 12)
        Me.Label251.TabIndex = 32
        Me.Label251.Text = "下側"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(100, 16)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(29, 12)
        Me.Label184.TabIndex = 31
        Me.Label184.Text = "上側"
        '
        'Txt_gm0260
        '
        Me.Txt_gm0260.Location = New System.Drawing.Point(143, 34)
        Me.Txt_gm0260.Name = "Txt_gm0260"
        Me.Txt_gm0260.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0260.TabIndex = 1
        '
        'Txt_gm0259
        '
        Me.Txt_gm0259.Location = New System.Drawing.Point(143, 13)
        Me.Txt_gm0259.Name = "Txt_gm0259"
        Me.Txt_gm0259.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0259.TabIndex = 0
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label54)
        Me.GroupBox14.Controls.Add(Me.Label55)
        Me.GroupBox14.Controls.Add(Me.Label161)
        Me.GroupBox14.Controls.Add(Me.Label56)
        Me.GroupBox14.Controls.Add(Me.Txt_gm0204)
        Me.GroupBox14.Controls.Add(Me.Txt_gm0202)
        Me.GroupBox14.Controls.Add(Me.Txt_gm0203)
        Me.GroupBox14.Controls.Add(Me.Label52)
        Me.GroupBox14.Controls.Add(Me.Label51)
        Me.GroupBox14.Controls.Add(Me.Txt_gm0201)
        Me.GroupBox14.Controls.Add(Me.Label164)
        Me.GroupBox14.Controls.Add(Me.Label53)
        Me.GroupBox14.Location = New System.Drawing.Point(42, 265)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(300, 88)
        Me.GroupBox14.TabIndex = 1
        Me.GroupBox14.TabStop = False
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(265, 24)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(6, 8)
        Me.Label54.TabIndex = 10
        Me.Label54.Text = "2"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(225, 28)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(55, 12)
        Me.Label55.TabIndex = 11
        Me.Label55.Text = "(kN/mm )"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(226, 14)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(57, 12)
        Me.Label161.TabIndex = 24
        Me.Label161.Text = "ヤング係数"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(13, 62)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(79, 12)
        Me.Label56.TabIndex = 9
        Me.Label56.Text = "桁間コンクリート"
        '
        'Txt_gm0204
        '
        Me.Txt_gm0204.Location = New System.Drawing.Point(222, 62)
        Me.Txt_gm0204.Name = "Txt_gm0204"
        Me.Txt_gm0204.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0204.TabIndex = 3
        '
        'Txt_gm0202
        '
        Me.Txt_gm0202.Location = New System.Drawing.Point(143, 62)
        Me.Txt_gm0202.Name = "Txt_gm0202"
        Me.Txt_gm0202.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0202.TabIndex = 1
        '
        'Txt_gm0203
        '
        Me.Txt_gm0203.Location = New System.Drawing.Point(222, 42)
        Me.Txt_gm0203.Name = "Txt_gm0203"
        Me.Txt_gm0203.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0203.TabIndex = 2
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.Location = New System.Drawing.Point(186, 23)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(6, 8)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "3"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(15, 42)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(46, 12)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "ホロー桁"
        '
        'Txt_gm0201
        '
        Me.Txt_gm0201.Location = New System.Drawing.Point(143, 42)
        Me.Txt_gm0201.Name = "Txt_gm0201"
        Me.Txt_gm0201.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0201.TabIndex = 0
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(137, 12)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(77, 12)
        Me.Label164.TabIndex = 21
        Me.Label164.Text = "単位体積重量"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(155, 28)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(46, 12)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "(kN/m )"
        '
        'Pic_gm0020
        '
        Me.Pic_gm0020.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0020.Location = New System.Drawing.Point(384, 28)
        Me.Pic_gm0020.Name = "Pic_gm0020"
        Me.Pic_gm0020.Size = New System.Drawing.Size(344, 350)
        Me.Pic_gm0020.TabIndex = 11
        Me.Pic_gm0020.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Bt_gm0223)
        Me.GroupBox13.Controls.Add(Me.Bt_gm0222)
        Me.GroupBox13.Controls.Add(Me.Bt_gm0221)
        Me.GroupBox13.Controls.Add(Me.Bt_gm0220)
        Me.GroupBox13.Controls.Add(Me.Label160)
        Me.GroupBox13.Controls.Add(Me.Label159)
        Me.GroupBox13.Controls.Add(Me.Label158)
        Me.GroupBox13.Controls.Add(Me.Txt_gm0205)
        Me.GroupBox13.Controls.Add(Me.Label31)
        Me.GroupBox13.Controls.Add(Me.Txt_gm0200)
        Me.GroupBox13.Controls.Add(Me.Label33)
        Me.GroupBox13.Controls.Add(Me.Label32)
        Me.GroupBox13.Controls.Add(Me.Bt_gm0203)
        Me.GroupBox13.Controls.Add(Me.Bt_gm0202)
        Me.GroupBox13.Controls.Add(Me.Bt_gm0201)
        Me.GroupBox13.Controls.Add(Me.Bt_gm0200)
        Me.GroupBox13.Controls.Add(Me.GridofHoro1)
        Me.GroupBox13.Controls.Add(Me.GridofHoro0)
        Me.GroupBox13.Controls.Add(Me.Label30)
        Me.GroupBox13.Controls.Add(Me.Cmb_gm0200)
        Me.GroupBox13.Location = New System.Drawing.Point(42, 12)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(300, 252)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "断面性能"
        '
        'Bt_gm0223
        '
        Me.Bt_gm0223.Location = New System.Drawing.Point(220, 16)
        Me.Bt_gm0223.Name = "Bt_gm0223"
        Me.Bt_gm0223.Size = New System.Drawing.Size(68, 21)
        Me.Bt_gm0223.TabIndex = 6
        Me.Bt_gm0223.Text = "ﾌｧｲﾙ読込"
        Me.Bt_gm0223.UseVisualStyleBackColor = True
        '
        'Bt_gm0222
        '
        Me.Bt_gm0222.Location = New System.Drawing.Point(220, 37)
        Me.Bt_gm0222.Name = "Bt_gm0222"
        Me.Bt_gm0222.Size = New System.Drawing.Size(68, 21)
        Me.Bt_gm0222.TabIndex = 8
        Me.Bt_gm0222.Text = "削除"
        Me.Bt_gm0222.UseVisualStyleBackColor = True
        '
        'Bt_gm0221
        '
        Me.Bt_gm0221.Location = New System.Drawing.Point(152, 37)
        Me.Bt_gm0221.Name = "Bt_gm0221"
        Me.Bt_gm0221.Size = New System.Drawing.Size(68, 21)
        Me.Bt_gm0221.TabIndex = 7
        Me.Bt_gm0221.Text = "編集"
        Me.Bt_gm0221.UseVisualStyleBackColor = True
        '
        'Bt_gm0220
        '
        Me.Bt_gm0220.Location = New System.Drawing.Point(152, 16)
        Me.Bt_gm0220.Name = "Bt_gm0220"
        Me.Bt_gm0220.Size = New System.Drawing.Size(68, 21)
        Me.Bt_gm0220.TabIndex = 5
        Me.Bt_gm0220.Text = "新規追加"
        Me.Bt_gm0220.UseVisualStyleBackColor = True
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(236, 210)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(25, 12)
        Me.Label160.TabIndex = 17
        Me.Label160.Text = "(本)"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(237, 232)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(22, 12)
        Me.Label159.TabIndex = 16
        Me.Label159.Text = "(m)"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(55, 228)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(87, 12)
        Me.Label158.TabIndex = 15
        Me.Label158.Text = "連結部の割増厚"
        '
        'Txt_gm0205
        '
        Me.Txt_gm0205.Location = New System.Drawing.Point(168, 225)
        Me.Txt_gm0205.Name = "Txt_gm0205"
        Me.Txt_gm0205.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0205.TabIndex = 12
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(55, 207)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 12)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "桁本数"
        '
        'Txt_gm0200
        '
        Me.Txt_gm0200.Location = New System.Drawing.Point(168, 204)
        Me.Txt_gm0200.Name = "Txt_gm0200"
        Me.Txt_gm0200.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0200.TabIndex = 11
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(150, 62)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(92, 12)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "PC鋼材換算断面"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 63)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(91, 12)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "コンクリート総断面"
        '
        'Bt_gm0203
        '
        Me.Bt_gm0203.Location = New System.Drawing.Point(117, 38)
        Me.Bt_gm0203.Name = "Bt_gm0203"
        Me.Bt_gm0203.Size = New System.Drawing.Size(31, 20)
        Me.Bt_gm0203.TabIndex = 4
        Me.Bt_gm0203.Text = ">>"
        Me.Bt_gm0203.UseVisualStyleBackColor = True
        '
        'Bt_gm0202
        '
        Me.Bt_gm0202.Location = New System.Drawing.Point(87, 38)
        Me.Bt_gm0202.Name = "Bt_gm0202"
        Me.Bt_gm0202.Size = New System.Drawing.Size(31, 20)
        Me.Bt_gm0202.TabIndex = 3
        Me.Bt_gm0202.Text = ">"
        Me.Bt_gm0202.UseVisualStyleBackColor = True
        '
        'Bt_gm0201
        '
        Me.Bt_gm0201.Location = New System.Drawing.Point(57, 38)
        Me.Bt_gm0201.Name = "Bt_gm0201"
        Me.Bt_gm0201.Size = New System.Drawing.Size(31, 20)
        Me.Bt_gm0201.TabIndex = 2
        Me.Bt_gm0201.Text = "<"
        Me.Bt_gm0201.UseVisualStyleBackColor = True
        '
        'Bt_gm0200
        '
        Me.Bt_gm0200.Location = New System.Drawing.Point(27, 38)
        Me.Bt_gm0200.Name = "Bt_gm0200"
        Me.Bt_gm0200.Size = New System.Drawing.Size(31, 20)
        Me.Bt_gm0200.TabIndex = 1
        Me.Bt_gm0200.Text = "<<"
        Me.Bt_gm0200.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(9, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(17, 30)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "名称"
        '
        'Cmb_gm0200
        '
        Me.Cmb_gm0200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0200.FormattingEnabled = True
        Me.Cmb_gm0200.Location = New System.Drawing.Point(28, 17)
        Me.Cmb_gm0200.Name = "Cmb_gm0200"
        Me.Cmb_gm0200.Size = New System.Drawing.Size(120, 20)
        Me.Cmb_gm0200.TabIndex = 0
        '
        'Tab_P031
        '
        Me.Tab_P031.Controls.Add(Me.Bt_gm0210)
        Me.Tab_P031.Controls.Add(Me.Chk_gm0200)
        Me.Tab_P031.Controls.Add(Me.Bt_Help0301)
        Me.Tab_P031.Controls.Add(Me.Pic_gm0021)
        Me.Tab_P031.Controls.Add(Me.GroupBox12)
        Me.Tab_P031.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P031.Name = "Tab_P031"
        Me.Tab_P031.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P031.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P031.TabIndex = 1
        Me.Tab_P031.Text = "ホロー桁（桁長）"
        Me.Tab_P031.UseVisualStyleBackColor = True
        '
        'Bt_gm0210
        '
        Me.Bt_gm0210.Location = New System.Drawing.Point(561, 6)
        Me.Bt_gm0210.Name = "Bt_gm0210"
        Me.Bt_gm0210.Size = New System.Drawing.Size(160, 25)
        Me.Bt_gm0210.TabIndex = 26
        Me.Bt_gm0210.Text = "隣径間反力の設定"
        Me.Bt_gm0210.UseVisualStyleBackColor = True
        '
        'Chk_gm0200
        '
        Me.Chk_gm0200.AutoSize = True
        Me.Chk_gm0200.Location = New System.Drawing.Point(448, 14)
        Me.Chk_gm0200.Name = "Chk_gm0200"
        Me.Chk_gm0200.Size = New System.Drawing.Size(106, 16)
        Me.Chk_gm0200.TabIndex = 22
        Me.Chk_gm0200.Text = "桁長の入力判定"
        Me.Chk_gm0200.UseVisualStyleBackColor = True
        '
        'Bt_Help0301
        '
        Me.Bt_Help0301.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0301.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0301.Name = "Bt_Help0301"
        Me.Bt_Help0301.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0301.TabIndex = 21
        Me.Bt_Help0301.Text = "ヘルプ"
        Me.Bt_Help0301.UseVisualStyleBackColor = True
        '
        'Pic_gm0021
        '
        Me.Pic_gm0021.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0021.Location = New System.Drawing.Point(23, 209)
        Me.Pic_gm0021.Name = "Pic_gm0021"
        Me.Pic_gm0021.Size = New System.Drawing.Size(724, 200)
        Me.Pic_gm0021.TabIndex = 9
        Me.Pic_gm0021.TabStop = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GridofHoroLen)
        Me.GroupBox12.Location = New System.Drawing.Point(9, 29)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(753, 166)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "桁長"
        '
        'Tab_P032
        '
        Me.Tab_P032.Controls.Add(Me.Bt_Help0302)
        Me.Tab_P032.Controls.Add(Me.GroupBox25)
        Me.Tab_P032.Controls.Add(Me.Gpb_gm300)
        Me.Tab_P032.Controls.Add(Me.Gpb_gm301)
        Me.Tab_P032.Controls.Add(Me.Pic_gm0022)
        Me.Tab_P032.Controls.Add(Me.Pic_gm0023)
        Me.Tab_P032.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P032.Name = "Tab_P032"
        Me.Tab_P032.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P032.TabIndex = 2
        Me.Tab_P032.Text = "横桁・連結部"
        Me.Tab_P032.UseVisualStyleBackColor = True
        '
        'Bt_Help0302
        '
        Me.Bt_Help0302.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0302.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0302.Name = "Bt_Help0302"
        Me.Bt_Help0302.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0302.TabIndex = 21
        Me.Bt_Help0302.Text = "ヘルプ"
        Me.Bt_Help0302.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.GroupBox33)
        Me.GroupBox25.Controls.Add(Me.GroupBox32)
        Me.GroupBox25.Location = New System.Drawing.Point(414, 233)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(306, 168)
        Me.GroupBox25.TabIndex = 2
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "せん断補強筋－スターラップ"
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.Label270)
        Me.GroupBox33.Controls.Add(Me.Txt_gm0227)
        Me.GroupBox33.Controls.Add(Me.Label173)
        Me.GroupBox33.Controls.Add(Me.Txt_gm0226)
        Me.GroupBox33.Controls.Add(Me.Label174)
        Me.GroupBox33.Controls.Add(Me.Label175)
        Me.GroupBox33.Controls.Add(Me.Cmb_gm0202)
        Me.GroupBox33.Location = New System.Drawing.Point(8, 94)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(291, 65)
        Me.GroupBox33.TabIndex = 1
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "支間部"
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(250, 43)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(31, 12)
        Me.Label270.TabIndex = 43
        Me.Label270.Text = "(mm)"
        '
        'Txt_gm0227
        '
        Me.Txt_gm0227.Location = New System.Drawing.Point(181, 36)
        Me.Txt_gm0227.Name = "Txt_gm0227"
        Me.Txt_gm0227.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0227.TabIndex = 2
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(147, 40)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(29, 12)
        Me.Label173.TabIndex = 40
        Me.Label173.Text = "間隔"
        '
        'Txt_gm0226
        '
        Me.Txt_gm0226.Location = New System.Drawing.Point(181, 15)
        Me.Txt_gm0226.Name = "Txt_gm0226"
        Me.Txt_gm0226.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0226.TabIndex = 1
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(147, 18)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(29, 12)
        Me.Label174.TabIndex = 2
        Me.Label174.Text = "組数"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(17, 19)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(41, 12)
        Me.Label175.TabIndex = 1
        Me.Label175.Text = "鉄筋径"
        '
        'Cmb_gm0202
        '
        Me.Cmb_gm0202.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0202.FormattingEnabled = True
        Me.Cmb_gm0202.Location = New System.Drawing.Point(64, 13)
        Me.Cmb_gm0202.Name = "Cmb_gm0202"
        Me.Cmb_gm0202.Size = New System.Drawing.Size(71, 20)
        Me.Cmb_gm0202.TabIndex = 0
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.Label269)
        Me.GroupBox32.Controls.Add(Me.Txt_gm0225)
        Me.GroupBox32.Controls.Add(Me.Label172)
        Me.GroupBox32.Controls.Add(Me.Txt_gm0224)
        Me.GroupBox32.Controls.Add(Me.Label171)
        Me.GroupBox32.Controls.Add(Me.Label170)
        Me.GroupBox32.Controls.Add(Me.Cmb_gm0201)
        Me.GroupBox32.Location = New System.Drawing.Point(8, 20)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(291, 65)
        Me.GroupBox32.TabIndex = 0
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "連結部"
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(250, 43)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(31, 12)
        Me.Label269.TabIndex = 42
        Me.Label269.Text = "(mm)"
        '
        'Txt_gm0225
        '
        Me.Txt_gm0225.Location = New System.Drawing.Point(181, 36)
        Me.Txt_gm0225.Name = "Txt_gm0225"
        Me.Txt_gm0225.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0225.TabIndex = 41
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(147, 40)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(29, 12)
        Me.Label172.TabIndex = 40
        Me.Label172.Text = "間隔"
        '
        'Txt_gm0224
        '
        Me.Txt_gm0224.Location = New System.Drawing.Point(181, 15)
        Me.Txt_gm0224.Name = "Txt_gm0224"
        Me.Txt_gm0224.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0224.TabIndex = 2
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(147, 18)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(29, 12)
        Me.Label171.TabIndex = 2
        Me.Label171.Text = "組数"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(18, 20)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(41, 12)
        Me.Label170.TabIndex = 1
        Me.Label170.Text = "鉄筋径"
        '
        'Cmb_gm0201
        '
        Me.Cmb_gm0201.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0201.FormattingEnabled = True
        Me.Cmb_gm0201.Location = New System.Drawing.Point(64, 15)
        Me.Cmb_gm0201.Name = "Cmb_gm0201"
        Me.Cmb_gm0201.Size = New System.Drawing.Size(71, 20)
        Me.Cmb_gm0201.TabIndex = 0
        '
        'Gpb_gm300
        '
        Me.Gpb_gm300.Controls.Add(Me.Label292)
        Me.Gpb_gm300.Controls.Add(Me.Label274)
        Me.Gpb_gm300.Controls.Add(Me.Label273)
        Me.Gpb_gm300.Controls.Add(Me.Label169)
        Me.Gpb_gm300.Controls.Add(Me.Txt_gm0211)
        Me.Gpb_gm300.Controls.Add(Me.Txt_gm0210)
        Me.Gpb_gm300.Controls.Add(Me.Label168)
        Me.Gpb_gm300.Controls.Add(Me.Label167)
        Me.Gpb_gm300.Controls.Add(Me.Label166)
        Me.Gpb_gm300.Controls.Add(Me.Label165)
        Me.Gpb_gm300.Controls.Add(Me.Txt_gm0209)
        Me.Gpb_gm300.Controls.Add(Me.Txt_gm0208)
        Me.Gpb_gm300.Controls.Add(Me.Txt_gm0207)
        Me.Gpb_gm300.Controls.Add(Me.Txt_gm0206)
        Me.Gpb_gm300.Controls.Add(Me.GridofTKNum3)
        Me.Gpb_gm300.Controls.Add(Me.GridofTKNum2)
        Me.Gpb_gm300.Location = New System.Drawing.Point(56, 233)
        Me.Gpb_gm300.Name = "Gpb_gm300"
        Me.Gpb_gm300.Size = New System.Drawing.Size(345, 168)
        Me.Gpb_gm300.TabIndex = 1
        Me.Gpb_gm300.TabStop = False
        Me.Gpb_gm300.Text = "連結部諸元"
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(18, 20)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(77, 12)
        Me.Label292.TabIndex = 38
        Me.Label292.Text = "鉄筋本数（本）"
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(295, 138)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(31, 12)
        Me.Label274.TabIndex = 34
        Me.Label274.Text = "(mm)"
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(295, 117)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(31, 12)
        Me.Label273.TabIndex = 33
        Me.Label273.Text = "(mm)"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(18, 135)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(81, 12)
        Me.Label169.TabIndex = 32
        Me.Label169.Text = "有効かぶり（横）"
        '
        'Txt_gm0211
        '
        Me.Txt_gm0211.Location = New System.Drawing.Point(217, 131)
        Me.Txt_gm0211.Name = "Txt_gm0211"
        Me.Txt_gm0211.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm0211.TabIndex = 5
        '
        'Txt_gm0210
        '
        Me.Txt_gm0210.Location = New System.Drawing.Point(142, 131)
        Me.Txt_gm0210.Name = "Txt_gm0210"
        Me.Txt_gm0210.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm0210.TabIndex = 4
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(18, 114)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(81, 12)
        Me.Label168.TabIndex = 29
        Me.Label168.Text = "有効かぶり（縦）"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(18, 177)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(73, 12)
        Me.Label167.TabIndex = 28
        Me.Label167.Text = "断面有効高さ"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(238, 20)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(29, 12)
        Me.Label166.TabIndex = 27
        Me.Label166.Text = "下側"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(162, 20)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(29, 12)
        Me.Label165.TabIndex = 26
        Me.Label165.Text = "上側"
        '
        'Txt_gm0209
        '
        Me.Txt_gm0209.Location = New System.Drawing.Point(217, 110)
        Me.Txt_gm0209.Name = "Txt_gm0209"
        Me.Txt_gm0209.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm0209.TabIndex = 3
        '
        'Txt_gm0208
        '
        Me.Txt_gm0208.Location = New System.Drawing.Point(142, 110)
        Me.Txt_gm0208.Name = "Txt_gm0208"
        Me.Txt_gm0208.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm0208.TabIndex = 2
        '
        'Txt_gm0207
        '
        Me.Txt_gm0207.Location = New System.Drawing.Point(241, 176)
        Me.Txt_gm0207.Name = "Txt_gm0207"
        Me.Txt_gm0207.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm0207.TabIndex = 23
        '
        'Txt_gm0206
        '
        Me.Txt_gm0206.Location = New System.Drawing.Point(166, 176)
        Me.Txt_gm0206.Name = "Txt_gm0206"
        Me.Txt_gm0206.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm0206.TabIndex = 22
    End Sub
End Class
End Namespace
