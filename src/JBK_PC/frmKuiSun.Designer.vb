Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKuiSun
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKuiSun))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bt_gm0410 = New System.Windows.Forms.Button()
        Me.Bt_gm0403 = New System.Windows.Forms.Button()
        Me.Bt_gm0402 = New System.Windows.Forms.Button()
        Me.Bt_gm0401 = New System.Windows.Forms.Button()
        Me.Cmb_gm0400 = New System.Windows.Forms.ComboBox()
        Me.Bt_gm0411 = New System.Windows.Forms.Button()
        Me.Bt_gm0400 = New System.Windows.Forms.Button()
        Me.Bt_OK = New System.Windows.Forms.Button()
        Me.Bt_Cancel = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Chk_gm03 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Txt_gm0401 = New System.Windows.Forms.TextBox()
        Me.Txt_gm0400 = New System.Windows.Forms.TextBox()
        Me.Cmb_gm0410 = New System.Windows.Forms.ComboBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Txt_gm0402 = New System.Windows.Forms.TextBox()
        Me.Txt_gm0403 = New System.Windows.Forms.TextBox()
        Me.Cmb_gm0420 = New System.Windows.Forms.ComboBox()
        Me.Cmb_gm0421 = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Txt_gm0405 = New System.Windows.Forms.TextBox()
        Me.Cmb_gm0411 = New System.Windows.Forms.ComboBox()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Txt_gm0404 = New System.Windows.Forms.TextBox()
        Me.Cmb_gm0422 = New System.Windows.Forms.ComboBox()
        Me.Pic_gm001 = New System.Windows.Forms.PictureBox()
        Me.Pic_gm002 = New System.Windows.Forms.PictureBox()
        Me.Pic_gm003 = New System.Windows.Forms.PictureBox()
        Me.Pic_gm004 = New System.Windows.Forms.PictureBox()
        Me.Pic_gm005 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Pic_gm001, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm002, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm003, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm004, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm005, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 454)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(550, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Bt_gm0410)
        Me.Panel1.Controls.Add(Me.Bt_gm0403)
        Me.Panel1.Controls.Add(Me.Bt_gm0402)
        Me.Panel1.Controls.Add(Me.Bt_gm0401)
        Me.Panel1.Controls.Add(Me.Cmb_gm0400)
        Me.Panel1.Controls.Add(Me.Bt_gm0411)
        Me.Panel1.Controls.Add(Me.Bt_gm0400)
        Me.Panel1.Location = New System.Drawing.Point(283, 277)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(248, 87)
        Me.Panel1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 12)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "コピー先"
        '
        'Bt_gm0410
        '
        Me.Bt_gm0410.Location = New System.Drawing.Point(114, 38)
        Me.Bt_gm0410.Name = "Bt_gm0410"
        Me.Bt_gm0410.Size = New System.Drawing.Size(108, 20)
        Me.Bt_gm0410.TabIndex = 5
        Me.Bt_gm0410.Text = "コピー"
        Me.Bt_gm0410.UseVisualStyleBackColor = True
        '
        'Bt_gm0403
        '
        Me.Bt_gm0403.Location = New System.Drawing.Point(88, 38)
        Me.Bt_gm0403.Name = "Bt_gm0403"
        Me.Bt_gm0403.Size = New System.Drawing.Size(27, 20)
        Me.Bt_gm0403.TabIndex = 4
        Me.Bt_gm0403.Text = ">>"
        Me.Bt_gm0403.UseVisualStyleBackColor = True
        '
        'Bt_gm0402
        '
        Me.Bt_gm0402.Location = New System.Drawing.Point(62, 38)
        Me.Bt_gm0402.Name = "Bt_gm0402"
        Me.Bt_gm0402.Size = New System.Drawing.Size(27, 20)
        Me.Bt_gm0402.TabIndex = 3
        Me.Bt_gm0402.Text = ">"
        Me.Bt_gm0402.UseVisualStyleBackColor = True
        '
        'Bt_gm0401
        '
        Me.Bt_gm0401.Location = New System.Drawing.Point(36, 38)
        Me.Bt_gm0401.Name = "Bt_gm0401"
        Me.Bt_gm0401.Size = New System.Drawing.Size(27, 20)
        Me.Bt_gm0401.TabIndex = 2
        Me.Bt_gm0401.Text = "<"
        Me.Bt_gm0401.UseVisualStyleBackColor = True
        '
        'Cmb_gm0400
        '
        Me.Cmb_gm0400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0400.FormattingEnabled = True
        Me.Cmb_gm0400.Location = New System.Drawing.Point(10, 18)
        Me.Cmb_gm0400.Name = "Cmb_gm0400"
        Me.Cmb_gm0400.Size = New System.Drawing.Size(212, 20)
        Me.Cmb_gm0400.TabIndex = 0
        '
        'Bt_gm0411
        '
        Me.Bt_gm0411.Location = New System.Drawing.Point(10, 60)
        Me.Bt_gm0411.Name = "Bt_gm0411"
        Me.Bt_gm0411.Size = New System.Drawing.Size(212, 20)
        Me.Bt_gm0411.TabIndex = 6
        Me.Bt_gm0411.Text = "一括コピー"
        Me.Bt_gm0411.UseVisualStyleBackColor = True
        '
        'Bt_gm0400
        '
        Me.Bt_gm0400.Location = New System.Drawing.Point(10, 38)
        Me.Bt_gm0400.Name = "Bt_gm0400"
        Me.Bt_gm0400.Size = New System.Drawing.Size(27, 20)
        Me.Bt_gm0400.TabIndex = 1
        Me.Bt_gm0400.Text = "<<"
        Me.Bt_gm0400.UseVisualStyleBackColor = True
        '
        'Bt_OK
        '
        Me.Bt_OK.Location = New System.Drawing.Point(362, 416)
        Me.Bt_OK.Name = "Bt_OK"
        Me.Bt_OK.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK.TabIndex = 4
        Me.Bt_OK.Text = "OK"
        Me.Bt_OK.UseVisualStyleBackColor = True
        '
        'Bt_Cancel
        '
        Me.Bt_Cancel.Location = New System.Drawing.Point(452, 416)
        Me.Bt_Cancel.Name = "Bt_Cancel"
        Me.Bt_Cancel.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel.TabIndex = 5
        Me.Bt_Cancel.Text = "キャンセル"
        Me.Bt_Cancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Chk_gm03)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Location = New System.Drawing.Point(283, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(248, 234)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "形状寸法"
        '
        'Chk_gm03
        '
        Me.Chk_gm03.Location = New System.Drawing.Point(17, 14)
        Me.Chk_gm03.Name = "Chk_gm03"
        Me.Chk_gm03.Size = New System.Drawing.Size(111, 16)
        Me.Chk_gm03.TabIndex = 0
        Me.Chk_gm03.Text = "カタログ値を用いる"
        Me.Chk_gm03.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Txt_gm0401)
        Me.GroupBox3.Controls.Add(Me.Txt_gm0400)
        Me.GroupBox3.Controls.Add(Me.Cmb_gm0410)
        Me.GroupBox3.Controls.Add(Me.Label183)
        Me.GroupBox3.Controls.Add(Me.Label182)
        Me.GroupBox3.Controls.Add(Me.Label181)
        Me.GroupBox3.Controls.Add(Me.Label180)
        Me.GroupBox3.Controls.Add(Me.Label179)
        Me.GroupBox3.Controls.Add(Me.Txt_gm0402)
        Me.GroupBox3.Controls.Add(Me.Txt_gm0403)
        Me.GroupBox3.Controls.Add(Me.Cmb_gm0420)
        Me.GroupBox3.Controls.Add(Me.Cmb_gm0421)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(228, 127)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'Txt_gm0401
        '
        Me.Txt_gm0401.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_gm0401.Location = New System.Drawing.Point(143, 56)
        Me.Txt_gm0401.Name = "Txt_gm0401"
        Me.Txt_gm0401.Size = New System.Drawing.Size(69, 20)
        Me.Txt_gm0401.TabIndex = 2
        '
        'Txt_gm0400
        '
        Me.Txt_gm0400.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_gm0400.Location = New System.Drawing.Point(143, 34)
        Me.Txt_gm0400.Name = "Txt_gm0400"
        Me.Txt_gm0400.Size = New System.Drawing.Size(69, 20)
        Me.Txt_gm0400.TabIndex = 1
        '
        'Cmb_gm0410
        '
        Me.Cmb_gm0410.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0410.FormattingEnabled = True
        Me.Cmb_gm0410.Location = New System.Drawing.Point(143, 12)
        Me.Cmb_gm0410.Name = "Cmb_gm0410"
        Me.Cmb_gm0410.Size = New System.Drawing.Size(69, 20)
        Me.Cmb_gm0410.TabIndex = 0
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(19, 104)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(99, 12)
        Me.Label183.TabIndex = 51
        Me.Label183.Text = "杭厚さ１       (mm)"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(19, 81)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(99, 12)
        Me.Label182.TabIndex = 50
        Me.Label182.Text = "杭径           (mm)"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(19, 59)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(97, 12)
        Me.Label181.TabIndex = 49
        Me.Label181.Text = "傾斜角         (度)"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(19, 37)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(98, 12)
        Me.Label180.TabIndex = 48
        Me.Label180.Text = "杭長             (m)"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(19, 15)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(29, 12)
        Me.Label179.TabIndex = 47
        Me.Label179.Text = "杭種"
        '
        'Txt_gm0402
        '
        Me.Txt_gm0402.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_gm0402.Location = New System.Drawing.Point(143, 78)
        Me.Txt_gm0402.Name = "Txt_gm0402"
        Me.Txt_gm0402.Size = New System.Drawing.Size(69, 20)
        Me.Txt_gm0402.TabIndex = 3
        '
        'Txt_gm0403
        '
        Me.Txt_gm0403.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_gm0403.Location = New System.Drawing.Point(143, 100)
        Me.Txt_gm0403.Name = "Txt_gm0403"
        Me.Txt_gm0403.Size = New System.Drawing.Size(69, 20)
        Me.Txt_gm0403.TabIndex = 6
        '
        'Cmb_gm0420
        '
        Me.Cmb_gm0420.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0420.FormattingEnabled = True
        Me.Cmb_gm0420.Location = New System.Drawing.Point(143, 78)
        Me.Cmb_gm0420.Name = "Cmb_gm0420"
        Me.Cmb_gm0420.Size = New System.Drawing.Size(69, 20)
        Me.Cmb_gm0420.TabIndex = 4
        '
        'Cmb_gm0421
        '
        Me.Cmb_gm0421.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0421.FormattingEnabled = True
        Me.Cmb_gm0421.Location = New System.Drawing.Point(143, 100)
        Me.Cmb_gm0421.Name = "Cmb_gm0421"
        Me.Cmb_gm0421.Size = New System.Drawing.Size(69, 20)
        Me.Cmb_gm0421.TabIndex = 56
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Txt_gm0405)
        Me.GroupBox4.Controls.Add(Me.Cmb_gm0411)
        Me.GroupBox4.Controls.Add(Me.Label186)
        Me.GroupBox4.Controls.Add(Me.Label185)
        Me.GroupBox4.Controls.Add(Me.Label184)
        Me.GroupBox4.Controls.Add(Me.Txt_gm0404)
        Me.GroupBox4.Controls.Add(Me.Cmb_gm0422)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 146)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(228, 83)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'Txt_gm0405
        '
        Me.Txt_gm0405.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_gm0405.Location = New System.Drawing.Point(143, 34)
        Me.Txt_gm0405.Name = "Txt_gm0405"
        Me.Txt_gm0405.Size = New System.Drawing.Size(69, 20)
        Me.Txt_gm0405.TabIndex = 2
        '
        'Cmb_gm0411
        '
        Me.Cmb_gm0411.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0411.FormattingEnabled = True
        Me.Cmb_gm0411.Location = New System.Drawing.Point(143, 56)
        Me.Cmb_gm0411.Name = "Cmb_gm0411"
        Me.Cmb_gm0411.Size = New System.Drawing.Size(69, 20)
        Me.Cmb_gm0411.TabIndex = 3
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(19, 59)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(37, 12)
        Me.Label186.TabIndex = 52
        Me.Label186.Text = "杭種２"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(19, 37)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(98, 12)
        Me.Label185.TabIndex = 51
        Me.Label185.Text = "断面変化位置 (m)"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(19, 15)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(99, 12)
        Me.Label184.TabIndex = 50
        Me.Label184.Text = "杭厚さ２       (mm)"
        '
        'Txt_gm0404
        '
        Me.Txt_gm0404.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_gm0404.Location = New System.Drawing.Point(143, 12)
        Me.Txt_gm0404.Name = "Txt_gm0404"
        Me.Txt_gm0404.Size = New System.Drawing.Size(69, 20)
        Me.Txt_gm0404.TabIndex = 0
        '
        'Cmb_gm0422
        '
        Me.Cmb_gm0422.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm0422.FormattingEnabled = True
        Me.Cmb_gm0422.Location = New System.Drawing.Point(143, 12)
        Me.Cmb_gm0422.Name = "Cmb_gm0422"
        Me.Cmb_gm0422.Size = New System.Drawing.Size(69, 20)
        Me.Cmb_gm0422.TabIndex = 1
        '
        'Pic_gm001
        '
        Me.Pic_gm001.Image = CType(resources.GetObject("Pic_gm001.Image"), System.Drawing.Image)
        Me.Pic_gm001.Location = New System.Drawing.Point(16, 18)
        Me.Pic_gm001.Name = "Pic_gm001"
        Me.Pic_gm001.Size = New System.Drawing.Size(254, 377)
        Me.Pic_gm001.TabIndex = 0
        Me.Pic_gm001.TabStop = False
        '
        'Pic_gm002
        '
        Me.Pic_gm002.Image = CType(resources.GetObject("Pic_gm002.Image"), System.Drawing.Image)
        Me.Pic_gm002.Location = New System.Drawing.Point(16, 18)
        Me.Pic_gm002.Name = "Pic_gm002"
        Me.Pic_gm002.Size = New System.Drawing.Size(254, 377)
        Me.Pic_gm002.TabIndex = 1
        Me.Pic_gm002.TabStop = False
        '
        'Pic_gm003
        '
        Me.Pic_gm003.Image = CType(resources.GetObject("Pic_gm003.Image"), System.Drawing.Image)
        Me.Pic_gm003.Location = New System.Drawing.Point(16, 18)
        Me.Pic_gm003.Name = "Pic_gm003"
        Me.Pic_gm003.Size = New System.Drawing.Size(254, 377)
        Me.Pic_gm003.TabIndex = 2
        Me.Pic_gm003.TabStop = False
        '
        'Pic_gm004
        '
        Me.Pic_gm004.Image = CType(resources.GetObject("Pic_gm004.Image"), System.Drawing.Image)
        Me.Pic_gm004.Location = New System.Drawing.Point(16, 18)
        Me.Pic_gm004.Name = "Pic_gm004"
        Me.Pic_gm004.Size = New System.Drawing.Size(254, 377)
        Me.Pic_gm004.TabIndex = 3
        Me.Pic_gm004.TabStop = False
        '
        'Pic_gm005
        '
        Me.Pic_gm005.Image = CType(resources.GetObject("Pic_gm005.Image"), System.Drawing.Image)
        Me.Pic_gm005.Location = New System.Drawing.Point(16, 18)
        Me.Pic_gm005.Name = "Pic_gm005"
        Me.Pic_gm005.Size = New System.Drawing.Size(254, 377)
        Me.Pic_gm005.TabIndex = 4
        Me.Pic_gm005.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Bt_Cancel)
        Me.Panel2.Controls.Add(Me.Bt_OK)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.Pic_gm005)
        Me.Panel2.Controls.Add(Me.Pic_gm004)
        Me.Panel2.Controls.Add(Me.Pic_gm002)
        Me.Panel2.Controls.Add(Me.Pic_gm003)
        Me.Panel2.Controls.Add(Me.Pic_gm001)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(550, 443)
        Me.Panel2.TabIndex = 2
        '
        'frmKuiSun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 476)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKuiSun"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "杭の寸法"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Pic_gm001, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gm002, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gm003, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gm004, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gm005, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Pic_gm004 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm003 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm002 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm001 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm005 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_gm03 As System.Windows.Forms.CheckBox
    Friend WithEvents Txt_gm0403 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0402 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_gm0421 As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_gm0401 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0400 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_gm0410 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0420 As System.Windows.Forms.ComboBox
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0404 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0405 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_gm0411 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0422 As System.Windows.Forms.ComboBox
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Bt_gm0410 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0411 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0403 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0402 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0401 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm0400 As System.Windows.Forms.ComboBox
    Friend WithEvents Bt_gm0400 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK As System.Windows.Forms.Button
    Friend WithEvents Bt_Cancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
End Namespace
