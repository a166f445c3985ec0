Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Me.Bt_gm0910.Text = "<"
        Me.Bt_gm0910.UseVisualStyleBackColor = True
        '
        'Bt_gm0901
        '
        Me.Bt_gm0901.Location = New System.Drawing.Point(617, 136)
        Me.Bt_gm0901.Name = "Bt_gm0901"
        Me.Bt_gm0901.Size = New System.Drawing.Size(133, 33)
        Me.Bt_gm0901.TabIndex = 25
        Me.Bt_gm0901.Text = "全　体"
        Me.Bt_gm0901.UseVisualStyleBackColor = True
        '
        'Bt_gm0900
        '
        Me.Bt_gm0900.Location = New System.Drawing.Point(634, 232)
        Me.Bt_gm0900.Name = "Bt_gm0900"
        Me.Bt_gm0900.Size = New System.Drawing.Size(133, 24)
        Me.Bt_gm0900.TabIndex = 22
        Me.Bt_gm0900.Text = "影響線計算"
        Me.Bt_gm0900.UseVisualStyleBackColor = True
        '
        'Cmb_gm0905
        '
        Me.Cmb_gm0905.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0905.FormattingEnabled = True
        Me.Cmb_gm0905.Location = New System.Drawing.Point(423, 40)
        Me.Cmb_gm0905.Name = "Cmb_gm0905"
        Me.Cmb_gm0905.Size = New System.Drawing.Size(191, 20)
        Me.Cmb_gm0905.TabIndex = 17
        '
        'Cmb_gm0904
        '
        Me.Cmb_gm0904.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0904.FormattingEnabled = True
        Me.Cmb_gm0904.Location = New System.Drawing.Point(423, 19)
        Me.Cmb_gm0904.Name = "Cmb_gm0904"
        Me.Cmb_gm0904.Size = New System.Drawing.Size(191, 20)
        Me.Cmb_gm0904.TabIndex = 12
        '
        'Cmb_gm0903
        '
        Me.Cmb_gm0903.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0903.FormattingEnabled = True
        Me.Cmb_gm0903.Location = New System.Drawing.Point(231, 40)
        Me.Cmb_gm0903.Name = "Cmb_gm0903"
        Me.Cmb_gm0903.Size = New System.Drawing.Size(81, 20)
        Me.Cmb_gm0903.TabIndex = 9
        '
        'Cmb_gm0902
        '
        Me.Cmb_gm0902.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0902.FormattingEnabled = True
        Me.Cmb_gm0902.Location = New System.Drawing.Point(231, 19)
        Me.Cmb_gm0902.Name = "Cmb_gm0902"
        Me.Cmb_gm0902.Size = New System.Drawing.Size(81, 20)
        Me.Cmb_gm0902.TabIndex = 6
        '
        'Cmb_gm0901
        '
        Me.Cmb_gm0901.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0901.FormattingEnabled = True
        Me.Cmb_gm0901.Location = New System.Drawing.Point(61, 40)
        Me.Cmb_gm0901.Name = "Cmb_gm0901"
        Me.Cmb_gm0901.Size = New System.Drawing.Size(81, 20)
        Me.Cmb_gm0901.TabIndex = 3
        '
        'Cmb_gm0900
        '
        Me.Cmb_gm0900.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0900.FormattingEnabled = True
        Me.Cmb_gm0900.Location = New System.Drawing.Point(61, 19)
        Me.Cmb_gm0900.Name = "Cmb_gm0900"
        Me.Cmb_gm0900.Size = New System.Drawing.Size(81, 20)
        Me.Cmb_gm0900.TabIndex = 0
        '
        'Pic_gm0100
        '
        Me.Pic_gm0100.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0100.Location = New System.Drawing.Point(39, 77)
        Me.Pic_gm0100.Name = "Pic_gm0100"
        Me.Pic_gm0100.Size = New System.Drawing.Size(559, 324)
        Me.Pic_gm0100.TabIndex = 8
        Me.Pic_gm0100.TabStop = False
        '
        'Sb_V_gm10
        '
        Me.Sb_V_gm10.Location = New System.Drawing.Point(39, 61)
        Me.Sb_V_gm10.Minimum = -100
        Me.Sb_V_gm10.Name = "Sb_V_gm10"
        Me.Sb_V_gm10.Size = New System.Drawing.Size(559, 355)
        Me.Sb_V_gm10.TabIndex = 7
        '
        'Sb_H_gm10
        '
        Me.Sb_H_gm10.Location = New System.Drawing.Point(23, 75)
        Me.Sb_H_gm10.Minimum = -100
        Me.Sb_H_gm10.Name = "Sb_H_gm10"
        Me.Sb_H_gm10.Size = New System.Drawing.Size(589, 325)
        Me.Sb_H_gm10.TabIndex = 6
        '
        'Tab_C010
        '
        Me.Tab_C010.Controls.Add(Me.Tab_P100)
        Me.Tab_C010.Controls.Add(Me.Tab_P101)
        Me.Tab_C010.Controls.Add(Me.Tab_P102)
        Me.Tab_C010.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C010.Location = New System.Drawing.Point(290, 139)
        Me.Tab_C010.Name = "Tab_C010"
        Me.Tab_C010.SelectedIndex = 0
        Me.Tab_C010.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C010.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C010.TabIndex = 10
        '
        'Tab_P100
        '
        Me.Tab_P100.Controls.Add(Me.Bt_Help1000)
        Me.Tab_P100.Controls.Add(Me.GroupBox42)
        Me.Tab_P100.Controls.Add(Me.GroupBox41)
        Me.Tab_P100.Controls.Add(Me.GroupBox40)
        Me.Tab_P100.Controls.Add(Me.GroupBox39)
        Me.Tab_P100.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P100.Name = "Tab_P100"
        Me.Tab_P100.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P100.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P100.TabIndex = 0
        Me.Tab_P100.Text = "部分係数"
        Me.Tab_P100.UseVisualStyleBackColor = True
        '
        'Bt_Help1000
        '
        Me.Bt_Help1000.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help1000.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help1000.Name = "Bt_Help1000"
        Me.Bt_Help1000.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help1000.TabIndex = 38
        Me.Bt_Help1000.Text = "ヘルプ"
        Me.Bt_Help1000.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.Label201)
        Me.GroupBox42.Controls.Add(Me.Txt_gm0054)
        Me.GroupBox42.Controls.Add(Me.Txt_gm0053)
        Me.GroupBox42.Controls.Add(Me.Label198)
        Me.GroupBox42.Controls.Add(Me.Label199)
        Me.GroupBox42.Controls.Add(Me.Txt_gm0052)
        Me.GroupBox42.Controls.Add(Me.Label200)
        Me.GroupBox42.Controls.Add(Me.Txt_gm0051)
        Me.GroupBox42.Location = New System.Drawing.Point(392, 176)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(318, 71)
        Me.GroupBox42.TabIndex = 2
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "材料係数"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(12, 49)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(29, 12)
        Me.Label201.TabIndex = 32
        Me.Label201.Text = "鉄筋"
        '
        'Txt_gm0054
        '
        Me.Txt_gm0054.Location = New System.Drawing.Point(167, 46)
        Me.Txt_gm0054.Name = "Txt_gm0054"
        Me.Txt_gm0054.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0054.TabIndex = 3
        '
        'Txt_gm0053
        '
        Me.Txt_gm0053.Location = New System.Drawing.Point(96, 46)
        Me.Txt_gm0053.Name = "Txt_gm0053"
        Me.Txt_gm0053.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0053.TabIndex = 2
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(12, 28)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(55, 12)
        Me.Label198.TabIndex = 29
        Me.Label198.Text = "コンクリート"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(174, 11)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(53, 12)
        Me.Label199.TabIndex = 28
        Me.Label199.Text = "使用限界"
        '
        'Txt_gm0052
        '
        Me.Txt_gm0052.Location = New System.Drawing.Point(167, 25)
        Me.Txt_gm0052.Name = "Txt_gm0052"
        Me.Txt_gm0052.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0052.TabIndex = 1
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(103, 11)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(53, 12)
        Me.Label200.TabIndex = 26
        Me.Label200.Text = "終局限界"
        '
        'Txt_gm0051
        '
        Me.Txt_gm0051.Location = New System.Drawing.Point(96, 25)
        Me.Txt_gm0051.Name = "Txt_gm0051"
        Me.Txt_gm0051.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0051.TabIndex = 0
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.Label205)
        Me.GroupBox41.Controls.Add(Me.Txt_gm0059)
        Me.GroupBox41.Controls.Add(Me.Label206)
        Me.GroupBox41.Controls.Add(Me.Txt_gm0058)
        Me.GroupBox41.Controls.Add(Me.Label204)
        Me.GroupBox41.Controls.Add(Me.Txt_gm0057)
        Me.GroupBox41.Controls.Add(Me.Label203)
        Me.GroupBox41.Controls.Add(Me.Txt_gm0056)
        Me.GroupBox41.Controls.Add(Me.Label202)
        Me.GroupBox41.Controls.Add(Me.Txt_gm0055)
        Me.GroupBox41.Location = New System.Drawing.Point(392, 252)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(318, 81)
        Me.GroupBox41.TabIndex = 3
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "構造物係数"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(176, 38)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(41, 12)
        Me.Label205.TabIndex = 39
        Me.Label205.Text = "接岸時"
        '
        'Txt_gm0059
        '
        Me.Txt_gm0059.Location = New System.Drawing.Point(238, 55)
        Me.Txt_gm0059.Name = "Txt_gm0059"
        Me.Txt_gm0059.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0059.TabIndex = 4
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(176, 17)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(41, 12)
        Me.Label206.TabIndex = 37
        Me.Label206.Text = "牽引時"
        '
        'Txt_gm0058
        '
        Me.Txt_gm0058.Location = New System.Drawing.Point(238, 34)
        Me.Txt_gm0058.Name = "Txt_gm0058"
        Me.Txt_gm0058.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0058.TabIndex = 3
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(174, 58)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(53, 12)
        Me.Label204.TabIndex = 35
        Me.Label204.Text = "使用限界"
        '
        'Txt_gm0057
        '
        Me.Txt_gm0057.Location = New System.Drawing.Point(238, 13)
        Me.Txt_gm0057.Name = "Txt_gm0057"
        Me.Txt_gm0057.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0057.TabIndex = 2
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(12, 37)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(53, 12)
        Me.Label203.TabIndex = 33
        Me.Label203.Text = "変動状態"
        '
        'Txt_gm0056
        '
        Me.Txt_gm0056.Location = New System.Drawing.Point(96, 34)
        Me.Txt_gm0056.Name = "Txt_gm0056"
        Me.Txt_gm0056.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0056.TabIndex = 1
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(12, 16)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(53, 12)
        Me.Label202.TabIndex = 31
        Me.Label202.Text = "永続状態"
        '
        'Txt_gm0055
        '
        Me.Txt_gm0055.Location = New System.Drawing.Point(96, 13)
        Me.Txt_gm0055.Name = "Txt_gm0055"
        Me.Txt_gm0055.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0055.TabIndex = 0
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.Label258)
        Me.GroupBox40.Controls.Add(Me.Label183)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0084)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0083)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0082)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0050)
        Me.GroupBox40.Controls.Add(Me.Label197)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0049)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0048)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0047)
        Me.GroupBox40.Controls.Add(Me.Label194)
        Me.GroupBox40.Controls.Add(Me.Label195)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0046)
        Me.GroupBox40.Controls.Add(Me.Label196)
        Me.GroupBox40.Controls.Add(Me.Txt_gm0045)
        Me.GroupBox40.Location = New System.Drawing.Point(392, 80)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(318, 92)
        Me.GroupBox40.TabIndex = 1
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "部材係数"
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(174, 11)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(57, 12)
        Me.Label258.TabIndex = 32
        Me.Label258.Text = "終局 変動"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(12, 71)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(65, 12)
        Me.Label183.TabIndex = 31
        Me.Label183.Text = "軸方向耐力"
        '
        'Txt_gm0084
        '
        Me.Txt_gm0084.Location = New System.Drawing.Point(238, 67)
        Me.Txt_gm0084.Name = "Txt_gm0084"
        Me.Txt_gm0084.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0084.TabIndex = 8
        '
        'Txt_gm0083
        '
        Me.Txt_gm0083.Location = New System.Drawing.Point(167, 67)
        Me.Txt_gm0083.Name = "Txt_gm0083"
        Me.Txt_gm0083.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0083.TabIndex = 7
        '
        'Txt_gm0082
        '
        Me.Txt_gm0082.Location = New System.Drawing.Point(96, 67)
        Me.Txt_gm0082.Name = "Txt_gm0082"
        Me.Txt_gm0082.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0082.TabIndex = 6
        '
        'Txt_gm0050
        '
        Me.Txt_gm0050.Location = New System.Drawing.Point(238, 46)
        Me.Txt_gm0050.Name = "Txt_gm0050"
        Me.Txt_gm0050.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0050.TabIndex = 5
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(12, 49)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(61, 12)
        Me.Label197.TabIndex = 27
        Me.Label197.Text = "せん断耐力"
        '
        'Txt_gm0049
        '
        Me.Txt_gm0049.Location = New System.Drawing.Point(167, 46)
        Me.Txt_gm0049.Name = "Txt_gm0049"
        Me.Txt_gm0049.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0049.TabIndex = 4
        '
        'Txt_gm0048
        '
        Me.Txt_gm0048.Location = New System.Drawing.Point(96, 46)
        Me.Txt_gm0048.Name = "Txt_gm0048"
        Me.Txt_gm0048.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0048.TabIndex = 3
        '
        'Txt_gm0047
        '
        Me.Txt_gm0047.Location = New System.Drawing.Point(238, 25)
        Me.Txt_gm0047.Name = "Txt_gm0047"
        Me.Txt_gm0047.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0047.TabIndex = 2
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(12, 28)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(51, 12)
        Me.Label194.TabIndex = 23
        Me.Label194.Text = "曲げ耐力"
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(246, 11)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(53, 12)
        Me.Label195.TabIndex = 22
        Me.Label195.Text = "使用限界"
        '
        'Txt_gm0046
        '
        Me.Txt_gm0046.Location = New System.Drawing.Point(167, 25)
        Me.Txt_gm0046.Name = "Txt_gm0046"
        Me.Txt_gm0046.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0046.TabIndex = 1
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(103, 11)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(57, 12)
        Me.Label196.TabIndex = 20
        Me.Label196.Text = "終局 永続"
        '
        'Txt_gm0045
        '
        Me.Txt_gm0045.Location = New System.Drawing.Point(96, 25)
        Me.Txt_gm0045.Name = "Txt_gm0045"
        Me.Txt_gm0045.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0045.TabIndex = 0
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.Label182)
        Me.GroupBox39.Controls.Add(Me.Label181)
        Me.GroupBox39.Controls.Add(Me.Label180)
        Me.GroupBox39.Controls.Add(Me.Label179)
        Me.GroupBox39.Controls.Add(Me.Label178)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0081)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0080)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0079)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0078)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0077)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0076)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0075)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0074)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0073)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0072)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0071)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0070)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0069)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0068)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0067)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0044)
        Me.GroupBox39.Controls.Add(Me.Label193)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0043)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0042)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0041)
        Me.GroupBox39.Controls.Add(Me.Label192)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0040)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0039)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0038)
        Me.GroupBox39.Controls.Add(Me.Label191)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0037)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0036)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0035)
        Me.GroupBox39.Controls.Add(Me.Label190)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0034)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0033)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0032)
        Me.GroupBox39.Controls.Add(Me.Label189)
        Me.GroupBox39.Controls.Add(Me.Label188)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0031)
        Me.GroupBox39.Controls.Add(Me.Label187)
        Me.GroupBox39.Controls.Add(Me.Txt_gm0030)
        Me.GroupBox39.Location = New System.Drawing.Point(57, 81)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(318, 252)
        Me.GroupBox39.TabIndex = 0
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "荷重係数"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(12, 220)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(73, 12)
        Me.Label182.TabIndex = 53
        Me.Label182.Text = "断面力 No.04"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(12, 199)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(73, 12)
        Me.Label181.TabIndex = 52
        Me.Label181.Text = "断面力 No.03"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(12, 178)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(73, 12)
        Me.Label180.TabIndex = 51
        Me.Label180.Text = "断面力 No.02"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(12, 157)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(73, 12)
        Me.Label179.TabIndex = 50
        Me.Label179.Text = "断面力 No.01"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(12, 137)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(41, 12)
        Me.Label178.TabIndex = 49
        Me.Label178.Text = "揚圧力"
        '
        'Txt_gm0081
        '
        Me.Txt_gm0081.Location = New System.Drawing.Point(238, 217)
        Me.Txt_gm0081.Name = "Txt_gm0081"
        Me.Txt_gm0081.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0081.TabIndex = 29
        '
        'Txt_gm0080
        '
        Me.Txt_gm0080.Location = New System.Drawing.Point(167, 217)
        Me.Txt_gm0080.Name = "Txt_gm0080"
        Me.Txt_gm0080.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0080.TabIndex = 28
        '
        'Txt_gm0079
        '
        Me.Txt_gm0079.Location = New System.Drawing.Point(96, 217)
        Me.Txt_gm0079.Name = "Txt_gm0079"
        Me.Txt_gm0079.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0079.TabIndex = 27
        '
        'Txt_gm0078
        '
        Me.Txt_gm0078.Location = New System.Drawing.Point(238, 196)
        Me.Txt_gm0078.Name = "Txt_gm0078"
        Me.Txt_gm0078.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0078.TabIndex = 26
        '
        'Txt_gm0077
        '
        Me.Txt_gm0077.Location = New System.Drawing.Point(167, 196)
        Me.Txt_gm0077.Name = "Txt_gm0077"
        Me.Txt_gm0077.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0077.TabIndex = 25
        '
        'Txt_gm0076
        '
        Me.Txt_gm0076.Location = New System.Drawing.Point(96, 196)
        Me.Txt_gm0076.Name = "Txt_gm0076"
        Me.Txt_gm0076.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0076.TabIndex = 24
        '
        'Txt_gm0075
        '
        Me.Txt_gm0075.Location = New System.Drawing.Point(238, 175)
        Me.Txt_gm0075.Name = "Txt_gm0075"
        Me.Txt_gm0075.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0075.TabIndex = 23
        '
        'Txt_gm0074
        '
        Me.Txt_gm0074.Location = New System.Drawing.Point(167, 175)
        Me.Txt_gm0074.Name = "Txt_gm0074"
        Me.Txt_gm0074.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0074.TabIndex = 22
        '
        'Txt_gm0073
        '
        Me.Txt_gm0073.Location = New System.Drawing.Point(96, 175)
        Me.Txt_gm0073.Name = "Txt_gm0073"
        Me.Txt_gm0073.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0073.TabIndex = 21
        '
        'Txt_gm0072
        '
        Me.Txt_gm0072.Location = New System.Drawing.Point(238, 154)
        Me.Txt_gm0072.Name = "Txt_gm0072"
        Me.Txt_gm0072.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0072.TabIndex = 20
        '
        'Txt_gm0071
        '
        Me.Txt_gm0071.Location = New System.Drawing.Point(167, 154)
        Me.Txt_gm0071.Name = "Txt_gm0071"
        Me.Txt_gm0071.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0071.TabIndex = 19
        '
        'Txt_gm0070
        '
        Me.Txt_gm0070.Location = New System.Drawing.Point(96, 154)
        Me.Txt_gm0070.Name = "Txt_gm0070"
        Me.Txt_gm0070.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0070.TabIndex = 18
        '
        'Txt_gm0069
        '
        Me.Txt_gm0069.Location = New System.Drawing.Point(238, 133)
        Me.Txt_gm0069.Name = "Txt_gm0069"
        Me.Txt_gm0069.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0069.TabIndex = 17
        '
        'Txt_gm0068
        '
        Me.Txt_gm0068.Location = New System.Drawing.Point(167, 133)
        Me.Txt_gm0068.Name = "Txt_gm0068"
        Me.Txt_gm0068.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0068.TabIndex = 16
        '
        'Txt_gm0067
        '
        Me.Txt_gm0067.Location = New System.Drawing.Point(96, 133)
        Me.Txt_gm0067.Name = "Txt_gm0067"
        Me.Txt_gm0067.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0067.TabIndex = 15
        '
        'Txt_gm0044
        '
        Me.Txt_gm0044.Location = New System.Drawing.Point(238, 112)
        Me.Txt_gm0044.Name = "Txt_gm0044"
        Me.Txt_gm0044.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0044.TabIndex = 14
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(12, 115)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(83, 12)
        Me.Label193.TabIndex = 33
        Me.Label193.Text = "接岸力・牽引力"
        '
        'Txt_gm0043
        '
        Me.Txt_gm0043.Location = New System.Drawing.Point(167, 112)
        Me.Txt_gm0043.Name = "Txt_gm0043"
        Me.Txt_gm0043.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0043.TabIndex = 13
        '
        'Txt_gm0042
        '
        Me.Txt_gm0042.Location = New System.Drawing.Point(96, 112)
        Me.Txt_gm0042.Name = "Txt_gm0042"
        Me.Txt_gm0042.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0042.TabIndex = 12
        '
        'Txt_gm0041
        '
        Me.Txt_gm0041.Location = New System.Drawing.Point(238, 91)
        Me.Txt_gm0041.Name = "Txt_gm0041"
        Me.Txt_gm0041.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0041.TabIndex = 11
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(12, 94)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(41, 12)
        Me.Label192.TabIndex = 29
        Me.Label192.Text = "地震力"
        '
        'Txt_gm0040
        '
        Me.Txt_gm0040.Location = New System.Drawing.Point(167, 91)
        Me.Txt_gm0040.Name = "Txt_gm0040"
        Me.Txt_gm0040.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0040.TabIndex = 10
        '
        'Txt_gm0039
        '
        Me.Txt_gm0039.Location = New System.Drawing.Point(96, 91)
        Me.Txt_gm0039.Name = "Txt_gm0039"
        Me.Txt_gm0039.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0039.TabIndex = 9
        '
        'Txt_gm0038
        '
        Me.Txt_gm0038.Location = New System.Drawing.Point(238, 70)
        Me.Txt_gm0038.Name = "Txt_gm0038"
        Me.Txt_gm0038.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0038.TabIndex = 8
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(12, 73)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(61, 12)
        Me.Label191.TabIndex = 25
        Me.Label191.Text = "変動　積載"
        '
        'Txt_gm0037
        '
        Me.Txt_gm0037.Location = New System.Drawing.Point(167, 70)
        Me.Txt_gm0037.Name = "Txt_gm0037"
        Me.Txt_gm0037.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0037.TabIndex = 7
        '
        'Txt_gm0036
        '
        Me.Txt_gm0036.Location = New System.Drawing.Point(96, 70)
        Me.Txt_gm0036.Name = "Txt_gm0036"
        Me.Txt_gm0036.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0036.TabIndex = 6
        '
        'Txt_gm0035
        '
        Me.Txt_gm0035.Location = New System.Drawing.Point(238, 49)
        Me.Txt_gm0035.Name = "Txt_gm0035"
        Me.Txt_gm0035.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0035.TabIndex = 5
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(12, 52)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(61, 12)
        Me.Label190.TabIndex = 21
        Me.Label190.Text = "永続　積載"
        '
        'Txt_gm0034
        '
        Me.Txt_gm0034.Location = New System.Drawing.Point(167, 49)
        Me.Txt_gm0034.Name = "Txt_gm0034"
        Me.Txt_gm0034.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0034.TabIndex = 4
        '
        'Txt_gm0033
        '
        Me.Txt_gm0033.Location = New System.Drawing.Point(96, 49)
        Me.Txt_gm0033.Name = "Txt_gm0033"
        Me.Txt_gm0033.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0033.TabIndex = 3
        '
        'Txt_gm0032
        '
        Me.Txt_gm0032.Location = New System.Drawing.Point(238, 28)
        Me.Txt_gm0032.Name = "Txt_gm0032"
        Me.Txt_gm0032.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0032.TabIndex = 2
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(12, 31)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(53, 12)
        Me.Label189.TabIndex = 17
        Me.Label189.Text = "永続状態"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(246, 13)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(53, 12)
        Me.Label188.TabIndex = 16
        Me.Label188.Text = "使用限界"
        '
        'Txt_gm0031
        '
        Me.Txt_gm0031.Location = New System.Drawing.Point(168, 28)
        Me.Txt_gm0031.Name = "Txt_gm0031"
        Me.Txt_gm0031.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0031.TabIndex = 1
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(144, 13)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(53, 12)
        Me.Label187.TabIndex = 14
        Me.Label187.Text = "終局限界"
        '
        'Txt_gm0030
        '
        Me.Txt_gm0030.Location = New System.Drawing.Point(96, 28)
        Me.Txt_gm0030.Name = "Txt_gm0030"
        Me.Txt_gm0030.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0030.TabIndex = 0
        '
        'Tab_P101
        '
        Me.Tab_P101.Controls.Add(Me.Bt_Help1001)
        Me.Tab_P101.Controls.Add(Me.Panel3)
        Me.Tab_P101.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P101.Name = "Tab_P101"
        Me.Tab_P101.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P101.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P101.TabIndex = 1
        Me.Tab_P101.Text = "使用限界"
        Me.Tab_P101.UseVisualStyleBackColor = True
        '
        'Bt_Help1001
        '
        Me.Bt_Help1001.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help1001.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help1001.Name = "Bt_Help1001"
        Me.Bt_Help1001.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help1001.TabIndex = 38
        Me.Bt_Help1001.Text = "ヘルプ"
        Me.Bt_Help1001.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label254)
        Me.Panel3.Controls.Add(Me.GroupBox44)
        Me.Panel3.Controls.Add(Me.Txt_gm0087)
        Me.Panel3.Controls.Add(Me.GroupBox45)
        Me.Panel3.Controls.Add(Me.Label253)
        Me.Panel3.Controls.Add(Me.GroupBox46)
        Me.Panel3.Controls.Add(Me.Txt_gm0086)
        Me.Panel3.Controls.Add(Me.Txt_gm0085)
        Me.Panel3.Controls.Add(Me.Label214)
        Me.Panel3.Controls.Add(Me.Label252)
        Me.Panel3.Controls.Add(Me.Txt_gm0066)
        Me.Panel3.Controls.Add(Me.Label213)
        Me.Panel3.Controls.Add(Me.Label271)
        Me.Panel3.Location = New System.Drawing.Point(63, 74)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(555, 180)
        Me.Panel3.TabIndex = 0
        '
        'Label254
        '
        Me.Label254.Location = New System.Drawing.Point(215, 152)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(207, 14)
        Me.Label254.TabIndex = 34
        Me.Label254.Text = "コンクリートの曲げ圧縮応力度の制限係数"
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.Op_gm0013)
        Me.GroupBox44.Controls.Add(Me.Op_gm0012)
        Me.GroupBox44.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(191, 62)
        Me.GroupBox44.TabIndex = 0
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "かぶり"
        '
        'Op_gm0013
        '
        Me.Op_gm0013.AutoSize = True
        Me.Op_gm0013.Location = New System.Drawing.Point(27, 38)
        Me.Op_gm0013.Name = "Op_gm0013"
        Me.Op_gm0013.Size = New System.Drawing.Size(92, 16)
        Me.Op_gm0013.TabIndex = 1
        Me.Op_gm0013.TabStop = True
        Me.Op_gm0013.Text = "入力値を使用"
        Me.Op_gm0013.UseVisualStyleBackColor = True
        '
        'Op_gm0012
        '
        Me.Op_gm0012.AutoSize = True
        Me.Op_gm0012.Location = New System.Drawing.Point(27, 18)
        Me.Op_gm0012.Name = "Op_gm0012"
        Me.Op_gm0012.Size = New System.Drawing.Size(108, 16)
        Me.Op_gm0012.TabIndex = 0
        Me.Op_gm0012.TabStop = True
        Me.Op_gm0012.Text = "最小かぶりを使用"
        Me.Op_gm0012.UseVisualStyleBackColor = True
        '
        'Txt_gm0087
        '
        Me.Txt_gm0087.Location = New System.Drawing.Point(423, 149)
        Me.Txt_gm0087.Name = "Txt_gm0087"
        Me.Txt_gm0087.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0087.TabIndex = 6
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.Label212)
        Me.GroupBox45.Controls.Add(Me.Label211)
        Me.GroupBox45.Controls.Add(Me.Label208)
        Me.GroupBox45.Controls.Add(Me.Label207)
        Me.GroupBox45.Controls.Add(Me.Txt_gm0063)
        Me.GroupBox45.Controls.Add(Me.Txt_gm0061)
        Me.GroupBox45.Controls.Add(Me.Txt_gm0062)
        Me.GroupBox45.Controls.Add(Me.Txt_gm0060)
        Me.GroupBox45.Location = New System.Drawing.Point(12, 77)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(191, 88)
        Me.GroupBox45.TabIndex = 2
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "許容ひび割れ幅の係数"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(6, 59)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(29, 12)
        Me.Label212.TabIndex = 27
        Me.Label212.Text = "下側"
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Location = New System.Drawing.Point(6, 38)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(29, 12)
        Me.Label211.TabIndex = 26
        Me.Label211.Text = "上側"
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(112, 19)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(61, 12)
        Me.Label208.TabIndex = 25
        Me.Label208.Text = "桁(連結部)"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(65, 19)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(17, 12)
        Me.Label207.TabIndex = 24
        Me.Label207.Text = "梁"
        '
        'Txt_gm0063
        '
        Me.Txt_gm0063.Location = New System.Drawing.Point(108, 56)
        Me.Txt_gm0063.Name = "Txt_gm0063"
        Me.Txt_gm0063.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0063.TabIndex = 3
        '
        'Txt_gm0061
        '
        Me.Txt_gm0061.Location = New System.Drawing.Point(36, 56)
        Me.Txt_gm0061.Name = "Txt_gm0061"
        Me.Txt_gm0061.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0061.TabIndex = 2
        '
        'Txt_gm0062
        '
        Me.Txt_gm0062.Location = New System.Drawing.Point(108, 35)
        Me.Txt_gm0062.Name = "Txt_gm0062"
        Me.Txt_gm0062.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0062.TabIndex = 1
        '
        'Txt_gm0060
        '
        Me.Txt_gm0060.Location = New System.Drawing.Point(36, 35)
        Me.Txt_gm0060.Name = "Txt_gm0060"
        Me.Txt_gm0060.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0060.TabIndex = 0
        '
        'Label253
        '
        Me.Label253.Location = New System.Drawing.Point(215, 131)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(186, 14)
        Me.Label253.TabIndex = 32
        Me.Label253.Text = "PC鋼材斜め引張応力度の制限係数"
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.Label210)
        Me.GroupBox46.Controls.Add(Me.Label209)
        Me.GroupBox46.Controls.Add(Me.Txt_gm0065)
        Me.GroupBox46.Controls.Add(Me.Txt_gm0064)
        Me.GroupBox46.Location = New System.Drawing.Point(224, 8)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(312, 62)
        Me.GroupBox46.TabIndex = 1
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "コンクリートの乾燥収縮及びクリープによるひび割れを考慮するための係数"
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(125, 31)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(61, 12)
        Me.Label210.TabIndex = 26
        Me.Label210.Text = "桁(連結部)"
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(17, 31)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(17, 12)
        Me.Label209.TabIndex = 25
        Me.Label209.Text = "梁"
        '
        'Txt_gm0065
        '
        Me.Txt_gm0065.Location = New System.Drawing.Point(190, 28)
        Me.Txt_gm0065.Name = "Txt_gm0065"
        Me.Txt_gm0065.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0065.TabIndex = 1
        '
        'Txt_gm0064
        '
        Me.Txt_gm0064.Location = New System.Drawing.Point(38, 28)
        Me.Txt_gm0064.Name = "Txt_gm0064"
        Me.Txt_gm0064.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0064.TabIndex = 0
        '
        'Txt_gm0086
        '
        Me.Txt_gm0086.Location = New System.Drawing.Point(423, 128)
        Me.Txt_gm0086.Name = "Txt_gm0086"
        Me.Txt_gm0086.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0086.TabIndex = 5
        '
        'Txt_gm0085
        '
        Me.Txt_gm0085.Location = New System.Drawing.Point(423, 107)
        Me.Txt_gm0085.Name = "Txt_gm0085"
        Me.Txt_gm0085.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0085.TabIndex = 4
        '
        'Label214
        '
        Me.Label214.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label214.Location = New System.Drawing.Point(532, 89)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(6, 8)
        Me.Label214.TabIndex = 28
        Me.Label214.Text = "2"
        '
        'Label252
        '
        Me.Label252.Location = New System.Drawing.Point(215, 110)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(166, 14)
        Me.Label252.TabIndex = 29
        Me.Label252.Text = "PC鋼材引張応力度の制限係数"
        '
        'Txt_gm0066
        '
        Me.Txt_gm0066.Location = New System.Drawing.Point(423, 86)
        Me.Txt_gm0066.Name = "Txt_gm0066"
        Me.Txt_gm0066.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0066.TabIndex = 3
        '
        'Label213
        '
        Me.Label213.Location = New System.Drawing.Point(215, 89)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(148, 14)
        Me.Label213.TabIndex = 27
        Me.Label213.Text = "鉄筋応力度増加量の制限値"
        '
        'Label271
        '
        Me.Label271.Location = New System.Drawing.Point(494, 93)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(54, 12)
        Me.Label271.TabIndex = 35
        Me.Label271.Text = "(N/mm  )"
        '
        'Tab_P102
        '
        Me.Tab_P102.Controls.Add(Me.Bt_Help1002)
        Me.Tab_P102.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P102.Name = "Tab_P102"
        Me.Tab_P102.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P102.TabIndex = 2
        Me.Tab_P102.Text = "疲労限界"
        Me.Tab_P102.UseVisualStyleBackColor = True
        '
        'Bt_Help1002
        '
        Me.Bt_Help1002.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help1002.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help1002.Name = "Bt_Help1002"
        Me.Bt_Help1002.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help1002.TabIndex = 38
        Me.Bt_Help1002.Text = "ヘルプ"
        Me.Bt_Help1002.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.F_ToolStripMenuItem00, Me.F_ToolStripMenuItem01, Me.F_ToolStripMenuItem02, Me.F_ToolStripMenuItem03})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'F_ToolStripMenuItem00
        '
        Me.F_ToolStripMenuItem00.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_New, Me.MenuItem_Open, Me.MenuItem_Save, Me.MenuItem_SaveAs, Me.MenuItem_Inport, Me.ToolStripSeparator1, Me.MenuItem_Print, Me.ToolStripSeparator2, Me.MenuItem_RecentFile01, Me.MenuItem_RecentFile02, Me.MenuItem_RecentFile03, Me.MenuItem_RecentFile04, Me.MenuItem_RecentFile05, Me.ToolStripSeparator3, Me.MenuItem_End})
        Me.F_ToolStripMenuItem00.Name = "F_ToolStripMenuItem00"
        Me.F_ToolStripMenuItem00.Size = New System.Drawing.Size(66, 20)
        Me.F_ToolStripMenuItem00.Text = "ファイル(&F)"
        '
        'MenuItem_New
        '
        Me.MenuItem_New.Name = "MenuItem_New"
    End Sub
End Class
End Namespace
