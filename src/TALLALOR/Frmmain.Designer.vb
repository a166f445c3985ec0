Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Gpb_gm301.Controls.Add(Me.GroupBox65)
        Me.Gpb_gm301.Controls.Add(Me.Label225)
        Me.Gpb_gm301.Controls.Add(Me.Label154)
        Me.Gpb_gm301.Controls.Add(Me.Label153)
        Me.Gpb_gm301.Controls.Add(Me.Label152)
        Me.Gpb_gm301.Controls.Add(Me.Label151)
        Me.Gpb_gm301.Controls.Add(Me.Label150)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0222)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0223)
        Me.Gpb_gm301.Controls.Add(Me.Label149)
        Me.Gpb_gm301.Controls.Add(Me.Label148)
        Me.Gpb_gm301.Controls.Add(Me.Label147)
        Me.Gpb_gm301.Controls.Add(Me.Label146)
        Me.Gpb_gm301.Controls.Add(Me.Label145)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0221)
        Me.Gpb_gm301.Controls.Add(Me.Label144)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0220)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0219)
        Me.Gpb_gm301.Controls.Add(Me.Label143)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0218)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0217)
        Me.Gpb_gm301.Controls.Add(Me.Label142)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0216)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0215)
        Me.Gpb_gm301.Controls.Add(Me.Label141)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0214)
        Me.Gpb_gm301.Controls.Add(Me.Label92)
        Me.Gpb_gm301.Controls.Add(Me.Label93)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0213)
        Me.Gpb_gm301.Controls.Add(Me.Label102)
        Me.Gpb_gm301.Controls.Add(Me.Txt_gm0212)
        Me.Gpb_gm301.Location = New System.Drawing.Point(414, 23)
        Me.Gpb_gm301.Name = "Gpb_gm301"
        Me.Gpb_gm301.Size = New System.Drawing.Size(306, 199)
        Me.Gpb_gm301.TabIndex = 0
        Me.Gpb_gm301.TabStop = False
        Me.Gpb_gm301.Text = "横桁諸元"
        '
        'GroupBox65
        '
        Me.GroupBox65.Controls.Add(Me.Label249)
        Me.GroupBox65.Controls.Add(Me.Txt_gm0258)
        Me.GroupBox65.Controls.Add(Me.Label250)
        Me.GroupBox65.Location = New System.Drawing.Point(9, 154)
        Me.GroupBox65.Name = "GroupBox65"
        Me.GroupBox65.Size = New System.Drawing.Size(288, 37)
        Me.GroupBox65.TabIndex = 12
        Me.GroupBox65.TabStop = False
        Me.GroupBox65.Text = "コンクリートのヤング係数"
        '
        'Label249
        '
        Me.Label249.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label249.Location = New System.Drawing.Point(261, 14)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(6, 8)
        Me.Label249.TabIndex = 54
        Me.Label249.Text = "2"
        '
        'Txt_gm0258
        '
        Me.Txt_gm0258.Location = New System.Drawing.Point(149, 12)
        Me.Txt_gm0258.Name = "Txt_gm0258"
        Me.Txt_gm0258.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0258.TabIndex = 0
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(220, 18)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(55, 12)
        Me.Label250.TabIndex = 53
        Me.Label250.Text = "(kN/mm )"
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label225.Location = New System.Drawing.Point(29, 55)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(10, 9)
        Me.Label225.TabIndex = 50
        Me.Label225.Text = "1"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label154.Location = New System.Drawing.Point(29, 138)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(10, 9)
        Me.Label154.TabIndex = 49
        Me.Label154.Text = "3"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label153.Location = New System.Drawing.Point(29, 116)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(10, 9)
        Me.Label153.TabIndex = 48
        Me.Label153.Text = "2"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label152.Location = New System.Drawing.Point(29, 96)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(10, 9)
        Me.Label152.TabIndex = 47
        Me.Label152.Text = "1"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(232, 33)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(22, 12)
        Me.Label151.TabIndex = 46
        Me.Label151.Text = "(m)"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(232, 139)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(22, 12)
        Me.Label150.TabIndex = 45
        Me.Label150.Text = "(m)"
        '
        'Txt_gm0222
        '
        Me.Txt_gm0222.Location = New System.Drawing.Point(91, 131)
        Me.Txt_gm0222.Name = "Txt_gm0222"
        Me.Txt_gm0222.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0222.TabIndex = 10
        '
        'Txt_gm0223
        '
        Me.Txt_gm0223.Location = New System.Drawing.Point(158, 131)
        Me.Txt_gm0223.Name = "Txt_gm0223"
        Me.Txt_gm0223.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0223.TabIndex = 11
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(232, 118)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(22, 12)
        Me.Label149.TabIndex = 44
        Me.Label149.Text = "(m)"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(232, 97)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(22, 12)
        Me.Label148.TabIndex = 43
        Me.Label148.Text = "(m)"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(232, 76)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(22, 12)
        Me.Label147.TabIndex = 42
        Me.Label147.Text = "(m)"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(232, 55)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(22, 12)
        Me.Label146.TabIndex = 41
        Me.Label146.Text = "(m)"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(20, 28)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(13, 12)
        Me.Label145.TabIndex = 39
        Me.Label145.Text = "B"
        '
        'Txt_gm0221
        '
        Me.Txt_gm0221.Location = New System.Drawing.Point(158, 110)
        Me.Txt_gm0221.Name = "Txt_gm0221"
        Me.Txt_gm0221.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0221.TabIndex = 9
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(20, 134)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(13, 12)
        Me.Label144.TabIndex = 36
        Me.Label144.Text = "H"
        '
        'Txt_gm0220
        '
        Me.Txt_gm0220.Location = New System.Drawing.Point(91, 110)
        Me.Txt_gm0220.Name = "Txt_gm0220"
        Me.Txt_gm0220.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0220.TabIndex = 8
        '
        'Txt_gm0219
        '
        Me.Txt_gm0219.Location = New System.Drawing.Point(158, 89)
        Me.Txt_gm0219.Name = "Txt_gm0219"
        Me.Txt_gm0219.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0219.TabIndex = 7
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(20, 113)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(13, 12)
        Me.Label143.TabIndex = 33
        Me.Label143.Text = "H"
        '
        'Txt_gm0218
        '
        Me.Txt_gm0218.Location = New System.Drawing.Point(91, 89)
        Me.Txt_gm0218.Name = "Txt_gm0218"
        Me.Txt_gm0218.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0218.TabIndex = 6
        '
        'Txt_gm0217
        '
        Me.Txt_gm0217.Location = New System.Drawing.Point(158, 68)
        Me.Txt_gm0217.Name = "Txt_gm0217"
        Me.Txt_gm0217.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0217.TabIndex = 5
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(20, 92)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(13, 12)
        Me.Label142.TabIndex = 30
        Me.Label142.Text = "H"
        '
        'Txt_gm0216
        '
        Me.Txt_gm0216.Location = New System.Drawing.Point(91, 68)
        Me.Txt_gm0216.Name = "Txt_gm0216"
        Me.Txt_gm0216.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0216.TabIndex = 4
        '
        'Txt_gm0215
        '
        Me.Txt_gm0215.Location = New System.Drawing.Point(158, 47)
        Me.Txt_gm0215.Name = "Txt_gm0215"
        Me.Txt_gm0215.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0215.TabIndex = 3
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(20, 71)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(13, 12)
        Me.Label141.TabIndex = 27
        Me.Label141.Text = "H"
        '
        'Txt_gm0214
        '
        Me.Txt_gm0214.Location = New System.Drawing.Point(91, 47)
        Me.Txt_gm0214.Name = "Txt_gm0214"
        Me.Txt_gm0214.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0214.TabIndex = 2
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(174, 11)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(29, 12)
        Me.Label92.TabIndex = 25
        Me.Label92.Text = "桁間"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(110, 11)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(29, 12)
        Me.Label93.TabIndex = 24
        Me.Label93.Text = "主桁"
        '
        'Txt_gm0213
        '
        Me.Txt_gm0213.Location = New System.Drawing.Point(158, 26)
        Me.Txt_gm0213.Name = "Txt_gm0213"
        Me.Txt_gm0213.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0213.TabIndex = 1
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(20, 50)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(13, 12)
        Me.Label102.TabIndex = 22
        Me.Label102.Text = "B"
        '
        'Txt_gm0212
        '
        Me.Txt_gm0212.Location = New System.Drawing.Point(91, 26)
        Me.Txt_gm0212.Name = "Txt_gm0212"
        Me.Txt_gm0212.Size = New System.Drawing.Size(65, 19)
        Me.Txt_gm0212.TabIndex = 0
        '
        'Pic_gm0022
        '
        Me.Pic_gm0022.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0022.Image = CType(resources.GetObject("Pic_gm0022.Image"), System.Drawing.Image)
        Me.Pic_gm0022.InitialImage = Nothing
        Me.Pic_gm0022.Location = New System.Drawing.Point(53, 28)
        Me.Pic_gm0022.Name = "Pic_gm0022"
        Me.Pic_gm0022.Size = New System.Drawing.Size(345, 194)
        Me.Pic_gm0022.TabIndex = 9
        Me.Pic_gm0022.TabStop = False
        '
        'Pic_gm0023
        '
        Me.Pic_gm0023.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0023.InitialImage = Nothing
        Me.Pic_gm0023.Location = New System.Drawing.Point(53, 28)
        Me.Pic_gm0023.Name = "Pic_gm0023"
        Me.Pic_gm0023.Size = New System.Drawing.Size(345, 194)
        Me.Pic_gm0023.TabIndex = 8
        Me.Pic_gm0023.TabStop = False
        '
        'Tab_P033
        '
        Me.Tab_P033.Controls.Add(Me.Bt_Help0303)
        Me.Tab_P033.Controls.Add(Me.GroupBox75)
        Me.Tab_P033.Controls.Add(Me.GroupBox19)
        Me.Tab_P033.Controls.Add(Me.GroupBox24)
        Me.Tab_P033.Controls.Add(Me.Pic_gm0008)
        Me.Tab_P033.Controls.Add(Me.GroupBox30)
        Me.Tab_P033.Controls.Add(Me.GroupBox29)
        Me.Tab_P033.Controls.Add(Me.GroupBox23)
        Me.Tab_P033.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P033.Name = "Tab_P033"
        Me.Tab_P033.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P033.TabIndex = 3
        Me.Tab_P033.Text = "PC鋼材・プレストレス"
        Me.Tab_P033.UseVisualStyleBackColor = True
        '
        'Bt_Help0303
        '
        Me.Bt_Help0303.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0303.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0303.Name = "Bt_Help0303"
        Me.Bt_Help0303.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0303.TabIndex = 21
        Me.Bt_Help0303.Text = "ヘルプ"
        Me.Bt_Help0303.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.GroupBox22)
        Me.GroupBox19.Controls.Add(Me.GroupBox26)
        Me.GroupBox19.Location = New System.Drawing.Point(417, 67)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(330, 205)
        Me.GroupBox19.TabIndex = 3
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "プレストレス導入前"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label88)
        Me.GroupBox22.Controls.Add(Me.Label89)
        Me.GroupBox22.Controls.Add(Me.Label80)
        Me.GroupBox22.Controls.Add(Me.Txt_gm0243)
        Me.GroupBox22.Controls.Add(Me.Label79)
        Me.GroupBox22.Controls.Add(Me.Txt_gm0242)
        Me.GroupBox22.Location = New System.Drawing.Point(11, 17)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(310, 66)
        Me.GroupBox22.TabIndex = 2
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "主桁"
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label88.Location = New System.Drawing.Point(287, 39)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(6, 8)
        Me.Label88.TabIndex = 33
        Me.Label88.Text = "2"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(246, 43)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(55, 12)
        Me.Label89.TabIndex = 32
        Me.Label89.Text = "(kN/mm )"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(20, 40)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(117, 12)
        Me.Label80.TabIndex = 31
        Me.Label80.Text = "コンクリートのヤング係数"
        '
        'Txt_gm0243
        '
        Me.Txt_gm0243.Location = New System.Drawing.Point(166, 36)
        Me.Txt_gm0243.Name = "Txt_gm0243"
        Me.Txt_gm0243.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0243.TabIndex = 1
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(20, 19)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(87, 12)
        Me.Label79.TabIndex = 16
        Me.Label79.Text = "レラクセーション率"
        '
        'Txt_gm0242
        '
        Me.Txt_gm0242.Location = New System.Drawing.Point(166, 15)
        Me.Txt_gm0242.Name = "Txt_gm0242"
        Me.Txt_gm0242.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0242.TabIndex = 0
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Label57)
        Me.GroupBox26.Controls.Add(Me.Label61)
        Me.GroupBox26.Controls.Add(Me.Txt_gm0247)
        Me.GroupBox26.Controls.Add(Me.Label58)
        Me.GroupBox26.Controls.Add(Me.Label60)
        Me.GroupBox26.Controls.Add(Me.Txt_gm0246)
        Me.GroupBox26.Controls.Add(Me.Label94)
        Me.GroupBox26.Controls.Add(Me.Label95)
        Me.GroupBox26.Controls.Add(Me.Txt_gm0245)
        Me.GroupBox26.Controls.Add(Me.Txt_gm0244)
        Me.GroupBox26.Location = New System.Drawing.Point(11, 89)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(310, 108)
        Me.GroupBox26.TabIndex = 13
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "横桁"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(247, 85)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(31, 12)
        Me.Label57.TabIndex = 31
        Me.Label57.Text = "(mm)"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(15, 82)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(112, 12)
        Me.Label61.TabIndex = 30
        Me.Label61.Text = "定着具の標準セット量"
        '
        'Txt_gm0247
        '
        Me.Txt_gm0247.Location = New System.Drawing.Point(166, 78)
        Me.Txt_gm0247.Name = "Txt_gm0247"
        Me.Txt_gm0247.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0247.TabIndex = 3
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(247, 64)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(22, 12)
        Me.Label58.TabIndex = 28
        Me.Label58.Text = "(m)"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(15, 61)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(142, 12)
        Me.Label60.TabIndex = 27
        Me.Label60.Text = "PC鋼材の引張端からの全長"
        '
        'Txt_gm0246
        '
        Me.Txt_gm0246.Location = New System.Drawing.Point(166, 57)
        Me.Txt_gm0246.Name = "Txt_gm0246"
        Me.Txt_gm0246.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0246.TabIndex = 2
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(15, 40)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(142, 12)
        Me.Label94.TabIndex = 17
        Me.Label94.Text = "PC鋼材１本当りの摩擦係数"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(16, 19)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(128, 12)
        Me.Label95.TabIndex = 16
        Me.Label95.Text = "定着具による摩擦損失率"
        '
        'Txt_gm0245
        '
        Me.Txt_gm0245.Location = New System.Drawing.Point(166, 36)
        Me.Txt_gm0245.Name = "Txt_gm0245"
        Me.Txt_gm0245.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0245.TabIndex = 1
        '
        'Txt_gm0244
        '
        Me.Txt_gm0244.Location = New System.Drawing.Point(166, 15)
        Me.Txt_gm0244.Name = "Txt_gm0244"
        Me.Txt_gm0244.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0244.TabIndex = 0
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label81)
        Me.GroupBox24.Controls.Add(Me.Txt_gm0257)
        Me.GroupBox24.Controls.Add(Me.Label84)
        Me.GroupBox24.Controls.Add(Me.Txt_gm0256)
        Me.GroupBox24.Location = New System.Drawing.Point(417, 347)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(330, 64)
        Me.GroupBox24.TabIndex = 5
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "クリープ及び乾燥収縮"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(20, 39)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(111, 12)
        Me.Label81.TabIndex = 17
        Me.Label81.Text = "乾燥収縮度の最終値"
        '
        'Txt_gm0257
        '
        Me.Txt_gm0257.Location = New System.Drawing.Point(176, 36)
        Me.Txt_gm0257.Name = "Txt_gm0257"
        Me.Txt_gm0257.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0257.TabIndex = 1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(20, 18)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(109, 12)
        Me.Label84.TabIndex = 13
        Me.Label84.Text = "クリープ係数の最終値"
        '
        'Txt_gm0256
        '
        Me.Txt_gm0256.Location = New System.Drawing.Point(176, 15)
        Me.Txt_gm0256.Name = "Txt_gm0256"
        Me.Txt_gm0256.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0256.TabIndex = 0
        '
        'Pic_gm0008
        '
        Me.Pic_gm0008.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0008.Image = CType(resources.GetObject("Pic_gm0008.Image"), System.Drawing.Image)
        Me.Pic_gm0008.Location = New System.Drawing.Point(25, 382)
        Me.Pic_gm0008.Name = "Pic_gm0008"
        Me.Pic_gm0008.Size = New System.Drawing.Size(375, 354)
        Me.Pic_gm0008.TabIndex = 18
        Me.Pic_gm0008.TabStop = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Label78)
        Me.GroupBox30.Controls.Add(Me.Label75)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0240)
        Me.GroupBox30.Controls.Add(Me.Label70)
        Me.GroupBox30.Controls.Add(Me.Label74)
        Me.GroupBox30.Controls.Add(Me.Label69)
        Me.GroupBox30.Controls.Add(Me.Cmb_gm0206)
        Me.GroupBox30.Controls.Add(Me.Cmb_gm0205)
        Me.GroupBox30.Controls.Add(Me.Label64)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0238)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0239)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0237)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0235)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0233)
        Me.GroupBox30.Controls.Add(Me.Cmb_gm0204)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0231)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0229)
        Me.GroupBox30.Controls.Add(Me.Label76)
        Me.GroupBox30.Controls.Add(Me.Label72)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0236)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0234)
        Me.GroupBox30.Controls.Add(Me.Label68)
        Me.GroupBox30.Controls.Add(Me.Label66)
        Me.GroupBox30.Controls.Add(Me.Label155)
        Me.GroupBox30.Controls.Add(Me.Label156)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0232)
        Me.GroupBox30.Controls.Add(Me.Label157)
        Me.GroupBox30.Controls.Add(Me.Label77)
        Me.GroupBox30.Controls.Add(Me.Label73)
        Me.GroupBox30.Controls.Add(Me.Label71)
        Me.GroupBox30.Controls.Add(Me.Cmb_gm0203)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0230)
        Me.GroupBox30.Controls.Add(Me.Txt_gm0228)
        Me.GroupBox30.Controls.Add(Me.Label67)
        Me.GroupBox30.Controls.Add(Me.Label65)
        Me.GroupBox30.Controls.Add(Me.Label63)
        Me.GroupBox30.Location = New System.Drawing.Point(25, 14)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(375, 230)
        Me.GroupBox30.TabIndex = 0
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "PC鋼材"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(248, 15)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(29, 12)
        Me.Label78.TabIndex = 81
        Me.Label78.Text = "横桁"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(173, 15)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(29, 12)
        Me.Label75.TabIndex = 80
        Me.Label75.Text = "主桁"
        '
        'Txt_gm0240
        '
        Me.Txt_gm0240.Location = New System.Drawing.Point(228, 200)
        Me.Txt_gm0240.Name = "Txt_gm0240"
        Me.Txt_gm0240.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0240.TabIndex = 16
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(308, 207)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(31, 12)
        Me.Label70.TabIndex = 78
        Me.Label70.Text = "(mm)"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(66, 203)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(53, 12)
        Me.Label74.TabIndex = 77
        Me.Label74.Text = "偏心距離"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(20, 182)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(111, 12)
        Me.Label69.TabIndex = 76
        Me.Label69.Text = "引張強度の制限係数"
        '
        'Cmb_gm0206
        '
        Me.Cmb_gm0206.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0206.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmb_gm0206.FormattingEnabled = True
        Me.Cmb_gm0206.Location = New System.Drawing.Point(228, 52)
        Me.Cmb_gm0206.Name = "Cmb_gm0206"
        Me.Cmb_gm0206.Size = New System.Drawing.Size(75, 20)
        Me.Cmb_gm0206.TabIndex = 3
        '
        'Cmb_gm0205
        '
        Me.Cmb_gm0205.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0205.FormattingEnabled = True
        Me.Cmb_gm0205.Location = New System.Drawing.Point(151, 52)
        Me.Cmb_gm0205.Name = "Cmb_gm0205"
        Me.Cmb_gm0205.Size = New System.Drawing.Size(75, 20)
        Me.Cmb_gm0205.TabIndex = 2
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(20, 56)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(41, 12)
        Me.Label64.TabIndex = 73
        Me.Label64.Text = "鋼材径"
        '
        'Txt_gm0238
        '
        Me.Txt_gm0238.Location = New System.Drawing.Point(151, 179)
        Me.Txt_gm0238.Name = "Txt_gm0238"
        Me.Txt_gm0238.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0238.TabIndex = 14
        '
        'Txt_gm0239
        '
        Me.Txt_gm0239.Location = New System.Drawing.Point(228, 179)
        Me.Txt_gm0239.Name = "Txt_gm0239"
        Me.Txt_gm0239.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0239.TabIndex = 15
        '
        'Txt_gm0237
        '
        Me.Txt_gm0237.Location = New System.Drawing.Point(228, 158)
        Me.Txt_gm0237.Name = "Txt_gm0237"
        Me.Txt_gm0237.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0237.TabIndex = 13
        '
        'Txt_gm0235
        '
        Me.Txt_gm0235.Location = New System.Drawing.Point(228, 137)
        Me.Txt_gm0235.Name = "Txt_gm0235"
        Me.Txt_gm0235.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0235.TabIndex = 11
        '
        'Txt_gm0233
        '
        Me.Txt_gm0233.Location = New System.Drawing.Point(228, 116)
        Me.Txt_gm0233.Name = "Txt_gm0233"
        Me.Txt_gm0233.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0233.TabIndex = 9
        '
        'Cmb_gm0204
        '
        Me.Cmb_gm0204.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0204.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmb_gm0204.FormattingEnabled = True
        Me.Cmb_gm0204.Location = New System.Drawing.Point(228, 30)
        Me.Cmb_gm0204.Name = "Cmb_gm0204"
        Me.Cmb_gm0204.Size = New System.Drawing.Size(75, 20)
        Me.Cmb_gm0204.TabIndex = 1
        '
        'Txt_gm0231
        '
        Me.Txt_gm0231.Location = New System.Drawing.Point(228, 95)
        Me.Txt_gm0231.Name = "Txt_gm0231"
        Me.Txt_gm0231.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0231.TabIndex = 7
        '
        'Txt_gm0229
        '
        Me.Txt_gm0229.Location = New System.Drawing.Point(228, 74)
        Me.Txt_gm0229.Name = "Txt_gm0229"
        Me.Txt_gm0229.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0229.TabIndex = 5
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label76.Location = New System.Drawing.Point(343, 141)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(6, 8)
        Me.Label76.TabIndex = 50
        Me.Label76.Text = "2"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(308, 145)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(49, 12)
        Me.Label72.TabIndex = 49
        Me.Label72.Text = "(N/mm )"
        '
        'Txt_gm0236
        '
        Me.Txt_gm0236.Location = New System.Drawing.Point(151, 158)
        Me.Txt_gm0236.Name = "Txt_gm0236"
        Me.Txt_gm0236.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0236.TabIndex = 12
        '
        'Txt_gm0234
        '
        Me.Txt_gm0234.Location = New System.Drawing.Point(151, 137)
        Me.Txt_gm0234.Name = "Txt_gm0234"
        Me.Txt_gm0234.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0234.TabIndex = 10
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(20, 161)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(123, 12)
        Me.Label68.TabIndex = 46
        Me.Label68.Text = "降伏応力度の制限係数"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(20, 141)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(77, 12)
        Me.Label66.TabIndex = 45
        Me.Label66.Text = "初期緊張応力"
        '
        'Label155
        '
        Me.Label155.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label155.Location = New System.Drawing.Point(343, 120)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(6, 8)
        Me.Label155.TabIndex = 44
        Me.Label155.Text = "2"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(308, 124)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(49, 12)
        Me.Label156.TabIndex = 43
        Me.Label156.Text = "(N/mm )"
        '
        'Txt_gm0232
        '
        Me.Txt_gm0232.Location = New System.Drawing.Point(151, 116)
        Me.Txt_gm0232.Name = "Txt_gm0232"
        Me.Txt_gm0232.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0232.TabIndex = 8
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(20, 120)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(53, 12)
        Me.Label157.TabIndex = 41
        Me.Label157.Text = "引張強度"
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label77.Location = New System.Drawing.Point(343, 99)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(6, 8)
        Me.Label77.TabIndex = 39
        Me.Label77.Text = "2"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(308, 103)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(49, 12)
        Me.Label73.TabIndex = 36
        Me.Label73.Text = "(N/mm )"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(308, 82)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(25, 12)
        Me.Label71.TabIndex = 35
        Me.Label71.Text = "(本)"
        '
        'Cmb_gm0203
        '
        Me.Cmb_gm0203.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0203.FormattingEnabled = True
        Me.Cmb_gm0203.Location = New System.Drawing.Point(151, 30)
        Me.Cmb_gm0203.Name = "Cmb_gm0203"
        Me.Cmb_gm0203.Size = New System.Drawing.Size(75, 20)
        Me.Cmb_gm0203.TabIndex = 0
        '
        'Txt_gm0230
        '
        Me.Txt_gm0230.Location = New System.Drawing.Point(151, 95)
        Me.Txt_gm0230.Name = "Txt_gm0230"
        Me.Txt_gm0230.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0230.TabIndex = 6
        '
        'Txt_gm0228
        '
        Me.Txt_gm0228.Location = New System.Drawing.Point(151, 74)
        Me.Txt_gm0228.Name = "Txt_gm0228"
        Me.Txt_gm0228.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0228.TabIndex = 4
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(20, 99)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(65, 12)
        Me.Label67.TabIndex = 27
        Me.Label67.Text = "降伏応力度"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(19, 78)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(115, 12)
        Me.Label65.TabIndex = 26
        Me.Label65.Text = "桁１本当りの配置本数"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(20, 34)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(53, 12)
        Me.Label63.TabIndex = 24
        Me.Label63.Text = "鋼材種類"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Label82)
        Me.GroupBox29.Controls.Add(Me.Txt_gm0241)
        Me.GroupBox29.Location = New System.Drawing.Point(417, 22)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(330, 39)
        Me.GroupBox29.TabIndex = 2
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "打設経過日数"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(257, 19)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(37, 12)
        Me.Label82.TabIndex = 20
        Me.Label82.Text = "(日後)"
        '
        'Txt_gm0241
        '
        Me.Txt_gm0241.Location = New System.Drawing.Point(151, 12)
        Me.Txt_gm0241.Name = "Txt_gm0241"
        Me.Txt_gm0241.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0241.TabIndex = 0
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label90)
        Me.GroupBox23.Controls.Add(Me.Label91)
        Me.GroupBox23.Controls.Add(Me.Label96)
        Me.GroupBox23.Controls.Add(Me.Label97)
        Me.GroupBox23.Controls.Add(Me.Txt_gm0255)
        Me.GroupBox23.Controls.Add(Me.Txt_gm0253)
        Me.GroupBox23.Controls.Add(Me.Txt_gm0251)
        Me.GroupBox23.Controls.Add(Me.Txt_gm0249)
        Me.GroupBox23.Controls.Add(Me.Label85)
        Me.GroupBox23.Controls.Add(Me.Txt_gm0250)
        Me.GroupBox23.Controls.Add(Me.Label87)
        Me.GroupBox23.Controls.Add(Me.Label86)
        Me.GroupBox23.Controls.Add(Me.Txt_gm0254)
        Me.GroupBox23.Controls.Add(Me.Txt_gm0252)
        Me.GroupBox23.Controls.Add(Me.Label83)
        Me.GroupBox23.Controls.Add(Me.Txt_gm0248)
        Me.GroupBox23.Location = New System.Drawing.Point(25, 252)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(375, 122)
        Me.GroupBox23.TabIndex = 1
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "主桁連結時"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(248, 15)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(29, 12)
        Me.Label90.TabIndex = 83
        Me.Label90.Text = "横桁"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(173, 15)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(29, 12)
        Me.Label91.TabIndex = 82
        Me.Label91.Text = "主桁"
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label96.Location = New System.Drawing.Point(350, 54)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(6, 8)
        Me.Label96.TabIndex = 41
        Me.Label96.Text = "2"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(309, 58)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(55, 12)
        Me.Label97.TabIndex = 40
        Me.Label97.Text = "(kN/mm )"
        '
        'Txt_gm0255
        '
        Me.Txt_gm0255.Location = New System.Drawing.Point(228, 93)
        Me.Txt_gm0255.Name = "Txt_gm0255"
        Me.Txt_gm0255.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0255.TabIndex = 7
        '
        'Txt_gm0253
        '
        Me.Txt_gm0253.Location = New System.Drawing.Point(228, 72)
        Me.Txt_gm0253.Name = "Txt_gm0253"
        Me.Txt_gm0253.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0253.TabIndex = 5
        '
        'Txt_gm0251
        '
        Me.Txt_gm0251.Location = New System.Drawing.Point(228, 51)
        Me.Txt_gm0251.Name = "Txt_gm0251"
        Me.Txt_gm0251.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0251.TabIndex = 3
        '
        'Txt_gm0249
        '
        Me.Txt_gm0249.Location = New System.Drawing.Point(228, 30)
        Me.Txt_gm0249.Name = "Txt_gm0249"
        Me.Txt_gm0249.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0249.TabIndex = 1
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(20, 54)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(117, 12)
        Me.Label85.TabIndex = 35
        Me.Label85.Text = "コンクリートのヤング係数"
        '
        'Txt_gm0250
        '
        Me.Txt_gm0250.Location = New System.Drawing.Point(151, 51)
        Me.Txt_gm0250.Name = "Txt_gm0250"
        Me.Txt_gm0250.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0250.TabIndex = 2
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(20, 96)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(111, 12)
        Me.Label87.TabIndex = 24
        Me.Label87.Text = "連結後の乾燥収縮度"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(20, 75)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(109, 12)
        Me.Label86.TabIndex = 23
        Me.Label86.Text = "連結後のクリープ係数"
        '
        'Txt_gm0254
        '
        Me.Txt_gm0254.Location = New System.Drawing.Point(151, 93)
        Me.Txt_gm0254.Name = "Txt_gm0254"
        Me.Txt_gm0254.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0254.TabIndex = 6
        '
        'Txt_gm0252
        '
        Me.Txt_gm0252.Location = New System.Drawing.Point(151, 72)
        Me.Txt_gm0252.Name = "Txt_gm0252"
        Me.Txt_gm0252.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0252.TabIndex = 4
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(20, 33)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(87, 12)
        Me.Label83.TabIndex = 19
        Me.Label83.Text = "レラクセーション率"
        '
        'Txt_gm0248
        '
        Me.Txt_gm0248.Location = New System.Drawing.Point(151, 30)
        Me.Txt_gm0248.Name = "Txt_gm0248"
        Me.Txt_gm0248.Size = New System.Drawing.Size(75, 19)
        Me.Txt_gm0248.TabIndex = 0
        '
        'Tab_C004
        '
        Me.Tab_C004.Controls.Add(Me.Tab_P040)
        Me.Tab_C004.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C004.Location = New System.Drawing.Point(122, 376)
        Me.Tab_C004.Name = "Tab_C004"
        Me.Tab_C004.SelectedIndex = 0
        Me.Tab_C004.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C004.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C004.TabIndex = 4
        '
        'Tab_P040
        '
        Me.Tab_P040.Controls.Add(Me.Bt_Help0400)
        Me.Tab_P040.Controls.Add(Me.Bt_gm0303)
        Me.Tab_P040.Controls.Add(Me.Bt_gm0302)
        Me.Tab_P040.Controls.Add(Me.Bt_gm0301)
        Me.Tab_P040.Controls.Add(Me.Bt_gm0300)
        Me.Tab_P040.Controls.Add(Me.Label224)
        Me.Tab_P040.Controls.Add(Me.Cmb_gm0300)
        Me.Tab_P040.Controls.Add(Me.GridofT_Horo3)
        Me.Tab_P040.Controls.Add(Me.GridofT_Horo2)
        Me.Tab_P040.Controls.Add(Me.GridofT_Horo1)
        Me.Tab_P040.Controls.Add(Me.GridofT_Horo0)
        Me.Tab_P040.Controls.Add(Me.Pic_gm0030)
        Me.Tab_P040.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P040.Name = "Tab_P040"
    End Sub

End Class
End Namespace
