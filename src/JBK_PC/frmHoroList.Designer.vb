Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHoroList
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHoroList))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Pic_gm = New System.Windows.Forms.PictureBox
        Me.Bt_OK = New System.Windows.Forms.Button
        Me.Bt_Cancel = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GridofPCKList = New JBK_PC.AEC_GRID
        Me.GridofHoroSunpo = New JBK_PC.AEC_GRID
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.StatusStrip1.SuspendLayout()
        CType(Me.Pic_gm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofPCKList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofHoroSunpo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 399)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 23)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(136, 18)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'Pic_gm
        '
        Me.Pic_gm.BackColor = System.Drawing.Color.Black
        Me.Pic_gm.Location = New System.Drawing.Point(445, 12)
        Me.Pic_gm.Name = "Pic_gm"
        Me.Pic_gm.Size = New System.Drawing.Size(344, 350)
        Me.Pic_gm.TabIndex = 12
        Me.Pic_gm.TabStop = False
        '
        'Bt_OK
        '
        Me.Bt_OK.Location = New System.Drawing.Point(597, 368)
        Me.Bt_OK.Name = "Bt_OK"
        Me.Bt_OK.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK.TabIndex = 3
        Me.Bt_OK.Text = "OK"
        Me.Bt_OK.UseVisualStyleBackColor = True
        '
        'Bt_Cancel
        '
        Me.Bt_Cancel.Location = New System.Drawing.Point(690, 368)
        Me.Bt_Cancel.Name = "Bt_Cancel"
        Me.Bt_Cancel.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel.TabIndex = 4
        Me.Bt_Cancel.Text = "キャンセル"
        Me.Bt_Cancel.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(85, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(334, 19)
        Me.TextBox1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "ホロー桁名称"
        '
        'GridofPCKList
        '
        Me.GridofPCKList.AEC_Cell_EditFlg = True
        Me.GridofPCKList.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofPCKList.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofPCKList.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofPCKList.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofPCKList.AEC_EnterFlg = False
        Me.GridofPCKList.AEC_GridName = ""
        Me.GridofPCKList.AEC_Gyo_CFlg = False
        Me.GridofPCKList.AEC_Gyo_Nmax = 0
        Me.GridofPCKList.AEC_HelpMsgCtl = Nothing
        Me.GridofPCKList.AEC_HelpMsgFlag = False
        Me.GridofPCKList.AEC_KeyCmdDelFlg = False
        Me.GridofPCKList.AEC_LineMenuFlag = False
        Me.GridofPCKList.AEC_LineNoFlag = False
        Me.GridofPCKList.AEC_RowCount = 0
        Me.GridofPCKList.AEC_SelectCellColor_Flg = False
        Me.GridofPCKList.AllowUserToAddRows = False
        Me.GridofPCKList.AllowUserToDeleteRows = False
        Me.GridofPCKList.AllowUserToResizeColumns = False
        Me.GridofPCKList.AllowUserToResizeRows = False
        Me.GridofPCKList.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofPCKList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridofPCKList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofPCKList.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridofPCKList.Location = New System.Drawing.Point(178, 39)
        Me.GridofPCKList.Name = "GridofPCKList"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofPCKList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridofPCKList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofPCKList.RowTemplate.Height = 18
        Me.GridofPCKList.ShowCellToolTips = False
        Me.GridofPCKList.Size = New System.Drawing.Size(264, 323)
        Me.GridofPCKList.TabIndex = 2
        '
        'GridofHoroSunpo
        '
        Me.GridofHoroSunpo.AEC_Cell_EditFlg = True
        Me.GridofHoroSunpo.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofHoroSunpo.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofHoroSunpo.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofHoroSunpo.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofHoroSunpo.AEC_EnterFlg = False
        Me.GridofHoroSunpo.AEC_GridName = ""
        Me.GridofHoroSunpo.AEC_Gyo_CFlg = False
        Me.GridofHoroSunpo.AEC_Gyo_Nmax = 0
        Me.GridofHoroSunpo.AEC_HelpMsgCtl = Nothing
        Me.GridofHoroSunpo.AEC_HelpMsgFlag = False
        Me.GridofHoroSunpo.AEC_KeyCmdDelFlg = False
        Me.GridofHoroSunpo.AEC_LineMenuFlag = False
        Me.GridofHoroSunpo.AEC_LineNoFlag = False
        Me.GridofHoroSunpo.AEC_RowCount = 0
        Me.GridofHoroSunpo.AEC_SelectCellColor_Flg = False
        Me.GridofHoroSunpo.AllowUserToAddRows = False
        Me.GridofHoroSunpo.AllowUserToDeleteRows = False
        Me.GridofHoroSunpo.AllowUserToResizeColumns = False
        Me.GridofHoroSunpo.AllowUserToResizeRows = False
        Me.GridofHoroSunpo.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofHoroSunpo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GridofHoroSunpo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofHoroSunpo.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridofHoroSunpo.Location = New System.Drawing.Point(3, 39)
        Me.GridofHoroSunpo.Name = "GridofHoroSunpo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofHoroSunpo.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.GridofHoroSunpo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofHoroSunpo.RowTemplate.Height = 18
        Me.GridofHoroSunpo.ShowCellToolTips = False
        Me.GridofHoroSunpo.Size = New System.Drawing.Size(172, 323)
        Me.GridofHoroSunpo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 374)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(217, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "※PC鋼材換算断面はホロー桁のヤング係数"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(227, 374)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 14)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "33.000"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(262, 374)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 14)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "kN/mm"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(300, 371)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(6, 8)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(307, 374)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "を用いて算定しております"
        '
        'frmHoroList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 422)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Bt_OK)
        Me.Controls.Add(Me.Bt_Cancel)
        Me.Controls.Add(Me.Pic_gm)
        Me.Controls.Add(Me.GridofPCKList)
        Me.Controls.Add(Me.GridofHoroSunpo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHoroList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ホロー桁編集画面"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.Pic_gm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofPCKList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofHoroSunpo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GridofHoroSunpo As JBK_PC.AEC_GRID
    Friend WithEvents GridofPCKList As JBK_PC.AEC_GRID
    Friend WithEvents Pic_gm As System.Windows.Forms.PictureBox
    Friend WithEvents Bt_OK As System.Windows.Forms.Button
    Friend WithEvents Bt_Cancel As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace
