Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''' 初期設定(Designer)
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))

        '
        'Label114
        '
        Me.Label114.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label114.Location = New System.Drawing.Point(279, 20)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(6, 8)
        Me.Label114.TabIndex = 14
        Me.Label114.Text = "2"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(19, 21)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(77, 12)
        Me.Label112.TabIndex = 12
        Me.Label112.Text = "設計基準強度"
        '
        'Txt_gm0016
        '
        Me.Txt_gm0016.Location = New System.Drawing.Point(170, 18)
        Me.Txt_gm0016.Name = "Txt_gm0016"
        Me.Txt_gm0016.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0016.TabIndex = 0
        Me.Txt_gm0016.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(244, 24)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(49, 12)
        Me.Label113.TabIndex = 13
        Me.Label113.Text = "(N/mm )"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Txt_gm0021)
        Me.GroupBox4.Location = New System.Drawing.Point(23, 23)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(337, 50)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "設計震度"
        '
        'Txt_gm0021
        '
        Me.Txt_gm0021.Location = New System.Drawing.Point(183, 18)
        Me.Txt_gm0021.Name = "Txt_gm0021"
        Me.Txt_gm0021.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0021.TabIndex = 0
        Me.Txt_gm0021.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Cmb_gm0001)
        Me.GroupBox3.Location = New System.Drawing.Point(23, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(337, 50)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "上部工の結合条件"
        '
        'Cmb_gm0001
        '
        Me.Cmb_gm0001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0001.FormattingEnabled = True
        Me.Cmb_gm0001.Location = New System.Drawing.Point(183, 17)
        Me.Cmb_gm0001.Name = "Cmb_gm0001"
        Me.Cmb_gm0001.Size = New System.Drawing.Size(106, 20)
        Me.Cmb_gm0001.TabIndex = 0
        '
        'Pic_gm0003
        '
        Me.Pic_gm0003.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0003.Image = CType(resources.GetObject("Pic_gm0003.Image"), System.Drawing.Image)
        Me.Pic_gm0003.Location = New System.Drawing.Point(384, 24)
        Me.Pic_gm0003.Name = "Pic_gm0003"
        Me.Pic_gm0003.Size = New System.Drawing.Size(360, 387)
        Me.Pic_gm0003.TabIndex = 9
        Me.Pic_gm0003.TabStop = False
        '
        'Pic_gm0007
        '
        Me.Pic_gm0007.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0007.Image = CType(resources.GetObject("Pic_gm0007.Image"), System.Drawing.Image)
        Me.Pic_gm0007.Location = New System.Drawing.Point(384, 24)
        Me.Pic_gm0007.Name = "Pic_gm0007"
        Me.Pic_gm0007.Size = New System.Drawing.Size(360, 387)
        Me.Pic_gm0007.TabIndex = 13
        Me.Pic_gm0007.TabStop = False
        '
        'Pic_gm0006
        '
        Me.Pic_gm0006.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0006.Image = CType(resources.GetObject("Pic_gm0006.Image"), System.Drawing.Image)
        Me.Pic_gm0006.Location = New System.Drawing.Point(384, 24)
        Me.Pic_gm0006.Name = "Pic_gm0006"
        Me.Pic_gm0006.Size = New System.Drawing.Size(360, 387)
        Me.Pic_gm0006.TabIndex = 12
        Me.Pic_gm0006.TabStop = False
        '
        'Pic_gm0005
        '
        Me.Pic_gm0005.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0005.Image = CType(resources.GetObject("Pic_gm0005.Image"), System.Drawing.Image)
        Me.Pic_gm0005.Location = New System.Drawing.Point(384, 24)
        Me.Pic_gm0005.Name = "Pic_gm0005"
        Me.Pic_gm0005.Size = New System.Drawing.Size(360, 387)
        Me.Pic_gm0005.TabIndex = 11
        Me.Pic_gm0005.TabStop = False
        '
        'Pic_gm0004
        '
        Me.Pic_gm0004.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0004.Image = CType(resources.GetObject("Pic_gm0004.Image"), System.Drawing.Image)
        Me.Pic_gm0004.Location = New System.Drawing.Point(384, 24)
        Me.Pic_gm0004.Name = "Pic_gm0004"
        Me.Pic_gm0004.Size = New System.Drawing.Size(360, 387)
        Me.Pic_gm0004.TabIndex = 10
        Me.Pic_gm0004.TabStop = False
        '
        'GroupBox75
        '
        Me.GroupBox75.Controls.Add(Me.Label248)
        Me.GroupBox75.Controls.Add(Me.Label186)
        Me.GroupBox75.Controls.Add(Me.Txt_gm0262)
        Me.GroupBox75.Controls.Add(Me.Txt_gm0261)
        Me.GroupBox75.Location = New System.Drawing.Point(417, 278)
        Me.GroupBox75.Name = "GroupBox75"
        Me.GroupBox75.Size = New System.Drawing.Size(330, 65)
        Me.GroupBox75.TabIndex = 4
        Me.GroupBox75.TabStop = False
        Me.GroupBox75.Text = "PC鋼材の応力－ひずみ曲線"
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.Location = New System.Drawing.Point(24, 40)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(17, 12)
        Me.Label248.TabIndex = 40
        Me.Label248.Text = "β"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(24, 19)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(17, 12)
        Me.Label186.TabIndex = 39
        Me.Label186.Text = "α"
        '
        'Txt_gm0262
        '
        Me.Txt_gm0262.Location = New System.Drawing.Point(176, 36)
        Me.Txt_gm0262.Name = "Txt_gm0262"
        Me.Txt_gm0262.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0262.TabIndex = 1
        Me.Txt_gm0262.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm0261
        '
        Me.Txt_gm0261.Location = New System.Drawing.Point(176, 15)
        Me.Txt_gm0261.Name = "Txt_gm0261"
        Me.Txt_gm0261.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0261.TabIndex = 0
        Me.Txt_gm0261.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tab_C001
        '
        Me.Tab_C001.Controls.Add(Me.Tab_P010)
        Me.Tab_C001.Controls.Add(Me.Tab_P011)
        Me.Tab_C001.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C001.Location = New System.Drawing.Point(39, 514)
        Me.Tab_C001.Name = "Tab_C001"
        Me.Tab_C001.SelectedIndex = 0
        Me.Tab_C001.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C001.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C001.TabIndex = 1
        '
        'Tab_P010
        '
        Me.Tab_P010.Controls.Add(Me.Bt_Help0100)
        Me.Tab_P010.Controls.Add(Me.Bt_gm0400)
        Me.Tab_P010.Controls.Add(Me.Bt_gm0404)
        Me.Tab_P010.Controls.Add(Me.Bt_gm0403)
        Me.Tab_P010.Controls.Add(Me.Bt_gm0402)
        Me.Tab_P010.Controls.Add(Me.Bt_gm0401)
        Me.Tab_P010.Controls.Add(Me.GridofKuiSun)
        Me.Tab_P010.Controls.Add(Me.Cmb_gm0400)
        Me.Tab_P010.Controls.Add(Me.GroupBox48)
        Me.Tab_P010.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P010.Name = "Tab_P010"
        Me.Tab_P010.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P010.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P010.TabIndex = 0
        Me.Tab_P010.Text = "杭寸法"
        Me.Tab_P010.UseVisualStyleBackColor = True
        '
        'Bt_Help0100
        '
        Me.Bt_Help0100.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0100.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0100.Name = "Bt_Help0100"
        Me.Bt_Help0100.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0100.TabIndex = 20
        Me.Bt_Help0100.Text = "ヘルプ"
        Me.Bt_Help0100.UseVisualStyleBackColor = True
        '
        'Bt_gm0400
        '
        Me.Bt_gm0400.Location = New System.Drawing.Point(383, 90)
        Me.Bt_gm0400.Name = "Bt_gm0400"
        Me.Bt_gm0400.Size = New System.Drawing.Size(167, 20)
        Me.Bt_gm0400.TabIndex = 6
        Me.Bt_gm0400.Text = "法線平行方向一括コピー"
        Me.Bt_gm0400.UseVisualStyleBackColor = True
        '
        'Bt_gm0404
        '
        Me.Bt_gm0404.Location = New System.Drawing.Point(349, 90)
        Me.Bt_gm0404.Name = "Bt_gm0404"
        Me.Bt_gm0404.Size = New System.Drawing.Size(35, 20)
        Me.Bt_gm0404.TabIndex = 5
        Me.Bt_gm0404.Text = ">>"
        Me.Bt_gm0404.UseVisualStyleBackColor = True
        '
        'Bt_gm0403
        '
        Me.Bt_gm0403.Location = New System.Drawing.Point(315, 90)
        Me.Bt_gm0403.Name = "Bt_gm0403"
        Me.Bt_gm0403.Size = New System.Drawing.Size(35, 20)
        Me.Bt_gm0403.TabIndex = 4
        Me.Bt_gm0403.Text = ">"
        Me.Bt_gm0403.UseVisualStyleBackColor = True
        '
        'Bt_gm0402
        '
        Me.Bt_gm0402.Location = New System.Drawing.Point(281, 90)
        Me.Bt_gm0402.Name = "Bt_gm0402"
        Me.Bt_gm0402.Size = New System.Drawing.Size(35, 20)
        Me.Bt_gm0402.TabIndex = 3
        Me.Bt_gm0402.Text = "<"
        Me.Bt_gm0402.UseVisualStyleBackColor = True
        '
        'Bt_gm0401
        '
        Me.Bt_gm0401.Location = New System.Drawing.Point(247, 90)
        Me.Bt_gm0401.Name = "Bt_gm0401"
        Me.Bt_gm0401.Size = New System.Drawing.Size(35, 20)
        Me.Bt_gm0401.TabIndex = 2
        Me.Bt_gm0401.Text = "<<"
        Me.Bt_gm0401.UseVisualStyleBackColor = True
        '
        'Cmb_gm0400
        '
        Me.Cmb_gm0400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0400.FormattingEnabled = True
        Me.Cmb_gm0400.Location = New System.Drawing.Point(51, 90)
        Me.Cmb_gm0400.Name = "Cmb_gm0400"
        Me.Cmb_gm0400.Size = New System.Drawing.Size(193, 20)
        Me.Cmb_gm0400.TabIndex = 1
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.Op_gm0408)
        Me.GroupBox48.Controls.Add(Me.Op_gm0407)
        Me.GroupBox48.Location = New System.Drawing.Point(32, 22)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(256, 60)
        Me.GroupBox48.TabIndex = 0
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "杭長の設定方法"
        '
        'Op_gm0408
        '
        Me.Op_gm0408.AutoSize = True
        Me.Op_gm0408.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0408.Name = "Op_gm0408"
        Me.Op_gm0408.Size = New System.Drawing.Size(180, 16)
        Me.Op_gm0408.TabIndex = 0
        Me.Op_gm0408.TabStop = True
        Me.Op_gm0408.Text = "上部工下端～杭先端までの長さ"
        Me.Op_gm0408.UseVisualStyleBackColor = True
        '
        'Op_gm0407
        '
        Me.Op_gm0407.AutoSize = True
        Me.Op_gm0407.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0407.Name = "Op_gm0407"
        Me.Op_gm0407.Size = New System.Drawing.Size(226, 16)
        Me.Op_gm0407.TabIndex = 1
        Me.Op_gm0407.TabStop = True
        Me.Op_gm0407.Text = "上部工厚の1/2の高さ～杭先端までの長さ"
        Me.Op_gm0407.UseVisualStyleBackColor = True
        '
        'Tab_P011
        '
        Me.Tab_P011.Controls.Add(Me.Bt_Help0101)
        Me.Tab_P011.Controls.Add(Me.Panel2)
        Me.Tab_P011.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P011.Name = "Tab_P011"
        Me.Tab_P011.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P011.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P011.TabIndex = 1
        Me.Tab_P011.Text = "腐食"
        Me.Tab_P011.UseVisualStyleBackColor = True
        '
        'Bt_Help0101
        '
        Me.Bt_Help0101.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0101.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0101.Name = "Bt_Help0101"
        Me.Bt_Help0101.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0101.TabIndex = 20
        Me.Bt_Help0101.Text = "ヘルプ"
        Me.Bt_Help0101.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label282)
        Me.Panel2.Controls.Add(Me.Label281)
        Me.Panel2.Controls.Add(Me.Bt_gm0014)
        Me.Panel2.Controls.Add(Me.Bt_gm0013)
        Me.Panel2.Controls.Add(Me.Bt_gm0012)
        Me.Panel2.Controls.Add(Me.GridofFsk)
        Me.Panel2.Controls.Add(Me.Cmb_gm0012)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Bt_gm0010)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Bt_gm0011)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Txt_gm0014)
        Me.Panel2.Controls.Add(Me.Txt_gm0013)
        Me.Panel2.Controls.Add(Me.Txt_gm0012)
        Me.Panel2.Location = New System.Drawing.Point(35, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 269)
        Me.Panel2.TabIndex = 0
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(259, 245)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(29, 12)
        Me.Label282.TabIndex = 14
        Me.Label282.Text = "（年）"
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(259, 223)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(29, 12)
        Me.Label281.TabIndex = 13
        Me.Label281.Text = "（年）"
        '
        'Bt_gm0014
        '
        Me.Bt_gm0014.Location = New System.Drawing.Point(154, 36)
        Me.Bt_gm0014.Name = "Bt_gm0014"
        Me.Bt_gm0014.Size = New System.Drawing.Size(49, 20)
        Me.Bt_gm0014.TabIndex = 4
        Me.Bt_gm0014.Text = ">>"
        Me.Bt_gm0014.UseVisualStyleBackColor = True
        '
        'Bt_gm0013
        '
        Me.Bt_gm0013.Location = New System.Drawing.Point(106, 36)
        Me.Bt_gm0013.Name = "Bt_gm0013"
        Me.Bt_gm0013.Size = New System.Drawing.Size(49, 20)
        Me.Bt_gm0013.TabIndex = 3
        Me.Bt_gm0013.Text = ">"
        Me.Bt_gm0013.UseVisualStyleBackColor = True
        '
        'Bt_gm0012
        '
        Me.Bt_gm0012.Location = New System.Drawing.Point(58, 36)
        Me.Bt_gm0012.Name = "Bt_gm0012"
        Me.Bt_gm0012.Size = New System.Drawing.Size(49, 20)
        Me.Bt_gm0012.TabIndex = 2
        Me.Bt_gm0012.Text = "<"
        Me.Bt_gm0012.UseVisualStyleBackColor = True
        '
        'Cmb_gm0012
        '
        Me.Cmb_gm0012.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0012.FormattingEnabled = True
        Me.Cmb_gm0012.Location = New System.Drawing.Point(10, 13)
        Me.Cmb_gm0012.Name = "Cmb_gm0012"
        Me.Cmb_gm0012.Size = New System.Drawing.Size(193, 20)
        Me.Cmb_gm0012.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(38, 241)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "耐用年数"
        '
        'Bt_gm0010
        '
        Me.Bt_gm0010.Location = New System.Drawing.Point(206, 12)
        Me.Bt_gm0010.Name = "Bt_gm0010"
        Me.Bt_gm0010.Size = New System.Drawing.Size(96, 44)
        Me.Bt_gm0010.TabIndex = 5
        Me.Bt_gm0010.Text = "一括コピー"
        Me.Bt_gm0010.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(38, 223)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 12)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "電気防食有効年数"
        '
        'Bt_gm0011
        '
        Me.Bt_gm0011.Location = New System.Drawing.Point(10, 36)
        Me.Bt_gm0011.Name = "Bt_gm0011"
        Me.Bt_gm0011.Size = New System.Drawing.Size(49, 20)
        Me.Bt_gm0011.TabIndex = 1
        Me.Bt_gm0011.Text = "<<"
        Me.Bt_gm0011.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(38, 205)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 12)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "電気防食率"
        '
        'Txt_gm0014
        '
        Me.Txt_gm0014.Location = New System.Drawing.Point(186, 239)
        Me.Txt_gm0014.Name = "Txt_gm0014"
        Me.Txt_gm0014.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0014.TabIndex = 9
        Me.Txt_gm0014.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm0013
        '
        Me.Txt_gm0013.Location = New System.Drawing.Point(186, 219)
        Me.Txt_gm0013.Name = "Txt_gm0013"
        Me.Txt_gm0013.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0013.TabIndex = 8
        Me.Txt_gm0013.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm0012
        '
        Me.Txt_gm0012.Location = New System.Drawing.Point(186, 199)
        Me.Txt_gm0012.Name = "Txt_gm0012"
        Me.Txt_gm0012.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0012.TabIndex = 7
        Me.Txt_gm0012.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tab_C002
        '
        Me.Tab_C002.Controls.Add(Me.Tab_P020)
        Me.Tab_C002.Controls.Add(Me.Tab_P021)
        Me.Tab_C002.Controls.Add(Me.Tab_P022)
        Me.Tab_C002.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C002.Location = New System.Drawing.Point(68, 469)
        Me.Tab_C002.Name = "Tab_C002"
        Me.Tab_C002.SelectedIndex = 0
        Me.Tab_C002.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C002.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C002.TabIndex = 2
        '
        'Tab_P020
        '
        Me.Tab_P020.Controls.Add(Me.Bt_Help0200)
        Me.Tab_P020.Controls.Add(Me.GroupBox18)
        Me.Tab_P020.Controls.Add(Me.GroupBox17)
        Me.Tab_P020.Controls.Add(Me.Gpb_gm201)
        Me.Tab_P020.Controls.Add(Me.Gpb_gm200)
        Me.Tab_P020.Controls.Add(Me.Pic_gm0010)
        Me.Tab_P020.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P020.Name = "Tab_P020"
        Me.Tab_P020.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P020.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P020.TabIndex = 0
        Me.Tab_P020.Text = "形状"
        Me.Tab_P020.UseVisualStyleBackColor = True
        '
        'Bt_Help0200
        '
        Me.Bt_Help0200.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0200.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0200.Name = "Bt_Help0200"
        Me.Bt_Help0200.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0200.TabIndex = 20
        Me.Bt_Help0200.Text = "ヘルプ"
        Me.Bt_Help0200.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label50)
        Me.GroupBox18.Controls.Add(Me.Label49)
        Me.GroupBox18.Controls.Add(Me.Txt_gm0107)
        Me.GroupBox18.Location = New System.Drawing.Point(393, 318)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(344, 53)
        Me.GroupBox18.TabIndex = 3
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "単位体積重量"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.Location = New System.Drawing.Point(259, 22)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(6, 8)
        Me.Label50.TabIndex = 11
        Me.Label50.Text = "3"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(228, 26)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(46, 12)
        Me.Label49.TabIndex = 10
        Me.Label49.Text = "(kN/m )"
        '
        'Txt_gm0107
        '
        Me.Txt_gm0107.Location = New System.Drawing.Point(140, 19)
        Me.Txt_gm0107.Name = "Txt_gm0107"
        Me.Txt_gm0107.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0107.TabIndex = 0
        Me.Txt_gm0107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Op_gm0102)
        Me.GroupBox17.Controls.Add(Me.Op_gm0101)
        Me.GroupBox17.Controls.Add(Me.Op_gm0100)
        Me.GroupBox17.Location = New System.Drawing.Point(27, 328)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(344, 80)
        Me.GroupBox17.TabIndex = 2
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "受梁（水平部）の断面のとり方"
        '
        'Op_gm0102
        '
        Me.Op_gm0102.AutoSize = True
        Me.Op_gm0102.Location = New System.Drawing.Point(76, 55)
        Me.Op_gm0102.Name = "Op_gm0102"
        Me.Op_gm0102.Size = New System.Drawing.Size(122, 16)
        Me.Op_gm0102.TabIndex = 2
        Me.Op_gm0102.TabStop = True
        Me.Op_gm0102.Text = "連接部の長さを使用"
        Me.Op_gm0102.UseVisualStyleBackColor = True
        '
        'Op_gm0101
        '
        Me.Op_gm0101.AutoSize = True
        Me.Op_gm0101.Location = New System.Drawing.Point(76, 35)
        Me.Op_gm0101.Name = "Op_gm0101"
        Me.Op_gm0101.Size = New System.Drawing.Size(172, 16)
        Me.Op_gm0101.TabIndex = 1
        Me.Op_gm0101.TabStop = True
        Me.Op_gm0101.Text = "連接部 + 一般部の長さを使用"
        Me.Op_gm0101.UseVisualStyleBackColor = True
        '
        'Op_gm0100
        '
        Me.Op_gm0100.AutoSize = True
        Me.Op_gm0100.Location = New System.Drawing.Point(76, 15)
        Me.Op_gm0100.Name = "Op_gm0100"
        Me.Op_gm0100.Size = New System.Drawing.Size(172, 16)
        Me.Op_gm0100.TabIndex = 0
        Me.Op_gm0100.TabStop = True
        Me.Op_gm0100.Text = "連接部 + 杭頭部の長さを使用"
        Me.Op_gm0100.UseVisualStyleBackColor = True
        '
        'Gpb_gm201
        '
        Me.Gpb_gm201.Controls.Add(Me.GridofGLength)
        Me.Gpb_gm201.Controls.Add(Me.Label48)
        Me.Gpb_gm201.Controls.Add(Me.Label46)
        Me.Gpb_gm201.Controls.Add(Me.Label47)
        Me.Gpb_gm201.Controls.Add(Me.Txt_gm0106)
        Me.Gpb_gm201.Controls.Add(Me.Label44)
        Me.Gpb_gm201.Controls.Add(Me.Label45)
        Me.Gpb_gm201.Controls.Add(Me.Txt_gm0105)
        Me.Gpb_gm201.Location = New System.Drawing.Point(27, 154)
        Me.Gpb_gm201.Name = "Gpb_gm201"
        Me.Gpb_gm201.Size = New System.Drawing.Size(344, 167)
        Me.Gpb_gm201.TabIndex = 1
        Me.Gpb_gm201.TabStop = False
        Me.Gpb_gm201.Text = "受梁－断面諸元"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(25, 60)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(54, 12)
        Me.Label48.TabIndex = 9
        Me.Label48.Text = "h,i の寸法"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(168, 45)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(22, 12)
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "(m)"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(30, 42)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(49, 12)
        Me.Label47.TabIndex = 7
        Me.Label47.Text = "g        ："
        '
        'Txt_gm0106
        '
        Me.Txt_gm0106.Location = New System.Drawing.Point(80, 38)
        Me.Txt_gm0106.Name = "Txt_gm0106"
        Me.Txt_gm0106.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0106.TabIndex = 1
        Me.Txt_gm0106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(168, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(22, 12)
        Me.Label44.TabIndex = 5
        Me.Label44.Text = "(m)"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(32, 21)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(47, 12)
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "f        ："
        '
        'Txt_gm0105
        '
        Me.Txt_gm0105.Location = New System.Drawing.Point(80, 17)
        Me.Txt_gm0105.Name = "Txt_gm0105"
        Me.Txt_gm0105.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0105.TabIndex = 0
        Me.Txt_gm0105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Gpb_gm200
        '
        Me.Gpb_gm200.Controls.Add(Me.Label294)
        Me.Gpb_gm200.Controls.Add(Me.Label293)
        Me.Gpb_gm200.Controls.Add(Me.Txt_gm0124)
        Me.Gpb_gm200.Controls.Add(Me.Label42)
        Me.Gpb_gm200.Controls.Add(Me.Txt_gm0123)
        Me.Gpb_gm200.Controls.Add(Me.Label43)
        Me.Gpb_gm200.Controls.Add(Me.Txt_gm0104)
        Me.Gpb_gm200.Controls.Add(Me.Label40)
        Me.Gpb_gm200.Controls.Add(Me.Label41)
        Me.Gpb_gm200.Controls.Add(Me.Txt_gm0103)
        Me.Gpb_gm200.Controls.Add(Me.Label38)
        Me.Gpb_gm200.Controls.Add(Me.Label39)
        Me.Gpb_gm200.Controls.Add(Me.Txt_gm0102)
        Me.Gpb_gm200.Controls.Add(Me.Label36)
        Me.Gpb_gm200.Controls.Add(Me.Label37)
        Me.Gpb_gm200.Controls.Add(Me.Txt_gm0101)
        Me.Gpb_gm200.Controls.Add(Me.Label35)
        Me.Gpb_gm200.Controls.Add(Me.Label34)
        Me.Gpb_gm200.Controls.Add(Me.Txt_gm0100)
        Me.Gpb_gm200.Location = New System.Drawing.Point(27, 19)
        Me.Gpb_gm200.Name = "Gpb_gm200"
        Me.Gpb_gm200.Size = New System.Drawing.Size(344, 131)
        Me.Gpb_gm200.TabIndex = 0
        Me.Gpb_gm200.TabStop = False
        Me.Gpb_gm200.Text = "受梁－桁長諸元"
        '
        'Label294
        '
        Me.Label294.Location = New System.Drawing.Point(216, 81)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(100, 24)
        Me.Label294.TabIndex = 24
        Me.Label294.Text = "桁長諸元により　　算定した受梁長(m)"
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(218, 34)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(98, 12)
        Me.Label293.TabIndex = 23
        Me.Label293.Text = "受梁長　　　　  (m)"
        '
        'Txt_gm0124
        '
        Me.Txt_gm0124.Location = New System.Drawing.Point(239, 107)
        Me.Txt_gm0124.Name = "Txt_gm0124"
        Me.Txt_gm0124.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0124.TabIndex = 22
        Me.Txt_gm0124.TabStop = False
        Me.Txt_gm0124.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(168, 109)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(22, 12)
        Me.Label42.TabIndex = 14
        Me.Label42.Text = "(m)"
        '
        'Txt_gm0123
        '
        Me.Txt_gm0123.Location = New System.Drawing.Point(238, 49)
        Me.Txt_gm0123.Name = "Txt_gm0123"
        Me.Txt_gm0123.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0123.TabIndex = 21
        Me.Txt_gm0123.TabStop = False
        Me.Txt_gm0123.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(30, 106)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(49, 12)
        Me.Label43.TabIndex = 13
        Me.Label43.Text = "e        ："
        '
        'Txt_gm0104
        '
        Me.Txt_gm0104.Location = New System.Drawing.Point(80, 102)
        Me.Txt_gm0104.Name = "Txt_gm0104"
        Me.Txt_gm0104.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0104.TabIndex = 4
        Me.Txt_gm0104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(168, 88)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(22, 12)
        Me.Label40.TabIndex = 11
        Me.Label40.Text = "(m)"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(30, 85)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(49, 12)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "d        ："
        '
        'Txt_gm0103
        '
        Me.Txt_gm0103.Location = New System.Drawing.Point(80, 81)
        Me.Txt_gm0103.Name = "Txt_gm0103"
        Me.Txt_gm0103.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0103.TabIndex = 3
        Me.Txt_gm0103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(168, 67)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(22, 12)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "(m)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(30, 64)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(49, 12)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "c        ："
        '
        'Txt_gm0102
        '
        Me.Txt_gm0102.Location = New System.Drawing.Point(80, 60)
        Me.Txt_gm0102.Name = "Txt_gm0102"
        Me.Txt_gm0102.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0102.TabIndex = 2
        Me.Txt_gm0102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(168, 46)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(22, 12)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "(m)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(30, 43)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(49, 12)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "b        ："
        '
        'Txt_gm0101
        '
        Me.Txt_gm0101.Location = New System.Drawing.Point(80, 39)
        Me.Txt_gm0101.Name = "Txt_gm0101"
        Me.Txt_gm0101.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0101.TabIndex = 1
        Me.Txt_gm0101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(168, 25)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(22, 12)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "(m)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(30, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 12)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "a        ："
        '
        'Txt_gm0100
        '
        Me.Txt_gm0100.Location = New System.Drawing.Point(80, 18)
        Me.Txt_gm0100.Name = "Txt_gm0100"
        Me.Txt_gm0100.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0100.TabIndex = 0
        Me.Txt_gm0100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pic_gm0010
        '
        Me.Pic_gm0010.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0010.Location = New System.Drawing.Point(393, 34)
        Me.Pic_gm0010.Name = "Pic_gm0010"
        Me.Pic_gm0010.Size = New System.Drawing.Size(344, 266)
        Me.Pic_gm0010.TabIndex = 11
        Me.Pic_gm0010.TabStop = False
        '
        'Tab_P021
        '
        Me.Tab_P021.Controls.Add(Me.GroupBox79)
        Me.Tab_P021.Controls.Add(Me.Bt_Help0201)
        Me.Tab_P021.Controls.Add(Me.GroupBox27)
        Me.Tab_P021.Controls.Add(Me.GroupBox35)
        Me.Tab_P021.Controls.Add(Me.Pic_gm0011)
        Me.Tab_P021.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P021.Name = "Tab_P021"
        Me.Tab_P021.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P021.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P021.TabIndex = 1
        Me.Tab_P021.Text = "断面諸元"
        Me.Tab_P021.UseVisualStyleBackColor = True
        '
        'GroupBox79
        '
        Me.GroupBox79.Controls.Add(Me.GridofUkSKj)
        Me.GroupBox79.Location = New System.Drawing.Point(588, 37)
        Me.GroupBox79.Name = "GroupBox79"
        Me.GroupBox79.Size = New System.Drawing.Size(129, 175)
        Me.GroupBox79.TabIndex = 21
        Me.GroupBox79.TabStop = False
        Me.GroupBox79.Text = "集中荷重"
        '
        'Bt_Help0201
        '
        Me.Bt_Help0201.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0201.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0201.Name = "Bt_Help0201"
        Me.Bt_Help0201.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0201.TabIndex = 20
        Me.Bt_Help0201.Text = "ヘルプ"
        Me.Bt_Help0201.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.GroupBox28)
        Me.GroupBox27.Controls.Add(Me.GroupBox34)
        Me.GroupBox27.Location = New System.Drawing.Point(410, 221)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(306, 168)
        Me.GroupBox27.TabIndex = 1
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "せん断補強筋－スターラップ"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label266)
        Me.GroupBox28.Controls.Add(Me.Txt_gm0117)
        Me.GroupBox28.Controls.Add(Me.Label98)
        Me.GroupBox28.Controls.Add(Me.Txt_gm0116)
        Me.GroupBox28.Controls.Add(Me.Label99)
        Me.GroupBox28.Controls.Add(Me.Label100)
        Me.GroupBox28.Controls.Add(Me.Cmb_gm0101)
        Me.GroupBox28.Location = New System.Drawing.Point(8, 94)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(291, 65)
        Me.GroupBox28.TabIndex = 1
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "支間部"
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(250, 43)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(31, 12)
        Me.Label266.TabIndex = 42
        Me.Label266.Text = "(mm)"
        '
        'Txt_gm0117
        '
        Me.Txt_gm0117.Location = New System.Drawing.Point(181, 36)
        Me.Txt_gm0117.Name = "Txt_gm0117"
        Me.Txt_gm0117.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0117.TabIndex = 2
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(147, 40)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(29, 12)
        Me.Label98.TabIndex = 40
        Me.Label98.Text = "間隔"
        '
        'Txt_gm0116
        '
        Me.Txt_gm0116.Location = New System.Drawing.Point(181, 15)
        Me.Txt_gm0116.Name = "Txt_gm0116"
        Me.Txt_gm0116.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0116.TabIndex = 1
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(147, 19)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(29, 12)
        Me.Label99.TabIndex = 2
        Me.Label99.Text = "組数"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(18, 20)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(41, 12)
        Me.Label100.TabIndex = 1
        Me.Label100.Text = "鉄筋径"
        '
        'Cmb_gm0101
        '
        Me.Cmb_gm0101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0101.FormattingEnabled = True
        Me.Cmb_gm0101.Location = New System.Drawing.Point(64, 15)
        Me.Cmb_gm0101.Name = "Cmb_gm0101"
        Me.Cmb_gm0101.Size = New System.Drawing.Size(71, 20)
        Me.Cmb_gm0101.TabIndex = 0
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.Label265)
        Me.GroupBox34.Controls.Add(Me.Txt_gm0115)
        Me.GroupBox34.Controls.Add(Me.Label101)
        Me.GroupBox34.Controls.Add(Me.Txt_gm0114)
        Me.GroupBox34.Controls.Add(Me.Label103)
        Me.GroupBox34.Controls.Add(Me.Label104)
        Me.GroupBox34.Controls.Add(Me.Cmb_gm0100)
        Me.GroupBox34.Location = New System.Drawing.Point(8, 20)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(291, 65)
        Me.GroupBox34.TabIndex = 0
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "支点部"
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(250, 43)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(31, 12)
        Me.Label265.TabIndex = 41
        Me.Label265.Text = "(mm)"
        '
        'Txt_gm0115
        '
        Me.Txt_gm0115.Location = New System.Drawing.Point(181, 36)
        Me.Txt_gm0115.Name = "Txt_gm0115"
        Me.Txt_gm0115.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0115.TabIndex = 2
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(147, 40)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(29, 12)
        Me.Label101.TabIndex = 40
        Me.Label101.Text = "間隔"
        '
        'Txt_gm0114
        '
        Me.Txt_gm0114.Location = New System.Drawing.Point(181, 15)
        Me.Txt_gm0114.Name = "Txt_gm0114"
        Me.Txt_gm0114.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0114.TabIndex = 1
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(147, 18)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(29, 12)
        Me.Label103.TabIndex = 2
        Me.Label103.Text = "組数"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(18, 20)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(41, 12)
        Me.Label104.TabIndex = 1
        Me.Label104.Text = "鉄筋径"
        '
        'Cmb_gm0100
        '
        Me.Cmb_gm0100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0100.FormattingEnabled = True
        Me.Cmb_gm0100.Location = New System.Drawing.Point(64, 15)
        Me.Cmb_gm0100.Name = "Cmb_gm0100"
        Me.Cmb_gm0100.Size = New System.Drawing.Size(71, 20)
        Me.Cmb_gm0100.TabIndex = 0
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Label291)
        Me.GroupBox35.Controls.Add(Me.Label279)
        Me.GroupBox35.Controls.Add(Me.Label278)
        Me.GroupBox35.Controls.Add(Me.Label105)
        Me.GroupBox35.Controls.Add(Me.Txt_gm0113)
        Me.GroupBox35.Controls.Add(Me.Txt_gm0112)
        Me.GroupBox35.Controls.Add(Me.Label106)
        Me.GroupBox35.Controls.Add(Me.Label107)
        Me.GroupBox35.Controls.Add(Me.Label108)
        Me.GroupBox35.Controls.Add(Me.Label109)
        Me.GroupBox35.Controls.Add(Me.Txt_gm0111)
        Me.GroupBox35.Controls.Add(Me.Txt_gm0110)
        Me.GroupBox35.Controls.Add(Me.Txt_gm0109)
        Me.GroupBox35.Controls.Add(Me.Txt_gm0108)
        Me.GroupBox35.Controls.Add(Me.GridofTKNum1)
        Me.GroupBox35.Controls.Add(Me.GridofTKNum0)
        Me.GroupBox35.Location = New System.Drawing.Point(56, 221)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(339, 170)
        Me.GroupBox35.TabIndex = 0
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "受梁部諸元"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(18, 22)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(77, 12)
        Me.Label291.TabIndex = 37
        Me.Label291.Text = "鉄筋本数（本）"
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(295, 138)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(31, 12)
        Me.Label279.TabIndex = 36
        Me.Label279.Text = "(mm)"
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(295, 117)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(31, 12)
        Me.Label278.TabIndex = 35
        Me.Label278.Text = "(mm)"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(18, 135)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(81, 12)
        Me.Label105.TabIndex = 32
        Me.Label105.Text = "有効かぶり（横）"
        '
        'Txt_gm0113
        '
        Me.Txt_gm0113.Location = New System.Drawing.Point(217, 131)
        Me.Txt_gm0113.Name = "Txt_gm0113"
        Me.Txt_gm0113.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0113.TabIndex = 5
        '
        'Txt_gm0112
        '
        Me.Txt_gm0112.Location = New System.Drawing.Point(142, 131)
        Me.Txt_gm0112.Name = "Txt_gm0112"
        Me.Txt_gm0112.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0112.TabIndex = 4
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(18, 114)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(81, 12)
        Me.Label106.TabIndex = 29
        Me.Label106.Text = "有効かぶり（縦）"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(15, 173)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(73, 12)
        Me.Label107.TabIndex = 28
        Me.Label107.Text = "断面有効高さ"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(239, 20)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(29, 12)
        Me.Label108.TabIndex = 27
        Me.Label108.Text = "下側"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
    End Sub

End Class
End Namespace
