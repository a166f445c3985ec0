Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmError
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmError))
        Me.Lbl_gm = New System.Windows.Forms.Label
        Me.Pic_gm00 = New System.Windows.Forms.PictureBox
        Me.Pic_gm01 = New System.Windows.Forms.PictureBox
        Me.CB_Exit = New System.Windows.Forms.Button
        Me.CB_Help = New System.Windows.Forms.Button
        CType(Me.Pic_gm00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gm01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl_gm
        '
        Me.Lbl_gm.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_gm.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_gm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_gm.Location = New System.Drawing.Point(68, 14)
        Me.Lbl_gm.Name = "Lbl_gm"
        Me.Lbl_gm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_gm.Size = New System.Drawing.Size(151, 35)
        Me.Lbl_gm.TabIndex = 1
        Me.Lbl_gm.Text = "杭本数が設定されていません"
        '
        'Pic_gm00
        '
        Me.Pic_gm00.BackColor = System.Drawing.SystemColors.Control
        Me.Pic_gm00.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_gm00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_gm00.Image = CType(resources.GetObject("Pic_gm00.Image"), System.Drawing.Image)
        Me.Pic_gm00.Location = New System.Drawing.Point(16, 10)
        Me.Pic_gm00.Name = "Pic_gm00"
        Me.Pic_gm00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_gm00.Size = New System.Drawing.Size(37, 37)
        Me.Pic_gm00.TabIndex = 4
        Me.Pic_gm00.TabStop = False
        '
        'Pic_gm01
        '
        Me.Pic_gm01.BackColor = System.Drawing.SystemColors.Control
        Me.Pic_gm01.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_gm01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_gm01.Image = CType(resources.GetObject("Pic_gm01.Image"), System.Drawing.Image)
        Me.Pic_gm01.Location = New System.Drawing.Point(16, 10)
        Me.Pic_gm01.Name = "Pic_gm01"
        Me.Pic_gm01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_gm01.Size = New System.Drawing.Size(37, 37)
        Me.Pic_gm01.TabIndex = 5
        Me.Pic_gm01.TabStop = False
        '
        'CB_Exit
        '
        Me.CB_Exit.BackColor = System.Drawing.SystemColors.Control
        Me.CB_Exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_Exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_Exit.Location = New System.Drawing.Point(28, 62)
        Me.CB_Exit.Name = "CB_Exit"
        Me.CB_Exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Exit.Size = New System.Drawing.Size(89, 21)
        Me.CB_Exit.TabIndex = 7
        Me.CB_Exit.Text = "OK"
        Me.CB_Exit.UseVisualStyleBackColor = False
        '
        'CB_Help
        '
        Me.CB_Help.BackColor = System.Drawing.SystemColors.Control
        Me.CB_Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_Help.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_Help.Location = New System.Drawing.Point(120, 62)
        Me.CB_Help.Name = "CB_Help"
        Me.CB_Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Help.Size = New System.Drawing.Size(89, 21)
        Me.CB_Help.TabIndex = 6
        Me.CB_Help.Text = "ヘルプ"
        Me.CB_Help.UseVisualStyleBackColor = False
        '
        'frmError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(237, 97)
        Me.Controls.Add(Me.CB_Exit)
        Me.Controls.Add(Me.CB_Help)
        Me.Controls.Add(Me.Pic_gm00)
        Me.Controls.Add(Me.Lbl_gm)
        Me.Controls.Add(Me.Pic_gm01)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmError"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmError"
        CType(Me.Pic_gm00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gm01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Lbl_gm As System.Windows.Forms.Label
    Public WithEvents Pic_gm00 As System.Windows.Forms.PictureBox
    Public WithEvents Pic_gm01 As System.Windows.Forms.PictureBox
    Public WithEvents CB_Exit As System.Windows.Forms.Button
    Public WithEvents CB_Help As System.Windows.Forms.Button
End Class
End Namespace
