Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTList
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
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRTList))
        Me.Tab_C000 = New System.Windows.Forms.TabControl()
        Me.Tab_P000 = New System.Windows.Forms.TabPage()
        Me.Bt_OK000 = New System.Windows.Forms.Button()
        Me.GridofRTList000 = New JBK_PC.AEC_GRID()
        Me.Tab_P001 = New System.Windows.Forms.TabPage()
        Me.Bt_OK001 = New System.Windows.Forms.Button()
        Me.GridofRTList001 = New JBK_PC.AEC_GRID()
        Me.Tab_P002 = New System.Windows.Forms.TabPage()
        Me.Bt_OK002 = New System.Windows.Forms.Button()
        Me.GridofRTList002 = New JBK_PC.AEC_GRID()
        Me.Tab_P003 = New System.Windows.Forms.TabPage()
        Me.Bt_OK003 = New System.Windows.Forms.Button()
        Me.GridofRTList003 = New JBK_PC.AEC_GRID()
        Me.Tab_C001 = New System.Windows.Forms.TabControl()
        Me.Tab_C000.SuspendLayout()
        Me.Tab_P000.SuspendLayout()
        CType(Me.GridofRTList000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P001.SuspendLayout()
        CType(Me.GridofRTList001, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P002.SuspendLayout()
        CType(Me.GridofRTList002, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P003.SuspendLayout()
        CType(Me.GridofRTList003, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_C001.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_C000
        '
        Me.Tab_C000.Controls.Add(Me.Tab_P000)
        Me.Tab_C000.ItemSize = New System.Drawing.Size(163, 17)
        Me.Tab_C000.Location = New System.Drawing.Point(0, 0)
        Me.Tab_C000.Name = "Tab_C000"
        Me.Tab_C000.SelectedIndex = 0
        Me.Tab_C000.Size = New System.Drawing.Size(512, 305)
        Me.Tab_C000.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C000.TabIndex = 1
        '
        'Tab_P000
        '
        Me.Tab_P000.Controls.Add(Me.Bt_OK000)
        Me.Tab_P000.Controls.Add(Me.GridofRTList000)
        Me.Tab_P000.Location = New System.Drawing.Point(4, 21)
        Me.Tab_P000.Name = "Tab_P000"
        Me.Tab_P000.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P000.Size = New System.Drawing.Size(504, 280)
        Me.Tab_P000.TabIndex = 0
        Me.Tab_P000.Text = "受梁の検討"
        Me.Tab_P000.UseVisualStyleBackColor = True
        '
        'Bt_OK000
        '
        Me.Bt_OK000.Location = New System.Drawing.Point(385, 250)
        Me.Bt_OK000.Name = "Bt_OK000"
        Me.Bt_OK000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK000.TabIndex = 2
        Me.Bt_OK000.Text = "OK"
        Me.Bt_OK000.UseVisualStyleBackColor = True
        '
        'GridofRTList000
        '
        Me.GridofRTList000.AEC_Cell_EditFlg = True
        Me.GridofRTList000.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRTList000.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRTList000.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRTList000.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRTList000.AEC_EnterFlg = False
        Me.GridofRTList000.AEC_GridName = ""
        Me.GridofRTList000.AEC_Gyo_CFlg = False
        Me.GridofRTList000.AEC_Gyo_Nmax = 0
        Me.GridofRTList000.AEC_HelpMsgCtl = Nothing
        Me.GridofRTList000.AEC_HelpMsgFlag = False
        Me.GridofRTList000.AEC_KeyCmdDelFlg = False
        Me.GridofRTList000.AEC_LineMenuFlag = False
        Me.GridofRTList000.AEC_LineNoFlag = False
        Me.GridofRTList000.AEC_RowCount = 0
        Me.GridofRTList000.AEC_SelectCellColor_Flg = False
        Me.GridofRTList000.AllowUserToAddRows = False
        Me.GridofRTList000.AllowUserToDeleteRows = False
        Me.GridofRTList000.AllowUserToResizeColumns = False
        Me.GridofRTList000.AllowUserToResizeRows = False
        Me.GridofRTList000.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRTList000.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.GridofRTList000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRTList000.DefaultCellStyle = DataGridViewCellStyle26
        Me.GridofRTList000.Location = New System.Drawing.Point(10, 10)
        Me.GridofRTList000.Name = "GridofRTList000"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRTList000.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.GridofRTList000.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRTList000.RowTemplate.Height = 18
        Me.GridofRTList000.ShowCellToolTips = False
        Me.GridofRTList000.Size = New System.Drawing.Size(443, 191)
        Me.GridofRTList000.TabIndex = 0
        '
        'Tab_P001
        '
        Me.Tab_P001.Controls.Add(Me.Bt_OK001)
        Me.Tab_P001.Controls.Add(Me.GridofRTList001)
        Me.Tab_P001.Location = New System.Drawing.Point(4, 21)
        Me.Tab_P001.Name = "Tab_P001"
        Me.Tab_P001.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P001.Size = New System.Drawing.Size(504, 280)
        Me.Tab_P001.TabIndex = 1
        Me.Tab_P001.Text = "連結部の検討"
        Me.Tab_P001.UseVisualStyleBackColor = True
        '
        'Bt_OK001
        '
        Me.Bt_OK001.Location = New System.Drawing.Point(385, 250)
        Me.Bt_OK001.Name = "Bt_OK001"
        Me.Bt_OK001.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK001.TabIndex = 2
        Me.Bt_OK001.Text = "OK"
        Me.Bt_OK001.UseVisualStyleBackColor = True
        '
        'GridofRTList001
        '
        Me.GridofRTList001.AEC_Cell_EditFlg = True
        Me.GridofRTList001.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRTList001.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRTList001.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRTList001.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRTList001.AEC_EnterFlg = False
        Me.GridofRTList001.AEC_GridName = ""
        Me.GridofRTList001.AEC_Gyo_CFlg = False
        Me.GridofRTList001.AEC_Gyo_Nmax = 0
        Me.GridofRTList001.AEC_HelpMsgCtl = Nothing
        Me.GridofRTList001.AEC_HelpMsgFlag = False
        Me.GridofRTList001.AEC_KeyCmdDelFlg = False
        Me.GridofRTList001.AEC_LineMenuFlag = False
        Me.GridofRTList001.AEC_LineNoFlag = False
        Me.GridofRTList001.AEC_RowCount = 0
        Me.GridofRTList001.AEC_SelectCellColor_Flg = False
        Me.GridofRTList001.AllowUserToAddRows = False
        Me.GridofRTList001.AllowUserToDeleteRows = False
        Me.GridofRTList001.AllowUserToResizeColumns = False
        Me.GridofRTList001.AllowUserToResizeRows = False
        Me.GridofRTList001.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRTList001.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.GridofRTList001.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRTList001.DefaultCellStyle = DataGridViewCellStyle29
        Me.GridofRTList001.Location = New System.Drawing.Point(10, 10)
        Me.GridofRTList001.Name = "GridofRTList001"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRTList001.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.GridofRTList001.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRTList001.RowTemplate.Height = 18
        Me.GridofRTList001.ShowCellToolTips = False
        Me.GridofRTList001.Size = New System.Drawing.Size(443, 191)
        Me.GridofRTList001.TabIndex = 1
        '
        'Tab_P002
        '
        Me.Tab_P002.Controls.Add(Me.Bt_OK002)
        Me.Tab_P002.Controls.Add(Me.GridofRTList002)
        Me.Tab_P002.Location = New System.Drawing.Point(4, 21)
        Me.Tab_P002.Name = "Tab_P002"
        Me.Tab_P002.Size = New System.Drawing.Size(504, 280)
        Me.Tab_P002.TabIndex = 2
        Me.Tab_P002.Text = "主桁部の検討"
        Me.Tab_P002.UseVisualStyleBackColor = True
        '
        'Bt_OK002
        '
        Me.Bt_OK002.Location = New System.Drawing.Point(385, 250)
        Me.Bt_OK002.Name = "Bt_OK002"
        Me.Bt_OK002.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK002.TabIndex = 2
        Me.Bt_OK002.Text = "OK"
        Me.Bt_OK002.UseVisualStyleBackColor = True
        '
        'GridofRTList002
        '
        Me.GridofRTList002.AEC_Cell_EditFlg = True
        Me.GridofRTList002.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRTList002.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRTList002.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRTList002.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRTList002.AEC_EnterFlg = False
        Me.GridofRTList002.AEC_GridName = ""
        Me.GridofRTList002.AEC_Gyo_CFlg = False
        Me.GridofRTList002.AEC_Gyo_Nmax = 0
        Me.GridofRTList002.AEC_HelpMsgCtl = Nothing
        Me.GridofRTList002.AEC_HelpMsgFlag = False
        Me.GridofRTList002.AEC_KeyCmdDelFlg = False
        Me.GridofRTList002.AEC_LineMenuFlag = False
        Me.GridofRTList002.AEC_LineNoFlag = False
        Me.GridofRTList002.AEC_RowCount = 0
        Me.GridofRTList002.AEC_SelectCellColor_Flg = False
        Me.GridofRTList002.AllowUserToAddRows = False
        Me.GridofRTList002.AllowUserToDeleteRows = False
        Me.GridofRTList002.AllowUserToResizeColumns = False
        Me.GridofRTList002.AllowUserToResizeRows = False
        Me.GridofRTList002.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRTList002.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.GridofRTList002.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRTList002.DefaultCellStyle = DataGridViewCellStyle32
        Me.GridofRTList002.Location = New System.Drawing.Point(10, 10)
        Me.GridofRTList002.Name = "GridofRTList002"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRTList002.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.GridofRTList002.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRTList002.RowTemplate.Height = 18
        Me.GridofRTList002.ShowCellToolTips = False
        Me.GridofRTList002.Size = New System.Drawing.Size(443, 191)
        Me.GridofRTList002.TabIndex = 1
        '
        'Tab_P003
        '
        Me.Tab_P003.Controls.Add(Me.Bt_OK003)
        Me.Tab_P003.Controls.Add(Me.GridofRTList003)
        Me.Tab_P003.Location = New System.Drawing.Point(4, 21)
        Me.Tab_P003.Name = "Tab_P003"
        Me.Tab_P003.Size = New System.Drawing.Size(504, 280)
        Me.Tab_P003.TabIndex = 2
        Me.Tab_P003.Text = "横桁の検討"
        Me.Tab_P003.UseVisualStyleBackColor = True
        '
        'Bt_OK003
        '
        Me.Bt_OK003.Location = New System.Drawing.Point(385, 250)
        Me.Bt_OK003.Name = "Bt_OK003"
        Me.Bt_OK003.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK003.TabIndex = 2
        Me.Bt_OK003.Text = "OK"
        Me.Bt_OK003.UseVisualStyleBackColor = True
        '
        'GridofRTList003
        '
        Me.GridofRTList003.AEC_Cell_EditFlg = True
        Me.GridofRTList003.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofRTList003.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofRTList003.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofRTList003.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofRTList003.AEC_EnterFlg = False
        Me.GridofRTList003.AEC_GridName = ""
        Me.GridofRTList003.AEC_Gyo_CFlg = False
        Me.GridofRTList003.AEC_Gyo_Nmax = 0
        Me.GridofRTList003.AEC_HelpMsgCtl = Nothing
        Me.GridofRTList003.AEC_HelpMsgFlag = False
        Me.GridofRTList003.AEC_KeyCmdDelFlg = False
        Me.GridofRTList003.AEC_LineMenuFlag = False
        Me.GridofRTList003.AEC_LineNoFlag = False
        Me.GridofRTList003.AEC_RowCount = 0
        Me.GridofRTList003.AEC_SelectCellColor_Flg = False
        Me.GridofRTList003.AllowUserToAddRows = False
        Me.GridofRTList003.AllowUserToDeleteRows = False
        Me.GridofRTList003.AllowUserToResizeColumns = False
        Me.GridofRTList003.AllowUserToResizeRows = False
        Me.GridofRTList003.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRTList003.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridofRTList003.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofRTList003.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridofRTList003.Location = New System.Drawing.Point(10, 10)
        Me.GridofRTList003.Name = "GridofRTList003"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofRTList003.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridofRTList003.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofRTList003.RowTemplate.Height = 18
        Me.GridofRTList003.ShowCellToolTips = False
        Me.GridofRTList003.Size = New System.Drawing.Size(443, 191)
        Me.GridofRTList003.TabIndex = 1
        '
        'Tab_C001
        '
        Me.Tab_C001.Controls.Add(Me.Tab_P001)
        Me.Tab_C001.Controls.Add(Me.Tab_P002)
        Me.Tab_C001.Controls.Add(Me.Tab_P003)
        Me.Tab_C001.ItemSize = New System.Drawing.Size(163, 17)
        Me.Tab_C001.Location = New System.Drawing.Point(297, 320)
        Me.Tab_C001.Name = "Tab_C001"
        Me.Tab_C001.SelectedIndex = 0
        Me.Tab_C001.Size = New System.Drawing.Size(512, 305)
        Me.Tab_C001.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C001.TabIndex = 2
        '
        'frmRTList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 657)
        Me.ControlBox = False
        Me.Controls.Add(Me.Tab_C001)
        Me.Controls.Add(Me.Tab_C000)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRTList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "計算結果一覧"
        Me.Tab_C000.ResumeLayout(False)
        Me.Tab_P000.ResumeLayout(False)
        CType(Me.GridofRTList000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_P001.ResumeLayout(False)
        CType(Me.GridofRTList001, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_P002.ResumeLayout(False)
        CType(Me.GridofRTList002, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_P003.ResumeLayout(False)
        CType(Me.GridofRTList003, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_C001.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridofRTList000 As JBK_PC.AEC_GRID
    Friend WithEvents Tab_C000 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P000 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P001 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P002 As System.Windows.Forms.TabPage
    Friend WithEvents GridofRTList001 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRTList002 As JBK_PC.AEC_GRID
    Friend WithEvents Bt_OK000 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK001 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK002 As System.Windows.Forms.Button
    Friend WithEvents Tab_P003 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_OK003 As System.Windows.Forms.Button
    Friend WithEvents GridofRTList003 As JBK_PC.AEC_GRID
    Friend WithEvents Tab_C001 As System.Windows.Forms.TabControl
End Class
End Namespace
