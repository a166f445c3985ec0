Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Me.Lbl_gm00 = New System.Windows.Forms.Label
        Me.Lbl_gm01 = New System.Windows.Forms.Label
        Me.Bt_OK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Lbl_gm00
        '
        Me.Lbl_gm00.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_gm00.Location = New System.Drawing.Point(12, 16)
        Me.Lbl_gm00.Name = "Lbl_gm00"
        Me.Lbl_gm00.Size = New System.Drawing.Size(226, 20)
        Me.Lbl_gm00.TabIndex = 1
        Me.Lbl_gm00.Text = "PC横桟橋上部工"
        Me.Lbl_gm00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_gm01
        '
        Me.Lbl_gm01.Location = New System.Drawing.Point(12, 46)
        Me.Lbl_gm01.Name = "Lbl_gm01"
        Me.Lbl_gm01.Size = New System.Drawing.Size(226, 16)
        Me.Lbl_gm01.TabIndex = 2
        Me.Lbl_gm01.Text = "バージョン"
        Me.Lbl_gm01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bt_OK
        '
        Me.Bt_OK.Location = New System.Drawing.Point(80, 76)
        Me.Bt_OK.Name = "Bt_OK"
        Me.Bt_OK.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK.TabIndex = 0
        Me.Bt_OK.Text = "OK"
        Me.Bt_OK.UseVisualStyleBackColor = True
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 112)
        Me.Controls.Add(Me.Bt_OK)
        Me.Controls.Add(Me.Lbl_gm01)
        Me.Controls.Add(Me.Lbl_gm00)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl_gm00 As System.Windows.Forms.Label
    Friend WithEvents Lbl_gm01 As System.Windows.Forms.Label
    Friend WithEvents Bt_OK As System.Windows.Forms.Button
End Class
End Namespace
