Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'Sb_H_gm
        '
        Me.Sb_H_gm.Location = New System.Drawing.Point(9, 19)
        Me.Sb_H_gm.Minimum = -100
        Me.Sb_H_gm.Name = "Sb_H_gm"
        Me.Sb_H_gm.Size = New System.Drawing.Size(505, 386)
        Me.Sb_H_gm.TabIndex = 1
        '
        'Tab_C008
        '
        Me.Tab_C008.Controls.Add(Me.Tab_P080)
        Me.Tab_C008.Controls.Add(Me.Tab_P081)
        Me.Tab_C008.Controls.Add(Me.Tab_P082)
        Me.Tab_C008.Controls.Add(Me.Tab_P083)
        Me.Tab_C008.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C008.Location = New System.Drawing.Point(236, 215)
        Me.Tab_C008.Name = "Tab_C008"
        Me.Tab_C008.SelectedIndex = 0
        Me.Tab_C008.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C008.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C008.TabIndex = 8
        '
        'Tab_P080
        '
        Me.Tab_P080.Controls.Add(Me.Bt_Help0800)
        Me.Tab_P080.Controls.Add(Me.GroupBox70)
        Me.Tab_P080.Controls.Add(Me.GroupBox62)
        Me.Tab_P080.Controls.Add(Me.GroupBox61)
        Me.Tab_P080.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P080.Name = "Tab_P080"
        Me.Tab_P080.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P080.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P080.TabIndex = 0
        Me.Tab_P080.Text = "計算条件１"
        Me.Tab_P080.UseVisualStyleBackColor = True
        '
        'Bt_Help0800
        '
        Me.Bt_Help0800.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0800.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0800.Name = "Bt_Help0800"
        Me.Bt_Help0800.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0800.TabIndex = 21
        Me.Bt_Help0800.Text = "ヘルプ"
        Me.Bt_Help0800.UseVisualStyleBackColor = True
        '
        'GroupBox70
        '
        Me.GroupBox70.Controls.Add(Me.GroupBox43)
        Me.GroupBox70.Controls.Add(Me.GroupBox49)
        Me.GroupBox70.Controls.Add(Me.GroupBox47)
        Me.GroupBox70.Controls.Add(Me.GroupBox15)
        Me.GroupBox70.Controls.Add(Me.GroupBox16)
        Me.GroupBox70.Location = New System.Drawing.Point(40, 37)
        Me.GroupBox70.Name = "GroupBox70"
        Me.GroupBox70.Size = New System.Drawing.Size(483, 263)
        Me.GroupBox70.TabIndex = 0
        Me.GroupBox70.TabStop = False
        Me.GroupBox70.Text = "フレーム計算"
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.GridofPil_Mode)
        Me.GroupBox43.Location = New System.Drawing.Point(289, 16)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(184, 237)
        Me.GroupBox43.TabIndex = 4
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "杭の考え方"
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.Op_gm0411)
        Me.GroupBox49.Controls.Add(Me.Op_gm0410)
        Me.GroupBox49.Controls.Add(Me.Op_gm0409)
        Me.GroupBox49.Location = New System.Drawing.Point(9, 18)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(132, 80)
        Me.GroupBox49.TabIndex = 0
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "杭先端支持条件"
        '
        'Op_gm0411
        '
        Me.Op_gm0411.AutoSize = True
        Me.Op_gm0411.Location = New System.Drawing.Point(15, 55)
        Me.Op_gm0411.Name = "Op_gm0411"
        Me.Op_gm0411.Size = New System.Drawing.Size(84, 16)
        Me.Op_gm0411.TabIndex = 2
        Me.Op_gm0411.TabStop = True
        Me.Op_gm0411.Text = "水平ローラー"
        Me.Op_gm0411.UseVisualStyleBackColor = True
        '
        'Op_gm0410
        '
        Me.Op_gm0410.AutoSize = True
        Me.Op_gm0410.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0410.Name = "Op_gm0410"
        Me.Op_gm0410.Size = New System.Drawing.Size(41, 16)
        Me.Op_gm0410.TabIndex = 1
        Me.Op_gm0410.TabStop = True
        Me.Op_gm0410.Text = "ピン"
        Me.Op_gm0410.UseVisualStyleBackColor = True
        '
        'Op_gm0409
        '
        Me.Op_gm0409.AutoSize = True
        Me.Op_gm0409.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0409.Name = "Op_gm0409"
        Me.Op_gm0409.Size = New System.Drawing.Size(47, 16)
        Me.Op_gm0409.TabIndex = 0
        Me.Op_gm0409.TabStop = True
        Me.Op_gm0409.Text = "固定"
        Me.Op_gm0409.UseVisualStyleBackColor = True
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.Op_gm0406)
        Me.GroupBox47.Controls.Add(Me.Op_gm0405)
        Me.GroupBox47.Location = New System.Drawing.Point(150, 36)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(132, 62)
        Me.GroupBox47.TabIndex = 1
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "杭自重の考慮"
        '
        'Op_gm0406
        '
        Me.Op_gm0406.AutoSize = True
        Me.Op_gm0406.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0406.Name = "Op_gm0406"
        Me.Op_gm0406.Size = New System.Drawing.Size(66, 16)
        Me.Op_gm0406.TabIndex = 1
        Me.Op_gm0406.TabStop = True
        Me.Op_gm0406.Text = "考慮する"
        Me.Op_gm0406.UseVisualStyleBackColor = True
        '
        'Op_gm0405
        '
        Me.Op_gm0405.AutoSize = True
        Me.Op_gm0405.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0405.Name = "Op_gm0405"
        Me.Op_gm0405.Size = New System.Drawing.Size(76, 16)
        Me.Op_gm0405.TabIndex = 0
        Me.Op_gm0405.TabStop = True
        Me.Op_gm0405.Text = "考慮しない"
        Me.Op_gm0405.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Op_gm0401)
        Me.GroupBox15.Controls.Add(Me.Op_gm0400)
        Me.GroupBox15.Location = New System.Drawing.Point(9, 105)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(273, 62)
        Me.GroupBox15.TabIndex = 2
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "杭の軸方向バネ定数の係数aの設定"
        '
        'Op_gm0401
        '
        Me.Op_gm0401.AutoSize = True
        Me.Op_gm0401.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0401.Name = "Op_gm0401"
        Me.Op_gm0401.Size = New System.Drawing.Size(146, 16)
        Me.Op_gm0401.TabIndex = 1
        Me.Op_gm0401.TabStop = True
        Me.Op_gm0401.Text = "道路橋示方書による算定"
        Me.Op_gm0401.UseVisualStyleBackColor = True
        '
        'Op_gm0400
        '
        Me.Op_gm0400.AutoSize = True
        Me.Op_gm0400.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0400.Name = "Op_gm0400"
        Me.Op_gm0400.Size = New System.Drawing.Size(111, 16)
        Me.Op_gm0400.TabIndex = 0
        Me.Op_gm0400.TabStop = True
        Me.Op_gm0400.Text = "a = 1.0 として算定"
        Me.Op_gm0400.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Op_gm0404)
        Me.GroupBox16.Controls.Add(Me.Op_gm0403)
        Me.GroupBox16.Controls.Add(Me.Op_gm0402)
        Me.GroupBox16.Location = New System.Drawing.Point(9, 174)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(273, 80)
        Me.GroupBox16.TabIndex = 3
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "鋼管杭打設工法"
        '
        'Op_gm0404
        '
        Me.Op_gm0404.AutoSize = True
        Me.Op_gm0404.Location = New System.Drawing.Point(15, 55)
        Me.Op_gm0404.Name = "Op_gm0404"
        Me.Op_gm0404.Size = New System.Drawing.Size(155, 16)
        Me.Op_gm0404.TabIndex = 2
        Me.Op_gm0404.TabStop = True
        Me.Op_gm0404.Text = "中堀鋼管（道路橋示方書）"
        Me.Op_gm0404.UseVisualStyleBackColor = True
        '
        'Op_gm0403
        '
        Me.Op_gm0403.AutoSize = True
        Me.Op_gm0403.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0403.Name = "Op_gm0403"
        Me.Op_gm0403.Size = New System.Drawing.Size(172, 16)
        Me.Op_gm0403.TabIndex = 1
        Me.Op_gm0403.TabStop = True
        Me.Op_gm0403.Text = "打込鋼管（バイブロハンマ工法）"
        Me.Op_gm0403.UseVisualStyleBackColor = True
        '
        'Op_gm0402
        '
        Me.Op_gm0402.AutoSize = True
        Me.Op_gm0402.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0402.Name = "Op_gm0402"
        Me.Op_gm0402.Size = New System.Drawing.Size(131, 16)
        Me.Op_gm0402.TabIndex = 0
        Me.Op_gm0402.TabStop = True
        Me.Op_gm0402.Text = "打込鋼管（打撃工法）"
        Me.Op_gm0402.UseVisualStyleBackColor = True
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.GroupBox64)
        Me.GroupBox62.Controls.Add(Me.GroupBox63)
        Me.GroupBox62.Location = New System.Drawing.Point(537, 141)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(188, 158)
        Me.GroupBox62.TabIndex = 2
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "剛性係数の修正"
        '
        'GroupBox64
        '
        Me.GroupBox64.Controls.Add(Me.Op_gm0022)
        Me.GroupBox64.Controls.Add(Me.Op_gm0021)
        Me.GroupBox64.Location = New System.Drawing.Point(9, 89)
        Me.GroupBox64.Name = "GroupBox64"
        Me.GroupBox64.Size = New System.Drawing.Size(170, 60)
        Me.GroupBox64.TabIndex = 1
        Me.GroupBox64.TabStop = False
        Me.GroupBox64.Text = "連結桁－結合条件"
        '
        'Op_gm0022
        '
        Me.Op_gm0022.AutoSize = True
        Me.Op_gm0022.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0022.Name = "Op_gm0022"
        Me.Op_gm0022.Size = New System.Drawing.Size(111, 16)
        Me.Op_gm0022.TabIndex = 1
        Me.Op_gm0022.TabStop = True
        Me.Op_gm0022.Text = "受梁部でピン結合"
        Me.Op_gm0022.UseVisualStyleBackColor = True
        '
        'Op_gm0021
        '
        Me.Op_gm0021.AutoSize = True
        Me.Op_gm0021.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0021.Name = "Op_gm0021"
        Me.Op_gm0021.Size = New System.Drawing.Size(111, 16)
        Me.Op_gm0021.TabIndex = 0
        Me.Op_gm0021.TabStop = True
        Me.Op_gm0021.Text = "連結部でピン結合"
        Me.Op_gm0021.UseVisualStyleBackColor = True
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.Op_gm0020)
        Me.GroupBox63.Controls.Add(Me.Op_gm0019)
        Me.GroupBox63.Location = New System.Drawing.Point(9, 21)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(170, 60)
        Me.GroupBox63.TabIndex = 0
        Me.GroupBox63.TabStop = False
        Me.GroupBox63.Text = "断面諸元"
        '
        'Op_gm0020
        '
        Me.Op_gm0020.AutoSize = True
        Me.Op_gm0020.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0020.Name = "Op_gm0020"
        Me.Op_gm0020.Size = New System.Drawing.Size(109, 16)
        Me.Op_gm0020.TabIndex = 1
        Me.Op_gm0020.TabStop = True
        Me.Op_gm0020.Text = "桁１本当りの諸元"
        Me.Op_gm0020.UseVisualStyleBackColor = True
        '
        'Op_gm0019
        '
        Me.Op_gm0019.AutoSize = True
        Me.Op_gm0019.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0019.Name = "Op_gm0019"
        Me.Op_gm0019.Size = New System.Drawing.Size(105, 16)
        Me.Op_gm0019.TabIndex = 0
        Me.Op_gm0019.TabStop = True
        Me.Op_gm0019.Text = "桁本数分の諸元"
        Me.Op_gm0019.UseVisualStyleBackColor = True
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.Op_gm0018)
        Me.GroupBox61.Controls.Add(Me.Op_gm0017)
        Me.GroupBox61.Location = New System.Drawing.Point(546, 37)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(170, 60)
        Me.GroupBox61.TabIndex = 1
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "梁－上載荷重の計算"
        '
        'Op_gm0018
        '
        Me.Op_gm0018.AutoSize = True
        Me.Op_gm0018.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0018.Name = "Op_gm0018"
        Me.Op_gm0018.Size = New System.Drawing.Size(109, 16)
        Me.Op_gm0018.TabIndex = 1
        Me.Op_gm0018.TabStop = True
        Me.Op_gm0018.Text = "影響線により計算"
        Me.Op_gm0018.UseVisualStyleBackColor = True
        '
        'Op_gm0017
        '
        Me.Op_gm0017.AutoSize = True
        Me.Op_gm0017.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0017.Name = "Op_gm0017"
        Me.Op_gm0017.Size = New System.Drawing.Size(127, 16)
        Me.Op_gm0017.TabIndex = 0
        Me.Op_gm0017.TabStop = True
        Me.Op_gm0017.Text = "ﾌﾚｰﾑ解析により計算"
        Me.Op_gm0017.UseVisualStyleBackColor = True
        '
        'Tab_P081
        '
        Me.Tab_P081.Controls.Add(Me.Bt_Help0801)
        Me.Tab_P081.Controls.Add(Me.GroupBox76)
        Me.Tab_P081.Controls.Add(Me.Gbp_gm800)
        Me.Tab_P081.Controls.Add(Me.GroupBox72)
        Me.Tab_P081.Controls.Add(Me.GroupBox71)
        Me.Tab_P081.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P081.Name = "Tab_P081"
        Me.Tab_P081.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P081.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P081.TabIndex = 1
        Me.Tab_P081.Text = "計算条件２"
        Me.Tab_P081.UseVisualStyleBackColor = True
        '
        'Bt_Help0801
        '
        Me.Bt_Help0801.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0801.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0801.Name = "Bt_Help0801"
        Me.Bt_Help0801.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0801.TabIndex = 21
        Me.Bt_Help0801.Text = "ヘルプ"
        Me.Bt_Help0801.UseVisualStyleBackColor = True
        '
        'GroupBox76
        '
        Me.GroupBox76.Controls.Add(Me.GroupBox77)
        Me.GroupBox76.Controls.Add(Me.GroupBox78)
        Me.GroupBox76.Location = New System.Drawing.Point(60, 196)
        Me.GroupBox76.Name = "GroupBox76"
        Me.GroupBox76.Size = New System.Drawing.Size(452, 164)
        Me.GroupBox76.TabIndex = 3
        Me.GroupBox76.TabStop = False
        Me.GroupBox76.Text = "荷重の組み合わせ－横桁"
        '
        'GroupBox77
        '
        Me.GroupBox77.Controls.Add(Me.Panel6)
        Me.GroupBox77.Controls.Add(Me.Panel7)
        Me.GroupBox77.Controls.Add(Me.Panel8)
        Me.GroupBox77.Controls.Add(Me.Panel18)
        Me.GroupBox77.Controls.Add(Me.Panel22)
        Me.GroupBox77.Controls.Add(Me.Panel26)
        Me.GroupBox77.Controls.Add(Me.GridofCmby0)
        Me.GroupBox77.Location = New System.Drawing.Point(12, 18)
        Me.GroupBox77.Name = "GroupBox77"
        Me.GroupBox77.Size = New System.Drawing.Size(205, 133)
        Me.GroupBox77.TabIndex = 0
        Me.GroupBox77.TabStop = False
        Me.GroupBox77.Text = "終局限界"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label260)
        Me.Panel6.Location = New System.Drawing.Point(7, 99)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(48, 20)
        Me.Panel6.TabIndex = 63
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(2, 3)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(43, 12)
        Me.Label260.TabIndex = 22
        Me.Label260.Text = "Case-3"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label261)
        Me.Panel7.Location = New System.Drawing.Point(7, 80)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(48, 20)
        Me.Panel7.TabIndex = 62
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(2, 3)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(43, 12)
        Me.Label261.TabIndex = 21
        Me.Label261.Text = "Case-2"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label262)
        Me.Panel8.Location = New System.Drawing.Point(7, 61)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(48, 20)
        Me.Panel8.TabIndex = 61
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(2, 3)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(43, 12)
        Me.Label262.TabIndex = 20
        Me.Label262.Text = "Case-1"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.Label272)
        Me.Panel18.Location = New System.Drawing.Point(142, 23)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(45, 39)
        Me.Panel18.TabIndex = 46
        '
        'Label272
        '
        Me.Label272.Location = New System.Drawing.Point(7, 6)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(29, 25)
        Me.Label272.TabIndex = 11
        Me.Label272.Text = "車輌荷重"
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.Label255)
        Me.Panel22.Controls.Add(Me.Label276)
        Me.Panel22.Location = New System.Drawing.Point(98, 23)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(45, 39)
        Me.Panel22.TabIndex = 48
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(7, 21)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(29, 12)
        Me.Label255.TabIndex = 8
        Me.Label255.Text = "永続"
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(2, 4)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(41, 12)
        Me.Label276.TabIndex = 7
        Me.Label276.Text = "載荷重"
        '
        'Panel26
        '
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Controls.Add(Me.Label280)
        Me.Panel26.Location = New System.Drawing.Point(54, 23)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(45, 39)
        Me.Panel26.TabIndex = 44
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(7, 13)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(29, 12)
        Me.Label280.TabIndex = 3
        Me.Label280.Text = "自重"
        '
        'GroupBox78
        '
        Me.GroupBox78.Controls.Add(Me.Panel1)
        Me.GroupBox78.Controls.Add(Me.Panel29)
        Me.GroupBox78.Controls.Add(Me.Panel30)
        Me.GroupBox78.Controls.Add(Me.Panel31)
        Me.GroupBox78.Controls.Add(Me.Panel34)
        Me.GroupBox78.Controls.Add(Me.Panel41)
        Me.GroupBox78.Controls.Add(Me.Panel48)
        Me.GroupBox78.Controls.Add(Me.GridofCmby1)
        Me.GroupBox78.Location = New System.Drawing.Point(232, 21)
        Me.GroupBox78.Name = "GroupBox78"
        Me.GroupBox78.Size = New System.Drawing.Size(209, 130)
        Me.GroupBox78.TabIndex = 1
        Me.GroupBox78.TabStop = False
        Me.GroupBox78.Text = "使用限界"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label256)
        Me.Panel1.Controls.Add(Me.Label257)
        Me.Panel1.Location = New System.Drawing.Point(98, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(45, 39)
        Me.Panel1.TabIndex = 198
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(7, 21)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(29, 12)
        Me.Label256.TabIndex = 8
        Me.Label256.Text = "永続"
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(2, 4)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(41, 12)
        Me.Label257.TabIndex = 7
        Me.Label257.Text = "載荷重"
        '
        'Panel29
        '
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.Label283)
        Me.Panel29.Location = New System.Drawing.Point(7, 100)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(48, 20)
        Me.Panel29.TabIndex = 197
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(2, 3)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(43, 12)
        Me.Label283.TabIndex = 22
        Me.Label283.Text = "Case-3"
        '
        'Panel30
        '
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.Controls.Add(Me.Label284)
        Me.Panel30.Location = New System.Drawing.Point(7, 81)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(48, 20)
        Me.Panel30.TabIndex = 196
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(2, 3)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(43, 12)
        Me.Label284.TabIndex = 21
        Me.Label284.Text = "Case-2"
        '
        'Panel31
        '
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.Controls.Add(Me.Label285)
        Me.Panel31.Location = New System.Drawing.Point(7, 62)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(48, 20)
        Me.Panel31.TabIndex = 195
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(2, 3)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(43, 12)
        Me.Label285.TabIndex = 20
        Me.Label285.Text = "Case-1"
        '
        'Panel34
        '
        Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel34.Controls.Add(Me.Label288)
        Me.Panel34.Location = New System.Drawing.Point(712, 43)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(48, 20)
        Me.Panel34.TabIndex = 192
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(6, 3)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(33, 12)
        Me.Label288.TabIndex = 19
        Me.Label288.Text = "No.04"
        '
        'Panel41
        '
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel41.Controls.Add(Me.Label295)
        Me.Panel41.Location = New System.Drawing.Point(142, 24)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(45, 39)
        Me.Panel41.TabIndex = 179
        '
        'Label295
        '
        Me.Label295.Location = New System.Drawing.Point(8, 6)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(29, 25)
        Me.Label295.TabIndex = 11
        Me.Label295.Text = "車輌荷重"
        '
        'Panel48
        '
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel48.Controls.Add(Me.Label302)
        Me.Panel48.Location = New System.Drawing.Point(54, 24)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(45, 39)
        Me.Panel48.TabIndex = 177
        '
        'Label302
        '
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(8, 13)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(29, 12)
        Me.Label302.TabIndex = 3
        Me.Label302.Text = "自重"
        '
        'Gbp_gm800
        '
        Me.Gbp_gm800.Controls.Add(Me.Op_gm0804)
        Me.Gbp_gm800.Controls.Add(Me.Op_gm0803)
        Me.Gbp_gm800.Controls.Add(Me.Op_gm0802)
        Me.Gbp_gm800.Location = New System.Drawing.Point(412, 46)
        Me.Gbp_gm800.Name = "Gbp_gm800"
        Me.Gbp_gm800.Size = New System.Drawing.Size(222, 83)
        Me.Gbp_gm800.TabIndex = 2
        Me.Gbp_gm800.TabStop = False
        Me.Gbp_gm800.Text = "梁－部材の照査方法"
        '
        'Op_gm0804
        '
        Me.Op_gm0804.AutoSize = True
        Me.Op_gm0804.Location = New System.Drawing.Point(18, 56)
        Me.Op_gm0804.Name = "Op_gm0804"
        Me.Op_gm0804.Size = New System.Drawing.Size(170, 16)
        Me.Op_gm0804.TabIndex = 3
        Me.Op_gm0804.TabStop = True
        Me.Op_gm0804.Text = "各支点部・各支間部毎に照査"
        Me.Op_gm0804.UseVisualStyleBackColor = True
        '
        'Op_gm0803
        '
        Me.Op_gm0803.AutoSize = True
        Me.Op_gm0803.Location = New System.Drawing.Point(18, 36)
        Me.Op_gm0803.Name = "Op_gm0803"
        Me.Op_gm0803.Size = New System.Drawing.Size(135, 16)
        Me.Op_gm0803.TabIndex = 2
        Me.Op_gm0803.TabStop = True
        Me.Op_gm0803.Text = "支点部・支間部で照査"
        Me.Op_gm0803.UseVisualStyleBackColor = True
        '
        'Op_gm0802
        '
        Me.Op_gm0802.AutoSize = True
        Me.Op_gm0802.Location = New System.Drawing.Point(18, 16)
        Me.Op_gm0802.Name = "Op_gm0802"
        Me.Op_gm0802.Size = New System.Drawing.Size(93, 16)
        Me.Op_gm0802.TabIndex = 1
        Me.Op_gm0802.TabStop = True
        Me.Op_gm0802.Text = "梁全体で照査"
        Me.Op_gm0802.UseVisualStyleBackColor = True
        '
        'GroupBox72
        '
        Me.GroupBox72.Controls.Add(Me.Label134)
        Me.GroupBox72.Controls.Add(Me.Cmb_gm0800)
        Me.GroupBox72.Location = New System.Drawing.Point(60, 126)
        Me.GroupBox72.Name = "GroupBox72"
        Me.GroupBox72.Size = New System.Drawing.Size(261, 40)
        Me.GroupBox72.TabIndex = 1
        Me.GroupBox72.TabStop = False
        Me.GroupBox72.Text = "使用鉄筋径"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(94, 16)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(41, 12)
        Me.Label134.TabIndex = 1
        Me.Label134.Text = "下限値"
        '
        'Cmb_gm0800
        '
        Me.Cmb_gm0800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0800.FormattingEnabled = True
        Me.Cmb_gm0800.Location = New System.Drawing.Point(142, 12)
        Me.Cmb_gm0800.Name = "Cmb_gm0800"
        Me.Cmb_gm0800.Size = New System.Drawing.Size(80, 20)
        Me.Cmb_gm0800.TabIndex = 0
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.Op_gm0801)
        Me.GroupBox71.Controls.Add(Me.Op_gm0800)
        Me.GroupBox71.Location = New System.Drawing.Point(60, 46)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Size = New System.Drawing.Size(261, 60)
        Me.GroupBox71.TabIndex = 0
        Me.GroupBox71.TabStop = False
        Me.GroupBox71.Text = "鉄筋の組合せ照査"
        '
        'Op_gm0801
        '
        Me.Op_gm0801.AutoSize = True
        Me.Op_gm0801.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0801.Name = "Op_gm0801"
        Me.Op_gm0801.Size = New System.Drawing.Size(192, 16)
        Me.Op_gm0801.TabIndex = 1
        Me.Op_gm0801.TabStop = True
        Me.Op_gm0801.Text = "異なる径の鉄筋を用いて照査を行う"
        Me.Op_gm0801.UseVisualStyleBackColor = True
        '
        'Op_gm0800
        '
        Me.Op_gm0800.AutoSize = True
        Me.Op_gm0800.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0800.Name = "Op_gm0800"
        Me.Op_gm0800.Size = New System.Drawing.Size(182, 16)
        Me.Op_gm0800.TabIndex = 0
        Me.Op_gm0800.TabStop = True
        Me.Op_gm0800.Text = "同じ径の鉄筋を用いて照査を行う"
        Me.Op_gm0800.UseVisualStyleBackColor = True
        '
        'Tab_P082
        '
        Me.Tab_P082.Controls.Add(Me.Bt_Help0802)
        Me.Tab_P082.Controls.Add(Me.GroupBox10)
        Me.Tab_P082.Controls.Add(Me.GroupBox73)
        Me.Tab_P082.Controls.Add(Me.GroupBox74)
        Me.Tab_P082.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P082.Name = "Tab_P082"
        Me.Tab_P082.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P082.TabIndex = 2
        Me.Tab_P082.Text = "荷重の組合せ－梁・桁"
        Me.Tab_P082.UseVisualStyleBackColor = True
        '
        'Bt_Help0802
        '
        Me.Bt_Help0802.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0802.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0802.Name = "Bt_Help0802"
        Me.Bt_Help0802.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0802.TabIndex = 21
        Me.Bt_Help0802.Text = "ヘルプ"
        Me.Bt_Help0802.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Txt_gm0803)
        Me.GroupBox10.Controls.Add(Me.Label290)
        Me.GroupBox10.Controls.Add(Me.Txt_gm0802)
        Me.GroupBox10.Controls.Add(Me.Label289)
        Me.GroupBox10.Controls.Add(Me.Txt_gm0801)
        Me.GroupBox10.Controls.Add(Me.Label287)
        Me.GroupBox10.Controls.Add(Me.Txt_gm0800)
        Me.GroupBox10.Controls.Add(Me.Label286)
        Me.GroupBox10.Location = New System.Drawing.Point(178, 379)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(586, 38)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "断面力名称"
        '
        'Txt_gm0803
        '
        Me.Txt_gm0803.Location = New System.Drawing.Point(476, 14)
        Me.Txt_gm0803.Name = "Txt_gm0803"
        Me.Txt_gm0803.Size = New System.Drawing.Size(93, 19)
        Me.Txt_gm0803.TabIndex = 40
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(436, 18)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(39, 12)
        Me.Label290.TabIndex = 39
        Me.Label290.Text = "No．04"
        '
        'Txt_gm0802
        '
        Me.Txt_gm0802.Location = New System.Drawing.Point(333, 14)
        Me.Txt_gm0802.Name = "Txt_gm0802"
        Me.Txt_gm0802.Size = New System.Drawing.Size(93, 19)
        Me.Txt_gm0802.TabIndex = 38
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(293, 18)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(39, 12)
        Me.Label289.TabIndex = 37
        Me.Label289.Text = "No．03"
        '
        'Txt_gm0801
        '
        Me.Txt_gm0801.Location = New System.Drawing.Point(191, 14)
        Me.Txt_gm0801.Name = "Txt_gm0801"
        Me.Txt_gm0801.Size = New System.Drawing.Size(93, 19)
        Me.Txt_gm0801.TabIndex = 36
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(151, 18)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(39, 12)
        Me.Label287.TabIndex = 35
        Me.Label287.Text = "No．02"
        '
        'Txt_gm0800
        '
        Me.Txt_gm0800.Location = New System.Drawing.Point(50, 14)
        Me.Txt_gm0800.Name = "Txt_gm0800"
        Me.Txt_gm0800.Size = New System.Drawing.Size(93, 19)
        Me.Txt_gm0800.TabIndex = 34
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(10, 18)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(39, 12)
        Me.Label286.TabIndex = 33
        Me.Label286.Text = "No．01"
        '
        'GroupBox73
        '
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0813)
        Me.GroupBox73.Controls.Add(Me.Pnl_DmyL0806)
        Me.GroupBox73.Controls.Add(Me.Pnl_DmyL0804)
        Me.GroupBox73.Controls.Add(Me.Pnl_DmyL0803)
        Me.GroupBox73.Controls.Add(Me.Pnl_DmyL0805)
        Me.GroupBox73.Controls.Add(Me.Pnl_DmyL0802)
        Me.GroupBox73.Controls.Add(Me.Pnl_DmyL0801)
        Me.GroupBox73.Controls.Add(Me.Pnl_DmyL0800)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0808)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0817)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0818)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0810)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0814)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0816)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0815)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0812)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0811)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0809)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0807)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0806)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0805)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0804)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0803)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0802)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0801)
        Me.GroupBox73.Controls.Add(Me.Pnl_Dmy0800)
        Me.GroupBox73.Controls.Add(Me.GridofCombi0)
        Me.GroupBox73.Location = New System.Drawing.Point(40, 11)
        Me.GroupBox73.Name = "GroupBox73"
        Me.GroupBox73.Size = New System.Drawing.Size(724, 202)
        Me.GroupBox73.TabIndex = 0
        Me.GroupBox73.TabStop = False
        Me.GroupBox73.Text = "終局限界"
        '
        'Pnl_Dmy0813
        '
        Me.Pnl_Dmy0813.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0813.Controls.Add(Me.Lbl_Dmy0813)
        Me.Pnl_Dmy0813.Location = New System.Drawing.Point(538, 23)
        Me.Pnl_Dmy0813.Name = "Pnl_Dmy0813"
        Me.Pnl_Dmy0813.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0813.TabIndex = 172
        '
        'Lbl_Dmy0813
        '
        Me.Lbl_Dmy0813.AutoSize = True
        Me.Lbl_Dmy0813.Location = New System.Drawing.Point(1, 12)
        Me.Lbl_Dmy0813.Name = "Lbl_Dmy0813"
        Me.Lbl_Dmy0813.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0813.TabIndex = 11
        Me.Lbl_Dmy0813.Text = "二次力"
        '
        'Pnl_DmyL0806
        '
        Me.Pnl_DmyL0806.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0806.Controls.Add(Me.Lbl_DmyL0806)
        Me.Pnl_DmyL0806.Location = New System.Drawing.Point(7, 175)
        Me.Pnl_DmyL0806.Name = "Pnl_DmyL0806"
        Me.Pnl_DmyL0806.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0806.TabIndex = 66
        '
        'Lbl_DmyL0806
        '
        Me.Lbl_DmyL0806.AutoSize = True
        Me.Lbl_DmyL0806.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0806.Name = "Lbl_DmyL0806"
        Me.Lbl_DmyL0806.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0806.TabIndex = 26
        Me.Lbl_DmyL0806.Text = "Case-7"
        '
        'Pnl_DmyL0804
        '
        Me.Pnl_DmyL0804.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0804.Controls.Add(Me.Lbl_DmyL0804)
        Me.Pnl_DmyL0804.Location = New System.Drawing.Point(7, 137)
        Me.Pnl_DmyL0804.Name = "Pnl_DmyL0804"
        Me.Pnl_DmyL0804.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0804.TabIndex = 65
        '
        'Lbl_DmyL0804
        '
        Me.Lbl_DmyL0804.AutoSize = True
        Me.Lbl_DmyL0804.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0804.Name = "Lbl_DmyL0804"
        Me.Lbl_DmyL0804.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0804.TabIndex = 24
        Me.Lbl_DmyL0804.Text = "Case-5"
        '
        'Pnl_DmyL0803
        '
        Me.Pnl_DmyL0803.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0803.Controls.Add(Me.Lbl_DmyL0803)
        Me.Pnl_DmyL0803.Location = New System.Drawing.Point(7, 118)
        Me.Pnl_DmyL0803.Name = "Pnl_DmyL0803"
        Me.Pnl_DmyL0803.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0803.TabIndex = 64
        '
        'Lbl_DmyL0803
        '
        Me.Lbl_DmyL0803.AutoSize = True
        Me.Lbl_DmyL0803.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0803.Name = "Lbl_DmyL0803"
        Me.Lbl_DmyL0803.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0803.TabIndex = 23
        Me.Lbl_DmyL0803.Text = "Case-4"
        '
        'Pnl_DmyL0805
        '
        Me.Pnl_DmyL0805.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0805.Controls.Add(Me.Lbl_DmyL0805)
        Me.Pnl_DmyL0805.Location = New System.Drawing.Point(7, 156)
        Me.Pnl_DmyL0805.Name = "Pnl_DmyL0805"
        Me.Pnl_DmyL0805.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0805.TabIndex = 62
        '
        'Lbl_DmyL0805
        '
        Me.Lbl_DmyL0805.AutoSize = True
        Me.Lbl_DmyL0805.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0805.Name = "Lbl_DmyL0805"
        Me.Lbl_DmyL0805.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0805.TabIndex = 25
        Me.Lbl_DmyL0805.Text = "Case-6"
        '
        'Pnl_DmyL0802
        '
        Me.Pnl_DmyL0802.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0802.Controls.Add(Me.Lbl_DmyL0802)
        Me.Pnl_DmyL0802.Location = New System.Drawing.Point(7, 99)
        Me.Pnl_DmyL0802.Name = "Pnl_DmyL0802"
        Me.Pnl_DmyL0802.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0802.TabIndex = 63
        '
        'Lbl_DmyL0802
        '
        Me.Lbl_DmyL0802.AutoSize = True
        Me.Lbl_DmyL0802.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0802.Name = "Lbl_DmyL0802"
        Me.Lbl_DmyL0802.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0802.TabIndex = 22
        Me.Lbl_DmyL0802.Text = "Case-3"
        '
        'Pnl_DmyL0801
        '
        Me.Pnl_DmyL0801.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0801.Controls.Add(Me.Lbl_DmyL0801)
        Me.Pnl_DmyL0801.Location = New System.Drawing.Point(7, 80)
        Me.Pnl_DmyL0801.Name = "Pnl_DmyL0801"
        Me.Pnl_DmyL0801.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0801.TabIndex = 62
        '
        'Lbl_DmyL0801
        '
        Me.Lbl_DmyL0801.AutoSize = True
        Me.Lbl_DmyL0801.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0801.Name = "Lbl_DmyL0801"
        Me.Lbl_DmyL0801.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0801.TabIndex = 21
        Me.Lbl_DmyL0801.Text = "Case-2"
        '
        'Pnl_DmyL0800
        '
        Me.Pnl_DmyL0800.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0800.Controls.Add(Me.Lbl_DmyL0800)
        Me.Pnl_DmyL0800.Location = New System.Drawing.Point(7, 61)
        Me.Pnl_DmyL0800.Name = "Pnl_DmyL0800"
        Me.Pnl_DmyL0800.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0800.TabIndex = 61
        '
        'Lbl_DmyL0800
        '
        Me.Lbl_DmyL0800.AutoSize = True
        Me.Lbl_DmyL0800.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0800.Name = "Lbl_DmyL0800"
        Me.Lbl_DmyL0800.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0800.TabIndex = 20
        Me.Lbl_DmyL0800.Text = "Case-1"
        '
        'Pnl_Dmy0808
        '
        Me.Pnl_Dmy0808.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0808.Controls.Add(Me.Lbl_Dmy0808)
        Me.Pnl_Dmy0808.Location = New System.Drawing.Point(362, 23)
        Me.Pnl_Dmy0808.Name = "Pnl_Dmy0808"
        Me.Pnl_Dmy0808.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0808.TabIndex = 60
        '
        'Lbl_Dmy0808
        '
        Me.Lbl_Dmy0808.AutoSize = True
        Me.Lbl_Dmy0808.Location = New System.Drawing.Point(1, 13)
        Me.Lbl_Dmy0808.Name = "Lbl_Dmy0808"
        Me.Lbl_Dmy0808.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0808.TabIndex = 10
        Me.Lbl_Dmy0808.Text = "風荷重"
        '
        'Pnl_Dmy0817
        '
        Me.Pnl_Dmy0817.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0817.Controls.Add(Me.Lbl_Dmy0817)
        Me.Pnl_Dmy0817.Location = New System.Drawing.Point(670, 42)
        Me.Pnl_Dmy0817.Name = "Pnl_Dmy0817"
        Me.Pnl_Dmy0817.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0817.TabIndex = 59
        '
        'Lbl_Dmy0817
        '
        Me.Lbl_Dmy0817.AutoSize = True
        Me.Lbl_Dmy0817.Location = New System.Drawing.Point(5, 3)
        Me.Lbl_Dmy0817.Name = "Lbl_Dmy0817"
        Me.Lbl_Dmy0817.Size = New System.Drawing.Size(33, 12)
        Me.Lbl_Dmy0817.TabIndex = 18
        Me.Lbl_Dmy0817.Text = "No.03"
        '
        'Pnl_Dmy0818
        '
        Me.Pnl_Dmy0818.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0818.Controls.Add(Me.Lbl_Dmy0818)
        Me.Pnl_Dmy0818.Location = New System.Drawing.Point(714, 42)
        Me.Pnl_Dmy0818.Name = "Pnl_Dmy0818"
        Me.Pnl_Dmy0818.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0818.TabIndex = 58
        '
        'Lbl_Dmy0818
        '
        Me.Lbl_Dmy0818.AutoSize = True
        Me.Lbl_Dmy0818.Location = New System.Drawing.Point(5, 3)
        Me.Lbl_Dmy0818.Name = "Lbl_Dmy0818"
        Me.Lbl_Dmy0818.Size = New System.Drawing.Size(33, 12)
        Me.Lbl_Dmy0818.TabIndex = 19
        Me.Lbl_Dmy0818.Text = "No.04"
        '
        'Pnl_Dmy0810
        '
        Me.Pnl_Dmy0810.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0810.Controls.Add(Me.Lbl_Dmy0810)
        Me.Pnl_Dmy0810.Location = New System.Drawing.Point(450, 23)
        Me.Pnl_Dmy0810.Name = "Pnl_Dmy0810"
        Me.Pnl_Dmy0810.Size = New System.Drawing.Size(89, 20)
        Me.Pnl_Dmy0810.TabIndex = 57
        '
        'Lbl_Dmy0810
        '
        Me.Lbl_Dmy0810.AutoSize = True
        Me.Lbl_Dmy0810.Location = New System.Drawing.Point(10, 3)
        Me.Lbl_Dmy0810.Name = "Lbl_Dmy0810"
        Me.Lbl_Dmy0810.Size = New System.Drawing.Size(65, 12)
        Me.Lbl_Dmy0810.TabIndex = 12
        Me.Lbl_Dmy0810.Text = "クレーン荷重"
        '
        'Pnl_Dmy0814
        '
        Me.Pnl_Dmy0814.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0814.Controls.Add(Me.Lbl_Dmy0814)
        Me.Pnl_Dmy0814.Location = New System.Drawing.Point(582, 23)
        Me.Pnl_Dmy0814.Name = "Pnl_Dmy0814"
        Me.Pnl_Dmy0814.Size = New System.Drawing.Size(177, 20)
        Me.Pnl_Dmy0814.TabIndex = 56
        '
        'Lbl_Dmy0814
        '
        Me.Lbl_Dmy0814.AutoSize = True
        Me.Lbl_Dmy0814.Location = New System.Drawing.Point(69, 3)
        Me.Lbl_Dmy0814.Name = "Lbl_Dmy0814"
        Me.Lbl_Dmy0814.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0814.TabIndex = 15
        Me.Lbl_Dmy0814.Text = "断面力"
        '
        'Pnl_Dmy0816
        '
        Me.Pnl_Dmy0816.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0816.Controls.Add(Me.Lbl_Dmy0816)
        Me.Pnl_Dmy0816.Location = New System.Drawing.Point(626, 42)
        Me.Pnl_Dmy0816.Name = "Pnl_Dmy0816"
        Me.Pnl_Dmy0816.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0816.TabIndex = 55
        '
        'Lbl_Dmy0816
        '
        Me.Lbl_Dmy0816.AutoSize = True
        Me.Lbl_Dmy0816.Location = New System.Drawing.Point(5, 3)
        Me.Lbl_Dmy0816.Name = "Lbl_Dmy0816"
        Me.Lbl_Dmy0816.Size = New System.Drawing.Size(33, 12)
        Me.Lbl_Dmy0816.TabIndex = 17
    End Sub

End Class
End Namespace
