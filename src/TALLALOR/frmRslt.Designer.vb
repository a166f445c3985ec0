Namespace JBK_PC
Partial Class frmRslt
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRslt))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Tab_C000 = New System.Windows.Forms.TabControl
        Me.Tab_P000 = New System.Windows.Forms.TabPage
        Me.Bt_Sv000 = New System.Windows.Forms.Button
        Me.Bt_Rd000 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Bt_Edit000 = New System.Windows.Forms.Button
        Me.Bt_ShowList000 = New System.Windows.Forms.Button
        Me.Cmb_Edt002 = New System.Windows.Forms.ComboBox
        Me.Bt_gm003 = New System.Windows.Forms.Button
        Me.Bt_gm002 = New System.Windows.Forms.Button
        Me.Bt_gm001 = New System.Windows.Forms.Button
        Me.Bt_gm000 = New System.Windows.Forms.Button
        Me.Cmb_Edt000 = New System.Windows.Forms.ComboBox
        Me.Cmb_gm000 = New System.Windows.Forms.ComboBox
        Me.GridofRslt002 = New JBK_PC.AEC_GRID
        Me.GridofRslt000 = New JBK_PC.AEC_GRID
        Me.Bt_Cancel000 = New System.Windows.Forms.Button
        Me.Bt_OK000 = New System.Windows.Forms.Button
        Me.Tab_P001 = New System.Windows.Forms.TabPage
        Me.Bt_Sv001 = New System.Windows.Forms.Button
        Me.Bt_Rd001 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Bt_Edit001 = New System.Windows.Forms.Button
        Me.Bt_ShowList001 = New System.Windows.Forms.Button
        Me.Cmb_Edt003 = New System.Windows.Forms.ComboBox
        Me.Bt_gm007 = New System.Windows.Forms.Button
        Me.Bt_gm006 = New System.Windows.Forms.Button
        Me.Bt_gm005 = New System.Windows.Forms.Button
        Me.Bt_gm004 = New System.Windows.Forms.Button
        Me.Cmb_Edt001 = New System.Windows.Forms.ComboBox
        Me.Cmb_gm001 = New System.Windows.Forms.ComboBox
        Me.Bt_Cancel001 = New System.Windows.Forms.Button
        Me.Bt_OK001 = New System.Windows.Forms.Button
        Me.GridofRslt003 = New JBK_PC.AEC_GRID
        Me.GridofRslt001 = New JBK_PC.AEC_GRID
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Tool_Bt1 = New System.Windows.Forms.ToolStripButton
        Me.Tool_Bt2 = New System.Windows.Forms.ToolStripButton
        Me.Tool_Bt3 = New System.Windows.Forms.ToolStripButton
        Me.Tool_Bt4 = New System.Windows.Forms.ToolStripButton
        Me.Tab_C001 = New System.Windows.Forms.TabControl
        Me.Tab_P010 = New System.Windows.Forms.TabPage
        Me.Bt_Sv002 = New System.Windows.Forms.Button
        Me.Bt_Rd002 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Bt_gm201 = New System.Windows.Forms.Button
        Me.Bt_gm200 = New System.Windows.Forms.Button
        Me.Cmb_gm200 = New System.Windows.Forms.ComboBox
        Me.Bt_gm103 = New System.Windows.Forms.Button
        Me.Bt_gm102 = New System.Windows.Forms.Button
        Me.Bt_gm101 = New System.Windows.Forms.Button
        Me.Bt_gm100 = New System.Windows.Forms.Button
        Me.Bt_Edit100 = New System.Windows.Forms.Button
        Me.Bt_ShowList100 = New System.Windows.Forms.Button
        Me.Cmb_Edt102 = New System.Windows.Forms.ComboBox
        Me.Cmb_Edt100 = New System.Windows.Forms.ComboBox
        Me.Cmb_gm100 = New System.Windows.Forms.ComboBox
        Me.Bt_Cancel010 = New System.Windows.Forms.Button
        Me.Bt_OK010 = New System.Windows.Forms.Button
        Me.GridofRslt100 = New JBK_PC.AEC_GRID
        Me.GridofRslt102 = New JBK_PC.AEC_GRID
        Me.Tab_P011 = New System.Windows.Forms.TabPage
        Me.Bt_Sv003 = New System.Windows.Forms.Button
        Me.Bt_Rd003 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Bt_gm203 = New System.Windows.Forms.Button
        Me.Bt_gm202 = New System.Windows.Forms.Button
        Me.Cmb_gm201 = New System.Windows.Forms.ComboBox
        Me.Bt_gm107 = New System.Windows.Forms.Button
        Me.Bt_gm106 = New System.Windows.Forms.Button
        Me.Bt_gm105 = New System.Windows.Forms.Button
        Me.Bt_gm104 = New System.Windows.Forms.Button
        Me.Bt_Edit101 = New System.Windows.Forms.Button
        Me.Bt_ShowList101 = New System.Windows.Forms.Button
        Me.Cmb_Edt103 = New System.Windows.Forms.ComboBox
        Me.Cmb_Edt101 = New System.Windows.Forms.ComboBox
        Me.Cmb_gm101 = New System.Windows.Forms.ComboBox
        Me.Bt_Cancel011 = New System.Windows.Forms.Button
        Me.Bt_OK011 = New System.Windows.Forms.Button
        Me.GridofRslt103 = New JBK_PC.AEC_GRID
        Me.GridofRslt101 = New JBK_PC.AEC_GRID
        Me.Tab_C002 = New System.Windows.Forms.TabControl
        Me.Tab_P020 = New System.Windows.Forms.TabPage
        Me.Bt_Sv004 = New System.Windows.Forms.Button
        Me.Bt_Rd004 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Cmb_Edt104 = New System.Windows.Forms.ComboBox
        Me.Bt_Edit102 = New System.Windows.Forms.Button
        Me.Bt_ShowList102 = New System.Windows.Forms.Button
        Me.Bt_gm205 = New System.Windows.Forms.Button
        Me.Bt_gm204 = New System.Windows.Forms.Button
        Me.Cmb_gm202 = New System.Windows.Forms.ComboBox
        Me.GridofRslt106 = New JBK_PC.AEC_GRID
        Me.GridofRslt104 = New JBK_PC.AEC_GRID
        Me.Bt_gm111 = New System.Windows.Forms.Button
        Me.Bt_gm110 = New System.Windows.Forms.Button
        Me.Bt_gm109 = New System.Windows.Forms.Button
        Me.Bt_gm108 = New System.Windows.Forms.Button
        Me.Cmb_gm102 = New System.Windows.Forms.ComboBox
        Me.Bt_Cancel020 = New System.Windows.Forms.Button
        Me.Bt_OK020 = New System.Windows.Forms.Button
        Me.Tab_P021 = New System.Windows.Forms.TabPage
        Me.Bt_Sv005 = New System.Windows.Forms.Button
        Me.Bt_Rd005 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Bt_ShowList103 = New System.Windows.Forms.Button
        Me.Bt_gm207 = New System.Windows.Forms.Button
        Me.Bt_gm206 = New System.Windows.Forms.Button
        Me.Cmb_gm203 = New System.Windows.Forms.ComboBox
        Me.Bt_gm115 = New System.Windows.Forms.Button
        Me.Bt_gm114 = New System.Windows.Forms.Button
        Me.Bt_gm113 = New System.Windows.Forms.Button
        Me.Bt_gm112 = New System.Windows.Forms.Button
        Me.Cmb_gm103 = New System.Windows.Forms.ComboBox
        Me.Bt_Cancel021 = New System.Windows.Forms.Button
        Me.Bt_OK021 = New System.Windows.Forms.Button
        Me.GridofRslt109 = New JBK_PC.AEC_GRID
        Me.GridofRslt108 = New JBK_PC.AEC_GRID
        Me.GridofRslt107 = New JBK_PC.AEC_GRID
        Me.GridofRslt105 = New JBK_PC.AEC_GRID
        Me.Tab_C003 = New System.Windows.Forms.TabControl
        Me.Tab_P030 = New System.Windows.Forms.TabPage
        Me.Label13 = New System.Windows.Forms.Label
        Me.Bt_ShowList104 = New System.Windows.Forms.Button
        Me.GridofRslt111 = New JBK_PC.AEC_GRID
        Me.GridofRslt110 = New JBK_PC.AEC_GRID
        Me.Bt_gm119 = New System.Windows.Forms.Button
        Me.Bt_gm118 = New System.Windows.Forms.Button
        Me.Bt_gm117 = New System.Windows.Forms.Button
        Me.Bt_gm116 = New System.Windows.Forms.Button
        Me.Cmb_gm104 = New System.Windows.Forms.ComboBox
        Me.Bt_Cancel030 = New System.Windows.Forms.Button
        Me.Bt_OK030 = New System.Windows.Forms.Button
        Me.Tab_P031 = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.Bt_ShowList105 = New System.Windows.Forms.Button
        Me.Bt_gm123 = New System.Windows.Forms.Button
        Me.Bt_gm122 = New System.Windows.Forms.Button
        Me.Bt_gm121 = New System.Windows.Forms.Button
        Me.Bt_gm120 = New System.Windows.Forms.Button
        Me.Cmb_gm105 = New System.Windows.Forms.ComboBox
        Me.Bt_Cancel031 = New System.Windows.Forms.Button
        Me.Bt_OK031 = New System.Windows.Forms.Button
        Me.GridofRslt115 = New JBK_PC.AEC_GRID
        Me.GridofRslt114 = New JBK_PC.AEC_GRID
        Me.GridofRslt113 = New JBK_PC.AEC_GRID
        Me.GridofRslt112 = New JBK_PC.AEC_GRID
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Tab_C000.SuspendLayout()
        Me.Tab_P000.SuspendLayout()
        CType(Me.GridofRslt002, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P001.SuspendLayout()
        CType(Me.GridofRslt003, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt001, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Tab_C001.SuspendLayout()
        Me.Tab_P010.SuspendLayout()
        CType(Me.GridofRslt100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt102, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P011.SuspendLayout()
        CType(Me.GridofRslt103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt101, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_C002.SuspendLayout()
        Me.Tab_P020.SuspendLayout()
        CType(Me.GridofRslt106, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt104, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P021.SuspendLayout()
        CType(Me.GridofRslt109, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt108, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt107, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt105, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_C003.SuspendLayout()
        Me.Tab_P030.SuspendLayout()
        CType(Me.GridofRslt111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt110, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P031.SuspendLayout()
        CType(Me.GridofRslt115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt114, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt113, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofRslt112, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_C000
        '
        Me.Tab_C000.Controls.Add(Me.Tab_P000)
        Me.Tab_C000.Controls.Add(Me.Tab_P001)
        Me.Tab_C000.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C000.Location = New System.Drawing.Point(12, 263)
        Me.Tab_C000.Name = "Tab_C000"
        Me.Tab_C000.SelectedIndex = 0
        Me.Tab_C000.Size = New System.Drawing.Size(781, 510)
        Me.Tab_C000.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C000.TabIndex = 0
        '
        'Tab_P000
        '
        Me.Tab_P000.Controls.Add(Me.Bt_Sv000)
        Me.Tab_P000.Controls.Add(Me.Bt_Rd000)
        Me.Tab_P000.Controls.Add(Me.Label2)
        Me.Tab_P000.Controls.Add(Me.Label1)
        Me.Tab_P000.Controls.Add(Me.Bt_Edit000)
        Me.Tab_P000.Controls.Add(Me.Bt_ShowList000)
        Me.Tab_P000.Controls.Add(Me.Cmb_Edt002)
        Me.Tab_P000.Controls.Add(Me.Bt_gm003)
        Me.Tab_P000.Controls.Add(Me.Bt_gm002)
        Me.Tab_P000.Controls.Add(Me.Bt_gm001)
        Me.Tab_P000.Controls.Add(Me.Bt_gm000)
        Me.Tab_P000.Controls.Add(Me.Cmb_Edt000)
        Me.Tab_P000.Controls.Add(Me.Cmb_gm000)
        Me.Tab_P000.Controls.Add(Me.GridofRslt002)
        Me.Tab_P000.Controls.Add(Me.GridofRslt000)
        Me.Tab_P000.Controls.Add(Me.Bt_Cancel000)
        Me.Tab_P000.Controls.Add(Me.Bt_OK000)
        Me.Tab_P000.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P000.Name = "Tab_P000"
        Me.Tab_P000.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P000.Size = New System.Drawing.Size(773, 482)
        Me.Tab_P000.TabIndex = 0
        Me.Tab_P000.Text = "終局限界状態"
        Me.Tab_P000.UseVisualStyleBackColor = True
        '
        'Bt_Sv000
        '
        Me.Bt_Sv000.Location = New System.Drawing.Point(490, 450)
        Me.Bt_Sv000.Name = "Bt_Sv000"
        Me.Bt_Sv000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Sv000.TabIndex = 19
        Me.Bt_Sv000.Text = "計算結果保存"
        Me.Bt_Sv000.UseVisualStyleBackColor = True
        '
        'Bt_Rd000
        '
        Me.Bt_Rd000.Location = New System.Drawing.Point(400, 450)
        Me.Bt_Rd000.Name = "Bt_Rd000"
        Me.Bt_Rd000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Rd000.TabIndex = 18
        Me.Bt_Rd000.Text = "計算結果読込"
        Me.Bt_Rd000.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(418, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "せん断に対する検討"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "曲げに対する検討"
        '
        'Bt_Edit000
        '
        Me.Bt_Edit000.Location = New System.Drawing.Point(650, 15)
        Me.Bt_Edit000.Name = "Bt_Edit000"
        Me.Bt_Edit000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Edit000.TabIndex = 6
        Me.Bt_Edit000.Text = "編集設定"
        Me.Bt_Edit000.UseVisualStyleBackColor = True
        '
        'Bt_ShowList000
        '
        Me.Bt_ShowList000.Location = New System.Drawing.Point(560, 15)
        Me.Bt_ShowList000.Name = "Bt_ShowList000"
        Me.Bt_ShowList000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_ShowList000.TabIndex = 5
        Me.Bt_ShowList000.Text = "一覧表示"
        Me.Bt_ShowList000.UseVisualStyleBackColor = True
        '
        'Cmb_Edt002
        '
        Me.Cmb_Edt002.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt002.FormattingEnabled = True
        Me.Cmb_Edt002.Location = New System.Drawing.Point(443, 15)
        Me.Cmb_Edt002.Name = "Cmb_Edt002"
        Me.Cmb_Edt002.Size = New System.Drawing.Size(88, 20)
        Me.Cmb_Edt002.TabIndex = 13
        '
        'Bt_gm003
        '
        Me.Bt_gm003.Location = New System.Drawing.Point(311, 15)
        Me.Bt_gm003.Name = "Bt_gm003"
        Me.Bt_gm003.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm003.TabIndex = 4
        Me.Bt_gm003.Text = ">>"
        Me.Bt_gm003.UseVisualStyleBackColor = True
        '
        'Bt_gm002
        '
        Me.Bt_gm002.Location = New System.Drawing.Point(280, 15)
        Me.Bt_gm002.Name = "Bt_gm002"
        Me.Bt_gm002.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm002.TabIndex = 3
        Me.Bt_gm002.Text = ">"
        Me.Bt_gm002.UseVisualStyleBackColor = True
        '
        'Bt_gm001
        '
        Me.Bt_gm001.Location = New System.Drawing.Point(249, 15)
        Me.Bt_gm001.Name = "Bt_gm001"
        Me.Bt_gm001.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm001.TabIndex = 2
        Me.Bt_gm001.Text = "<"
        Me.Bt_gm001.UseVisualStyleBackColor = True
        '
        'Bt_gm000
        '
        Me.Bt_gm000.Location = New System.Drawing.Point(218, 15)
        Me.Bt_gm000.Name = "Bt_gm000"
        Me.Bt_gm000.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm000.TabIndex = 1
        Me.Bt_gm000.Text = "<<"
        Me.Bt_gm000.UseVisualStyleBackColor = True
        '
        'Cmb_Edt000
        '
        Me.Cmb_Edt000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt000.FormattingEnabled = True
        Me.Cmb_Edt000.Location = New System.Drawing.Point(349, 15)
        Me.Cmb_Edt000.Name = "Cmb_Edt000"
        Me.Cmb_Edt000.Size = New System.Drawing.Size(88, 20)
        Me.Cmb_Edt000.TabIndex = 8
        '
        'Cmb_gm000
        '
        Me.Cmb_gm000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm000.FormattingEnabled = True
        Me.Cmb_gm000.Location = New System.Drawing.Point(28, 15)
        Me.Cmb_gm000.Name = "Cmb_gm000"
        Me.Cmb_gm000.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm000.TabIndex = 0
        '
        'GridofRslt002
        '
        Me.GridofRslt002.AEC_Cell_EditFlg = True
        Me.GridofRslt002.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt002.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt002.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt002.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt002.AEC_EnterFlg = False
        Me.GridofRslt002.AEC_GridName = ""
        Me.GridofRslt002.AEC_Gyo_CFlg = False
        Me.GridofRslt002.AEC_Gyo_Nmax = 0
        Me.GridofRslt002.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt002.AEC_HelpMsgFlag = False
        Me.GridofRslt002.AEC_KeyCmdDelFlg = False
        Me.GridofRslt002.AEC_LineMenuFlag = False
        Me.GridofRslt002.AEC_LineNoFlag = False
        Me.GridofRslt002.AEC_RowCount = 0
        Me.GridofRslt002.AEC_SelectCellColor_Flg = False
        Me.GridofRslt002.AllowUserToAddRows = False
        Me.GridofRslt002.AllowUserToDeleteRows = False
        Me.GridofRslt002.AllowUserToResizeColumns = False
        Me.GridofRslt002.AllowUserToResizeRows = False
        Me.GridofRslt002.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt002.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridofRslt002.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt002.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridofRslt002.Location = New System.Drawing.Point(420, 60)
        Me.GridofRslt002.Name = "GridofRslt002"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt002.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridofRslt002.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt002.RowTemplate.Height = 18
        Me.GridofRslt002.ShowCellToolTips = False
        Me.GridofRslt002.Size = New System.Drawing.Size(312, 382)
        Me.GridofRslt002.StandardTab = True
        Me.GridofRslt002.TabIndex = 8
        '
        'GridofRslt000
        '
        Me.GridofRslt000.AEC_Cell_EditFlg = True
        Me.GridofRslt000.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt000.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt000.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt000.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt000.AEC_EnterFlg = False
        Me.GridofRslt000.AEC_GridName = ""
        Me.GridofRslt000.AEC_Gyo_CFlg = False
        Me.GridofRslt000.AEC_Gyo_Nmax = 0
        Me.GridofRslt000.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt000.AEC_HelpMsgFlag = False
        Me.GridofRslt000.AEC_KeyCmdDelFlg = False
        Me.GridofRslt000.AEC_LineMenuFlag = False
        Me.GridofRslt000.AEC_LineNoFlag = False
        Me.GridofRslt000.AEC_RowCount = 0
        Me.GridofRslt000.AEC_SelectCellColor_Flg = False
        Me.GridofRslt000.AllowUserToAddRows = False
        Me.GridofRslt000.AllowUserToDeleteRows = False
        Me.GridofRslt000.AllowUserToResizeColumns = False
        Me.GridofRslt000.AllowUserToResizeRows = False
        Me.GridofRslt000.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt000.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GridofRslt000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt000.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridofRslt000.Location = New System.Drawing.Point(30, 60)
        Me.GridofRslt000.Name = "GridofRslt000"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt000.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.GridofRslt000.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt000.RowTemplate.Height = 18
        Me.GridofRslt000.ShowCellToolTips = False
        Me.GridofRslt000.Size = New System.Drawing.Size(312, 328)
        Me.GridofRslt000.StandardTab = True
        Me.GridofRslt000.TabIndex = 7
        '
        'Bt_Cancel000
        '
        Me.Bt_Cancel000.Location = New System.Drawing.Point(670, 450)
        Me.Bt_Cancel000.Name = "Bt_Cancel000"
        Me.Bt_Cancel000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel000.TabIndex = 10
        Me.Bt_Cancel000.Text = "キャンセル"
        Me.Bt_Cancel000.UseVisualStyleBackColor = True
        '
        'Bt_OK000
        '
        Me.Bt_OK000.Location = New System.Drawing.Point(580, 450)
        Me.Bt_OK000.Name = "Bt_OK000"
        Me.Bt_OK000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK000.TabIndex = 9
        Me.Bt_OK000.Text = "OK"
        Me.Bt_OK000.UseVisualStyleBackColor = True
        '
        'Tab_P001
        '
        Me.Tab_P001.Controls.Add(Me.Bt_Sv001)
        Me.Tab_P001.Controls.Add(Me.Bt_Rd001)
        Me.Tab_P001.Controls.Add(Me.Label4)
        Me.Tab_P001.Controls.Add(Me.Label3)
        Me.Tab_P001.Controls.Add(Me.Bt_Edit001)
        Me.Tab_P001.Controls.Add(Me.Bt_ShowList001)
        Me.Tab_P001.Controls.Add(Me.Cmb_Edt003)
        Me.Tab_P001.Controls.Add(Me.Bt_gm007)
        Me.Tab_P001.Controls.Add(Me.Bt_gm006)
        Me.Tab_P001.Controls.Add(Me.Bt_gm005)
        Me.Tab_P001.Controls.Add(Me.Bt_gm004)
        Me.Tab_P001.Controls.Add(Me.Cmb_Edt001)
        Me.Tab_P001.Controls.Add(Me.Cmb_gm001)
        Me.Tab_P001.Controls.Add(Me.Bt_Cancel001)
        Me.Tab_P001.Controls.Add(Me.Bt_OK001)
        Me.Tab_P001.Controls.Add(Me.GridofRslt003)
        Me.Tab_P001.Controls.Add(Me.GridofRslt001)
        Me.Tab_P001.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P001.Name = "Tab_P001"
        Me.Tab_P001.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P001.Size = New System.Drawing.Size(773, 482)
        Me.Tab_P001.TabIndex = 1
        Me.Tab_P001.Text = "使用限界状態"
        Me.Tab_P001.UseVisualStyleBackColor = True
        '
        'Bt_Sv001
        '
        Me.Bt_Sv001.Location = New System.Drawing.Point(490, 450)
        Me.Bt_Sv001.Name = "Bt_Sv001"
        Me.Bt_Sv001.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Sv001.TabIndex = 23
        Me.Bt_Sv001.Text = "計算結果保存"
        Me.Bt_Sv001.UseVisualStyleBackColor = True
        '
        'Bt_Rd001
        '
        Me.Bt_Rd001.Location = New System.Drawing.Point(400, 450)
        Me.Bt_Rd001.Name = "Bt_Rd001"
        Me.Bt_Rd001.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Rd001.TabIndex = 22
        Me.Bt_Rd001.Text = "計算結果読込"
        Me.Bt_Rd001.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(418, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 12)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "せん断に対する検討"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "曲げひび割れに対する検討"
        '
        'Bt_Edit001
        '
        Me.Bt_Edit001.Location = New System.Drawing.Point(650, 15)
        Me.Bt_Edit001.Name = "Bt_Edit001"
        Me.Bt_Edit001.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Edit001.TabIndex = 6
        Me.Bt_Edit001.Text = "編集設定"
        Me.Bt_Edit001.UseVisualStyleBackColor = True
        '
        'Bt_ShowList001
        '
        Me.Bt_ShowList001.Location = New System.Drawing.Point(560, 15)
        Me.Bt_ShowList001.Name = "Bt_ShowList001"
        Me.Bt_ShowList001.Size = New System.Drawing.Size(90, 24)
        Me.Bt_ShowList001.TabIndex = 5
        Me.Bt_ShowList001.Text = "一覧表示"
        Me.Bt_ShowList001.UseVisualStyleBackColor = True
        '
        'Cmb_Edt003
        '
        Me.Cmb_Edt003.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt003.FormattingEnabled = True
        Me.Cmb_Edt003.Location = New System.Drawing.Point(441, 16)
        Me.Cmb_Edt003.Name = "Cmb_Edt003"
        Me.Cmb_Edt003.Size = New System.Drawing.Size(86, 20)
        Me.Cmb_Edt003.TabIndex = 17
        '
        'Bt_gm007
        '
        Me.Bt_gm007.Location = New System.Drawing.Point(311, 15)
        Me.Bt_gm007.Name = "Bt_gm007"
        Me.Bt_gm007.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm007.TabIndex = 4
        Me.Bt_gm007.Text = ">>"
        Me.Bt_gm007.UseVisualStyleBackColor = True
        '
        'Bt_gm006
        '
        Me.Bt_gm006.Location = New System.Drawing.Point(280, 15)
        Me.Bt_gm006.Name = "Bt_gm006"
        Me.Bt_gm006.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm006.TabIndex = 3
        Me.Bt_gm006.Text = ">"
        Me.Bt_gm006.UseVisualStyleBackColor = True
        '
        'Bt_gm005
        '
        Me.Bt_gm005.Location = New System.Drawing.Point(249, 15)
        Me.Bt_gm005.Name = "Bt_gm005"
        Me.Bt_gm005.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm005.TabIndex = 2
        Me.Bt_gm005.Text = "<"
        Me.Bt_gm005.UseVisualStyleBackColor = True
        '
        'Bt_gm004
        '
        Me.Bt_gm004.Location = New System.Drawing.Point(218, 15)
        Me.Bt_gm004.Name = "Bt_gm004"
        Me.Bt_gm004.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm004.TabIndex = 1
        Me.Bt_gm004.Text = "<<"
        Me.Bt_gm004.UseVisualStyleBackColor = True
        '
        'Cmb_Edt001
        '
        Me.Cmb_Edt001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt001.FormattingEnabled = True
        Me.Cmb_Edt001.Location = New System.Drawing.Point(349, 16)
        Me.Cmb_Edt001.Name = "Cmb_Edt001"
        Me.Cmb_Edt001.Size = New System.Drawing.Size(86, 20)
        Me.Cmb_Edt001.TabIndex = 7
        '
        'Cmb_gm001
        '
        Me.Cmb_gm001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm001.FormattingEnabled = True
        Me.Cmb_gm001.Location = New System.Drawing.Point(28, 15)
        Me.Cmb_gm001.Name = "Cmb_gm001"
        Me.Cmb_gm001.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm001.TabIndex = 0
        '
        'Bt_Cancel001
        '
        Me.Bt_Cancel001.Location = New System.Drawing.Point(670, 450)
        Me.Bt_Cancel001.Name = "Bt_Cancel001"
        Me.Bt_Cancel001.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel001.TabIndex = 10
        Me.Bt_Cancel001.Text = "キャンセル"
        Me.Bt_Cancel001.UseVisualStyleBackColor = True
        '
        'Bt_OK001
        '
        Me.Bt_OK001.Location = New System.Drawing.Point(580, 450)
        Me.Bt_OK001.Name = "Bt_OK001"
        Me.Bt_OK001.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK001.TabIndex = 9
        Me.Bt_OK001.Text = "OK"
        Me.Bt_OK001.UseVisualStyleBackColor = True
        '
        'GridofRslt003
        '
        Me.GridofRslt003.AEC_Cell_EditFlg = True
        Me.GridofRslt003.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt003.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt003.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt003.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt003.AEC_EnterFlg = False
        Me.GridofRslt003.AEC_GridName = ""
        Me.GridofRslt003.AEC_Gyo_CFlg = False
        Me.GridofRslt003.AEC_Gyo_Nmax = 0
        Me.GridofRslt003.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt003.AEC_HelpMsgFlag = False
        Me.GridofRslt003.AEC_KeyCmdDelFlg = False
        Me.GridofRslt003.AEC_LineMenuFlag = False
        Me.GridofRslt003.AEC_LineNoFlag = False
        Me.GridofRslt003.AEC_RowCount = 0
        Me.GridofRslt003.AEC_SelectCellColor_Flg = False
        Me.GridofRslt003.AllowUserToAddRows = False
        Me.GridofRslt003.AllowUserToDeleteRows = False
        Me.GridofRslt003.AllowUserToResizeColumns = False
        Me.GridofRslt003.AllowUserToResizeRows = False
        Me.GridofRslt003.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt003.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.GridofRslt003.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt003.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridofRslt003.Location = New System.Drawing.Point(420, 60)
        Me.GridofRslt003.Name = "GridofRslt003"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt003.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.GridofRslt003.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt003.RowTemplate.Height = 18
        Me.GridofRslt003.ShowCellToolTips = False
        Me.GridofRslt003.Size = New System.Drawing.Size(312, 277)
        Me.GridofRslt003.StandardTab = True
        Me.GridofRslt003.TabIndex = 8
        '
        'GridofRslt001
        '
        Me.GridofRslt001.AEC_Cell_EditFlg = True
        Me.GridofRslt001.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt001.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt001.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt001.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt001.AEC_EnterFlg = False
        Me.GridofRslt001.AEC_GridName = ""
        Me.GridofRslt001.AEC_Gyo_CFlg = False
        Me.GridofRslt001.AEC_Gyo_Nmax = 0
        Me.GridofRslt001.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt001.AEC_HelpMsgFlag = False
        Me.GridofRslt001.AEC_KeyCmdDelFlg = False
        Me.GridofRslt001.AEC_LineMenuFlag = False
        Me.GridofRslt001.AEC_LineNoFlag = False
        Me.GridofRslt001.AEC_RowCount = 0
        Me.GridofRslt001.AEC_SelectCellColor_Flg = False
        Me.GridofRslt001.AllowUserToAddRows = False
        Me.GridofRslt001.AllowUserToDeleteRows = False
        Me.GridofRslt001.AllowUserToResizeColumns = False
        Me.GridofRslt001.AllowUserToResizeRows = False
        Me.GridofRslt001.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt001.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.GridofRslt001.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt001.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridofRslt001.Location = New System.Drawing.Point(30, 60)
        Me.GridofRslt001.Name = "GridofRslt001"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt001.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.GridofRslt001.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt001.RowTemplate.Height = 18
        Me.GridofRslt001.ShowCellToolTips = False
        Me.GridofRslt001.Size = New System.Drawing.Size(312, 382)
        Me.GridofRslt001.StandardTab = True
        Me.GridofRslt001.TabIndex = 7
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Bt1, Me.Tool_Bt2, Me.Tool_Bt3, Me.Tool_Bt4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1225, 35)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Tool_Bt1
        '
        Me.Tool_Bt1.AutoSize = False
        Me.Tool_Bt1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tool_Bt1.Image = CType(resources.GetObject("Tool_Bt1.Image"), System.Drawing.Image)
        Me.Tool_Bt1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Bt1.Name = "Tool_Bt1"
        Me.Tool_Bt1.Size = New System.Drawing.Size(58, 32)
        Me.Tool_Bt1.Text = "受梁"
        Me.Tool_Bt1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Bt2
        '
        Me.Tool_Bt2.AutoSize = False
        Me.Tool_Bt2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tool_Bt2.Image = CType(resources.GetObject("Tool_Bt2.Image"), System.Drawing.Image)
        Me.Tool_Bt2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Bt2.Name = "Tool_Bt2"
        Me.Tool_Bt2.Size = New System.Drawing.Size(58, 32)
        Me.Tool_Bt2.Text = "連結部"
        Me.Tool_Bt2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Bt3
        '
        Me.Tool_Bt3.AutoSize = False
        Me.Tool_Bt3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tool_Bt3.Image = CType(resources.GetObject("Tool_Bt3.Image"), System.Drawing.Image)
        Me.Tool_Bt3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Bt3.Name = "Tool_Bt3"
        Me.Tool_Bt3.Size = New System.Drawing.Size(58, 32)
        Me.Tool_Bt3.Text = "主桁部"
        Me.Tool_Bt3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Bt4
        '
        Me.Tool_Bt4.AutoSize = False
        Me.Tool_Bt4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tool_Bt4.Image = CType(resources.GetObject("Tool_Bt4.Image"), System.Drawing.Image)
        Me.Tool_Bt4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Bt4.Name = "Tool_Bt4"
        Me.Tool_Bt4.Size = New System.Drawing.Size(58, 32)
        Me.Tool_Bt4.Text = "横桁"
        Me.Tool_Bt4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tab_C001
        '
        Me.Tab_C001.Controls.Add(Me.Tab_P010)
        Me.Tab_C001.Controls.Add(Me.Tab_P011)
        Me.Tab_C001.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C001.Location = New System.Drawing.Point(65, 193)
        Me.Tab_C001.Name = "Tab_C001"
        Me.Tab_C001.SelectedIndex = 0
        Me.Tab_C001.Size = New System.Drawing.Size(781, 510)
        Me.Tab_C001.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C001.TabIndex = 2
        '
        'Tab_P010
        '
        Me.Tab_P010.Controls.Add(Me.Bt_Sv002)
        Me.Tab_P010.Controls.Add(Me.Bt_Rd002)
        Me.Tab_P010.Controls.Add(Me.Label6)
        Me.Tab_P010.Controls.Add(Me.Label5)
        Me.Tab_P010.Controls.Add(Me.Bt_gm201)
        Me.Tab_P010.Controls.Add(Me.Bt_gm200)
        Me.Tab_P010.Controls.Add(Me.Cmb_gm200)
        Me.Tab_P010.Controls.Add(Me.Bt_gm103)
        Me.Tab_P010.Controls.Add(Me.Bt_gm102)
        Me.Tab_P010.Controls.Add(Me.Bt_gm101)
        Me.Tab_P010.Controls.Add(Me.Bt_gm100)
        Me.Tab_P010.Controls.Add(Me.Bt_Edit100)
        Me.Tab_P010.Controls.Add(Me.Bt_ShowList100)
        Me.Tab_P010.Controls.Add(Me.Cmb_Edt102)
        Me.Tab_P010.Controls.Add(Me.Cmb_Edt100)
        Me.Tab_P010.Controls.Add(Me.Cmb_gm100)
        Me.Tab_P010.Controls.Add(Me.Bt_Cancel010)
        Me.Tab_P010.Controls.Add(Me.Bt_OK010)
        Me.Tab_P010.Controls.Add(Me.GridofRslt100)
        Me.Tab_P010.Controls.Add(Me.GridofRslt102)
        Me.Tab_P010.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P010.Name = "Tab_P010"
        Me.Tab_P010.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P010.Size = New System.Drawing.Size(773, 482)
        Me.Tab_P010.TabIndex = 0
        Me.Tab_P010.Text = "終局限界状態"
        Me.Tab_P010.UseVisualStyleBackColor = True
        '
        'Bt_Sv002
        '
        Me.Bt_Sv002.Location = New System.Drawing.Point(490, 450)
        Me.Bt_Sv002.Name = "Bt_Sv002"
        Me.Bt_Sv002.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Sv002.TabIndex = 28
        Me.Bt_Sv002.Text = "計算結果保存"
        Me.Bt_Sv002.UseVisualStyleBackColor = True
        '
        'Bt_Rd002
        '
        Me.Bt_Rd002.Location = New System.Drawing.Point(400, 450)
        Me.Bt_Rd002.Name = "Bt_Rd002"
        Me.Bt_Rd002.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Rd002.TabIndex = 27
        Me.Bt_Rd002.Text = "計算結果読込"
        Me.Bt_Rd002.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(418, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 12)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "せん断に対する検討"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 12)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "曲げに対する検討"
        '
        'Bt_gm201
        '
        Me.Bt_gm201.Location = New System.Drawing.Point(280, 40)
        Me.Bt_gm201.Name = "Bt_gm201"
        Me.Bt_gm201.Size = New System.Drawing.Size(63, 20)
        Me.Bt_gm201.TabIndex = 7
        Me.Bt_gm201.Text = ">>"
        Me.Bt_gm201.UseVisualStyleBackColor = True
        '
        'Bt_gm200
        '
        Me.Bt_gm200.Location = New System.Drawing.Point(218, 40)
        Me.Bt_gm200.Name = "Bt_gm200"
        Me.Bt_gm200.Size = New System.Drawing.Size(63, 20)
        Me.Bt_gm200.TabIndex = 6
        Me.Bt_gm200.Text = "<<"
        Me.Bt_gm200.UseVisualStyleBackColor = True
        '
        'Cmb_gm200
        '
        Me.Cmb_gm200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm200.FormattingEnabled = True
        Me.Cmb_gm200.Location = New System.Drawing.Point(28, 40)
        Me.Cmb_gm200.Name = "Cmb_gm200"
        Me.Cmb_gm200.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm200.TabIndex = 5
        '
        'Bt_gm103
        '
        Me.Bt_gm103.Location = New System.Drawing.Point(311, 15)
        Me.Bt_gm103.Name = "Bt_gm103"
        Me.Bt_gm103.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm103.TabIndex = 4
        Me.Bt_gm103.Text = ">>"
        Me.Bt_gm103.UseVisualStyleBackColor = True
        '
        'Bt_gm102
        '
        Me.Bt_gm102.Location = New System.Drawing.Point(280, 15)
        Me.Bt_gm102.Name = "Bt_gm102"
        Me.Bt_gm102.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm102.TabIndex = 3
        Me.Bt_gm102.Text = ">"
        Me.Bt_gm102.UseVisualStyleBackColor = True
        '
        'Bt_gm101
        '
        Me.Bt_gm101.Location = New System.Drawing.Point(249, 15)
        Me.Bt_gm101.Name = "Bt_gm101"
        Me.Bt_gm101.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm101.TabIndex = 2
        Me.Bt_gm101.Text = "<"
        Me.Bt_gm101.UseVisualStyleBackColor = True
        '
        'Bt_gm100
        '
        Me.Bt_gm100.Location = New System.Drawing.Point(218, 15)
        Me.Bt_gm100.Name = "Bt_gm100"
        Me.Bt_gm100.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm100.TabIndex = 1
        Me.Bt_gm100.Text = "<<"
        Me.Bt_gm100.UseVisualStyleBackColor = True
        '
        'Bt_Edit100
        '
        Me.Bt_Edit100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Bt_Edit100.Location = New System.Drawing.Point(650, 15)
        Me.Bt_Edit100.Name = "Bt_Edit100"
        Me.Bt_Edit100.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Edit100.TabIndex = 9
        Me.Bt_Edit100.Text = "編集設定"
        Me.Bt_Edit100.UseVisualStyleBackColor = True
        '
        'Bt_ShowList100
        '
        Me.Bt_ShowList100.Location = New System.Drawing.Point(560, 15)
        Me.Bt_ShowList100.Name = "Bt_ShowList100"
        Me.Bt_ShowList100.Size = New System.Drawing.Size(90, 24)
        Me.Bt_ShowList100.TabIndex = 8
        Me.Bt_ShowList100.Text = "一覧表示"
        Me.Bt_ShowList100.UseVisualStyleBackColor = True
        '
        'Cmb_Edt102
        '
        Me.Cmb_Edt102.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt102.FormattingEnabled = True
        Me.Cmb_Edt102.Location = New System.Drawing.Point(446, 15)
        Me.Cmb_Edt102.Name = "Cmb_Edt102"
        Me.Cmb_Edt102.Size = New System.Drawing.Size(88, 20)
        Me.Cmb_Edt102.TabIndex = 10
        '
        'Cmb_Edt100
        '
        Me.Cmb_Edt100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt100.FormattingEnabled = True
        Me.Cmb_Edt100.Location = New System.Drawing.Point(352, 15)
        Me.Cmb_Edt100.Name = "Cmb_Edt100"
        Me.Cmb_Edt100.Size = New System.Drawing.Size(88, 20)
        Me.Cmb_Edt100.TabIndex = 9
        '
        'Cmb_gm100
        '
        Me.Cmb_gm100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm100.FormattingEnabled = True
        Me.Cmb_gm100.Location = New System.Drawing.Point(28, 15)
        Me.Cmb_gm100.Name = "Cmb_gm100"
        Me.Cmb_gm100.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm100.TabIndex = 0
        '
        'Bt_Cancel010
        '
        Me.Bt_Cancel010.Location = New System.Drawing.Point(670, 450)
        Me.Bt_Cancel010.Name = "Bt_Cancel010"
        Me.Bt_Cancel010.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel010.TabIndex = 13
        Me.Bt_Cancel010.Text = "キャンセル"
        Me.Bt_Cancel010.UseVisualStyleBackColor = True
        '
        'Bt_OK010
        '
        Me.Bt_OK010.Location = New System.Drawing.Point(580, 450)
        Me.Bt_OK010.Name = "Bt_OK010"
        Me.Bt_OK010.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK010.TabIndex = 12
        Me.Bt_OK010.Text = "OK"
        Me.Bt_OK010.UseVisualStyleBackColor = True
        '
        'GridofRslt100
        '
        Me.GridofRslt100.AEC_Cell_EditFlg = True
        Me.GridofRslt100.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt100.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt100.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt100.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt100.AEC_EnterFlg = False
        Me.GridofRslt100.AEC_GridName = ""
        Me.GridofRslt100.AEC_Gyo_CFlg = False
        Me.GridofRslt100.AEC_Gyo_Nmax = 0
        Me.GridofRslt100.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt100.AEC_HelpMsgFlag = False
        Me.GridofRslt100.AEC_KeyCmdDelFlg = False
        Me.GridofRslt100.AEC_LineMenuFlag = False
        Me.GridofRslt100.AEC_LineNoFlag = False
        Me.GridofRslt100.AEC_RowCount = 0
        Me.GridofRslt100.AEC_SelectCellColor_Flg = False
        Me.GridofRslt100.AllowUserToAddRows = False
        Me.GridofRslt100.AllowUserToDeleteRows = False
        Me.GridofRslt100.AllowUserToResizeColumns = False
        Me.GridofRslt100.AllowUserToResizeRows = False
        Me.GridofRslt100.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt100.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.GridofRslt100.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt100.DefaultCellStyle = DataGridViewCellStyle14
        Me.GridofRslt100.Location = New System.Drawing.Point(30, 80)
        Me.GridofRslt100.Name = "GridofRslt100"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt100.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.GridofRslt100.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt100.RowTemplate.Height = 18
        Me.GridofRslt100.ShowCellToolTips = False
        Me.GridofRslt100.Size = New System.Drawing.Size(312, 328)
        Me.GridofRslt100.StandardTab = True
        Me.GridofRslt100.TabIndex = 10
        '
        'GridofRslt102
        '
        Me.GridofRslt102.AEC_Cell_EditFlg = True
        Me.GridofRslt102.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt102.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt102.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt102.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt102.AEC_EnterFlg = False
        Me.GridofRslt102.AEC_GridName = ""
        Me.GridofRslt102.AEC_Gyo_CFlg = False
        Me.GridofRslt102.AEC_Gyo_Nmax = 0
        Me.GridofRslt102.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt102.AEC_HelpMsgFlag = False
        Me.GridofRslt102.AEC_KeyCmdDelFlg = False
        Me.GridofRslt102.AEC_LineMenuFlag = False
        Me.GridofRslt102.AEC_LineNoFlag = False
        Me.GridofRslt102.AEC_RowCount = 0
        Me.GridofRslt102.AEC_SelectCellColor_Flg = False
        Me.GridofRslt102.AllowUserToAddRows = False
        Me.GridofRslt102.AllowUserToDeleteRows = False
        Me.GridofRslt102.AllowUserToResizeColumns = False
        Me.GridofRslt102.AllowUserToResizeRows = False
        Me.GridofRslt102.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt102.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.GridofRslt102.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt102.DefaultCellStyle = DataGridViewCellStyle17
        Me.GridofRslt102.Location = New System.Drawing.Point(420, 60)
        Me.GridofRslt102.Name = "GridofRslt102"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt102.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.GridofRslt102.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt102.RowTemplate.Height = 18
        Me.GridofRslt102.ShowCellToolTips = False
        Me.GridofRslt102.Size = New System.Drawing.Size(312, 382)
        Me.GridofRslt102.StandardTab = True
        Me.GridofRslt102.TabIndex = 11
        '
        'Tab_P011
        '
        Me.Tab_P011.Controls.Add(Me.Bt_Sv003)
        Me.Tab_P011.Controls.Add(Me.Bt_Rd003)
        Me.Tab_P011.Controls.Add(Me.Label8)
        Me.Tab_P011.Controls.Add(Me.Label7)
        Me.Tab_P011.Controls.Add(Me.Bt_gm203)
        Me.Tab_P011.Controls.Add(Me.Bt_gm202)
        Me.Tab_P011.Controls.Add(Me.Cmb_gm201)
        Me.Tab_P011.Controls.Add(Me.Bt_gm107)
        Me.Tab_P011.Controls.Add(Me.Bt_gm106)
        Me.Tab_P011.Controls.Add(Me.Bt_gm105)
        Me.Tab_P011.Controls.Add(Me.Bt_gm104)
        Me.Tab_P011.Controls.Add(Me.Bt_Edit101)
        Me.Tab_P011.Controls.Add(Me.Bt_ShowList101)
        Me.Tab_P011.Controls.Add(Me.Cmb_Edt103)
        Me.Tab_P011.Controls.Add(Me.Cmb_Edt101)
        Me.Tab_P011.Controls.Add(Me.Cmb_gm101)
        Me.Tab_P011.Controls.Add(Me.Bt_Cancel011)
        Me.Tab_P011.Controls.Add(Me.Bt_OK011)
        Me.Tab_P011.Controls.Add(Me.GridofRslt103)
        Me.Tab_P011.Controls.Add(Me.GridofRslt101)
        Me.Tab_P011.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P011.Name = "Tab_P011"
        Me.Tab_P011.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P011.Size = New System.Drawing.Size(773, 482)
        Me.Tab_P011.TabIndex = 1
        Me.Tab_P011.Text = "使用限界状態"
        Me.Tab_P011.UseVisualStyleBackColor = True
        '
        'Bt_Sv003
        '
        Me.Bt_Sv003.Location = New System.Drawing.Point(490, 450)
        Me.Bt_Sv003.Name = "Bt_Sv003"
        Me.Bt_Sv003.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Sv003.TabIndex = 31
        Me.Bt_Sv003.Text = "計算結果保存"
        Me.Bt_Sv003.UseVisualStyleBackColor = True
        '
        'Bt_Rd003
        '
        Me.Bt_Rd003.Location = New System.Drawing.Point(400, 450)
        Me.Bt_Rd003.Name = "Bt_Rd003"
        Me.Bt_Rd003.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Rd003.TabIndex = 30
        Me.Bt_Rd003.Text = "計算結果読込"
        Me.Bt_Rd003.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(418, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 12)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "せん断に対する検討"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 12)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "曲げひび割れに対する検討"
        '
        'Bt_gm203
        '
        Me.Bt_gm203.Location = New System.Drawing.Point(280, 40)
        Me.Bt_gm203.Name = "Bt_gm203"
        Me.Bt_gm203.Size = New System.Drawing.Size(63, 20)
        Me.Bt_gm203.TabIndex = 7
        Me.Bt_gm203.Text = ">>"
        Me.Bt_gm203.UseVisualStyleBackColor = True
        '
        'Bt_gm202
        '
        Me.Bt_gm202.Location = New System.Drawing.Point(218, 40)
        Me.Bt_gm202.Name = "Bt_gm202"
        Me.Bt_gm202.Size = New System.Drawing.Size(63, 20)
        Me.Bt_gm202.TabIndex = 6
        Me.Bt_gm202.Text = "<<"
        Me.Bt_gm202.UseVisualStyleBackColor = True
        '
        'Cmb_gm201
        '
        Me.Cmb_gm201.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm201.FormattingEnabled = True
        Me.Cmb_gm201.Location = New System.Drawing.Point(28, 40)
        Me.Cmb_gm201.Name = "Cmb_gm201"
        Me.Cmb_gm201.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm201.TabIndex = 5
        '
        'Bt_gm107
        '
        Me.Bt_gm107.Location = New System.Drawing.Point(311, 15)
        Me.Bt_gm107.Name = "Bt_gm107"
        Me.Bt_gm107.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm107.TabIndex = 4
        Me.Bt_gm107.Text = ">>"
        Me.Bt_gm107.UseVisualStyleBackColor = True
        '
        'Bt_gm106
        '
        Me.Bt_gm106.Location = New System.Drawing.Point(280, 15)
        Me.Bt_gm106.Name = "Bt_gm106"
        Me.Bt_gm106.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm106.TabIndex = 3
        Me.Bt_gm106.Text = ">"
        Me.Bt_gm106.UseVisualStyleBackColor = True
        '
        'Bt_gm105
        '
        Me.Bt_gm105.Location = New System.Drawing.Point(249, 15)
        Me.Bt_gm105.Name = "Bt_gm105"
        Me.Bt_gm105.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm105.TabIndex = 2
        Me.Bt_gm105.Text = "<"
        Me.Bt_gm105.UseVisualStyleBackColor = True
        '
        'Bt_gm104
        '
        Me.Bt_gm104.Location = New System.Drawing.Point(218, 15)
        Me.Bt_gm104.Name = "Bt_gm104"
        Me.Bt_gm104.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm104.TabIndex = 1
        Me.Bt_gm104.Text = "<<"
        Me.Bt_gm104.UseVisualStyleBackColor = True
        '
        'Bt_Edit101
        '
        Me.Bt_Edit101.Location = New System.Drawing.Point(650, 15)
        Me.Bt_Edit101.Name = "Bt_Edit101"
        Me.Bt_Edit101.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Edit101.TabIndex = 9
        Me.Bt_Edit101.Text = "編集設定"
        Me.Bt_Edit101.UseVisualStyleBackColor = True
        '
        'Bt_ShowList101
        '
        Me.Bt_ShowList101.Location = New System.Drawing.Point(560, 15)
        Me.Bt_ShowList101.Name = "Bt_ShowList101"
        Me.Bt_ShowList101.Size = New System.Drawing.Size(90, 24)
        Me.Bt_ShowList101.TabIndex = 8
        Me.Bt_ShowList101.Text = "一覧表示"
        Me.Bt_ShowList101.UseVisualStyleBackColor = True
        '
        'Cmb_Edt103
        '
        Me.Cmb_Edt103.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt103.FormattingEnabled = True
        Me.Cmb_Edt103.Location = New System.Drawing.Point(466, 15)
        Me.Cmb_Edt103.Name = "Cmb_Edt103"
        Me.Cmb_Edt103.Size = New System.Drawing.Size(88, 20)
        Me.Cmb_Edt103.TabIndex = 10
        '
        'Cmb_Edt101
        '
        Me.Cmb_Edt101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt101.FormattingEnabled = True
        Me.Cmb_Edt101.Location = New System.Drawing.Point(372, 15)
        Me.Cmb_Edt101.Name = "Cmb_Edt101"
        Me.Cmb_Edt101.Size = New System.Drawing.Size(88, 20)
        Me.Cmb_Edt101.TabIndex = 9
        '
        'Cmb_gm101
        '
        Me.Cmb_gm101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm101.FormattingEnabled = True
        Me.Cmb_gm101.Location = New System.Drawing.Point(28, 15)
        Me.Cmb_gm101.Name = "Cmb_gm101"
        Me.Cmb_gm101.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm101.TabIndex = 0
        '
        'Bt_Cancel011
        '
        Me.Bt_Cancel011.Location = New System.Drawing.Point(670, 450)
        Me.Bt_Cancel011.Name = "Bt_Cancel011"
        Me.Bt_Cancel011.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel011.TabIndex = 13
        Me.Bt_Cancel011.Text = "キャンセル"
        Me.Bt_Cancel011.UseVisualStyleBackColor = True
        '
        'Bt_OK011
        '
        Me.Bt_OK011.Location = New System.Drawing.Point(580, 450)
        Me.Bt_OK011.Name = "Bt_OK011"
        Me.Bt_OK011.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK011.TabIndex = 12
        Me.Bt_OK011.Text = "OK"
        Me.Bt_OK011.UseVisualStyleBackColor = True
        '
        'GridofRslt103
        '
        Me.GridofRslt103.AEC_Cell_EditFlg = True
        Me.GridofRslt103.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt103.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt103.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt103.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt103.AEC_EnterFlg = False
        Me.GridofRslt103.AEC_GridName = ""
        Me.GridofRslt103.AEC_Gyo_CFlg = False
        Me.GridofRslt103.AEC_Gyo_Nmax = 0
        Me.GridofRslt103.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt103.AEC_HelpMsgFlag = False
        Me.GridofRslt103.AEC_KeyCmdDelFlg = False
        Me.GridofRslt103.AEC_LineMenuFlag = False
        Me.GridofRslt103.AEC_LineNoFlag = False
        Me.GridofRslt103.AEC_RowCount = 0
        Me.GridofRslt103.AEC_SelectCellColor_Flg = False
        Me.GridofRslt103.AllowUserToAddRows = False
        Me.GridofRslt103.AllowUserToDeleteRows = False
        Me.GridofRslt103.AllowUserToResizeColumns = False
        Me.GridofRslt103.AllowUserToResizeRows = False
        Me.GridofRslt103.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt103.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.GridofRslt103.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt103.DefaultCellStyle = DataGridViewCellStyle20
        Me.GridofRslt103.Location = New System.Drawing.Point(420, 60)
        Me.GridofRslt103.Name = "GridofRslt103"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt103.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.GridofRslt103.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt103.RowTemplate.Height = 18
        Me.GridofRslt103.ShowCellToolTips = False
        Me.GridofRslt103.Size = New System.Drawing.Size(312, 277)
        Me.GridofRslt103.StandardTab = True
        Me.GridofRslt103.TabIndex = 11
        '
        'GridofRslt101
        '
        Me.GridofRslt101.AEC_Cell_EditFlg = True
        Me.GridofRslt101.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt101.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt101.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt101.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt101.AEC_EnterFlg = False
        Me.GridofRslt101.AEC_GridName = ""
        Me.GridofRslt101.AEC_Gyo_CFlg = False
        Me.GridofRslt101.AEC_Gyo_Nmax = 0
        Me.GridofRslt101.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt101.AEC_HelpMsgFlag = False
        Me.GridofRslt101.AEC_KeyCmdDelFlg = False
        Me.GridofRslt101.AEC_LineMenuFlag = False
        Me.GridofRslt101.AEC_LineNoFlag = False
        Me.GridofRslt101.AEC_RowCount = 0
        Me.GridofRslt101.AEC_SelectCellColor_Flg = False
        Me.GridofRslt101.AllowUserToAddRows = False
        Me.GridofRslt101.AllowUserToDeleteRows = False
        Me.GridofRslt101.AllowUserToResizeColumns = False
        Me.GridofRslt101.AllowUserToResizeRows = False
        Me.GridofRslt101.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt101.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.GridofRslt101.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt101.DefaultCellStyle = DataGridViewCellStyle23
        Me.GridofRslt101.Location = New System.Drawing.Point(30, 80)
        Me.GridofRslt101.Name = "GridofRslt101"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt101.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.GridofRslt101.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt101.RowTemplate.Height = 18
        Me.GridofRslt101.ShowCellToolTips = False
        Me.GridofRslt101.Size = New System.Drawing.Size(312, 382)
        Me.GridofRslt101.StandardTab = True
        Me.GridofRslt101.TabIndex = 10
        '
        'Tab_C002
        '
        Me.Tab_C002.Controls.Add(Me.Tab_P020)
        Me.Tab_C002.Controls.Add(Me.Tab_P021)
        Me.Tab_C002.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C002.Location = New System.Drawing.Point(130, 128)
        Me.Tab_C002.Name = "Tab_C002"
        Me.Tab_C002.SelectedIndex = 0
        Me.Tab_C002.Size = New System.Drawing.Size(781, 510)
        Me.Tab_C002.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C002.TabIndex = 1
        '
        'Tab_P020
        '
        Me.Tab_P020.Controls.Add(Me.Bt_Sv004)
        Me.Tab_P020.Controls.Add(Me.Bt_Rd004)
        Me.Tab_P020.Controls.Add(Me.Label10)
        Me.Tab_P020.Controls.Add(Me.Label9)
        Me.Tab_P020.Controls.Add(Me.Cmb_Edt104)
        Me.Tab_P020.Controls.Add(Me.Bt_Edit102)
        Me.Tab_P020.Controls.Add(Me.Bt_ShowList102)
        Me.Tab_P020.Controls.Add(Me.Bt_gm205)
        Me.Tab_P020.Controls.Add(Me.Bt_gm204)
        Me.Tab_P020.Controls.Add(Me.Cmb_gm202)
        Me.Tab_P020.Controls.Add(Me.GridofRslt106)
        Me.Tab_P020.Controls.Add(Me.GridofRslt104)
        Me.Tab_P020.Controls.Add(Me.Bt_gm111)
        Me.Tab_P020.Controls.Add(Me.Bt_gm110)
        Me.Tab_P020.Controls.Add(Me.Bt_gm109)
        Me.Tab_P020.Controls.Add(Me.Bt_gm108)
        Me.Tab_P020.Controls.Add(Me.Cmb_gm102)
        Me.Tab_P020.Controls.Add(Me.Bt_Cancel020)
        Me.Tab_P020.Controls.Add(Me.Bt_OK020)
        Me.Tab_P020.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P020.Name = "Tab_P020"
        Me.Tab_P020.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P020.Size = New System.Drawing.Size(773, 482)
        Me.Tab_P020.TabIndex = 0
        Me.Tab_P020.Text = "終局限界状態"
        Me.Tab_P020.UseVisualStyleBackColor = True
        '
        'Bt_Sv004
        '
        Me.Bt_Sv004.Location = New System.Drawing.Point(490, 450)
        Me.Bt_Sv004.Name = "Bt_Sv004"
        Me.Bt_Sv004.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Sv004.TabIndex = 13
        Me.Bt_Sv004.Text = "計算結果保存"
        Me.Bt_Sv004.UseVisualStyleBackColor = True
        '
        'Bt_Rd004
        '
        Me.Bt_Rd004.Location = New System.Drawing.Point(400, 450)
        Me.Bt_Rd004.Name = "Bt_Rd004"
        Me.Bt_Rd004.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Rd004.TabIndex = 12
        Me.Bt_Rd004.Text = "計算結果読込"
        Me.Bt_Rd004.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(418, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 12)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "せん断に対する検討"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(28, 65)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 12)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "曲げに対する検討"
        '
        'Cmb_Edt104
        '
        Me.Cmb_Edt104.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Edt104.FormattingEnabled = True
        Me.Cmb_Edt104.Location = New System.Drawing.Point(420, 16)
        Me.Cmb_Edt104.Name = "Cmb_Edt104"
        Me.Cmb_Edt104.Size = New System.Drawing.Size(88, 20)
        Me.Cmb_Edt104.TabIndex = 30
        '
        'Bt_Edit102
        '
        Me.Bt_Edit102.Location = New System.Drawing.Point(650, 15)
        Me.Bt_Edit102.Name = "Bt_Edit102"
        Me.Bt_Edit102.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Edit102.TabIndex = 9
        Me.Bt_Edit102.Text = "編集設定"
        Me.Bt_Edit102.UseVisualStyleBackColor = True
        '
        'Bt_ShowList102
        '
        Me.Bt_ShowList102.Location = New System.Drawing.Point(560, 15)
        Me.Bt_ShowList102.Name = "Bt_ShowList102"
        Me.Bt_ShowList102.Size = New System.Drawing.Size(90, 24)
        Me.Bt_ShowList102.TabIndex = 8
        Me.Bt_ShowList102.Text = "一覧表示"
        Me.Bt_ShowList102.UseVisualStyleBackColor = True
        '
        'Bt_gm205
        '
        Me.Bt_gm205.Location = New System.Drawing.Point(280, 40)
        Me.Bt_gm205.Name = "Bt_gm205"
        Me.Bt_gm205.Size = New System.Drawing.Size(63, 20)
        Me.Bt_gm205.TabIndex = 7
        Me.Bt_gm205.Text = ">>"
        Me.Bt_gm205.UseVisualStyleBackColor = True
        '
        'Bt_gm204
        '
        Me.Bt_gm204.Location = New System.Drawing.Point(218, 40)
        Me.Bt_gm204.Name = "Bt_gm204"
        Me.Bt_gm204.Size = New System.Drawing.Size(63, 20)
        Me.Bt_gm204.TabIndex = 6
        Me.Bt_gm204.Text = "<<"
        Me.Bt_gm204.UseVisualStyleBackColor = True
        '
        'Cmb_gm202
        '
        Me.Cmb_gm202.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm202.FormattingEnabled = True
        Me.Cmb_gm202.Location = New System.Drawing.Point(28, 40)
        Me.Cmb_gm202.Name = "Cmb_gm202"
        Me.Cmb_gm202.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm202.TabIndex = 5
        '
        'GridofRslt106
        '
        Me.GridofRslt106.AEC_Cell_EditFlg = True
        Me.GridofRslt106.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt106.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt106.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt106.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt106.AEC_EnterFlg = False
        Me.GridofRslt106.AEC_GridName = ""
        Me.GridofRslt106.AEC_Gyo_CFlg = False
        Me.GridofRslt106.AEC_Gyo_Nmax = 0
        Me.GridofRslt106.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt106.AEC_HelpMsgFlag = False
        Me.GridofRslt106.AEC_KeyCmdDelFlg = False
        Me.GridofRslt106.AEC_LineMenuFlag = False
        Me.GridofRslt106.AEC_LineNoFlag = False
        Me.GridofRslt106.AEC_RowCount = 0
        Me.GridofRslt106.AEC_SelectCellColor_Flg = False
        Me.GridofRslt106.AllowUserToAddRows = False
        Me.GridofRslt106.AllowUserToDeleteRows = False
        Me.GridofRslt106.AllowUserToResizeColumns = False
        Me.GridofRslt106.AllowUserToResizeRows = False
        Me.GridofRslt106.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt106.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.GridofRslt106.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt106.DefaultCellStyle = DataGridViewCellStyle26
        Me.GridofRslt106.Location = New System.Drawing.Point(420, 60)
        Me.GridofRslt106.Name = "GridofRslt106"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt106.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.GridofRslt106.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt106.RowTemplate.Height = 18
        Me.GridofRslt106.ShowCellToolTips = False
        Me.GridofRslt106.Size = New System.Drawing.Size(312, 382)
        Me.GridofRslt106.StandardTab = True
        Me.GridofRslt106.TabIndex = 11
        '
        'GridofRslt104
        '
        Me.GridofRslt104.AEC_Cell_EditFlg = True
        Me.GridofRslt104.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt104.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt104.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt104.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt104.AEC_EnterFlg = False
        Me.GridofRslt104.AEC_GridName = ""
        Me.GridofRslt104.AEC_Gyo_CFlg = False
        Me.GridofRslt104.AEC_Gyo_Nmax = 0
        Me.GridofRslt104.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt104.AEC_HelpMsgFlag = False
        Me.GridofRslt104.AEC_KeyCmdDelFlg = False
        Me.GridofRslt104.AEC_LineMenuFlag = False
        Me.GridofRslt104.AEC_LineNoFlag = False
        Me.GridofRslt104.AEC_RowCount = 0
        Me.GridofRslt104.AEC_SelectCellColor_Flg = False
        Me.GridofRslt104.AllowUserToAddRows = False
        Me.GridofRslt104.AllowUserToDeleteRows = False
        Me.GridofRslt104.AllowUserToResizeColumns = False
        Me.GridofRslt104.AllowUserToResizeRows = False
        Me.GridofRslt104.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt104.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.GridofRslt104.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt104.DefaultCellStyle = DataGridViewCellStyle29
        Me.GridofRslt104.Location = New System.Drawing.Point(30, 80)
        Me.GridofRslt104.Name = "GridofRslt104"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt104.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.GridofRslt104.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt104.RowTemplate.Height = 18
        Me.GridofRslt104.ShowCellToolTips = False
        Me.GridofRslt104.Size = New System.Drawing.Size(312, 254)
        Me.GridofRslt104.StandardTab = True
        Me.GridofRslt104.TabIndex = 10
        '
        'Bt_gm111
        '
        Me.Bt_gm111.Location = New System.Drawing.Point(311, 15)
        Me.Bt_gm111.Name = "Bt_gm111"
        Me.Bt_gm111.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm111.TabIndex = 4
        Me.Bt_gm111.Text = ">>"
        Me.Bt_gm111.UseVisualStyleBackColor = True
        '
        'Bt_gm110
        '
        Me.Bt_gm110.Location = New System.Drawing.Point(280, 15)
        Me.Bt_gm110.Name = "Bt_gm110"
        Me.Bt_gm110.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm110.TabIndex = 3
        Me.Bt_gm110.Text = ">"
        Me.Bt_gm110.UseVisualStyleBackColor = True
        '
        'Bt_gm109
        '
        Me.Bt_gm109.Location = New System.Drawing.Point(249, 15)
        Me.Bt_gm109.Name = "Bt_gm109"
        Me.Bt_gm109.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm109.TabIndex = 2
        Me.Bt_gm109.Text = "<"
        Me.Bt_gm109.UseVisualStyleBackColor = True
        '
        'Bt_gm108
        '
        Me.Bt_gm108.Location = New System.Drawing.Point(218, 15)
        Me.Bt_gm108.Name = "Bt_gm108"
        Me.Bt_gm108.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm108.TabIndex = 1
        Me.Bt_gm108.Text = "<<"
        Me.Bt_gm108.UseVisualStyleBackColor = True
        '
        'Cmb_gm102
        '
        Me.Cmb_gm102.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm102.FormattingEnabled = True
        Me.Cmb_gm102.Location = New System.Drawing.Point(28, 15)
        Me.Cmb_gm102.Name = "Cmb_gm102"
        Me.Cmb_gm102.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm102.TabIndex = 0
        '
        'Bt_Cancel020
        '
        Me.Bt_Cancel020.Location = New System.Drawing.Point(670, 450)
        Me.Bt_Cancel020.Name = "Bt_Cancel020"
        Me.Bt_Cancel020.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel020.TabIndex = 15
        Me.Bt_Cancel020.Text = "キャンセル"
        Me.Bt_Cancel020.UseVisualStyleBackColor = True
        '
        'Bt_OK020
        '
        Me.Bt_OK020.Location = New System.Drawing.Point(580, 450)
        Me.Bt_OK020.Name = "Bt_OK020"
        Me.Bt_OK020.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK020.TabIndex = 14
        Me.Bt_OK020.Text = "OK"
        Me.Bt_OK020.UseVisualStyleBackColor = True
        '
        'Tab_P021
        '
        Me.Tab_P021.Controls.Add(Me.Bt_Sv005)
        Me.Tab_P021.Controls.Add(Me.Bt_Rd005)
        Me.Tab_P021.Controls.Add(Me.Label12)
        Me.Tab_P021.Controls.Add(Me.Label11)
        Me.Tab_P021.Controls.Add(Me.Bt_ShowList103)
        Me.Tab_P021.Controls.Add(Me.Bt_gm207)
        Me.Tab_P021.Controls.Add(Me.Bt_gm206)
        Me.Tab_P021.Controls.Add(Me.Cmb_gm203)
        Me.Tab_P021.Controls.Add(Me.Bt_gm115)
        Me.Tab_P021.Controls.Add(Me.Bt_gm114)
        Me.Tab_P021.Controls.Add(Me.Bt_gm113)
        Me.Tab_P021.Controls.Add(Me.Bt_gm112)
        Me.Tab_P021.Controls.Add(Me.Cmb_gm103)
        Me.Tab_P021.Controls.Add(Me.Bt_Cancel021)
        Me.Tab_P021.Controls.Add(Me.Bt_OK021)
        Me.Tab_P021.Controls.Add(Me.GridofRslt109)
        Me.Tab_P021.Controls.Add(Me.GridofRslt108)
        Me.Tab_P021.Controls.Add(Me.GridofRslt107)
        Me.Tab_P021.Controls.Add(Me.GridofRslt105)
        Me.Tab_P021.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P021.Name = "Tab_P021"
        Me.Tab_P021.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P021.Size = New System.Drawing.Size(773, 482)
        Me.Tab_P021.TabIndex = 1
        Me.Tab_P021.Text = "使用限界状態"
        Me.Tab_P021.UseVisualStyleBackColor = True
        '
        'Bt_Sv005
        '
        Me.Bt_Sv005.Location = New System.Drawing.Point(490, 450)
        Me.Bt_Sv005.Name = "Bt_Sv005"
        Me.Bt_Sv005.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Sv005.TabIndex = 14
        Me.Bt_Sv005.Text = "計算結果保存"
        Me.Bt_Sv005.UseVisualStyleBackColor = True
        '
        'Bt_Rd005
        '
        Me.Bt_Rd005.Location = New System.Drawing.Point(400, 450)
        Me.Bt_Rd005.Name = "Bt_Rd005"
        Me.Bt_Rd005.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Rd005.TabIndex = 13
        Me.Bt_Rd005.Text = "計算結果読込"
        Me.Bt_Rd005.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(418, 177)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 12)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "せん断に対する検討"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 12)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "曲げ・軸力に対する検討"
        '
        'Bt_ShowList103
        '
        Me.Bt_ShowList103.Location = New System.Drawing.Point(560, 15)
        Me.Bt_ShowList103.Name = "Bt_ShowList103"
        Me.Bt_ShowList103.Size = New System.Drawing.Size(90, 24)
        Me.Bt_ShowList103.TabIndex = 8
        Me.Bt_ShowList103.Text = "一覧表示"
        Me.Bt_ShowList103.UseVisualStyleBackColor = True
        '
        'Bt_gm207
        '
        Me.Bt_gm207.Location = New System.Drawing.Point(240, 41)
        Me.Bt_gm207.Name = "Bt_gm207"
        Me.Bt_gm207.Size = New System.Drawing.Size(63, 20)
        Me.Bt_gm207.TabIndex = 7
        Me.Bt_gm207.Text = ">>"
        Me.Bt_gm207.UseVisualStyleBackColor = True
        '
        'Bt_gm206
        '
        Me.Bt_gm206.Location = New System.Drawing.Point(178, 41)
        Me.Bt_gm206.Name = "Bt_gm206"
        Me.Bt_gm206.Size = New System.Drawing.Size(63, 20)
        Me.Bt_gm206.TabIndex = 6
        Me.Bt_gm206.Text = "<<"
        Me.Bt_gm206.UseVisualStyleBackColor = True
        '
        'Cmb_gm203
        '
        Me.Cmb_gm203.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm203.FormattingEnabled = True
        Me.Cmb_gm203.Location = New System.Drawing.Point(28, 40)
        Me.Cmb_gm203.Name = "Cmb_gm203"
        Me.Cmb_gm203.Size = New System.Drawing.Size(145, 20)
        Me.Cmb_gm203.TabIndex = 5
        '
        'Bt_gm115
        '
        Me.Bt_gm115.Location = New System.Drawing.Point(271, 15)
        Me.Bt_gm115.Name = "Bt_gm115"
        Me.Bt_gm115.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm115.TabIndex = 4
        Me.Bt_gm115.Text = ">>"
        Me.Bt_gm115.UseVisualStyleBackColor = True
        '
        'Bt_gm114
        '
        Me.Bt_gm114.Location = New System.Drawing.Point(240, 15)
        Me.Bt_gm114.Name = "Bt_gm114"
        Me.Bt_gm114.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm114.TabIndex = 3
        Me.Bt_gm114.Text = ">"
        Me.Bt_gm114.UseVisualStyleBackColor = True
        '
        'Bt_gm113
        '
        Me.Bt_gm113.Location = New System.Drawing.Point(209, 15)
        Me.Bt_gm113.Name = "Bt_gm113"
        Me.Bt_gm113.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm113.TabIndex = 2
        Me.Bt_gm113.Text = "<"
        Me.Bt_gm113.UseVisualStyleBackColor = True
        '
        'Bt_gm112
        '
        Me.Bt_gm112.Location = New System.Drawing.Point(178, 15)
        Me.Bt_gm112.Name = "Bt_gm112"
        Me.Bt_gm112.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm112.TabIndex = 1
        Me.Bt_gm112.Text = "<<"
        Me.Bt_gm112.UseVisualStyleBackColor = True
        '
        'Cmb_gm103
        '
        Me.Cmb_gm103.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm103.FormattingEnabled = True
        Me.Cmb_gm103.Location = New System.Drawing.Point(28, 15)
        Me.Cmb_gm103.Name = "Cmb_gm103"
        Me.Cmb_gm103.Size = New System.Drawing.Size(145, 20)
        Me.Cmb_gm103.TabIndex = 0
        '
        'Bt_Cancel021
        '
        Me.Bt_Cancel021.Location = New System.Drawing.Point(670, 450)
        Me.Bt_Cancel021.Name = "Bt_Cancel021"
        Me.Bt_Cancel021.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel021.TabIndex = 16
        Me.Bt_Cancel021.Text = "キャンセル"
        Me.Bt_Cancel021.UseVisualStyleBackColor = True
        '
        'Bt_OK021
        '
        Me.Bt_OK021.Location = New System.Drawing.Point(580, 450)
        Me.Bt_OK021.Name = "Bt_OK021"
        Me.Bt_OK021.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK021.TabIndex = 15
        Me.Bt_OK021.Text = "OK"
        Me.Bt_OK021.UseVisualStyleBackColor = True
        '
        'GridofRslt109
        '
        Me.GridofRslt109.AEC_Cell_EditFlg = True
        Me.GridofRslt109.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt109.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt109.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt109.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt109.AEC_EnterFlg = False
        Me.GridofRslt109.AEC_GridName = ""
        Me.GridofRslt109.AEC_Gyo_CFlg = False
        Me.GridofRslt109.AEC_Gyo_Nmax = 0
        Me.GridofRslt109.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt109.AEC_HelpMsgFlag = False
        Me.GridofRslt109.AEC_KeyCmdDelFlg = False
        Me.GridofRslt109.AEC_LineMenuFlag = False
        Me.GridofRslt109.AEC_LineNoFlag = False
        Me.GridofRslt109.AEC_RowCount = 0
        Me.GridofRslt109.AEC_SelectCellColor_Flg = False
        Me.GridofRslt109.AllowUserToAddRows = False
        Me.GridofRslt109.AllowUserToDeleteRows = False
        Me.GridofRslt109.AllowUserToResizeColumns = False
        Me.GridofRslt109.AllowUserToResizeRows = False
        Me.GridofRslt109.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt109.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.GridofRslt109.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt109.DefaultCellStyle = DataGridViewCellStyle32
        Me.GridofRslt109.Location = New System.Drawing.Point(30, 268)
        Me.GridofRslt109.Name = "GridofRslt109"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt109.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.GridofRslt109.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt109.RowTemplate.Height = 18
        Me.GridofRslt109.ShowCellToolTips = False
        Me.GridofRslt109.Size = New System.Drawing.Size(292, 200)
        Me.GridofRslt109.StandardTab = True
        Me.GridofRslt109.TabIndex = 11
        '
        'GridofRslt108
        '
        Me.GridofRslt108.AEC_Cell_EditFlg = True
        Me.GridofRslt108.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt108.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt108.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt108.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt108.AEC_EnterFlg = False
        Me.GridofRslt108.AEC_GridName = ""
        Me.GridofRslt108.AEC_Gyo_CFlg = False
        Me.GridofRslt108.AEC_Gyo_Nmax = 0
        Me.GridofRslt108.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt108.AEC_HelpMsgFlag = False
        Me.GridofRslt108.AEC_KeyCmdDelFlg = False
        Me.GridofRslt108.AEC_LineMenuFlag = False
        Me.GridofRslt108.AEC_LineNoFlag = False
        Me.GridofRslt108.AEC_RowCount = 0
        Me.GridofRslt108.AEC_SelectCellColor_Flg = False
        Me.GridofRslt108.AllowUserToAddRows = False
        Me.GridofRslt108.AllowUserToDeleteRows = False
        Me.GridofRslt108.AllowUserToResizeColumns = False
        Me.GridofRslt108.AllowUserToResizeRows = False
        Me.GridofRslt108.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt108.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.GridofRslt108.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt108.DefaultCellStyle = DataGridViewCellStyle35
        Me.GridofRslt108.Location = New System.Drawing.Point(420, 70)
        Me.GridofRslt108.Name = "GridofRslt108"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt108.RowHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.GridofRslt108.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt108.RowTemplate.Height = 18
        Me.GridofRslt108.ShowCellToolTips = False
        Me.GridofRslt108.Size = New System.Drawing.Size(292, 92)
        Me.GridofRslt108.StandardTab = True
        Me.GridofRslt108.TabIndex = 10
        '
        'GridofRslt107
        '
        Me.GridofRslt107.AEC_Cell_EditFlg = True
        Me.GridofRslt107.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt107.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt107.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt107.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt107.AEC_EnterFlg = False
        Me.GridofRslt107.AEC_GridName = ""
        Me.GridofRslt107.AEC_Gyo_CFlg = False
        Me.GridofRslt107.AEC_Gyo_Nmax = 0
        Me.GridofRslt107.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt107.AEC_HelpMsgFlag = False
        Me.GridofRslt107.AEC_KeyCmdDelFlg = False
        Me.GridofRslt107.AEC_LineMenuFlag = False
        Me.GridofRslt107.AEC_LineNoFlag = False
        Me.GridofRslt107.AEC_RowCount = 0
        Me.GridofRslt107.AEC_SelectCellColor_Flg = False
        Me.GridofRslt107.AllowUserToAddRows = False
        Me.GridofRslt107.AllowUserToDeleteRows = False
        Me.GridofRslt107.AllowUserToResizeColumns = False
        Me.GridofRslt107.AllowUserToResizeRows = False
        Me.GridofRslt107.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt107.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.GridofRslt107.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt107.DefaultCellStyle = DataGridViewCellStyle38
        Me.GridofRslt107.Location = New System.Drawing.Point(420, 192)
        Me.GridofRslt107.Name = "GridofRslt107"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt107.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.GridofRslt107.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt107.RowTemplate.Height = 18
        Me.GridofRslt107.ShowCellToolTips = False
        Me.GridofRslt107.Size = New System.Drawing.Size(292, 236)
        Me.GridofRslt107.StandardTab = True
        Me.GridofRslt107.TabIndex = 12
        '
        'GridofRslt105
        '
        Me.GridofRslt105.AEC_Cell_EditFlg = True
        Me.GridofRslt105.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt105.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt105.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt105.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt105.AEC_EnterFlg = False
        Me.GridofRslt105.AEC_GridName = ""
        Me.GridofRslt105.AEC_Gyo_CFlg = False
        Me.GridofRslt105.AEC_Gyo_Nmax = 0
        Me.GridofRslt105.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt105.AEC_HelpMsgFlag = False
        Me.GridofRslt105.AEC_KeyCmdDelFlg = False
        Me.GridofRslt105.AEC_LineMenuFlag = False
        Me.GridofRslt105.AEC_LineNoFlag = False
        Me.GridofRslt105.AEC_RowCount = 0
        Me.GridofRslt105.AEC_SelectCellColor_Flg = False
        Me.GridofRslt105.AllowUserToAddRows = False
        Me.GridofRslt105.AllowUserToDeleteRows = False
        Me.GridofRslt105.AllowUserToResizeColumns = False
        Me.GridofRslt105.AllowUserToResizeRows = False
        Me.GridofRslt105.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt105.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.GridofRslt105.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle41.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt105.DefaultCellStyle = DataGridViewCellStyle41
        Me.GridofRslt105.Location = New System.Drawing.Point(30, 80)
        Me.GridofRslt105.Name = "GridofRslt105"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt105.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.GridofRslt105.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt105.RowTemplate.Height = 18
        Me.GridofRslt105.ShowCellToolTips = False
        Me.GridofRslt105.Size = New System.Drawing.Size(292, 182)
        Me.GridofRslt105.StandardTab = True
        Me.GridofRslt105.TabIndex = 9
        '
        'Tab_C003
        '
        Me.Tab_C003.Controls.Add(Me.Tab_P030)
        Me.Tab_C003.Controls.Add(Me.Tab_P031)
        Me.Tab_C003.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C003.Location = New System.Drawing.Point(193, 70)
        Me.Tab_C003.Name = "Tab_C003"
        Me.Tab_C003.SelectedIndex = 0
        Me.Tab_C003.Size = New System.Drawing.Size(781, 510)
        Me.Tab_C003.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C003.TabIndex = 4
        '
        'Tab_P030
        '
        Me.Tab_P030.Controls.Add(Me.Label13)
        Me.Tab_P030.Controls.Add(Me.Bt_ShowList104)
        Me.Tab_P030.Controls.Add(Me.GridofRslt111)
        Me.Tab_P030.Controls.Add(Me.GridofRslt110)
        Me.Tab_P030.Controls.Add(Me.Bt_gm119)
        Me.Tab_P030.Controls.Add(Me.Bt_gm118)
        Me.Tab_P030.Controls.Add(Me.Bt_gm117)
        Me.Tab_P030.Controls.Add(Me.Bt_gm116)
        Me.Tab_P030.Controls.Add(Me.Cmb_gm104)
        Me.Tab_P030.Controls.Add(Me.Bt_Cancel030)
        Me.Tab_P030.Controls.Add(Me.Bt_OK030)
        Me.Tab_P030.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P030.Name = "Tab_P030"
        Me.Tab_P030.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P030.Size = New System.Drawing.Size(773, 482)
        Me.Tab_P030.TabIndex = 0
        Me.Tab_P030.Text = "終局限界状態"
        Me.Tab_P030.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(28, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 12)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "曲げに対する検討"
        '
        'Bt_ShowList104
        '
        Me.Bt_ShowList104.Location = New System.Drawing.Point(560, 15)
        Me.Bt_ShowList104.Name = "Bt_ShowList104"
        Me.Bt_ShowList104.Size = New System.Drawing.Size(90, 24)
        Me.Bt_ShowList104.TabIndex = 5
        Me.Bt_ShowList104.Text = "一覧表示"
        Me.Bt_ShowList104.UseVisualStyleBackColor = True
        '
        'GridofRslt111
        '
        Me.GridofRslt111.AEC_Cell_EditFlg = True
        Me.GridofRslt111.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt111.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt111.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt111.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt111.AEC_EnterFlg = False
        Me.GridofRslt111.AEC_GridName = ""
        Me.GridofRslt111.AEC_Gyo_CFlg = False
        Me.GridofRslt111.AEC_Gyo_Nmax = 0
        Me.GridofRslt111.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt111.AEC_HelpMsgFlag = False
        Me.GridofRslt111.AEC_KeyCmdDelFlg = False
        Me.GridofRslt111.AEC_LineMenuFlag = False
        Me.GridofRslt111.AEC_LineNoFlag = False
        Me.GridofRslt111.AEC_RowCount = 0
        Me.GridofRslt111.AEC_SelectCellColor_Flg = False
        Me.GridofRslt111.AllowUserToAddRows = False
        Me.GridofRslt111.AllowUserToDeleteRows = False
        Me.GridofRslt111.AllowUserToResizeColumns = False
        Me.GridofRslt111.AllowUserToResizeRows = False
        Me.GridofRslt111.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt111.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.GridofRslt111.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle44.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt111.DefaultCellStyle = DataGridViewCellStyle44
        Me.GridofRslt111.Location = New System.Drawing.Point(420, 60)
        Me.GridofRslt111.Name = "GridofRslt111"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt111.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.GridofRslt111.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt111.RowTemplate.Height = 18
        Me.GridofRslt111.ShowCellToolTips = False
        Me.GridofRslt111.Size = New System.Drawing.Size(312, 254)
        Me.GridofRslt111.StandardTab = True
        Me.GridofRslt111.TabIndex = 7
        '
        'GridofRslt110
        '
        Me.GridofRslt110.AEC_Cell_EditFlg = True
        Me.GridofRslt110.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt110.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt110.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt110.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt110.AEC_EnterFlg = False
        Me.GridofRslt110.AEC_GridName = ""
        Me.GridofRslt110.AEC_Gyo_CFlg = False
        Me.GridofRslt110.AEC_Gyo_Nmax = 0
        Me.GridofRslt110.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt110.AEC_HelpMsgFlag = False
        Me.GridofRslt110.AEC_KeyCmdDelFlg = False
        Me.GridofRslt110.AEC_LineMenuFlag = False
        Me.GridofRslt110.AEC_LineNoFlag = False
        Me.GridofRslt110.AEC_RowCount = 0
        Me.GridofRslt110.AEC_SelectCellColor_Flg = False
        Me.GridofRslt110.AllowUserToAddRows = False
        Me.GridofRslt110.AllowUserToDeleteRows = False
        Me.GridofRslt110.AllowUserToResizeColumns = False
        Me.GridofRslt110.AllowUserToResizeRows = False
        Me.GridofRslt110.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle46.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt110.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle46
        Me.GridofRslt110.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle47.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt110.DefaultCellStyle = DataGridViewCellStyle47
        Me.GridofRslt110.Location = New System.Drawing.Point(30, 60)
        Me.GridofRslt110.Name = "GridofRslt110"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle48.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt110.RowHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.GridofRslt110.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt110.RowTemplate.Height = 18
        Me.GridofRslt110.ShowCellToolTips = False
        Me.GridofRslt110.Size = New System.Drawing.Size(312, 254)
        Me.GridofRslt110.StandardTab = True
        Me.GridofRslt110.TabIndex = 6
        '
        'Bt_gm119
        '
        Me.Bt_gm119.Location = New System.Drawing.Point(311, 15)
        Me.Bt_gm119.Name = "Bt_gm119"
        Me.Bt_gm119.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm119.TabIndex = 4
        Me.Bt_gm119.Text = ">>"
        Me.Bt_gm119.UseVisualStyleBackColor = True
        '
        'Bt_gm118
        '
        Me.Bt_gm118.Location = New System.Drawing.Point(280, 15)
        Me.Bt_gm118.Name = "Bt_gm118"
        Me.Bt_gm118.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm118.TabIndex = 3
        Me.Bt_gm118.Text = ">"
        Me.Bt_gm118.UseVisualStyleBackColor = True
        '
        'Bt_gm117
        '
        Me.Bt_gm117.Location = New System.Drawing.Point(249, 15)
        Me.Bt_gm117.Name = "Bt_gm117"
        Me.Bt_gm117.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm117.TabIndex = 2
        Me.Bt_gm117.Text = "<"
        Me.Bt_gm117.UseVisualStyleBackColor = True
        '
        'Bt_gm116
        '
        Me.Bt_gm116.Location = New System.Drawing.Point(218, 15)
        Me.Bt_gm116.Name = "Bt_gm116"
        Me.Bt_gm116.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm116.TabIndex = 1
        Me.Bt_gm116.Text = "<<"
        Me.Bt_gm116.UseVisualStyleBackColor = True
        '
        'Cmb_gm104
        '
        Me.Cmb_gm104.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm104.FormattingEnabled = True
        Me.Cmb_gm104.Location = New System.Drawing.Point(28, 15)
        Me.Cmb_gm104.Name = "Cmb_gm104"
        Me.Cmb_gm104.Size = New System.Drawing.Size(185, 20)
        Me.Cmb_gm104.TabIndex = 0
        '
        'Bt_Cancel030
        '
        Me.Bt_Cancel030.Location = New System.Drawing.Point(670, 450)
        Me.Bt_Cancel030.Name = "Bt_Cancel030"
        Me.Bt_Cancel030.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel030.TabIndex = 9
        Me.Bt_Cancel030.Text = "キャンセル"
        Me.Bt_Cancel030.UseVisualStyleBackColor = True
        '
        'Bt_OK030
        '
        Me.Bt_OK030.Location = New System.Drawing.Point(580, 450)
        Me.Bt_OK030.Name = "Bt_OK030"
        Me.Bt_OK030.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK030.TabIndex = 8
        Me.Bt_OK030.Text = "OK"
        Me.Bt_OK030.UseVisualStyleBackColor = True
        '
        'Tab_P031
        '
        Me.Tab_P031.Controls.Add(Me.Label14)
        Me.Tab_P031.Controls.Add(Me.Bt_ShowList105)
        Me.Tab_P031.Controls.Add(Me.Bt_gm123)
        Me.Tab_P031.Controls.Add(Me.Bt_gm122)
        Me.Tab_P031.Controls.Add(Me.Bt_gm121)
        Me.Tab_P031.Controls.Add(Me.Bt_gm120)
        Me.Tab_P031.Controls.Add(Me.Cmb_gm105)
        Me.Tab_P031.Controls.Add(Me.Bt_Cancel031)
        Me.Tab_P031.Controls.Add(Me.Bt_OK031)
        Me.Tab_P031.Controls.Add(Me.GridofRslt115)
        Me.Tab_P031.Controls.Add(Me.GridofRslt114)
        Me.Tab_P031.Controls.Add(Me.GridofRslt113)
        Me.Tab_P031.Controls.Add(Me.GridofRslt112)
        Me.Tab_P031.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P031.Name = "Tab_P031"
        Me.Tab_P031.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P031.Size = New System.Drawing.Size(773, 482)
        Me.Tab_P031.TabIndex = 1
        Me.Tab_P031.Text = "使用限界状態"
        Me.Tab_P031.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(28, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 12)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "曲げに対する検討"
        '
        'Bt_ShowList105
        '
        Me.Bt_ShowList105.Location = New System.Drawing.Point(560, 15)
        Me.Bt_ShowList105.Name = "Bt_ShowList105"
        Me.Bt_ShowList105.Size = New System.Drawing.Size(90, 24)
        Me.Bt_ShowList105.TabIndex = 5
        Me.Bt_ShowList105.Text = "一覧表示"
        Me.Bt_ShowList105.UseVisualStyleBackColor = True
        '
        'Bt_gm123
        '
        Me.Bt_gm123.Location = New System.Drawing.Point(270, 15)
        Me.Bt_gm123.Name = "Bt_gm123"
        Me.Bt_gm123.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm123.TabIndex = 4
        Me.Bt_gm123.Text = ">>"
        Me.Bt_gm123.UseVisualStyleBackColor = True
        '
        'Bt_gm122
        '
        Me.Bt_gm122.Location = New System.Drawing.Point(239, 15)
        Me.Bt_gm122.Name = "Bt_gm122"
        Me.Bt_gm122.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm122.TabIndex = 3
        Me.Bt_gm122.Text = ">"
        Me.Bt_gm122.UseVisualStyleBackColor = True
        '
        'Bt_gm121
        '
        Me.Bt_gm121.Location = New System.Drawing.Point(208, 15)
        Me.Bt_gm121.Name = "Bt_gm121"
        Me.Bt_gm121.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm121.TabIndex = 2
        Me.Bt_gm121.Text = "<"
        Me.Bt_gm121.UseVisualStyleBackColor = True
        '
        'Bt_gm120
        '
        Me.Bt_gm120.Location = New System.Drawing.Point(177, 15)
        Me.Bt_gm120.Name = "Bt_gm120"
        Me.Bt_gm120.Size = New System.Drawing.Size(32, 20)
        Me.Bt_gm120.TabIndex = 1
        Me.Bt_gm120.Text = "<<"
        Me.Bt_gm120.UseVisualStyleBackColor = True
        '
        'Cmb_gm105
        '
        Me.Cmb_gm105.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm105.FormattingEnabled = True
        Me.Cmb_gm105.Location = New System.Drawing.Point(28, 15)
        Me.Cmb_gm105.Name = "Cmb_gm105"
        Me.Cmb_gm105.Size = New System.Drawing.Size(145, 20)
        Me.Cmb_gm105.TabIndex = 0
        '
        'Bt_Cancel031
        '
        Me.Bt_Cancel031.Location = New System.Drawing.Point(670, 450)
        Me.Bt_Cancel031.Name = "Bt_Cancel031"
        Me.Bt_Cancel031.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel031.TabIndex = 11
        Me.Bt_Cancel031.Text = "キャンセル"
        Me.Bt_Cancel031.UseVisualStyleBackColor = True
        '
        'Bt_OK031
        '
        Me.Bt_OK031.Location = New System.Drawing.Point(580, 450)
        Me.Bt_OK031.Name = "Bt_OK031"
        Me.Bt_OK031.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK031.TabIndex = 10
        Me.Bt_OK031.Text = "OK"
        Me.Bt_OK031.UseVisualStyleBackColor = True
        '
        'GridofRslt115
        '
        Me.GridofRslt115.AEC_Cell_EditFlg = True
        Me.GridofRslt115.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt115.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt115.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt115.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt115.AEC_EnterFlg = False
        Me.GridofRslt115.AEC_GridName = ""
        Me.GridofRslt115.AEC_Gyo_CFlg = False
        Me.GridofRslt115.AEC_Gyo_Nmax = 0
        Me.GridofRslt115.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt115.AEC_HelpMsgFlag = False
        Me.GridofRslt115.AEC_KeyCmdDelFlg = False
        Me.GridofRslt115.AEC_LineMenuFlag = False
        Me.GridofRslt115.AEC_LineNoFlag = False
        Me.GridofRslt115.AEC_RowCount = 0
        Me.GridofRslt115.AEC_SelectCellColor_Flg = False
        Me.GridofRslt115.AllowUserToAddRows = False
        Me.GridofRslt115.AllowUserToDeleteRows = False
        Me.GridofRslt115.AllowUserToResizeColumns = False
        Me.GridofRslt115.AllowUserToResizeRows = False
        Me.GridofRslt115.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle49.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt115.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle49
        Me.GridofRslt115.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle50.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt115.DefaultCellStyle = DataGridViewCellStyle50
        Me.GridofRslt115.Location = New System.Drawing.Point(315, 234)
        Me.GridofRslt115.Name = "GridofRslt115"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt115.RowHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.GridofRslt115.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt115.RowTemplate.Height = 18
        Me.GridofRslt115.ShowCellToolTips = False
        Me.GridofRslt115.Size = New System.Drawing.Size(432, 128)
        Me.GridofRslt115.StandardTab = True
        Me.GridofRslt115.TabIndex = 9
        '
        'GridofRslt114
        '
        Me.GridofRslt114.AEC_Cell_EditFlg = True
        Me.GridofRslt114.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt114.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt114.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt114.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt114.AEC_EnterFlg = False
        Me.GridofRslt114.AEC_GridName = ""
        Me.GridofRslt114.AEC_Gyo_CFlg = False
        Me.GridofRslt114.AEC_Gyo_Nmax = 0
        Me.GridofRslt114.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt114.AEC_HelpMsgFlag = False
        Me.GridofRslt114.AEC_KeyCmdDelFlg = False
        Me.GridofRslt114.AEC_LineMenuFlag = False
        Me.GridofRslt114.AEC_LineNoFlag = False
        Me.GridofRslt114.AEC_RowCount = 0
        Me.GridofRslt114.AEC_SelectCellColor_Flg = False
        Me.GridofRslt114.AllowUserToAddRows = False
        Me.GridofRslt114.AllowUserToDeleteRows = False
        Me.GridofRslt114.AllowUserToResizeColumns = False
        Me.GridofRslt114.AllowUserToResizeRows = False
        Me.GridofRslt114.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt114.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle52
        Me.GridofRslt114.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle53.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt114.DefaultCellStyle = DataGridViewCellStyle53
        Me.GridofRslt114.Location = New System.Drawing.Point(315, 60)
        Me.GridofRslt114.Name = "GridofRslt114"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle54.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt114.RowHeadersDefaultCellStyle = DataGridViewCellStyle54
        Me.GridofRslt114.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt114.RowTemplate.Height = 18
        Me.GridofRslt114.ShowCellToolTips = False
        Me.GridofRslt114.Size = New System.Drawing.Size(432, 128)
        Me.GridofRslt114.StandardTab = True
        Me.GridofRslt114.TabIndex = 7
        '
        'GridofRslt113
        '
        Me.GridofRslt113.AEC_Cell_EditFlg = True
        Me.GridofRslt113.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt113.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt113.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt113.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt113.AEC_EnterFlg = False
        Me.GridofRslt113.AEC_GridName = ""
        Me.GridofRslt113.AEC_Gyo_CFlg = False
        Me.GridofRslt113.AEC_Gyo_Nmax = 0
        Me.GridofRslt113.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt113.AEC_HelpMsgFlag = False
        Me.GridofRslt113.AEC_KeyCmdDelFlg = False
        Me.GridofRslt113.AEC_LineMenuFlag = False
        Me.GridofRslt113.AEC_LineNoFlag = False
        Me.GridofRslt113.AEC_RowCount = 0
        Me.GridofRslt113.AEC_SelectCellColor_Flg = False
        Me.GridofRslt113.AllowUserToAddRows = False
        Me.GridofRslt113.AllowUserToDeleteRows = False
        Me.GridofRslt113.AllowUserToResizeColumns = False
        Me.GridofRslt113.AllowUserToResizeRows = False
        Me.GridofRslt113.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle55.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle55.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt113.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle55
        Me.GridofRslt113.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle56.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle56.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt113.DefaultCellStyle = DataGridViewCellStyle56
        Me.GridofRslt113.Location = New System.Drawing.Point(30, 234)
        Me.GridofRslt113.Name = "GridofRslt113"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle57.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt113.RowHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.GridofRslt113.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt113.RowTemplate.Height = 18
        Me.GridofRslt113.ShowCellToolTips = False
        Me.GridofRslt113.Size = New System.Drawing.Size(272, 128)
        Me.GridofRslt113.StandardTab = True
        Me.GridofRslt113.TabIndex = 8
        '
        'GridofRslt112
        '
        Me.GridofRslt112.AEC_Cell_EditFlg = True
        Me.GridofRslt112.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRslt112.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRslt112.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRslt112.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRslt112.AEC_EnterFlg = False
        Me.GridofRslt112.AEC_GridName = ""
        Me.GridofRslt112.AEC_Gyo_CFlg = False
        Me.GridofRslt112.AEC_Gyo_Nmax = 0
        Me.GridofRslt112.AEC_HelpMsgCtl = Nothing
        Me.GridofRslt112.AEC_HelpMsgFlag = False
        Me.GridofRslt112.AEC_KeyCmdDelFlg = False
        Me.GridofRslt112.AEC_LineMenuFlag = False
        Me.GridofRslt112.AEC_LineNoFlag = False
        Me.GridofRslt112.AEC_RowCount = 0
        Me.GridofRslt112.AEC_SelectCellColor_Flg = False
        Me.GridofRslt112.AllowUserToAddRows = False
        Me.GridofRslt112.AllowUserToDeleteRows = False
        Me.GridofRslt112.AllowUserToResizeColumns = False
        Me.GridofRslt112.AllowUserToResizeRows = False
        Me.GridofRslt112.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt112.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.GridofRslt112.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle59.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle59.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle59.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRslt112.DefaultCellStyle = DataGridViewCellStyle59
        Me.GridofRslt112.Location = New System.Drawing.Point(30, 60)
        Me.GridofRslt112.Name = "GridofRslt112"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle60.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRslt112.RowHeadersDefaultCellStyle = DataGridViewCellStyle60
        Me.GridofRslt112.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRslt112.RowTemplate.Height = 18
        Me.GridofRslt112.ShowCellToolTips = False
        Me.GridofRslt112.Size = New System.Drawing.Size(272, 128)
        Me.GridofRslt112.StandardTab = True
        Me.GridofRslt112.TabIndex = 6
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 824)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1225, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'frmRslt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1225, 846)
        Me.ControlBox = False
        Me.Controls.Add(Me.Tab_C000)
        Me.Controls.Add(Me.Tab_C001)
        Me.Controls.Add(Me.Tab_C002)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Tab_C003)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRslt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "計算結果"
        Me.Tab_C000.ResumeLayout(False)
        Me.Tab_P000.ResumeLayout(False)
        Me.Tab_P000.PerformLayout()
        CType(Me.GridofRslt002, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_P001.ResumeLayout(False)
        Me.Tab_P001.PerformLayout()
        CType(Me.GridofRslt003, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt001, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tab_C001.ResumeLayout(False)
        Me.Tab_P010.ResumeLayout(False)
        Me.Tab_P010.PerformLayout()
        CType(Me.GridofRslt100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt102, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_P011.ResumeLayout(False)
        Me.Tab_P011.PerformLayout()
        CType(Me.GridofRslt103, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt101, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_C002.ResumeLayout(False)
        Me.Tab_P020.ResumeLayout(False)
        Me.Tab_P020.PerformLayout()
        CType(Me.GridofRslt106, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt104, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_P021.ResumeLayout(False)
        Me.Tab_P021.PerformLayout()
        CType(Me.GridofRslt109, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt108, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt107, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt105, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_C003.ResumeLayout(False)
        Me.Tab_P030.ResumeLayout(False)
        Me.Tab_P030.PerformLayout()
        CType(Me.GridofRslt111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt110, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_P031.ResumeLayout(False)
        Me.Tab_P031.PerformLayout()
        CType(Me.GridofRslt115, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt114, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt113, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofRslt112, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
