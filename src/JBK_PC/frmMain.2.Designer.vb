Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーから必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Gbp_gm004.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic_gm0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0001, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P001.SuspendLayout()
        CType(Me.Pic_gm0002, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Tab_P002.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox67.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Pic_gm0003, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0007, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0006, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0005, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0004, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox75.SuspendLayout()
        Me.Tab_C001.SuspendLayout()
        Me.Tab_P010.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.Tab_P011.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Tab_C002.SuspendLayout()
        Me.Tab_P020.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.Gpb_gm201.SuspendLayout()
        Me.Gpb_gm200.SuspendLayout()
        CType(Me.Pic_gm0010, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P021.SuspendLayout()
        Me.GroupBox79.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        CType(Me.Pic_gm0011, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P022.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.Gpb_gm221.SuspendLayout()
        Me.Gpb_gm223.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.Gpb_gm220.SuspendLayout()
        Me.Gpb_gm222.SuspendLayout()
        CType(Me.Pic_gm0012, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_C003.SuspendLayout()
        Me.Tab_P030.SuspendLayout()
        Me.GroupBox66.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.Pic_gm0020, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.Tab_P031.SuspendLayout()
        CType(Me.Pic_gm0021, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.Tab_P032.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.Gpb_gm300.SuspendLayout()
        Me.Gpb_gm301.SuspendLayout()
        Me.GroupBox65.SuspendLayout()
        CType(Me.Pic_gm0022, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0023, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P033.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.Pic_gm0008, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.Tab_C004.SuspendLayout()
        Me.Tab_P040.SuspendLayout()
        CType(Me.Pic_gm0030, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_C005.SuspendLayout()
        Me.Tab_P050.SuspendLayout()
        Me.GroupBox69.SuspendLayout()
        Me.GroupBox68.SuspendLayout()
        Me.Tab_C006.SuspendLayout()
        Me.Tab_P060.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.Tab_P061.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.Tab_C007.SuspendLayout()
        Me.Tab_P070.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        CType(Me.Pic_gm0070, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_C008.SuspendLayout()
        Me.Tab_P080.SuspendLayout()
        Me.GroupBox70.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox64.SuspendLayout()
        Me.GroupBox63.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.Tab_P081.SuspendLayout()
        Me.GroupBox76.SuspendLayout()
        Me.GroupBox77.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.GroupBox78.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.Panel48.SuspendLayout()
        Me.Gbp_gm800.SuspendLayout()
        Me.GroupBox72.SuspendLayout()
        Me.GroupBox71.SuspendLayout()
        Me.Tab_P082.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox73.SuspendLayout()
        Me.Pnl_Dmy0813.SuspendLayout()
        Me.Pnl_DmyL0806.SuspendLayout()
        Me.Pnl_DmyL0804.SuspendLayout()
        Me.Pnl_DmyL0803.SuspendLayout()
        Me.Pnl_DmyL0805.SuspendLayout()
        Me.Pnl_DmyL0802.SuspendLayout()
        Me.Pnl_DmyL0801.SuspendLayout()
        Me.Pnl_DmyL0800.SuspendLayout()
        Me.Pnl_Dmy0808.SuspendLayout()
        Me.Pnl_Dmy0817.SuspendLayout()
        Me.Pnl_Dmy0818.SuspendLayout()
        Me.Pnl_Dmy0810.SuspendLayout()
        Me.Pnl_Dmy0814.SuspendLayout()
        Me.Pnl_Dmy0816.SuspendLayout()
        Me.Pnl_Dmy0815.SuspendLayout()
        Me.Pnl_Dmy0812.SuspendLayout()
        Me.Pnl_Dmy0811.SuspendLayout()
        Me.Pnl_Dmy0809.SuspendLayout()
        Me.Pnl_Dmy0807.SuspendLayout()
        Me.Pnl_Dmy0806.SuspendLayout()
        Me.Pnl_Dmy0805.SuspendLayout()
        Me.Pnl_Dmy0804.SuspendLayout()
        Me.Pnl_Dmy0803.SuspendLayout()
        Me.Pnl_Dmy0802.SuspendLayout()
        Me.Pnl_Dmy0801.SuspendLayout()
        Me.Pnl_Dmy0800.SuspendLayout()
        Me.GroupBox74.SuspendLayout()
        Me.Pnl_Dmy0862.SuspendLayout()
        Me.Pnl_Dmy0850.SuspendLayout()
        Me.Pnl_DmyL0853.SuspendLayout()
        Me.Pnl_DmyL0852.SuspendLayout()
        Me.Pnl_DmyL0851.SuspendLayout()
        Me.Pnl_DmyL0850.SuspendLayout()
        Me.Pnl_Dmy0857.SuspendLayout()
        Me.Pnl_Dmy0866.SuspendLayout()
        Me.Pnl_Dmy0867.SuspendLayout()
        Me.Pnl_Dmy0859.SuspendLayout()
        Me.Pnl_Dmy0863.SuspendLayout()
        Me.Pnl_Dmy0865.SuspendLayout()
        Me.Pnl_Dmy0864.SuspendLayout()
        Me.Pnl_Dmy0861.SuspendLayout()
        Me.Pnl_Dmy0860.SuspendLayout()
        Me.Pnl_Dmy0858.SuspendLayout()
        Me.Pnl_Dmy0856.SuspendLayout()
        Me.Pnl_Dmy0855.SuspendLayout()
        Me.Pnl_Dmy0854.SuspendLayout()
        Me.Pnl_Dmy0853.SuspendLayout()
        Me.Pnl_Dmy0852.SuspendLayout()
        Me.Pnl_Dmy0851.SuspendLayout()
        Me.Tab_P083.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Tab_C009.SuspendLayout()
        Me.Tab_P090.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.Pic_gm0900, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0911, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0910, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0902, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm0901, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P091.SuspendLayout()
        CType(Me.Pic_gm0100, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_C010.SuspendLayout()
        Me.Tab_P100.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.Tab_P101.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.Tab_P102.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.GridofHoro1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofHoro0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofHoroLen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofTKNum3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofTKNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofPil_Mode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofCmby0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofCmby1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofCombi0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofCombi1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofGLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofUkSKj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofTKNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofTKNum0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofPile1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofPile0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofDoso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofKuiSun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofFsk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofT_Horo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofT_Horo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofT_Horo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofT_Horo0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofTKList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofDMN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofTKPos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tab_C000
        '
        Me.Tab_C000.Controls.Add(Me.Tab_P000)
        Me.Tab_C000.Controls.Add(Me.Tab_P001)
        Me.Tab_C000.Controls.Add(Me.Tab_P002)
        Me.Tab_C000.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C000.Location = New System.Drawing.Point(12, 539)
        Me.Tab_C000.Name = "Tab_C000"
        Me.Tab_C000.SelectedIndex = 0
        Me.Tab_C000.Size = New System.Drawing.Size(781, 453)
        Me.Tab_C000.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C000.TabIndex = 0
        '
        'Tab_P000
        '
        Me.Tab_P000.BackColor = System.Drawing.Color.Transparent
        Me.Tab_P000.Controls.Add(Me.Bt_Help0000)
        Me.Tab_P000.Controls.Add(Me.Gbp_gm004)
        Me.Tab_P000.Controls.Add(Me.GroupBox8)
        Me.Tab_P000.Controls.Add(Me.GroupBox2)
        Me.Tab_P000.Controls.Add(Me.GroupBox6)
        Me.Tab_P000.Controls.Add(Me.GroupBox1)
        Me.Tab_P000.Controls.Add(Me.Pic_gm0000)
        Me.Tab_P000.Controls.Add(Me.Pic_gm0001)
        Me.Tab_P000.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P000.Name = "Tab_P000"
        Me.Tab_P000.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P000.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P000.TabIndex = 0
        Me.Tab_P000.Text = "条件その１"
        Me.Tab_P000.UseVisualStyleBackColor = True
        '
        'Bt_Help0000
        '
        Me.Bt_Help0000.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0000.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0000.Name = "Bt_Help0000"
        Me.Bt_Help0000.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0000.TabIndex = 17
        Me.Bt_Help0000.Text = "ヘルプ"
        Me.Bt_Help0000.UseVisualStyleBackColor = True
        '
        'Gbp_gm004
        '
        Me.Gbp_gm004.Controls.Add(Me.Label10)
        Me.Gbp_gm004.Controls.Add(Me.Label11)
        Me.Gbp_gm004.Controls.Add(Me.Txt_gm0005)
        Me.Gbp_gm004.Controls.Add(Me.Label7)
        Me.Gbp_gm004.Controls.Add(Me.Label8)
        Me.Gbp_gm004.Controls.Add(Me.Txt_gm0004)
        Me.Gbp_gm004.Controls.Add(Me.Label5)
        Me.Gbp_gm004.Controls.Add(Me.Label6)
        Me.Gbp_gm004.Controls.Add(Me.Txt_gm0003)
        Me.Gbp_gm004.Controls.Add(Me.Label3)
        Me.Gbp_gm004.Controls.Add(Me.Label4)
        Me.Gbp_gm004.Controls.Add(Me.Txt_gm0002)
        Me.Gbp_gm004.Controls.Add(Me.Label2)
        Me.Gbp_gm004.Controls.Add(Me.Label1)
        Me.Gbp_gm004.Controls.Add(Me.Txt_gm0001)
        Me.Gbp_gm004.Location = New System.Drawing.Point(23, 166)
        Me.Gbp_gm004.Name = "Gbp_gm004"
        Me.Gbp_gm004.Size = New System.Drawing.Size(337, 109)
        Me.Gbp_gm004.TabIndex = 3
        Me.Gbp_gm004.TabStop = False
        Me.Gbp_gm004.Text = "上部工形状"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(266, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 12)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "(m)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(34, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "渡版幅"
        '
        'Txt_gm0005
        '
        Me.Txt_gm0005.Location = New System.Drawing.Point(182, 98)
        Me.Txt_gm0005.Name = "Txt_gm0005"
        Me.Txt_gm0005.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0005.TabIndex = 4
        Me.Txt_gm0005.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(266, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "(m)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(34, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "上部工下端高"
        '
        'Txt_gm0004
        '
        Me.Txt_gm0004.Location = New System.Drawing.Point(182, 78)
        Me.Txt_gm0004.Name = "Txt_gm0004"
        Me.Txt_gm0004.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0004.TabIndex = 3
        Me.Txt_gm0004.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(266, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "(m)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(34, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "上部工天端高"
        '
        'Txt_gm0003
        '
        Me.Txt_gm0003.Location = New System.Drawing.Point(182, 58)
        Me.Txt_gm0003.Name = "Txt_gm0003"
        Me.Txt_gm0003.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0003.TabIndex = 2
        Me.Txt_gm0003.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(266, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "(m)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(34, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "幅"
        '
        'Txt_gm0002
        '
        Me.Txt_gm0002.Location = New System.Drawing.Point(182, 38)
        Me.Txt_gm0002.Name = "Txt_gm0002"
        Me.Txt_gm0002.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0002.TabIndex = 1
        Me.Txt_gm0002.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(266, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "(m)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "延長"
        '
        'Txt_gm0001
        '
        Me.Txt_gm0001.Location = New System.Drawing.Point(182, 18)
        Me.Txt_gm0001.Name = "Txt_gm0001"
        Me.Txt_gm0001.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0001.TabIndex = 0
        Me.Txt_gm0001.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Op_gm0011)
        Me.GroupBox8.Controls.Add(Me.Op_gm0010)
        Me.GroupBox8.Location = New System.Drawing.Point(23, 85)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(155, 60)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "受梁の設置方向"
        '
        'Op_gm0011
        '
        Me.Op_gm0011.AutoSize = True
        Me.Op_gm0011.Location = New System.Drawing.Point(25, 35)
        Me.Op_gm0011.Name = "Op_gm0011"
        Me.Op_gm0011.Size = New System.Drawing.Size(95, 16)
        Me.Op_gm0011.TabIndex = 1
        Me.Op_gm0011.TabStop = True
        Me.Op_gm0011.Text = "法線平行方向"
        Me.Op_gm0011.UseVisualStyleBackColor = True
        '
        'Op_gm0010
        '
        Me.Op_gm0010.AutoSize = True
        Me.Op_gm0010.Location = New System.Drawing.Point(25, 15)
        Me.Op_gm0010.Name = "Op_gm0010"
        Me.Op_gm0010.Size = New System.Drawing.Size(95, 16)
        Me.Op_gm0010.TabIndex = 0
        Me.Op_gm0010.TabStop = True
        Me.Op_gm0010.Text = "法線直角方向"
        Me.Op_gm0010.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Op_gm0002)
        Me.GroupBox2.Controls.Add(Me.Op_gm0001)
        Me.GroupBox2.Location = New System.Drawing.Point(190, 85)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(170, 60)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検討方向"
        '
        'Op_gm0002
        '
        Me.Op_gm0002.AutoSize = True
        Me.Op_gm0002.Location = New System.Drawing.Point(25, 15)
        Me.Op_gm0002.Name = "Op_gm0002"
        Me.Op_gm0002.Size = New System.Drawing.Size(95, 16)
        Me.Op_gm0002.TabIndex = 0
        Me.Op_gm0002.TabStop = True
        Me.Op_gm0002.Text = "法線直角方向"
        Me.Op_gm0002.UseVisualStyleBackColor = True
        '
        'Op_gm0001
        '
        Me.Op_gm0001.AutoSize = True
        Me.Op_gm0001.Location = New System.Drawing.Point(25, 35)
        Me.Op_gm0001.Name = "Op_gm0001"
        Me.Op_gm0001.Size = New System.Drawing.Size(95, 16)
        Me.Op_gm0001.TabIndex = 1
        Me.Op_gm0001.TabStop = True
        Me.Op_gm0001.Text = "法線平行方向"
        Me.Op_gm0001.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Txt_gm0009)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Txt_gm0008)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Txt_gm0007)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Txt_gm0006)
        Me.GroupBox6.Location = New System.Drawing.Point(23, 302)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(337, 109)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "地表面の設定"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(266, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(22, 12)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "(m)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(34, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 12)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "法勾配終点位置"
        '
        'Txt_gm0009
        '
        Me.Txt_gm0009.Location = New System.Drawing.Point(182, 78)
        Me.Txt_gm0009.Name = "Txt_gm0009"
        Me.Txt_gm0009.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0009.TabIndex = 3
        Me.Txt_gm0009.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(266, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 12)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "(m)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(34, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 12)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "法勾配開始位置"
        '
        'Txt_gm0008
        '
        Me.Txt_gm0008.Location = New System.Drawing.Point(182, 58)
        Me.Txt_gm0008.Name = "Txt_gm0008"
        Me.Txt_gm0008.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0008.TabIndex = 2
        Me.Txt_gm0008.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(266, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 12)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "(m)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(34, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 12)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "設計水深　背面"
        '
        'Txt_gm0007
        '
        Me.Txt_gm0007.Location = New System.Drawing.Point(182, 38)
        Me.Txt_gm0007.Name = "Txt_gm0007"
        Me.Txt_gm0007.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0007.TabIndex = 1
        Me.Txt_gm0007.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(266, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 12)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "(m)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(34, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 12)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "設計水深　前面"
        '
        'Txt_gm0006
        '
        Me.Txt_gm0006.Location = New System.Drawing.Point(182, 18)
        Me.Txt_gm0006.Name = "Txt_gm0006"
        Me.Txt_gm0006.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0006.TabIndex = 0
        Me.Txt_gm0006.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Txt_gm0000)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(337, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "業務名称　（半角６０文字まで）"
        '
        'Txt_gm0000
        '
        Me.Txt_gm0000.Location = New System.Drawing.Point(10, 18)
        Me.Txt_gm0000.Name = "Txt_gm0000"
        Me.Txt_gm0000.Size = New System.Drawing.Size(310, 19)
        Me.Txt_gm0000.TabIndex = 0
        '
        'Pic_gm0000
        '
        Me.Pic_gm0000.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0000.Image = CType(resources.GetObject("Pic_gm0000.Image"), System.Drawing.Image)
        Me.Pic_gm0000.Location = New System.Drawing.Point(384, 24)
        Me.Pic_gm0000.Name = "Pic_gm0000"
        Me.Pic_gm0000.Size = New System.Drawing.Size(360, 387)
        Me.Pic_gm0000.TabIndex = 15
        Me.Pic_gm0000.TabStop = False
        '
        'Pic_gm0001
        '
        Me.Pic_gm0001.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0001.Image = CType(resources.GetObject("Pic_gm0001.Image"), System.Drawing.Image)
        Me.Pic_gm0001.Location = New System.Drawing.Point(384, 24)
        Me.Pic_gm0001.Name = "Pic_gm0001"
        Me.Pic_gm0001.Size = New System.Drawing.Size(360, 387)
        Me.Pic_gm0001.TabIndex = 16
        Me.Pic_gm0001.TabStop = False
        '
        'Tab_P001
        '
        Me.Tab_P001.Controls.Add(Me.Bt_Help0001)
        Me.Tab_P001.Controls.Add(Me.Pic_gm0002)
        Me.Tab_P001.Controls.Add(Me.GroupBox7)
        Me.Tab_P001.Controls.Add(Me.GroupBox9)
        Me.Tab_P001.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P001.Name = "Tab_P001"
        Me.Tab_P001.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P001.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P001.TabIndex = 1
        Me.Tab_P001.Text = "条件その２"
        Me.Tab_P001.UseVisualStyleBackColor = True
        '
        'Bt_Help0001
        '
        Me.Bt_Help0001.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0001.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0001.Name = "Bt_Help0001"
        Me.Bt_Help0001.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0001.TabIndex = 18
        Me.Bt_Help0001.Text = "ヘルプ"
        Me.Bt_Help0001.UseVisualStyleBackColor = True
        '
        'Pic_gm0002
        '
        Me.Pic_gm0002.BackColor = System.Drawing.Color.Black
        Me.Pic_gm0002.Location = New System.Drawing.Point(384, 24)
        Me.Pic_gm0002.Name = "Pic_gm0002"
        Me.Pic_gm0002.Size = New System.Drawing.Size(360, 387)
        Me.Pic_gm0002.TabIndex = 8
        Me.Pic_gm0002.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Txt_gm0011)
        Me.GroupBox7.Controls.Add(Me.Txt_gm0010)
        Me.GroupBox7.Controls.Add(Me.GridofPile1)
        Me.GroupBox7.Controls.Add(Me.GridofPile0)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Location = New System.Drawing.Point(33, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(337, 235)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "杭配置位置"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(43, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 12)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "法線直角方向の杭の列数（本）"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(43, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(160, 12)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "法線平行方向の杭の列数（本）"
        '
        'Txt_gm0011
        '
        Me.Txt_gm0011.Location = New System.Drawing.Point(222, 45)
        Me.Txt_gm0011.Name = "Txt_gm0011"
        Me.Txt_gm0011.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0011.TabIndex = 1
        Me.Txt_gm0011.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm0010
        '
        Me.Txt_gm0010.Location = New System.Drawing.Point(222, 24)
        Me.Txt_gm0010.Name = "Txt_gm0010"
        Me.Txt_gm0010.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0010.TabIndex = 0
        Me.Txt_gm0010.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(169, 89)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "法線直角方向"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(7, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 12)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "法線平行方向"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Cmb_gm0011)
        Me.GroupBox9.Controls.Add(Me.Cmb_gm0010)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label25)
        Me.GroupBox9.Location = New System.Drawing.Point(33, 291)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(337, 93)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "計算検討箇所"
        '
        'Cmb_gm0011
        '
        Me.Cmb_gm0011.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0011.FormattingEnabled = True
        Me.Cmb_gm0011.Location = New System.Drawing.Point(112, 53)
        Me.Cmb_gm0011.Name = "Cmb_gm0011"
        Me.Cmb_gm0011.Size = New System.Drawing.Size(210, 20)
        Me.Cmb_gm0011.TabIndex = 1
        '
        'Cmb_gm0010
        '
        Me.Cmb_gm0010.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0010.FormattingEnabled = True
        Me.Cmb_gm0010.Location = New System.Drawing.Point(112, 23)
        Me.Cmb_gm0010.Name = "Cmb_gm0010"
        Me.Cmb_gm0010.Size = New System.Drawing.Size(210, 20)
        Me.Cmb_gm0010.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(20, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 24)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "法線直角方向の検討位置"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(20, 23)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 24)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "法線平行方向の検討位置"
        '
        'Tab_P002
        '
        Me.Tab_P002.Controls.Add(Me.Bt_Help0002)
        Me.Tab_P002.Controls.Add(Me.GroupBox11)
        Me.Tab_P002.Controls.Add(Me.GroupBox36)
        Me.Tab_P002.Controls.Add(Me.GroupBox4)
        Me.Tab_P002.Controls.Add(Me.GroupBox3)
        Me.Tab_P002.Controls.Add(Me.Pic_gm0003)
        Me.Tab_P002.Controls.Add(Me.Pic_gm0007)
        Me.Tab_P002.Controls.Add(Me.Pic_gm0006)
        Me.Tab_P002.Controls.Add(Me.Pic_gm0005)
        Me.Tab_P002.Controls.Add(Me.Pic_gm0004)
        Me.Tab_P002.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P002.Name = "Tab_P002"
        Me.Tab_P002.Size = New System.Drawing.Size(773, 425)
        Me.Tab_P002.TabIndex = 2
        Me.Tab_P002.Text = "条件その３"
        Me.Tab_P002.UseVisualStyleBackColor = True
        '
        'Bt_Help0002
        '
        Me.Bt_Help0002.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Help0002.Location = New System.Drawing.Point(727, 1)
        Me.Bt_Help0002.Name = "Bt_Help0002"
        Me.Bt_Help0002.Size = New System.Drawing.Size(45, 18)
        Me.Bt_Help0002.TabIndex = 19
        Me.Bt_Help0002.Text = "ヘルプ"
        Me.Bt_Help0002.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.GroupBox67)
        Me.GroupBox11.Location = New System.Drawing.Point(369, 419)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(337, 101)
        Me.GroupBox11.TabIndex = 17
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "渡版形状"
        '
        'GroupBox67
        '
        Me.GroupBox67.Controls.Add(Me.Label12)
        Me.GroupBox67.Controls.Add(Me.Cmb_gm0002)
        Me.GroupBox67.Controls.Add(Me.Op_gm0009)
        Me.GroupBox67.Controls.Add(Me.Op_gm0008)
        Me.GroupBox67.Location = New System.Drawing.Point(28, 32)
        Me.GroupBox67.Name = "GroupBox67"
        Me.GroupBox67.Size = New System.Drawing.Size(280, 58)
        Me.GroupBox67.TabIndex = 15
        Me.GroupBox67.TabStop = False
        Me.GroupBox67.Text = "渡版の考え方"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(144, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 12)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "渡版の結合条件"
        '
        'Cmb_gm0002
        '
        Me.Cmb_gm0002.FormattingEnabled = True
        Me.Cmb_gm0002.Location = New System.Drawing.Point(146, 32)
        Me.Cmb_gm0002.Name = "Cmb_gm0002"
        Me.Cmb_gm0002.Size = New System.Drawing.Size(106, 20)
        Me.Cmb_gm0002.TabIndex = 14
        '
        'Op_gm0009
        '
        Me.Op_gm0009.AutoSize = True
        Me.Op_gm0009.Location = New System.Drawing.Point(16, 36)
        Me.Op_gm0009.Name = "Op_gm0009"
        Me.Op_gm0009.Size = New System.Drawing.Size(97, 16)
        Me.Op_gm0009.TabIndex = 2
        Me.Op_gm0009.TabStop = True
        Me.Op_gm0009.Text = "部材として計算"
        Me.Op_gm0009.UseVisualStyleBackColor = True
        '
        'Op_gm0008
        '
        Me.Op_gm0008.AutoSize = True
        Me.Op_gm0008.Location = New System.Drawing.Point(16, 18)
        Me.Op_gm0008.Name = "Op_gm0008"
        Me.Op_gm0008.Size = New System.Drawing.Size(97, 16)
        Me.Op_gm0008.TabIndex = 1
        Me.Op_gm0008.TabStop = True
        Me.Op_gm0008.Text = "荷重として計算"
        Me.Op_gm0008.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.GroupBox38)
        Me.GroupBox36.Controls.Add(Me.GroupBox37)
        Me.GroupBox36.Location = New System.Drawing.Point(24, 181)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(337, 229)
        Me.GroupBox36.TabIndex = 2
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "上部工コンクリート諸元"
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.Label124)
        Me.GroupBox38.Controls.Add(Me.Label176)
        Me.GroupBox38.Controls.Add(Me.Txt_gm0020)
        Me.GroupBox38.Controls.Add(Me.Label177)
        Me.GroupBox38.Controls.Add(Me.Label121)
        Me.GroupBox38.Controls.Add(Me.Label122)
        Me.GroupBox38.Controls.Add(Me.Txt_gm0019)
        Me.GroupBox38.Controls.Add(Me.Label123)
        Me.GroupBox38.Controls.Add(Me.Label118)
        Me.GroupBox38.Controls.Add(Me.Label119)
        Me.GroupBox38.Controls.Add(Me.Txt_gm0018)
        Me.GroupBox38.Controls.Add(Me.Label120)
        Me.GroupBox38.Location = New System.Drawing.Point(12, 132)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(314, 91)
        Me.GroupBox38.TabIndex = 1
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "鉄筋"
        '
        'Label124
        '
        Me.Label124.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label124.Location = New System.Drawing.Point(279, 62)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(6, 8)
        Me.Label124.TabIndex = 30
        Me.Label124.Text = "2"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(19, 63)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(53, 12)
        Me.Label176.TabIndex = 28
        Me.Label176.Text = "引張強度"
        '
        'Txt_gm0020
        '
        Me.Txt_gm0020.Location = New System.Drawing.Point(170, 60)
        Me.Txt_gm0020.Name = "Txt_gm0020"
        Me.Txt_gm0020.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0020.TabIndex = 2
        Me.Txt_gm0020.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(244, 66)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(49, 12)
        Me.Label177.TabIndex = 29
        Me.Label177.Text = "(N/mm )"
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label121.Location = New System.Drawing.Point(279, 41)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(6, 8)
        Me.Label121.TabIndex = 26
        Me.Label121.Text = "2"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(19, 42)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(77, 12)
        Me.Label122.TabIndex = 24
        Me.Label122.Text = "引張降伏強度"
        '
        'Txt_gm0019
        '
        Me.Txt_gm0019.Location = New System.Drawing.Point(170, 39)
        Me.Txt_gm0019.Name = "Txt_gm0019"
        Me.Txt_gm0019.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0019.TabIndex = 1
        Me.Txt_gm0019.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(244, 45)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(49, 12)
        Me.Label123.TabIndex = 25
        Me.Label123.Text = "(N/mm )"
        '
        'Label118
        '
        Me.Label118.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label118.Location = New System.Drawing.Point(285, 20)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(6, 8)
        Me.Label118.TabIndex = 22
        Me.Label118.Text = "2"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(19, 21)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(57, 12)
        Me.Label119.TabIndex = 20
        Me.Label119.Text = "ヤング係数"
        '
        'Txt_gm0018
        '
        Me.Txt_gm0018.Location = New System.Drawing.Point(170, 18)
        Me.Txt_gm0018.Name = "Txt_gm0018"
        Me.Txt_gm0018.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0018.TabIndex = 0
        Me.Txt_gm0018.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(244, 24)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(55, 12)
        Me.Label120.TabIndex = 21
        Me.Label120.Text = "(kN/mm )"
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.Label297)
        Me.GroupBox37.Controls.Add(Me.Label296)
        Me.GroupBox37.Controls.Add(Me.Label185)
        Me.GroupBox37.Controls.Add(Me.Txt_gm0025)
        Me.GroupBox37.Controls.Add(Me.Label163)
        Me.GroupBox37.Controls.Add(Me.Label59)
        Me.GroupBox37.Controls.Add(Me.Label62)
        Me.GroupBox37.Controls.Add(Me.Txt_gm0024)
        Me.GroupBox37.Controls.Add(Me.Label162)
        Me.GroupBox37.Controls.Add(Me.Label115)
        Me.GroupBox37.Controls.Add(Me.Label116)
        Me.GroupBox37.Controls.Add(Me.Txt_gm0017)
        Me.GroupBox37.Controls.Add(Me.Label117)
        Me.GroupBox37.Controls.Add(Me.Label114)
        Me.GroupBox37.Controls.Add(Me.Label112)
        Me.GroupBox37.Controls.Add(Me.Txt_gm0016)
        Me.GroupBox37.Controls.Add(Me.Label113)
        Me.GroupBox37.Location = New System.Drawing.Point(12, 19)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(314, 110)
        Me.GroupBox37.TabIndex = 0
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "コンクリート"
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.Location = New System.Drawing.Point(136, 85)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(29, 12)
        Me.Label297.TabIndex = 27
        Me.Label297.Text = "主桁"
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Location = New System.Drawing.Point(21, 84)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(99, 12)
        Me.Label296.TabIndex = 26
        Me.Label296.Text = "粗骨材の最大寸法"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(246, 84)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(31, 12)
        Me.Label185.TabIndex = 25
        Me.Label185.Text = "(mm)"
        '
        'Txt_gm0025
        '
        Me.Txt_gm0025.Location = New System.Drawing.Point(170, 81)
        Me.Txt_gm0025.Name = "Txt_gm0025"
        Me.Txt_gm0025.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0025.TabIndex = 3
        Me.Txt_gm0025.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(135, 43)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(29, 12)
        Me.Label163.TabIndex = 23
        Me.Label163.Text = "主桁"
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.Location = New System.Drawing.Point(279, 41)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(6, 8)
        Me.Label59.TabIndex = 22
        Me.Label59.Text = "2"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(135, 22)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(29, 12)
        Me.Label62.TabIndex = 20
        Me.Label62.Text = "受梁"
        '
        'Txt_gm0024
        '
        Me.Txt_gm0024.Location = New System.Drawing.Point(170, 39)
        Me.Txt_gm0024.Name = "Txt_gm0024"
        Me.Txt_gm0024.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0024.TabIndex = 1
        Me.Txt_gm0024.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(244, 45)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(49, 12)
        Me.Label162.TabIndex = 21
        Me.Label162.Text = "(N/mm )"
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label115.Location = New System.Drawing.Point(285, 62)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(6, 8)
        Me.Label115.TabIndex = 18
        Me.Label115.Text = "2"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(19, 63)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(57, 12)
        Me.Label116.TabIndex = 16
        Me.Label116.Text = "ヤング係数"
        '
        'Txt_gm0017
        '
        Me.Txt_gm0017.Location = New System.Drawing.Point(170, 60)
        Me.Txt_gm0017.Name = "Txt_gm0017"
        Me.Txt_gm0017.Size = New System.Drawing.Size(69, 19)
        Me.Txt_gm0017.TabIndex = 2
        Me.Txt_gm0017.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(244, 66)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(55, 12)
        Me.Label117.TabIndex = 17
        Me.Label117.Text = "(kN/mm )"
    End Sub
End Class
End Namespace
