Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Lbl_Dmy0816.Text = "No.02"
        '
        'Pnl_Dmy0815
        '
        Me.Pnl_Dmy0815.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0815.Controls.Add(Me.Lbl_Dmy0815)
        Me.Pnl_Dmy0815.Location = New System.Drawing.Point(582, 42)
        Me.Pnl_Dmy0815.Name = "Pnl_Dmy0815"
        Me.Pnl_Dmy0815.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0815.TabIndex = 54
        '
        'Lbl_Dmy0815
        '
        Me.Lbl_Dmy0815.AutoSize = True
        Me.Lbl_Dmy0815.Location = New System.Drawing.Point(5, 3)
        Me.Lbl_Dmy0815.Name = "Lbl_Dmy0815"
        Me.Lbl_Dmy0815.Size = New System.Drawing.Size(33, 12)
        Me.Lbl_Dmy0815.TabIndex = 16
        Me.Lbl_Dmy0815.Text = "No.01"
        '
        'Pnl_Dmy0812
        '
        Me.Pnl_Dmy0812.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0812.Controls.Add(Me.Lbl_Dmy0812)
        Me.Pnl_Dmy0812.Location = New System.Drawing.Point(494, 42)
        Me.Pnl_Dmy0812.Name = "Pnl_Dmy0812"
        Me.Pnl_Dmy0812.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0812.TabIndex = 53
        '
        'Lbl_Dmy0812
        '
        Me.Lbl_Dmy0812.AutoSize = True
        Me.Lbl_Dmy0812.Location = New System.Drawing.Point(10, 3)
        Me.Lbl_Dmy0812.Name = "Lbl_Dmy0812"
        Me.Lbl_Dmy0812.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0812.TabIndex = 14
        Me.Lbl_Dmy0812.Text = "変動"
        '
        'Pnl_Dmy0811
        '
        Me.Pnl_Dmy0811.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0811.Controls.Add(Me.Lbl_Dmy0811)
        Me.Pnl_Dmy0811.Location = New System.Drawing.Point(450, 42)
        Me.Pnl_Dmy0811.Name = "Pnl_Dmy0811"
        Me.Pnl_Dmy0811.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0811.TabIndex = 52
        '
        'Lbl_Dmy0811
        '
        Me.Lbl_Dmy0811.AutoSize = True
        Me.Lbl_Dmy0811.Location = New System.Drawing.Point(7, 3)
        Me.Lbl_Dmy0811.Name = "Lbl_Dmy0811"
        Me.Lbl_Dmy0811.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0811.TabIndex = 13
        Me.Lbl_Dmy0811.Text = "永続"
        '
        'Pnl_Dmy0809
        '
        Me.Pnl_Dmy0809.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0809.Controls.Add(Me.Lbl_Dmy0809)
        Me.Pnl_Dmy0809.Location = New System.Drawing.Point(406, 23)
        Me.Pnl_Dmy0809.Name = "Pnl_Dmy0809"
        Me.Pnl_Dmy0809.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0809.TabIndex = 46
        '
        'Lbl_Dmy0809
        '
        Me.Lbl_Dmy0809.Location = New System.Drawing.Point(7, 6)
        Me.Lbl_Dmy0809.Name = "Lbl_Dmy0809"
        Me.Lbl_Dmy0809.Size = New System.Drawing.Size(29, 25)
        Me.Lbl_Dmy0809.TabIndex = 11
        Me.Lbl_Dmy0809.Text = "車輌荷重"
        '
        'Pnl_Dmy0807
        '
        Me.Pnl_Dmy0807.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0807.Controls.Add(Me.Lbl_Dmy0807)
        Me.Pnl_Dmy0807.Location = New System.Drawing.Point(318, 23)
        Me.Pnl_Dmy0807.Name = "Pnl_Dmy0807"
        Me.Pnl_Dmy0807.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0807.TabIndex = 51
        '
        'Lbl_Dmy0807
        '
        Me.Lbl_Dmy0807.AutoSize = True
        Me.Lbl_Dmy0807.Location = New System.Drawing.Point(1, 13)
        Me.Lbl_Dmy0807.Name = "Lbl_Dmy0807"
        Me.Lbl_Dmy0807.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0807.TabIndex = 10
        Me.Lbl_Dmy0807.Text = "地震力"
        '
        'Pnl_Dmy0806
        '
        Me.Pnl_Dmy0806.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0806.Controls.Add(Me.Lbl_Dmy0806)
        Me.Pnl_Dmy0806.Location = New System.Drawing.Point(274, 23)
        Me.Pnl_Dmy0806.Name = "Pnl_Dmy0806"
        Me.Pnl_Dmy0806.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0806.TabIndex = 50
        '
        'Lbl_Dmy0806
        '
        Me.Lbl_Dmy0806.AutoSize = True
        Me.Lbl_Dmy0806.Location = New System.Drawing.Point(1, 13)
        Me.Lbl_Dmy0806.Name = "Lbl_Dmy0806"
        Me.Lbl_Dmy0806.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0806.TabIndex = 9
        Me.Lbl_Dmy0806.Text = "接岸力"
        '
        'Pnl_Dmy0805
        '
        Me.Pnl_Dmy0805.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0805.Controls.Add(Me.Lbl_Dmy0805)
        Me.Pnl_Dmy0805.Location = New System.Drawing.Point(230, 23)
        Me.Pnl_Dmy0805.Name = "Pnl_Dmy0805"
        Me.Pnl_Dmy0805.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0805.TabIndex = 49
        '
        'Lbl_Dmy0805
        '
        Me.Lbl_Dmy0805.AutoSize = True
        Me.Lbl_Dmy0805.Location = New System.Drawing.Point(1, 12)
        Me.Lbl_Dmy0805.Name = "Lbl_Dmy0805"
        Me.Lbl_Dmy0805.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0805.TabIndex = 8
        Me.Lbl_Dmy0805.Text = "牽引力"
        '
        'Pnl_Dmy0804
        '
        Me.Pnl_Dmy0804.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0804.Controls.Add(Me.Lbl_Dmy0804)
        Me.Pnl_Dmy0804.Location = New System.Drawing.Point(186, 23)
        Me.Pnl_Dmy0804.Name = "Pnl_Dmy0804"
        Me.Pnl_Dmy0804.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0804.TabIndex = 48
        '
        'Lbl_Dmy0804
        '
        Me.Lbl_Dmy0804.AutoSize = True
        Me.Lbl_Dmy0804.Location = New System.Drawing.Point(1, 13)
        Me.Lbl_Dmy0804.Name = "Lbl_Dmy0804"
        Me.Lbl_Dmy0804.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0804.TabIndex = 7
        Me.Lbl_Dmy0804.Text = "揚圧力"
        '
        'Pnl_Dmy0803
        '
        Me.Pnl_Dmy0803.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0803.Controls.Add(Me.Lbl_Dmy0803)
        Me.Pnl_Dmy0803.Location = New System.Drawing.Point(142, 42)
        Me.Pnl_Dmy0803.Name = "Pnl_Dmy0803"
        Me.Pnl_Dmy0803.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0803.TabIndex = 47
        '
        'Lbl_Dmy0803
        '
        Me.Lbl_Dmy0803.AutoSize = True
        Me.Lbl_Dmy0803.Location = New System.Drawing.Point(7, 3)
        Me.Lbl_Dmy0803.Name = "Lbl_Dmy0803"
        Me.Lbl_Dmy0803.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0803.TabIndex = 6
        Me.Lbl_Dmy0803.Text = "変動"
        '
        'Pnl_Dmy0802
        '
        Me.Pnl_Dmy0802.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0802.Controls.Add(Me.Lbl_Dmy0802)
        Me.Pnl_Dmy0802.Location = New System.Drawing.Point(98, 42)
        Me.Pnl_Dmy0802.Name = "Pnl_Dmy0802"
        Me.Pnl_Dmy0802.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0802.TabIndex = 46
        '
        'Lbl_Dmy0802
        '
        Me.Lbl_Dmy0802.AutoSize = True
        Me.Lbl_Dmy0802.Location = New System.Drawing.Point(7, 3)
        Me.Lbl_Dmy0802.Name = "Lbl_Dmy0802"
        Me.Lbl_Dmy0802.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0802.TabIndex = 5
        Me.Lbl_Dmy0802.Text = "永続"
        '
        'Pnl_Dmy0801
        '
        Me.Pnl_Dmy0801.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0801.Controls.Add(Me.Lbl_Dmy0801)
        Me.Pnl_Dmy0801.Location = New System.Drawing.Point(98, 23)
        Me.Pnl_Dmy0801.Name = "Pnl_Dmy0801"
        Me.Pnl_Dmy0801.Size = New System.Drawing.Size(89, 20)
        Me.Pnl_Dmy0801.TabIndex = 45
        '
        'Lbl_Dmy0801
        '
        Me.Lbl_Dmy0801.AutoSize = True
        Me.Lbl_Dmy0801.Location = New System.Drawing.Point(24, 3)
        Me.Lbl_Dmy0801.Name = "Lbl_Dmy0801"
        Me.Lbl_Dmy0801.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0801.TabIndex = 4
        Me.Lbl_Dmy0801.Text = "載荷重"
        '
        'Pnl_Dmy0800
        '
        Me.Pnl_Dmy0800.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0800.Controls.Add(Me.Lbl_Dmy0800)
        Me.Pnl_Dmy0800.Location = New System.Drawing.Point(54, 23)
        Me.Pnl_Dmy0800.Name = "Pnl_Dmy0800"
        Me.Pnl_Dmy0800.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0800.TabIndex = 44
        '
        'Lbl_Dmy0800
        '
        Me.Lbl_Dmy0800.AutoSize = True
        Me.Lbl_Dmy0800.Location = New System.Drawing.Point(7, 13)
        Me.Lbl_Dmy0800.Name = "Lbl_Dmy0800"
        Me.Lbl_Dmy0800.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0800.TabIndex = 3
        Me.Lbl_Dmy0800.Text = "自重"
        '
        'GroupBox74
        '
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0862)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0850)
        Me.GroupBox74.Controls.Add(Me.Pnl_DmyL0853)
        Me.GroupBox74.Controls.Add(Me.Pnl_DmyL0852)
        Me.GroupBox74.Controls.Add(Me.Pnl_DmyL0851)
        Me.GroupBox74.Controls.Add(Me.Pnl_DmyL0850)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0857)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0866)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0867)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0859)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0863)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0865)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0864)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0861)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0860)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0858)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0856)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0855)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0854)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0853)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0852)
        Me.GroupBox74.Controls.Add(Me.Pnl_Dmy0851)
        Me.GroupBox74.Controls.Add(Me.GridofCombi1)
        Me.GroupBox74.Location = New System.Drawing.Point(40, 225)
        Me.GroupBox74.Name = "GroupBox74"
        Me.GroupBox74.Size = New System.Drawing.Size(724, 148)
        Me.GroupBox74.TabIndex = 1
        Me.GroupBox74.TabStop = False
        Me.GroupBox74.Text = "使用限界"
        '
        'Pnl_Dmy0862
        '
        Me.Pnl_Dmy0862.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0862.Controls.Add(Me.Lbl_Dmy0862)
        Me.Pnl_Dmy0862.Location = New System.Drawing.Point(494, 23)
        Me.Pnl_Dmy0862.Name = "Pnl_Dmy0862"
        Me.Pnl_Dmy0862.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0862.TabIndex = 259
        '
        'Lbl_Dmy0862
        '
        Me.Lbl_Dmy0862.AutoSize = True
        Me.Lbl_Dmy0862.Location = New System.Drawing.Point(3, 12)
        Me.Lbl_Dmy0862.Name = "Lbl_Dmy0862"
        Me.Lbl_Dmy0862.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0862.TabIndex = 11
        Me.Lbl_Dmy0862.Text = "二次力"
        '
        'Pnl_Dmy0850
        '
        Me.Pnl_Dmy0850.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0850.Controls.Add(Me.Lbl_Dmy0850)
        Me.Pnl_Dmy0850.Location = New System.Drawing.Point(54, 23)
        Me.Pnl_Dmy0850.Name = "Pnl_Dmy0850"
        Me.Pnl_Dmy0850.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0850.TabIndex = 177
        '
        'Lbl_Dmy0850
        '
        Me.Lbl_Dmy0850.AutoSize = True
        Me.Lbl_Dmy0850.Location = New System.Drawing.Point(7, 13)
        Me.Lbl_Dmy0850.Name = "Lbl_Dmy0850"
        Me.Lbl_Dmy0850.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0850.TabIndex = 3
        Me.Lbl_Dmy0850.Text = "自重"
        '
        'Pnl_DmyL0853
        '
        Me.Pnl_DmyL0853.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0853.Controls.Add(Me.Lbl_DmyL0853)
        Me.Pnl_DmyL0853.Location = New System.Drawing.Point(7, 118)
        Me.Pnl_DmyL0853.Name = "Pnl_DmyL0853"
        Me.Pnl_DmyL0853.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0853.TabIndex = 198
        '
        'Lbl_DmyL0853
        '
        Me.Lbl_DmyL0853.AutoSize = True
        Me.Lbl_DmyL0853.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0853.Name = "Lbl_DmyL0853"
        Me.Lbl_DmyL0853.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0853.TabIndex = 23
        Me.Lbl_DmyL0853.Text = "Case-4"
        '
        'Pnl_DmyL0852
        '
        Me.Pnl_DmyL0852.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0852.Controls.Add(Me.Lbl_DmyL0852)
        Me.Pnl_DmyL0852.Location = New System.Drawing.Point(7, 99)
        Me.Pnl_DmyL0852.Name = "Pnl_DmyL0852"
        Me.Pnl_DmyL0852.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0852.TabIndex = 197
        '
        'Lbl_DmyL0852
        '
        Me.Lbl_DmyL0852.AutoSize = True
        Me.Lbl_DmyL0852.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0852.Name = "Lbl_DmyL0852"
        Me.Lbl_DmyL0852.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0852.TabIndex = 22
        Me.Lbl_DmyL0852.Text = "Case-3"
        '
        'Pnl_DmyL0851
        '
        Me.Pnl_DmyL0851.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0851.Controls.Add(Me.Lbl_DmyL0851)
        Me.Pnl_DmyL0851.Location = New System.Drawing.Point(7, 80)
        Me.Pnl_DmyL0851.Name = "Pnl_DmyL0851"
        Me.Pnl_DmyL0851.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0851.TabIndex = 196
        '
        'Lbl_DmyL0851
        '
        Me.Lbl_DmyL0851.AutoSize = True
        Me.Lbl_DmyL0851.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0851.Name = "Lbl_DmyL0851"
        Me.Lbl_DmyL0851.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0851.TabIndex = 21
        Me.Lbl_DmyL0851.Text = "Case-2"
        '
        'Pnl_DmyL0850
        '
        Me.Pnl_DmyL0850.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_DmyL0850.Controls.Add(Me.Lbl_DmyL0850)
        Me.Pnl_DmyL0850.Location = New System.Drawing.Point(7, 61)
        Me.Pnl_DmyL0850.Name = "Pnl_DmyL0850"
        Me.Pnl_DmyL0850.Size = New System.Drawing.Size(48, 20)
        Me.Pnl_DmyL0850.TabIndex = 195
        '
        'Lbl_DmyL0850
        '
        Me.Lbl_DmyL0850.AutoSize = True
        Me.Lbl_DmyL0850.Location = New System.Drawing.Point(2, 3)
        Me.Lbl_DmyL0850.Name = "Lbl_DmyL0850"
        Me.Lbl_DmyL0850.Size = New System.Drawing.Size(43, 12)
        Me.Lbl_DmyL0850.TabIndex = 20
        Me.Lbl_DmyL0850.Text = "Case-1"
        '
        'Pnl_Dmy0857
        '
        Me.Pnl_Dmy0857.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0857.Controls.Add(Me.Lbl_Dmy0857)
        Me.Pnl_Dmy0857.Location = New System.Drawing.Point(318, 23)
        Me.Pnl_Dmy0857.Name = "Pnl_Dmy0857"
        Me.Pnl_Dmy0857.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0857.TabIndex = 194
        '
        'Lbl_Dmy0857
        '
        Me.Lbl_Dmy0857.AutoSize = True
        Me.Lbl_Dmy0857.Location = New System.Drawing.Point(2, 13)
        Me.Lbl_Dmy0857.Name = "Lbl_Dmy0857"
        Me.Lbl_Dmy0857.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0857.TabIndex = 10
        Me.Lbl_Dmy0857.Text = "風荷重"
        '
        'Pnl_Dmy0866
        '
        Me.Pnl_Dmy0866.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0866.Controls.Add(Me.Lbl_Dmy0866)
        Me.Pnl_Dmy0866.Location = New System.Drawing.Point(626, 42)
        Me.Pnl_Dmy0866.Name = "Pnl_Dmy0866"
        Me.Pnl_Dmy0866.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0866.TabIndex = 193
        '
        'Lbl_Dmy0866
        '
        Me.Lbl_Dmy0866.AutoSize = True
        Me.Lbl_Dmy0866.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_Dmy0866.Name = "Lbl_Dmy0866"
        Me.Lbl_Dmy0866.Size = New System.Drawing.Size(33, 12)
        Me.Lbl_Dmy0866.TabIndex = 18
        Me.Lbl_Dmy0866.Text = "No.03"
        '
        'Pnl_Dmy0867
        '
        Me.Pnl_Dmy0867.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0867.Controls.Add(Me.Lbl_Dmy0867)
        Me.Pnl_Dmy0867.Location = New System.Drawing.Point(670, 42)
        Me.Pnl_Dmy0867.Name = "Pnl_Dmy0867"
        Me.Pnl_Dmy0867.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0867.TabIndex = 192
        '
        'Lbl_Dmy0867
        '
        Me.Lbl_Dmy0867.AutoSize = True
        Me.Lbl_Dmy0867.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_Dmy0867.Name = "Lbl_Dmy0867"
        Me.Lbl_Dmy0867.Size = New System.Drawing.Size(33, 12)
        Me.Lbl_Dmy0867.TabIndex = 19
        Me.Lbl_Dmy0867.Text = "No.04"
        '
        'Pnl_Dmy0859
        '
        Me.Pnl_Dmy0859.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0859.Controls.Add(Me.Lbl_Dmy0859)
        Me.Pnl_Dmy0859.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pnl_Dmy0859.Location = New System.Drawing.Point(406, 23)
        Me.Pnl_Dmy0859.Name = "Pnl_Dmy0859"
        Me.Pnl_Dmy0859.Size = New System.Drawing.Size(89, 20)
        Me.Pnl_Dmy0859.TabIndex = 191
        '
        'Lbl_Dmy0859
        '
        Me.Lbl_Dmy0859.AutoSize = True
        Me.Lbl_Dmy0859.Location = New System.Drawing.Point(13, 3)
        Me.Lbl_Dmy0859.Name = "Lbl_Dmy0859"
        Me.Lbl_Dmy0859.Size = New System.Drawing.Size(65, 12)
        Me.Lbl_Dmy0859.TabIndex = 12
        Me.Lbl_Dmy0859.Text = "クレーン荷重"
        '
        'Pnl_Dmy0863
        '
        Me.Pnl_Dmy0863.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0863.Controls.Add(Me.Lbl_Dmy0863)
        Me.Pnl_Dmy0863.Location = New System.Drawing.Point(538, 23)
        Me.Pnl_Dmy0863.Name = "Pnl_Dmy0863"
        Me.Pnl_Dmy0863.Size = New System.Drawing.Size(177, 20)
        Me.Pnl_Dmy0863.TabIndex = 190
        '
        'Lbl_Dmy0863
        '
        Me.Lbl_Dmy0863.AutoSize = True
        Me.Lbl_Dmy0863.Location = New System.Drawing.Point(69, 3)
        Me.Lbl_Dmy0863.Name = "Lbl_Dmy0863"
        Me.Lbl_Dmy0863.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0863.TabIndex = 15
        Me.Lbl_Dmy0863.Text = "断面力"
        '
        'Pnl_Dmy0865
        '
        Me.Pnl_Dmy0865.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0865.Controls.Add(Me.Lbl_Dmy0865)
        Me.Pnl_Dmy0865.Location = New System.Drawing.Point(582, 42)
        Me.Pnl_Dmy0865.Name = "Pnl_Dmy0865"
        Me.Pnl_Dmy0865.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0865.TabIndex = 189
        '
        'Lbl_Dmy0865
        '
        Me.Lbl_Dmy0865.AutoSize = True
        Me.Lbl_Dmy0865.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_Dmy0865.Name = "Lbl_Dmy0865"
        Me.Lbl_Dmy0865.Size = New System.Drawing.Size(33, 12)
        Me.Lbl_Dmy0865.TabIndex = 17
        Me.Lbl_Dmy0865.Text = "No.02"
        '
        'Pnl_Dmy0864
        '
        Me.Pnl_Dmy0864.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0864.Controls.Add(Me.Lbl_Dmy0864)
        Me.Pnl_Dmy0864.Location = New System.Drawing.Point(538, 42)
        Me.Pnl_Dmy0864.Name = "Pnl_Dmy0864"
        Me.Pnl_Dmy0864.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0864.TabIndex = 188
        '
        'Lbl_Dmy0864
        '
        Me.Lbl_Dmy0864.AutoSize = True
        Me.Lbl_Dmy0864.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_Dmy0864.Name = "Lbl_Dmy0864"
        Me.Lbl_Dmy0864.Size = New System.Drawing.Size(33, 12)
        Me.Lbl_Dmy0864.TabIndex = 16
        Me.Lbl_Dmy0864.Text = "No.01"
        '
        'Pnl_Dmy0861
        '
        Me.Pnl_Dmy0861.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0861.Controls.Add(Me.Lbl_Dmy0861)
        Me.Pnl_Dmy0861.Location = New System.Drawing.Point(450, 42)
        Me.Pnl_Dmy0861.Name = "Pnl_Dmy0861"
        Me.Pnl_Dmy0861.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0861.TabIndex = 187
        '
        'Lbl_Dmy0861
        '
        Me.Lbl_Dmy0861.AutoSize = True
        Me.Lbl_Dmy0861.Location = New System.Drawing.Point(10, 3)
        Me.Lbl_Dmy0861.Name = "Lbl_Dmy0861"
        Me.Lbl_Dmy0861.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0861.TabIndex = 14
        Me.Lbl_Dmy0861.Text = "変動"
        '
        'Pnl_Dmy0860
        '
        Me.Pnl_Dmy0860.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0860.Controls.Add(Me.Lbl_Dmy0860)
        Me.Pnl_Dmy0860.Location = New System.Drawing.Point(406, 42)
        Me.Pnl_Dmy0860.Name = "Pnl_Dmy0860"
        Me.Pnl_Dmy0860.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0860.TabIndex = 186
        '
        'Lbl_Dmy0860
        '
        Me.Lbl_Dmy0860.AutoSize = True
        Me.Lbl_Dmy0860.Location = New System.Drawing.Point(7, 3)
        Me.Lbl_Dmy0860.Name = "Lbl_Dmy0860"
        Me.Lbl_Dmy0860.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0860.TabIndex = 13
        Me.Lbl_Dmy0860.Text = "永続"
        '
        'Pnl_Dmy0858
        '
        Me.Pnl_Dmy0858.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0858.Controls.Add(Me.Lbl_Dmy0858)
        Me.Pnl_Dmy0858.Location = New System.Drawing.Point(362, 23)
        Me.Pnl_Dmy0858.Name = "Pnl_Dmy0858"
        Me.Pnl_Dmy0858.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0858.TabIndex = 179
        '
        'Lbl_Dmy0858
        '
        Me.Lbl_Dmy0858.Location = New System.Drawing.Point(7, 6)
        Me.Lbl_Dmy0858.Name = "Lbl_Dmy0858"
        Me.Lbl_Dmy0858.Size = New System.Drawing.Size(29, 25)
        Me.Lbl_Dmy0858.TabIndex = 11
        Me.Lbl_Dmy0858.Text = "車輌荷重"
        '
        'Pnl_Dmy0856
        '
        Me.Pnl_Dmy0856.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0856.Controls.Add(Me.Lbl_Dmy0856)
        Me.Pnl_Dmy0856.Location = New System.Drawing.Point(274, 23)
        Me.Pnl_Dmy0856.Name = "Pnl_Dmy0856"
        Me.Pnl_Dmy0856.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0856.TabIndex = 185
        '
        'Lbl_Dmy0856
        '
        Me.Lbl_Dmy0856.AutoSize = True
        Me.Lbl_Dmy0856.Location = New System.Drawing.Point(2, 13)
        Me.Lbl_Dmy0856.Name = "Lbl_Dmy0856"
        Me.Lbl_Dmy0856.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0856.TabIndex = 10
        Me.Lbl_Dmy0856.Text = "地震力"
        '
        'Pnl_Dmy0855
        '
        Me.Pnl_Dmy0855.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0855.Controls.Add(Me.Lbl_Dmy0855)
        Me.Pnl_Dmy0855.Location = New System.Drawing.Point(230, 23)
        Me.Pnl_Dmy0855.Name = "Pnl_Dmy0855"
        Me.Pnl_Dmy0855.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0855.TabIndex = 184
        '
        'Lbl_Dmy0855
        '
        Me.Lbl_Dmy0855.AutoSize = True
        Me.Lbl_Dmy0855.Location = New System.Drawing.Point(3, 13)
        Me.Lbl_Dmy0855.Name = "Lbl_Dmy0855"
        Me.Lbl_Dmy0855.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0855.TabIndex = 9
        Me.Lbl_Dmy0855.Text = "接岸力"
        '
        'Pnl_Dmy0854
        '
        Me.Pnl_Dmy0854.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0854.Controls.Add(Me.Lbl_Dmy0854)
        Me.Pnl_Dmy0854.Location = New System.Drawing.Point(186, 23)
        Me.Pnl_Dmy0854.Name = "Pnl_Dmy0854"
        Me.Pnl_Dmy0854.Size = New System.Drawing.Size(45, 39)
        Me.Pnl_Dmy0854.TabIndex = 183
        '
        'Lbl_Dmy0854
        '
        Me.Lbl_Dmy0854.AutoSize = True
        Me.Lbl_Dmy0854.Location = New System.Drawing.Point(2, 12)
        Me.Lbl_Dmy0854.Name = "Lbl_Dmy0854"
        Me.Lbl_Dmy0854.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0854.TabIndex = 8
        Me.Lbl_Dmy0854.Text = "牽引力"
        '
        'Pnl_Dmy0853
        '
        Me.Pnl_Dmy0853.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0853.Controls.Add(Me.Lbl_Dmy0853)
        Me.Pnl_Dmy0853.Location = New System.Drawing.Point(142, 42)
        Me.Pnl_Dmy0853.Name = "Pnl_Dmy0853"
        Me.Pnl_Dmy0853.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0853.TabIndex = 181
        '
        'Lbl_Dmy0853
        '
        Me.Lbl_Dmy0853.AutoSize = True
        Me.Lbl_Dmy0853.Location = New System.Drawing.Point(7, 3)
        Me.Lbl_Dmy0853.Name = "Lbl_Dmy0853"
        Me.Lbl_Dmy0853.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0853.TabIndex = 6
        Me.Lbl_Dmy0853.Text = "変動"
        '
        'Pnl_Dmy0852
        '
        Me.Pnl_Dmy0852.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0852.Controls.Add(Me.Lbl_Dmy0852)
        Me.Pnl_Dmy0852.Location = New System.Drawing.Point(98, 42)
        Me.Pnl_Dmy0852.Name = "Pnl_Dmy0852"
        Me.Pnl_Dmy0852.Size = New System.Drawing.Size(45, 20)
        Me.Pnl_Dmy0852.TabIndex = 180
        '
        'Lbl_Dmy0852
        '
        Me.Lbl_Dmy0852.AutoSize = True
        Me.Lbl_Dmy0852.Location = New System.Drawing.Point(7, 3)
        Me.Lbl_Dmy0852.Name = "Lbl_Dmy0852"
        Me.Lbl_Dmy0852.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_Dmy0852.TabIndex = 5
        Me.Lbl_Dmy0852.Text = "永続"
        '
        'Pnl_Dmy0851
        '
        Me.Pnl_Dmy0851.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Dmy0851.Controls.Add(Me.Lbl_Dmy0851)
        Me.Pnl_Dmy0851.Location = New System.Drawing.Point(98, 23)
        Me.Pnl_Dmy0851.Name = "Pnl_Dmy0851"
        Me.Pnl_Dmy0851.Size = New System.Drawing.Size(89, 20)
        Me.Pnl_Dmy0851.TabIndex = 178
        '
        'Lbl_Dmy0851
        '
        Me.Lbl_Dmy0851.AutoSize = True
        Me.Lbl_Dmy0851.Location = New System.Drawing.Point(25, 3)
        Me.Lbl_Dmy0851.Name = "Lbl_Dmy0851"
        Me.Lbl_Dmy0851.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_Dmy0851.TabIndex = 4
        Me.Lbl_Dmy0851.Text = "載荷重"
        '
        'Tab_P083
        '
        Me.Tab_P083.Controls.Add(Me.Bt_Help0803)
        Me.Tab_P083.Controls.Add(Me.GroupBox5)
        Me.Tab_P083.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P083.Name = "Tab_P083"
        Me.Tab_P083.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P083.TabIndex = 3
        Me.Tab_P083.Text = "その他"
        Me.Tab_P083.UseVisualStyleBackColor = True
        '
        'Bt_Help0803
        '
        Me.Bt_Help0803.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0803.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0803.Name = "Bt_Help0803"
        Me.Bt_Help0803.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0803.TabIndex = 21
        Me.Bt_Help0803.Text = "ヘルプ"
        Me.Bt_Help0803.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Op_gm0004)
        Me.GroupBox5.Controls.Add(Me.Op_gm0003)
        Me.GroupBox5.Location = New System.Drawing.Point(50, 43)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(218, 60)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "桁丸め"
        '
        'Op_gm0004
        '
        Me.Op_gm0004.AutoSize = True
        Me.Op_gm0004.Location = New System.Drawing.Point(15, 35)
        Me.Op_gm0004.Name = "Op_gm0004"
        Me.Op_gm0004.Size = New System.Drawing.Size(171, 16)
        Me.Op_gm0004.TabIndex = 1
        Me.Op_gm0004.TabStop = True
        Me.Op_gm0004.Text = "四捨五入（JIS Z8401 規則B）"
        Me.Op_gm0004.UseVisualStyleBackColor = True
        '
        'Op_gm0003
        '
        Me.Op_gm0003.AutoSize = True
        Me.Op_gm0003.Location = New System.Drawing.Point(15, 15)
        Me.Op_gm0003.Name = "Op_gm0003"
        Me.Op_gm0003.Size = New System.Drawing.Size(171, 16)
        Me.Op_gm0003.TabIndex = 0
        Me.Op_gm0003.TabStop = True
        Me.Op_gm0003.Text = "五捨五入（JIS Z8401 規則A）"
        Me.Op_gm0003.UseVisualStyleBackColor = True
        '
        'Tab_C009
        '
        Me.Tab_C009.Controls.Add(Me.Tab_P090)
        Me.Tab_C009.Controls.Add(Me.Tab_P091)
        Me.Tab_C009.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C009.Location = New System.Drawing.Point(261, 181)
        Me.Tab_C009.Name = "Tab_C009"
        Me.Tab_C009.SelectedIndex = 0
        Me.Tab_C009.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C009.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C009.TabIndex = 9
        '
        'Tab_P090
        '
        Me.Tab_P090.Controls.Add(Me.Bt_Help0900)
        Me.Tab_P090.Controls.Add(Me.GroupBox31)
        Me.Tab_P090.Controls.Add(Me.GroupBox21)
        Me.Tab_P090.Controls.Add(Me.Pic_gm0900)
        Me.Tab_P090.Controls.Add(Me.Pic_gm0911)
        Me.Tab_P090.Controls.Add(Me.Pic_gm0910)
        Me.Tab_P090.Controls.Add(Me.Pic_gm0902)
        Me.Tab_P090.Controls.Add(Me.Pic_gm0901)
        Me.Tab_P090.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P090.Name = "Tab_P090"
        Me.Tab_P090.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P090.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P090.TabIndex = 0
        Me.Tab_P090.Text = "計算条件"
        Me.Tab_P090.UseVisualStyleBackColor = True
        '
        'Bt_Help0900
        '
        Me.Bt_Help0900.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0900.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0900.Name = "Bt_Help0900"
        Me.Bt_Help0900.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0900.TabIndex = 38
        Me.Bt_Help0900.Text = "ヘルプ"
        Me.Bt_Help0900.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.Op_gm0006)
        Me.GroupBox31.Controls.Add(Me.Op_gm0005)
        Me.GroupBox31.Location = New System.Drawing.Point(421, 207)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(170, 60)
        Me.GroupBox31.TabIndex = 1
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "移動荷重の載荷方法"
        '
        'Op_gm0006
        '
        Me.Op_gm0006.AutoSize = True
        Me.Op_gm0006.Location = New System.Drawing.Point(25, 35)
        Me.Op_gm0006.Name = "Op_gm0006"
        Me.Op_gm0006.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0006.TabIndex = 1
        Me.Op_gm0006.TabStop = True
        Me.Op_gm0006.Text = "パターン２"
        Me.Op_gm0006.UseVisualStyleBackColor = True
        '
        'Op_gm0005
        '
        Me.Op_gm0005.AutoSize = True
        Me.Op_gm0005.Location = New System.Drawing.Point(25, 15)
        Me.Op_gm0005.Name = "Op_gm0005"
        Me.Op_gm0005.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0005.TabIndex = 0
        Me.Op_gm0005.TabStop = True
        Me.Op_gm0005.Text = "パターン１"
        Me.Op_gm0005.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Op_gm0016)
        Me.GroupBox21.Controls.Add(Me.Op_gm0015)
        Me.GroupBox21.Controls.Add(Me.Op_gm0014)
        Me.GroupBox21.Location = New System.Drawing.Point(164, 207)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(170, 82)
        Me.GroupBox21.TabIndex = 0
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "影響線の使用方法"
        '
        'Op_gm0016
        '
        Me.Op_gm0016.AutoSize = True
        Me.Op_gm0016.Location = New System.Drawing.Point(25, 55)
        Me.Op_gm0016.Name = "Op_gm0016"
        Me.Op_gm0016.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0016.TabIndex = 2
        Me.Op_gm0016.TabStop = True
        Me.Op_gm0016.Text = "パターン３"
        Me.Op_gm0016.UseVisualStyleBackColor = True
        '
        'Op_gm0015
        '
        Me.Op_gm0015.AutoSize = True
        Me.Op_gm0015.Location = New System.Drawing.Point(25, 35)
        Me.Op_gm0015.Name = "Op_gm0015"
        Me.Op_gm0015.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0015.TabIndex = 1
        Me.Op_gm0015.TabStop = True
        Me.Op_gm0015.Text = "パターン２"
        Me.Op_gm0015.UseVisualStyleBackColor = True
        '
        'Op_gm0014
        '
        Me.Op_gm0014.AutoSize = True
        Me.Op_gm0014.Location = New System.Drawing.Point(25, 15)
        Me.Op_gm0014.Name = "Op_gm0014"
        Me.Op_gm0014.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm0014.TabIndex = 0
        Me.Op_gm0014.TabStop = True
        Me.Op_gm0014.Text = "パターン１"
        Me.Op_gm0014.UseVisualStyleBackColor = True
        '
        'Pic_gm0900
        '
        Me.Pic_gm0900.Image = CType(resources.GetObject("Pic_gm0900.Image"), System.Drawing.Image)
        Me.Pic_gm0900.Location = New System.Drawing.Point(84, 34)
        Me.Pic_gm0900.Name = "Pic_gm0900"
        Me.Pic_gm0900.Size = New System.Drawing.Size(612, 131)
        Me.Pic_gm0900.TabIndex = 19
        Me.Pic_gm0900.TabStop = False
        '
        'Pic_gm0911
        '
        Me.Pic_gm0911.Image = CType(resources.GetObject("Pic_gm0911.Image"), System.Drawing.Image)
        Me.Pic_gm0911.Location = New System.Drawing.Point(84, 34)
        Me.Pic_gm0911.Name = "Pic_gm0911"
        Me.Pic_gm0911.Size = New System.Drawing.Size(612, 131)
        Me.Pic_gm0911.TabIndex = 23
        Me.Pic_gm0911.TabStop = False
        '
        'Pic_gm0910
        '
        Me.Pic_gm0910.Image = CType(resources.GetObject("Pic_gm0910.Image"), System.Drawing.Image)
        Me.Pic_gm0910.Location = New System.Drawing.Point(84, 34)
        Me.Pic_gm0910.Name = "Pic_gm0910"
        Me.Pic_gm0910.Size = New System.Drawing.Size(612, 131)
        Me.Pic_gm0910.TabIndex = 22
        Me.Pic_gm0910.TabStop = False
        '
        'Pic_gm0902
        '
        Me.Pic_gm0902.Image = CType(resources.GetObject("Pic_gm0902.Image"), System.Drawing.Image)
        Me.Pic_gm0902.Location = New System.Drawing.Point(84, 34)
        Me.Pic_gm0902.Name = "Pic_gm0902"
        Me.Pic_gm0902.Size = New System.Drawing.Size(612, 131)
        Me.Pic_gm0902.TabIndex = 21
        Me.Pic_gm0902.TabStop = False
        '
        'Pic_gm0901
        '
        Me.Pic_gm0901.Image = CType(resources.GetObject("Pic_gm0901.Image"), System.Drawing.Image)
        Me.Pic_gm0901.Location = New System.Drawing.Point(84, 34)
        Me.Pic_gm0901.Name = "Pic_gm0901"
        Me.Pic_gm0901.Size = New System.Drawing.Size(612, 131)
        Me.Pic_gm0901.TabIndex = 20
        Me.Pic_gm0901.TabStop = False
        '
        'Tab_P091
        '
        Me.Tab_P091.Controls.Add(Me.Bt_Help0901)
        Me.Tab_P091.Controls.Add(Me.Label140)
        Me.Tab_P091.Controls.Add(Me.Label139)
        Me.Tab_P091.Controls.Add(Me.Label138)
        Me.Tab_P091.Controls.Add(Me.Label137)
        Me.Tab_P091.Controls.Add(Me.Label136)
        Me.Tab_P091.Controls.Add(Me.Label135)
        Me.Tab_P091.Controls.Add(Me.Op_gm0901)
        Me.Tab_P091.Controls.Add(Me.Op_gm0900)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0963)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0962)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0961)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0960)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0953)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0952)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0951)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0950)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0941)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0940)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0931)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0930)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0921)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0920)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0911)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0910)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0901)
        Me.Tab_P091.Controls.Add(Me.Bt_gm0900)
        Me.Tab_P091.Controls.Add(Me.Cmb_gm0905)
        Me.Tab_P091.Controls.Add(Me.Cmb_gm0904)
        Me.Tab_P091.Controls.Add(Me.Cmb_gm0903)
        Me.Tab_P091.Controls.Add(Me.Cmb_gm0902)
        Me.Tab_P091.Controls.Add(Me.Cmb_gm0901)
        Me.Tab_P091.Controls.Add(Me.Cmb_gm0900)
        Me.Tab_P091.Controls.Add(Me.Pic_gm0100)
        Me.Tab_P091.Controls.Add(Me.Sb_V_gm10)
        Me.Tab_P091.Controls.Add(Me.Sb_H_gm10)
        Me.Tab_P091.Controls.Add(Me.GridofTKPos)
        Me.Tab_P091.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P091.Name = "Tab_P091"
        Me.Tab_P091.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P091.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P091.TabIndex = 1
        Me.Tab_P091.Text = "計算結果"
        Me.Tab_P091.UseVisualStyleBackColor = True
        '
        'Bt_Help0901
        '
        Me.Bt_Help0901.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0901.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0901.Name = "Bt_Help0901"
        Me.Bt_Help0901.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0901.TabIndex = 37
        Me.Bt_Help0901.Text = "ヘルプ"
        Me.Bt_Help0901.UseVisualStyleBackColor = True
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(369, 43)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(53, 12)
        Me.Label140.TabIndex = 36
        Me.Label140.Text = "移動荷重"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(373, 23)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(41, 12)
        Me.Label139.TabIndex = 35
        Me.Label139.Text = "着目点"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(200, 44)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(29, 12)
        Me.Label138.TabIndex = 34
        Me.Label138.Text = "方向"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(201, 23)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(29, 12)
        Me.Label137.TabIndex = 33
        Me.Label137.Text = "符号"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(18, 44)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(41, 12)
        Me.Label136.TabIndex = 32
        Me.Label136.Text = "断面力"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(18, 22)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(41, 12)
        Me.Label135.TabIndex = 31
        Me.Label135.Text = "桁種類"
        '
        'Op_gm0901
        '
        Me.Op_gm0901.Appearance = System.Windows.Forms.Appearance.Button
        Me.Op_gm0901.Location = New System.Drawing.Point(617, 100)
        Me.Op_gm0901.Name = "Op_gm0901"
        Me.Op_gm0901.Size = New System.Drawing.Size(133, 33)
        Me.Op_gm0901.TabIndex = 24
        Me.Op_gm0901.TabStop = True
        Me.Op_gm0901.Text = "縮　小"
        Me.Op_gm0901.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Op_gm0901.UseVisualStyleBackColor = True
        '
        'Op_gm0900
        '
        Me.Op_gm0900.Appearance = System.Windows.Forms.Appearance.Button
        Me.Op_gm0900.Location = New System.Drawing.Point(617, 64)
        Me.Op_gm0900.Name = "Op_gm0900"
        Me.Op_gm0900.Size = New System.Drawing.Size(133, 33)
        Me.Op_gm0900.TabIndex = 23
        Me.Op_gm0900.TabStop = True
        Me.Op_gm0900.Text = "拡　大"
        Me.Op_gm0900.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Op_gm0900.UseVisualStyleBackColor = True
        '
        'Bt_gm0963
        '
        Me.Bt_gm0963.Location = New System.Drawing.Point(716, 41)
        Me.Bt_gm0963.Name = "Bt_gm0963"
        Me.Bt_gm0963.Size = New System.Drawing.Size(34, 20)
        Me.Bt_gm0963.TabIndex = 21
        Me.Bt_gm0963.Text = ">>"
        Me.Bt_gm0963.UseVisualStyleBackColor = True
        '
        'Bt_gm0962
        '
        Me.Bt_gm0962.Location = New System.Drawing.Point(683, 41)
        Me.Bt_gm0962.Name = "Bt_gm0962"
        Me.Bt_gm0962.Size = New System.Drawing.Size(34, 20)
        Me.Bt_gm0962.TabIndex = 20
        Me.Bt_gm0962.Text = ">"
        Me.Bt_gm0962.UseVisualStyleBackColor = True
        '
        'Bt_gm0961
        '
        Me.Bt_gm0961.Location = New System.Drawing.Point(650, 41)
        Me.Bt_gm0961.Name = "Bt_gm0961"
        Me.Bt_gm0961.Size = New System.Drawing.Size(34, 20)
        Me.Bt_gm0961.TabIndex = 19
        Me.Bt_gm0961.Text = "<"
        Me.Bt_gm0961.UseVisualStyleBackColor = True
        '
        'Bt_gm0960
        '
        Me.Bt_gm0960.Location = New System.Drawing.Point(617, 41)
        Me.Bt_gm0960.Name = "Bt_gm0960"
        Me.Bt_gm0960.Size = New System.Drawing.Size(34, 20)
        Me.Bt_gm0960.TabIndex = 18
        Me.Bt_gm0960.Text = "<<"
        Me.Bt_gm0960.UseVisualStyleBackColor = True
        '
        'Bt_gm0953
        '
        Me.Bt_gm0953.Location = New System.Drawing.Point(716, 19)
        Me.Bt_gm0953.Name = "Bt_gm0953"
        Me.Bt_gm0953.Size = New System.Drawing.Size(34, 20)
        Me.Bt_gm0953.TabIndex = 16
        Me.Bt_gm0953.Text = ">>"
        Me.Bt_gm0953.UseVisualStyleBackColor = True
        '
        'Bt_gm0952
        '
        Me.Bt_gm0952.Location = New System.Drawing.Point(683, 19)
        Me.Bt_gm0952.Name = "Bt_gm0952"
        Me.Bt_gm0952.Size = New System.Drawing.Size(34, 20)
        Me.Bt_gm0952.TabIndex = 15
        Me.Bt_gm0952.Text = ">"
        Me.Bt_gm0952.UseVisualStyleBackColor = True
        '
        'Bt_gm0951
        '
        Me.Bt_gm0951.Location = New System.Drawing.Point(650, 19)
        Me.Bt_gm0951.Name = "Bt_gm0951"
        Me.Bt_gm0951.Size = New System.Drawing.Size(34, 20)
        Me.Bt_gm0951.TabIndex = 14
        Me.Bt_gm0951.Text = "<"
        Me.Bt_gm0951.UseVisualStyleBackColor = True
        '
        'Bt_gm0950
        '
        Me.Bt_gm0950.Location = New System.Drawing.Point(617, 19)
        Me.Bt_gm0950.Name = "Bt_gm0950"
        Me.Bt_gm0950.Size = New System.Drawing.Size(34, 20)
        Me.Bt_gm0950.TabIndex = 13
        Me.Bt_gm0950.Text = "<<"
        Me.Bt_gm0950.UseVisualStyleBackColor = True
        '
        'Bt_gm0941
        '
        Me.Bt_gm0941.Location = New System.Drawing.Point(339, 40)
        Me.Bt_gm0941.Name = "Bt_gm0941"
        Me.Bt_gm0941.Size = New System.Drawing.Size(26, 20)
        Me.Bt_gm0941.TabIndex = 11
        Me.Bt_gm0941.Text = ">"
        Me.Bt_gm0941.UseVisualStyleBackColor = True
        '
        'Bt_gm0940
        '
        Me.Bt_gm0940.Location = New System.Drawing.Point(314, 40)
        Me.Bt_gm0940.Name = "Bt_gm0940"
        Me.Bt_gm0940.Size = New System.Drawing.Size(26, 20)
        Me.Bt_gm0940.TabIndex = 10
        Me.Bt_gm0940.Text = "<"
        Me.Bt_gm0940.UseVisualStyleBackColor = True
        '
        'Bt_gm0931
        '
        Me.Bt_gm0931.Location = New System.Drawing.Point(339, 19)
        Me.Bt_gm0931.Name = "Bt_gm0931"
        Me.Bt_gm0931.Size = New System.Drawing.Size(26, 20)
        Me.Bt_gm0931.TabIndex = 8
        Me.Bt_gm0931.Text = ">"
        Me.Bt_gm0931.UseVisualStyleBackColor = True
        '
        'Bt_gm0930
        '
        Me.Bt_gm0930.Location = New System.Drawing.Point(314, 19)
        Me.Bt_gm0930.Name = "Bt_gm0930"
        Me.Bt_gm0930.Size = New System.Drawing.Size(26, 20)
        Me.Bt_gm0930.TabIndex = 7
        Me.Bt_gm0930.Text = "<"
        Me.Bt_gm0930.UseVisualStyleBackColor = True
        '
        'Bt_gm0921
        '
        Me.Bt_gm0921.Location = New System.Drawing.Point(169, 40)
        Me.Bt_gm0921.Name = "Bt_gm0921"
        Me.Bt_gm0921.Size = New System.Drawing.Size(26, 20)
        Me.Bt_gm0921.TabIndex = 5
        Me.Bt_gm0921.Text = ">"
        Me.Bt_gm0921.UseVisualStyleBackColor = True
        '
        'Bt_gm0920
        '
        Me.Bt_gm0920.Location = New System.Drawing.Point(144, 40)
        Me.Bt_gm0920.Name = "Bt_gm0920"
        Me.Bt_gm0920.Size = New System.Drawing.Size(26, 20)
        Me.Bt_gm0920.TabIndex = 4
        Me.Bt_gm0920.Text = "<"
        Me.Bt_gm0920.UseVisualStyleBackColor = True
        '
        'Bt_gm0911
        '
        Me.Bt_gm0911.Location = New System.Drawing.Point(169, 19)
        Me.Bt_gm0911.Name = "Bt_gm0911"
        Me.Bt_gm0911.Size = New System.Drawing.Size(26, 20)
        Me.Bt_gm0911.TabIndex = 2
        Me.Bt_gm0911.Text = ">"
        Me.Bt_gm0911.UseVisualStyleBackColor = True
        '
        'Bt_gm0910
        '
        Me.Bt_gm0910.Location = New System.Drawing.Point(144, 19)
        Me.Bt_gm0910.Name = "Bt_gm0910"
        Me.Bt_gm0910.Size = New System.Drawing.Size(26, 20)
        Me.Bt_gm0910.TabIndex = 1
    End Sub
End Class
End Namespace
