Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.Tab_P040.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P040.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P040.TabIndex = 0
        Me.Tab_P040.Text = "主桁"
        Me.Tab_P040.UseVisualStyleBackColor = True
        '
        'Bt_Help0400
        '
        Me.Bt_Help0400.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0400.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0400.Name = "Bt_Help0400"
        Me.Bt_Help0400.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0400.TabIndex = 25
        Me.Bt_Help0400.Text = "ヘルプ"
        Me.Bt_Help0400.UseVisualStyleBackColor = True
        '
        'Bt_gm0303
        '
        Me.Bt_gm0303.Location = New System.Drawing.Point(160, 292)
        Me.Bt_gm0303.Name = "Bt_gm0303"
        Me.Bt_gm0303.Size = New System.Drawing.Size(31, 20)
        Me.Bt_gm0303.TabIndex = 4
        Me.Bt_gm0303.Text = ">>"
        Me.Bt_gm0303.UseVisualStyleBackColor = True
        '
        'Bt_gm0302
        '
        Me.Bt_gm0302.Location = New System.Drawing.Point(130, 292)
        Me.Bt_gm0302.Name = "Bt_gm0302"
        Me.Bt_gm0302.Size = New System.Drawing.Size(31, 20)
        Me.Bt_gm0302.TabIndex = 3
        Me.Bt_gm0302.Text = ">"
        Me.Bt_gm0302.UseVisualStyleBackColor = True
        '
        'Bt_gm0301
        '
        Me.Bt_gm0301.Location = New System.Drawing.Point(100, 292)
        Me.Bt_gm0301.Name = "Bt_gm0301"
        Me.Bt_gm0301.Size = New System.Drawing.Size(31, 20)
        Me.Bt_gm0301.TabIndex = 2
        Me.Bt_gm0301.Text = "<"
        Me.Bt_gm0301.UseVisualStyleBackColor = True
        '
        'Bt_gm0300
        '
        Me.Bt_gm0300.Location = New System.Drawing.Point(70, 292)
        Me.Bt_gm0300.Name = "Bt_gm0300"
        Me.Bt_gm0300.Size = New System.Drawing.Size(31, 20)
        Me.Bt_gm0300.TabIndex = 1
        Me.Bt_gm0300.Text = "<<"
        Me.Bt_gm0300.UseVisualStyleBackColor = True
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(71, 256)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(53, 12)
        Me.Label224.TabIndex = 24
        Me.Label224.Text = "検討箇所"
        '
        'Cmb_gm0300
        '
        Me.Cmb_gm0300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0300.FormattingEnabled = True
        Me.Cmb_gm0300.Location = New System.Drawing.Point(70, 271)
        Me.Cmb_gm0300.Name = "Cmb_gm0300"
        Me.Cmb_gm0300.Size = New System.Drawing.Size(120, 20)
        Me.Cmb_gm0300.TabIndex = 0
        '
        'Pic_gm0030
        '
        Me.Pic_gm0030.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0030.Location = New System.Drawing.Point(64, 35)
        Me.Pic_gm0030.Name = "Pic_gm0030"
        Me.Pic_gm0030.Size = New System.Drawing.Size(644, 212)
        Me.Pic_gm0030.TabIndex = 18
        Me.Pic_gm0030.TabStop = False
        '
        'Tab_C005
        '
        Me.Tab_C005.Controls.Add(Me.Tab_P050)
        Me.Tab_C005.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C005.Location = New System.Drawing.Point(148, 336)
        Me.Tab_C005.Name = "Tab_C005"
        Me.Tab_C005.SelectedIndex = 0
        Me.Tab_C005.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C005.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C005.TabIndex = 5
        '
        'Tab_P050
        '
        Me.Tab_P050.Controls.Add(Me.Bt_Help0500)
        Me.Tab_P050.Controls.Add(Me.GroupBox69)
        Me.Tab_P050.Controls.Add(Me.GroupBox68)
        Me.Tab_P050.Controls.Add(Me.Txt_gm0015)
        Me.Tab_P050.Controls.Add(Me.Label111)
        Me.Tab_P050.Controls.Add(Me.Label110)
        Me.Tab_P050.Controls.Add(Me.GridofDoso)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0512)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0511)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0510)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0507)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0506)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0505)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0504)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0503)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0502)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0501)
        Me.Tab_P050.Controls.Add(Me.Bt_gm0500)
        Me.Tab_P050.Controls.Add(Me.Cmb_gm0501)
        Me.Tab_P050.Controls.Add(Me.Cmb_gm0500)
        Me.Tab_P050.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P050.Name = "Tab_P050"
        Me.Tab_P050.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P050.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P050.TabIndex = 0
        Me.Tab_P050.Text = "土質条件"
        Me.Tab_P050.UseVisualStyleBackColor = True
        '
        'Bt_Help0500
        '
        Me.Bt_Help0500.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0500.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0500.Name = "Bt_Help0500"
        Me.Bt_Help0500.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0500.TabIndex = 30
        Me.Bt_Help0500.Text = "ヘルプ"
        Me.Bt_Help0500.UseVisualStyleBackColor = True
        '
        'GroupBox69
        '
        Me.GroupBox69.Controls.Add(Me.Label264)
        Me.GroupBox69.Controls.Add(Me.Label259)
        Me.GroupBox69.Controls.Add(Me.Label263)
        Me.GroupBox69.Controls.Add(Me.Label130)
        Me.GroupBox69.Controls.Add(Me.Label131)
        Me.GroupBox69.Controls.Add(Me.Label128)
        Me.GroupBox69.Controls.Add(Me.Label129)
        Me.GroupBox69.Controls.Add(Me.Label127)
        Me.GroupBox69.Controls.Add(Me.Label126)
        Me.GroupBox69.Controls.Add(Me.Label125)
        Me.GroupBox69.Controls.Add(Me.Label9)
        Me.GroupBox69.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox69.Location = New System.Drawing.Point(582, 220)
        Me.GroupBox69.Name = "GroupBox69"
        Me.GroupBox69.Size = New System.Drawing.Size(167, 189)
        Me.GroupBox69.TabIndex = 16
        Me.GroupBox69.TabStop = False
        Me.GroupBox69.Text = "Kh値の計算方法"
        '
        'Label264
        '
        Me.Label264.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label264.Location = New System.Drawing.Point(89, 157)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(32, 10)
        Me.Label264.TabIndex = 10
        Me.Label264.Text = "0.733"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(29, 160)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(64, 12)
        Me.Label259.TabIndex = 9
        Me.Label259.Text = "Kh = 3910N"
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(15, 148)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(53, 12)
        Me.Label263.TabIndex = 8
        Me.Label263.Text = "6：相関式"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(29, 131)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(89, 12)
        Me.Label130.TabIndex = 7
        Me.Label130.Text = "（道路教示方書）"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(15, 119)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(79, 12)
        Me.Label131.TabIndex = 6
        Me.Label131.Text = "5：E0値→Kh値"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(29, 101)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(89, 12)
        Me.Label128.TabIndex = 5
        Me.Label128.Text = "（道路教示方書）"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(15, 89)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(74, 12)
        Me.Label129.TabIndex = 4
        Me.Label129.Text = "4：N値→Kh値"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(29, 71)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(63, 12)
        Me.Label127.TabIndex = 3
        Me.Label127.Text = "（横山の図）"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(15, 59)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(74, 12)
        Me.Label126.TabIndex = 2
        Me.Label126.Text = "3：N値→Kh値"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(15, 40)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(82, 12)
        Me.Label125.TabIndex = 1
        Me.Label125.Text = "2：Kh = 1500・N"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "1：Kh値直接入力"
        '
        'GroupBox68
        '
        Me.GroupBox68.Controls.Add(Me.Txt_gm0023)
        Me.GroupBox68.Controls.Add(Me.Txt_gm0022)
        Me.GroupBox68.Controls.Add(Me.Label133)
        Me.GroupBox68.Controls.Add(Me.Label132)
        Me.GroupBox68.Location = New System.Drawing.Point(582, 117)
        Me.GroupBox68.Name = "GroupBox68"
        Me.GroupBox68.Size = New System.Drawing.Size(167, 80)
        Me.GroupBox68.TabIndex = 15
        Me.GroupBox68.TabStop = False
        Me.GroupBox68.Text = "地盤反力係数の推定に用いる係数α（道路橋示方書）"
        '
        'Txt_gm0023
        '
        Me.Txt_gm0023.Location = New System.Drawing.Point(86, 52)
        Me.Txt_gm0023.Name = "Txt_gm0023"
        Me.Txt_gm0023.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0023.TabIndex = 1
        Me.Txt_gm0023.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm0022
        '
        Me.Txt_gm0022.Location = New System.Drawing.Point(86, 32)
        Me.Txt_gm0022.Name = "Txt_gm0022"
        Me.Txt_gm0022.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0022.TabIndex = 0
        Me.Txt_gm0022.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(17, 56)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(67, 12)
        Me.Label133.TabIndex = 1
        Me.Label133.Text = "E0値→Kh値"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(22, 35)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(62, 12)
        Me.Label132.TabIndex = 0
        Me.Label132.Text = "N値→Kh値"
        '
        'Txt_gm0015
        '
        Me.Txt_gm0015.Location = New System.Drawing.Point(660, 83)
        Me.Txt_gm0015.Name = "Txt_gm0015"
        Me.Txt_gm0015.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0015.TabIndex = 14
        Me.Txt_gm0015.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label111.Location = New System.Drawing.Point(666, 66)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(7, 10)
        Me.Label111.TabIndex = 29
        Me.Label111.Text = "2"
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(582, 56)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(152, 38)
        Me.Label110.TabIndex = 28
        Me.Label110.Text = "粘性土C→N値計算時に使用する式[qu(N/mm  )=N/X]の分母の値(X)"
        '
        'Bt_gm0512
        '
        Me.Bt_gm0512.Location = New System.Drawing.Point(35, 3)
        Me.Bt_gm0512.Name = "Bt_gm0512"
        Me.Bt_gm0512.Size = New System.Drawing.Size(97, 43)
        Me.Bt_gm0512.TabIndex = 0
        Me.Bt_gm0512.Text = "地表面計算"
        Me.Bt_gm0512.UseVisualStyleBackColor = True
        '
        'Bt_gm0511
        '
        Me.Bt_gm0511.Location = New System.Drawing.Point(416, 26)
        Me.Bt_gm0511.Name = "Bt_gm0511"
        Me.Bt_gm0511.Size = New System.Drawing.Size(151, 20)
        Me.Bt_gm0511.TabIndex = 12
        Me.Bt_gm0511.Text = "法線直角方向一括コピー"
        Me.Bt_gm0511.UseVisualStyleBackColor = True
        '
        'Bt_gm0510
        '
        Me.Bt_gm0510.Location = New System.Drawing.Point(416, 4)
        Me.Bt_gm0510.Name = "Bt_gm0510"
        Me.Bt_gm0510.Size = New System.Drawing.Size(151, 20)
        Me.Bt_gm0510.TabIndex = 6
        Me.Bt_gm0510.Text = "法線平行方向一括コピー"
        Me.Bt_gm0510.UseVisualStyleBackColor = True
        '
        'Bt_gm0507
        '
        Me.Bt_gm0507.Location = New System.Drawing.Point(392, 26)
        Me.Bt_gm0507.Name = "Bt_gm0507"
        Me.Bt_gm0507.Size = New System.Drawing.Size(25, 20)
        Me.Bt_gm0507.TabIndex = 11
        Me.Bt_gm0507.Text = ">>"
        Me.Bt_gm0507.UseVisualStyleBackColor = True
        '
        'Bt_gm0506
        '
        Me.Bt_gm0506.Location = New System.Drawing.Point(368, 26)
        Me.Bt_gm0506.Name = "Bt_gm0506"
        Me.Bt_gm0506.Size = New System.Drawing.Size(25, 20)
        Me.Bt_gm0506.TabIndex = 10
        Me.Bt_gm0506.Text = ">"
        Me.Bt_gm0506.UseVisualStyleBackColor = True
        '
        'Bt_gm0505
        '
        Me.Bt_gm0505.Location = New System.Drawing.Point(344, 26)
        Me.Bt_gm0505.Name = "Bt_gm0505"
        Me.Bt_gm0505.Size = New System.Drawing.Size(25, 20)
        Me.Bt_gm0505.TabIndex = 9
        Me.Bt_gm0505.Text = "<"
        Me.Bt_gm0505.UseVisualStyleBackColor = True
        '
        'Bt_gm0504
        '
        Me.Bt_gm0504.Location = New System.Drawing.Point(320, 26)
        Me.Bt_gm0504.Name = "Bt_gm0504"
        Me.Bt_gm0504.Size = New System.Drawing.Size(25, 20)
        Me.Bt_gm0504.TabIndex = 8
        Me.Bt_gm0504.Text = "<<"
        Me.Bt_gm0504.UseVisualStyleBackColor = True
        '
        'Bt_gm0503
        '
        Me.Bt_gm0503.Location = New System.Drawing.Point(392, 4)
        Me.Bt_gm0503.Name = "Bt_gm0503"
        Me.Bt_gm0503.Size = New System.Drawing.Size(25, 20)
        Me.Bt_gm0503.TabIndex = 5
        Me.Bt_gm0503.Text = ">>"
        Me.Bt_gm0503.UseVisualStyleBackColor = True
        '
        'Bt_gm0502
        '
        Me.Bt_gm0502.Location = New System.Drawing.Point(368, 4)
        Me.Bt_gm0502.Name = "Bt_gm0502"
        Me.Bt_gm0502.Size = New System.Drawing.Size(25, 20)
        Me.Bt_gm0502.TabIndex = 4
        Me.Bt_gm0502.Text = ">"
        Me.Bt_gm0502.UseVisualStyleBackColor = True
        '
        'Bt_gm0501
        '
        Me.Bt_gm0501.Location = New System.Drawing.Point(344, 4)
        Me.Bt_gm0501.Name = "Bt_gm0501"
        Me.Bt_gm0501.Size = New System.Drawing.Size(25, 20)
        Me.Bt_gm0501.TabIndex = 3
        Me.Bt_gm0501.Text = "<"
        Me.Bt_gm0501.UseVisualStyleBackColor = True
        '
        'Bt_gm0500
        '
        Me.Bt_gm0500.Location = New System.Drawing.Point(320, 4)
        Me.Bt_gm0500.Name = "Bt_gm0500"
        Me.Bt_gm0500.Size = New System.Drawing.Size(25, 20)
        Me.Bt_gm0500.TabIndex = 2
        Me.Bt_gm0500.Text = "<<"
        Me.Bt_gm0500.UseVisualStyleBackColor = True
        '
        'Cmb_gm0501
        '
        Me.Cmb_gm0501.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0501.FormattingEnabled = True
        Me.Cmb_gm0501.Location = New System.Drawing.Point(133, 26)
        Me.Cmb_gm0501.Name = "Cmb_gm0501"
        Me.Cmb_gm0501.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm0501.TabIndex = 7
        '
        'Cmb_gm0500
        '
        Me.Cmb_gm0500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0500.FormattingEnabled = True
        Me.Cmb_gm0500.Location = New System.Drawing.Point(133, 4)
        Me.Cmb_gm0500.Name = "Cmb_gm0500"
        Me.Cmb_gm0500.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm0500.TabIndex = 1
        '
        'Tab_C006
        '
        Me.Tab_C006.Controls.Add(Me.Tab_P060)
        Me.Tab_C006.Controls.Add(Me.Tab_P061)
        Me.Tab_C006.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C006.Location = New System.Drawing.Point(175, 296)
        Me.Tab_C006.Name = "Tab_C006"
        Me.Tab_C006.SelectedIndex = 0
        Me.Tab_C006.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C006.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C006.TabIndex = 6
        '
        'Tab_P060
        '
        Me.Tab_P060.Controls.Add(Me.Bt_Help0600)
        Me.Tab_P060.Controls.Add(Me.Bt_gm0610)
        Me.Tab_P060.Controls.Add(Me.Label232)
        Me.Tab_P060.Controls.Add(Me.GroupBox52)
        Me.Tab_P060.Controls.Add(Me.GroupBox51)
        Me.Tab_P060.Controls.Add(Me.List_gm0600)
        Me.Tab_P060.Controls.Add(Me.GridofTKList)
        Me.Tab_P060.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P060.Name = "Tab_P060"
        Me.Tab_P060.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P060.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P060.TabIndex = 0
        Me.Tab_P060.Text = "他外力１"
        Me.Tab_P060.UseVisualStyleBackColor = True
        '
        'Bt_Help0600
        '
        Me.Bt_Help0600.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0600.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0600.Name = "Bt_Help0600"
        Me.Bt_Help0600.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0600.TabIndex = 21
        Me.Bt_Help0600.Text = "ヘルプ"
        Me.Bt_Help0600.UseVisualStyleBackColor = True
        '
        'Bt_gm0610
        '
        Me.Bt_gm0610.Location = New System.Drawing.Point(49, 18)
        Me.Bt_gm0610.Name = "Bt_gm0610"
        Me.Bt_gm0610.Size = New System.Drawing.Size(195, 21)
        Me.Bt_gm0610.TabIndex = 0
        Me.Bt_gm0610.Text = "移動荷重追加登録"
        Me.Bt_gm0610.UseVisualStyleBackColor = True
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(267, 40)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(96, 12)
        Me.Label232.TabIndex = 9
        Me.Label232.Text = "使用する移動荷重"
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.Op_gm0601)
        Me.GroupBox52.Controls.Add(Me.Op_gm0600)
        Me.GroupBox52.Controls.Add(Me.GroupBox55)
        Me.GroupBox52.Controls.Add(Me.GroupBox54)
        Me.GroupBox52.Location = New System.Drawing.Point(482, 153)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(236, 227)
        Me.GroupBox52.TabIndex = 4
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "揚圧力の考慮"
        '
        'Op_gm0601
        '
        Me.Op_gm0601.AutoSize = True
        Me.Op_gm0601.Location = New System.Drawing.Point(25, 35)
        Me.Op_gm0601.Name = "Op_gm0601"
        Me.Op_gm0601.Size = New System.Drawing.Size(52, 16)
        Me.Op_gm0601.TabIndex = 1
        Me.Op_gm0601.TabStop = True
        Me.Op_gm0601.Text = "しない"
        Me.Op_gm0601.UseVisualStyleBackColor = True
        '
        'Op_gm0600
        '
        Me.Op_gm0600.AutoSize = True
        Me.Op_gm0600.Location = New System.Drawing.Point(25, 15)
        Me.Op_gm0600.Name = "Op_gm0600"
        Me.Op_gm0600.Size = New System.Drawing.Size(42, 16)
        Me.Op_gm0600.TabIndex = 0
        Me.Op_gm0600.TabStop = True
        Me.Op_gm0600.Text = "する"
        Me.Op_gm0600.UseVisualStyleBackColor = True
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.Label233)
        Me.GroupBox55.Controls.Add(Me.Txt_gm0603)
        Me.GroupBox55.Controls.Add(Me.Label234)
        Me.GroupBox55.Controls.Add(Me.Label235)
        Me.GroupBox55.Controls.Add(Me.Label236)
        Me.GroupBox55.Controls.Add(Me.Txt_gm0602)
        Me.GroupBox55.Controls.Add(Me.Label237)
        Me.GroupBox55.Location = New System.Drawing.Point(10, 149)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(216, 66)
        Me.GroupBox55.TabIndex = 3
        Me.GroupBox55.TabStop = False
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(167, 41)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(22, 12)
        Me.Label233.TabIndex = 29
        Me.Label233.Text = "(m)"
        '
        'Txt_gm0603
        '
        Me.Txt_gm0603.Location = New System.Drawing.Point(98, 36)
        Me.Txt_gm0603.Name = "Txt_gm0603"
        Me.Txt_gm0603.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0603.TabIndex = 1
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(12, 42)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(61, 12)
        Me.Label234.TabIndex = 26
        Me.Label234.Text = "入射波高H"
        '
        'Label235
        '
        Me.Label235.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label235.Location = New System.Drawing.Point(198, 16)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(6, 8)
        Me.Label235.TabIndex = 24
        Me.Label235.Text = "3"
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(167, 20)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(46, 12)
        Me.Label236.TabIndex = 25
        Me.Label236.Text = "(kN/m )"
        '
        'Txt_gm0602
        '
        Me.Txt_gm0602.Location = New System.Drawing.Point(98, 15)
        Me.Txt_gm0602.Name = "Txt_gm0602"
        Me.Txt_gm0602.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0602.TabIndex = 0
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(12, 21)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(25, 12)
        Me.Label237.TabIndex = 22
        Me.Label237.Text = "γw"
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.Bt_gm0600)
        Me.GroupBox54.Controls.Add(Me.Op_gm0604)
        Me.GroupBox54.Controls.Add(Me.Op_gm0603)
        Me.GroupBox54.Controls.Add(Me.Op_gm0602)
        Me.GroupBox54.Location = New System.Drawing.Point(10, 62)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(216, 80)
        Me.GroupBox54.TabIndex = 2
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "揚圧力の計算式"
        '
        'Bt_gm0600
        '
        Me.Bt_gm0600.Location = New System.Drawing.Point(140, 52)
        Me.Bt_gm0600.Name = "Bt_gm0600"
        Me.Bt_gm0600.Size = New System.Drawing.Size(54, 21)
        Me.Bt_gm0600.TabIndex = 3
        Me.Bt_gm0600.Text = "設定"
        Me.Bt_gm0600.UseVisualStyleBackColor = True
        '
        'Op_gm0604
        '
        Me.Op_gm0604.AutoSize = True
        Me.Op_gm0604.Location = New System.Drawing.Point(15, 55)
        Me.Op_gm0604.Name = "Op_gm0604"
        Me.Op_gm0604.Size = New System.Drawing.Size(71, 16)
        Me.Op_gm0604.TabIndex = 2
        Me.Op_gm0604.TabStop = True
        Me.Op_gm0604.Text = "任意指定"
        Me.Op_gm0604.UseVisualStyleBackColor = True
        '
        'Op_gm0603
        '
        Me.Op_gm0603.AutoSize = True
        Me.Op_gm0603.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0603.Name = "Op_gm0603"
        Me.Op_gm0603.Size = New System.Drawing.Size(90, 16)
        Me.Op_gm0603.TabIndex = 1
        Me.Op_gm0603.TabStop = True
        Me.Op_gm0603.Text = "P = 4・γw・H"
        Me.Op_gm0603.UseVisualStyleBackColor = True
        '
        'Op_gm0602
        '
        Me.Op_gm0602.AutoSize = True
        Me.Op_gm0602.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0602.Name = "Op_gm0602"
        Me.Op_gm0602.Size = New System.Drawing.Size(90, 16)
        Me.Op_gm0602.TabIndex = 0
        Me.Op_gm0602.TabStop = True
        Me.Op_gm0602.Text = "P = 2・γw・H"
        Me.Op_gm0602.UseVisualStyleBackColor = True
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.Label229)
        Me.GroupBox51.Controls.Add(Me.Label230)
        Me.GroupBox51.Controls.Add(Me.Txt_gm0601)
        Me.GroupBox51.Controls.Add(Me.Label231)
        Me.GroupBox51.Controls.Add(Me.Label227)
        Me.GroupBox51.Controls.Add(Me.Label228)
        Me.GroupBox51.Controls.Add(Me.Txt_gm0600)
        Me.GroupBox51.Controls.Add(Me.Label226)
        Me.GroupBox51.Location = New System.Drawing.Point(482, 56)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(236, 65)
        Me.GroupBox51.TabIndex = 3
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "上載荷重"
        '
        'Label229
        '
        Me.Label229.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label229.Location = New System.Drawing.Point(208, 36)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(6, 8)
        Me.Label229.TabIndex = 20
        Me.Label229.Text = "2"
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(177, 40)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(46, 12)
        Me.Label230.TabIndex = 21
        Me.Label230.Text = "(kN/m )"
        '
        'Txt_gm0601
        '
        Me.Txt_gm0601.Location = New System.Drawing.Point(108, 36)
        Me.Txt_gm0601.Name = "Txt_gm0601"
        Me.Txt_gm0601.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0601.TabIndex = 1
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(18, 40)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(76, 12)
        Me.Label231.TabIndex = 18
        Me.Label231.Text = "レベル1地震動"
        '
        'Label227
        '
        Me.Label227.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label227.Location = New System.Drawing.Point(208, 15)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(6, 8)
        Me.Label227.TabIndex = 16
        Me.Label227.Text = "2"
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(177, 19)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(46, 12)
        Me.Label228.TabIndex = 17
        Me.Label228.Text = "(kN/m )"
        '
        'Txt_gm0600
        '
        Me.Txt_gm0600.Location = New System.Drawing.Point(108, 15)
        Me.Txt_gm0600.Name = "Txt_gm0600"
        Me.Txt_gm0600.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0600.TabIndex = 0
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(18, 19)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(53, 12)
        Me.Label226.TabIndex = 0
        Me.Label226.Text = "永続状態"
        '
        'List_gm0600
        '
        Me.List_gm0600.FormattingEnabled = True
        Me.List_gm0600.Location = New System.Drawing.Point(267, 59)
        Me.List_gm0600.Name = "List_gm0600"
        Me.List_gm0600.Size = New System.Drawing.Size(193, 326)
        Me.List_gm0600.TabIndex = 2
        '
        'Tab_P061
        '
        Me.Tab_P061.Controls.Add(Me.Bt_Help0601)
        Me.Tab_P061.Controls.Add(Me.GroupBox58)
        Me.Tab_P061.Controls.Add(Me.GroupBox57)
        Me.Tab_P061.Controls.Add(Me.GroupBox56)
        Me.Tab_P061.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P061.Name = "Tab_P061"
        Me.Tab_P061.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P061.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P061.TabIndex = 1
        Me.Tab_P061.Text = "他外力２"
        Me.Tab_P061.UseVisualStyleBackColor = True
        '
        'Bt_Help0601
        '
        Me.Bt_Help0601.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0601.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0601.Name = "Bt_Help0601"
        Me.Bt_Help0601.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0601.TabIndex = 21
        Me.Bt_Help0601.Text = "ヘルプ"
        Me.Bt_Help0601.UseVisualStyleBackColor = True
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.GridofDMN)
        Me.GroupBox58.Controls.Add(Me.Cmb_gm0600)
        Me.GroupBox58.Location = New System.Drawing.Point(198, 23)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(564, 392)
        Me.GroupBox58.TabIndex = 2
        Me.GroupBox58.TabStop = False
        Me.GroupBox58.Text = "断面力"
        '
        'Cmb_gm0600
        '
        Me.Cmb_gm0600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0600.FormattingEnabled = True
        Me.Cmb_gm0600.Location = New System.Drawing.Point(12, 17)
        Me.Cmb_gm0600.Name = "Cmb_gm0600"
        Me.Cmb_gm0600.Size = New System.Drawing.Size(169, 20)
        Me.Cmb_gm0600.TabIndex = 0
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.Txt_gm0610)
        Me.GroupBox57.Controls.Add(Me.Label247)
        Me.GroupBox57.Controls.Add(Me.Txt_gm0609)
        Me.GroupBox57.Controls.Add(Me.Label246)
        Me.GroupBox57.Controls.Add(Me.Txt_gm0608)
        Me.GroupBox57.Controls.Add(Me.Label245)
        Me.GroupBox57.Controls.Add(Me.Txt_gm0607)
        Me.GroupBox57.Controls.Add(Me.Label244)
        Me.GroupBox57.Location = New System.Drawing.Point(11, 126)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(174, 116)
        Me.GroupBox57.TabIndex = 1
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "断面力名称"
        '
        'Txt_gm0610
        '
        Me.Txt_gm0610.Location = New System.Drawing.Point(52, 84)
        Me.Txt_gm0610.Name = "Txt_gm0610"
        Me.Txt_gm0610.Size = New System.Drawing.Size(93, 19)
        Me.Txt_gm0610.TabIndex = 3
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(10, 87)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(39, 12)
        Me.Label247.TabIndex = 38
        Me.Label247.Text = "No．04"
        '
        'Txt_gm0609
        '
        Me.Txt_gm0609.Location = New System.Drawing.Point(52, 62)
        Me.Txt_gm0609.Name = "Txt_gm0609"
        Me.Txt_gm0609.Size = New System.Drawing.Size(93, 19)
        Me.Txt_gm0609.TabIndex = 2
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Location = New System.Drawing.Point(10, 65)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(39, 12)
        Me.Label246.TabIndex = 36
        Me.Label246.Text = "No．03"
        '
        'Txt_gm0608
        '
        Me.Txt_gm0608.Location = New System.Drawing.Point(52, 40)
        Me.Txt_gm0608.Name = "Txt_gm0608"
        Me.Txt_gm0608.Size = New System.Drawing.Size(93, 19)
        Me.Txt_gm0608.TabIndex = 1
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.Location = New System.Drawing.Point(10, 43)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(39, 12)
        Me.Label245.TabIndex = 34
        Me.Label245.Text = "No．02"
        '
        'Txt_gm0607
        '
        Me.Txt_gm0607.Location = New System.Drawing.Point(52, 18)
        Me.Txt_gm0607.Name = "Txt_gm0607"
        Me.Txt_gm0607.Size = New System.Drawing.Size(93, 19)
        Me.Txt_gm0607.TabIndex = 0
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(10, 21)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(39, 12)
        Me.Label244.TabIndex = 32
        Me.Label244.Text = "No．01"
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.Label242)
        Me.GroupBox56.Controls.Add(Me.Txt_gm0606)
        Me.GroupBox56.Controls.Add(Me.Label243)
        Me.GroupBox56.Controls.Add(Me.Label240)
        Me.GroupBox56.Controls.Add(Me.Txt_gm0605)
        Me.GroupBox56.Controls.Add(Me.Label241)
        Me.GroupBox56.Controls.Add(Me.Label238)
        Me.GroupBox56.Controls.Add(Me.Txt_gm0604)
        Me.GroupBox56.Controls.Add(Me.Label239)
        Me.GroupBox56.Location = New System.Drawing.Point(11, 23)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(174, 93)
        Me.GroupBox56.TabIndex = 0
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "接岸力・牽引力・風荷重"
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.Location = New System.Drawing.Point(120, 68)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(45, 12)
        Me.Label242.TabIndex = 38
        Me.Label242.Text = "(kN/列)"
        '
        'Txt_gm0606
        '
        Me.Txt_gm0606.Location = New System.Drawing.Point(52, 62)
        Me.Txt_gm0606.Name = "Txt_gm0606"
        Me.Txt_gm0606.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0606.TabIndex = 2
        '
        'Label243
        '
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(8, 65)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(41, 12)
        Me.Label243.TabIndex = 36
        Me.Label243.Text = "風荷重"
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(119, 46)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(45, 12)
        Me.Label240.TabIndex = 35
        Me.Label240.Text = "(kN/列)"
        '
        'Txt_gm0605
        '
        Me.Txt_gm0605.Location = New System.Drawing.Point(52, 40)
        Me.Txt_gm0605.Name = "Txt_gm0605"
        Me.Txt_gm0605.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0605.TabIndex = 1
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(8, 44)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(41, 12)
        Me.Label241.TabIndex = 33
        Me.Label241.Text = "牽引力"
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(119, 24)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(45, 12)
        Me.Label238.TabIndex = 32
        Me.Label238.Text = "(kN/列)"
        '
        'Txt_gm0604
        '
        Me.Txt_gm0604.Location = New System.Drawing.Point(52, 18)
        Me.Txt_gm0604.Name = "Txt_gm0604"
        Me.Txt_gm0604.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0604.TabIndex = 0
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(8, 20)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(41, 12)
        Me.Label239.TabIndex = 30
        Me.Label239.Text = "接岸力"
        '
        'Tab_C007
        '
        Me.Tab_C007.Controls.Add(Me.Tab_P070)
        Me.Tab_C007.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C007.Location = New System.Drawing.Point(204, 258)
        Me.Tab_C007.Name = "Tab_C007"
        Me.Tab_C007.SelectedIndex = 0
        Me.Tab_C007.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C007.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C007.TabIndex = 7
        '
        'Tab_P070
        '
        Me.Tab_P070.Controls.Add(Me.Bt_Help0700)
        Me.Tab_P070.Controls.Add(Me.Bt_gm0710)
        Me.Tab_P070.Controls.Add(Me.Op_gm0703)
        Me.Tab_P070.Controls.Add(Me.Op_gm0702)
        Me.Tab_P070.Controls.Add(Me.GroupBox60)
        Me.Tab_P070.Controls.Add(Me.GroupBox59)
        Me.Tab_P070.Controls.Add(Me.Pic_gm0070)
        Me.Tab_P070.Controls.Add(Me.Sb_V_gm)
        Me.Tab_P070.Controls.Add(Me.Sb_H_gm)
        Me.Tab_P070.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P070.Name = "Tab_P070"
        Me.Tab_P070.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P070.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P070.TabIndex = 0
        Me.Tab_P070.Text = "検討模式図"
        Me.Tab_P070.UseVisualStyleBackColor = True
        '
        'Bt_Help0700
        '
        Me.Bt_Help0700.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0700.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0700.Name = "Bt_Help0700"
        Me.Bt_Help0700.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0700.TabIndex = 21
        Me.Bt_Help0700.Text = "ヘルプ"
        Me.Bt_Help0700.UseVisualStyleBackColor = True
        '
        'Bt_gm0710
        '
        Me.Bt_gm0710.Location = New System.Drawing.Point(599, 307)
        Me.Bt_gm0710.Name = "Bt_gm0710"
        Me.Bt_gm0710.Size = New System.Drawing.Size(77, 37)
        Me.Bt_gm0710.TabIndex = 6
        Me.Bt_gm0710.Text = "全　体"
        Me.Bt_gm0710.UseVisualStyleBackColor = True
        '
        'Op_gm0703
        '
        Me.Op_gm0703.Appearance = System.Windows.Forms.Appearance.Button
        Me.Op_gm0703.AutoEllipsis = True
        Me.Op_gm0703.Location = New System.Drawing.Point(599, 257)
        Me.Op_gm0703.Name = "Op_gm0703"
        Me.Op_gm0703.Size = New System.Drawing.Size(77, 37)
        Me.Op_gm0703.TabIndex = 5
        Me.Op_gm0703.TabStop = True
        Me.Op_gm0703.Text = "縮　小"
        Me.Op_gm0703.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Op_gm0703.UseVisualStyleBackColor = True
        '
        'Op_gm0702
        '
        Me.Op_gm0702.Appearance = System.Windows.Forms.Appearance.Button
        Me.Op_gm0702.AutoEllipsis = True
        Me.Op_gm0702.Location = New System.Drawing.Point(599, 206)
        Me.Op_gm0702.Name = "Op_gm0702"
        Me.Op_gm0702.Size = New System.Drawing.Size(77, 37)
        Me.Op_gm0702.TabIndex = 4
        Me.Op_gm0702.TabStop = True
        Me.Op_gm0702.Text = "拡　大"
        Me.Op_gm0702.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Op_gm0702.UseVisualStyleBackColor = True
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.Bt_gm0703)
        Me.GroupBox60.Controls.Add(Me.Bt_gm0702)
        Me.GroupBox60.Controls.Add(Me.Bt_gm0701)
        Me.GroupBox60.Controls.Add(Me.Bt_gm0700)
        Me.GroupBox60.Controls.Add(Me.Cmb_gm0700)
        Me.GroupBox60.Location = New System.Drawing.Point(521, 107)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(242, 75)
        Me.GroupBox60.TabIndex = 3
        Me.GroupBox60.TabStop = False
        '
        'Bt_gm0703
        '
        Me.Bt_gm0703.Location = New System.Drawing.Point(176, 43)
        Me.Bt_gm0703.Name = "Bt_gm0703"
        Me.Bt_gm0703.Size = New System.Drawing.Size(56, 20)
        Me.Bt_gm0703.TabIndex = 4
        Me.Bt_gm0703.Text = ">>"
        Me.Bt_gm0703.UseVisualStyleBackColor = True
        '
        'Bt_gm0702
        '
        Me.Bt_gm0702.Location = New System.Drawing.Point(121, 43)
        Me.Bt_gm0702.Name = "Bt_gm0702"
        Me.Bt_gm0702.Size = New System.Drawing.Size(56, 20)
        Me.Bt_gm0702.TabIndex = 3
        Me.Bt_gm0702.Text = ">"
        Me.Bt_gm0702.UseVisualStyleBackColor = True
        '
        'Bt_gm0701
        '
        Me.Bt_gm0701.Location = New System.Drawing.Point(66, 43)
        Me.Bt_gm0701.Name = "Bt_gm0701"
        Me.Bt_gm0701.Size = New System.Drawing.Size(56, 20)
        Me.Bt_gm0701.TabIndex = 2
        Me.Bt_gm0701.Text = "<"
        Me.Bt_gm0701.UseVisualStyleBackColor = True
        '
        'Bt_gm0700
        '
        Me.Bt_gm0700.Location = New System.Drawing.Point(11, 43)
        Me.Bt_gm0700.Name = "Bt_gm0700"
        Me.Bt_gm0700.Size = New System.Drawing.Size(56, 20)
        Me.Bt_gm0700.TabIndex = 1
        Me.Bt_gm0700.Text = "<<"
        Me.Bt_gm0700.UseVisualStyleBackColor = True
        '
        'Cmb_gm0700
        '
        Me.Cmb_gm0700.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0700.FormattingEnabled = True
        Me.Cmb_gm0700.Location = New System.Drawing.Point(9, 17)
        Me.Cmb_gm0700.Name = "Cmb_gm0700"
        Me.Cmb_gm0700.Size = New System.Drawing.Size(224, 20)
        Me.Cmb_gm0700.TabIndex = 0
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.Op_gm0701)
        Me.GroupBox59.Controls.Add(Me.Op_gm0700)
        Me.GroupBox59.Location = New System.Drawing.Point(521, 35)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(242, 60)
        Me.GroupBox59.TabIndex = 2
        Me.GroupBox59.TabStop = False
        '
        'Op_gm0701
        '
        Me.Op_gm0701.AutoSize = True
        Me.Op_gm0701.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0701.Name = "Op_gm0701"
        Me.Op_gm0701.Size = New System.Drawing.Size(95, 16)
        Me.Op_gm0701.TabIndex = 1
        Me.Op_gm0701.TabStop = True
        Me.Op_gm0701.Text = "法線平行方向"
        Me.Op_gm0701.UseVisualStyleBackColor = True
        '
        'Op_gm0700
        '
        Me.Op_gm0700.AutoSize = True
        Me.Op_gm0700.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0700.Name = "Op_gm0700"
        Me.Op_gm0700.Size = New System.Drawing.Size(95, 16)
        Me.Op_gm0700.TabIndex = 0
        Me.Op_gm0700.TabStop = True
        Me.Op_gm0700.Text = "法線直角方向"
        Me.Op_gm0700.UseVisualStyleBackColor = True
        '
        'Pic_gm0070
        '
        Me.Pic_gm0070.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0070.Location = New System.Drawing.Point(25, 20)
        Me.Pic_gm0070.Name = "Pic_gm0070"
        Me.Pic_gm0070.Size = New System.Drawing.Size(473, 385)
        Me.Pic_gm0070.TabIndex = 13
        Me.Pic_gm0070.TabStop = False
        '
        'Sb_V_gm
        '
        Me.Sb_V_gm.Location = New System.Drawing.Point(25, 4)
        Me.Sb_V_gm.Minimum = -100
        Me.Sb_V_gm.Name = "Sb_V_gm"
        Me.Sb_V_gm.Size = New System.Drawing.Size(473, 417)
        Me.Sb_V_gm.TabIndex = 0
    End Sub


End Class
End Namespace
