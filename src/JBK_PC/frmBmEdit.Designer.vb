Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBmEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBmEdit))
        Me.Op_gm000 = New System.Windows.Forms.RadioButton
        Me.Op_gm001 = New System.Windows.Forms.RadioButton
        Me.Op_gm002 = New System.Windows.Forms.RadioButton
        Me.Bt_Cancel000 = New System.Windows.Forms.Button
        Me.Bt_OK000 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Op_gm000
        '
        Me.Op_gm000.AutoSize = True
        Me.Op_gm000.Location = New System.Drawing.Point(30, 20)
        Me.Op_gm000.Name = "Op_gm000"
        Me.Op_gm000.Size = New System.Drawing.Size(93, 16)
        Me.Op_gm000.TabIndex = 0
        Me.Op_gm000.TabStop = True
        Me.Op_gm000.Text = "梁全体で照査"
        Me.Op_gm000.UseVisualStyleBackColor = True
        '
        'Op_gm001
        '
        Me.Op_gm001.AutoSize = True
        Me.Op_gm001.Location = New System.Drawing.Point(30, 40)
        Me.Op_gm001.Name = "Op_gm001"
        Me.Op_gm001.Size = New System.Drawing.Size(135, 16)
        Me.Op_gm001.TabIndex = 1
        Me.Op_gm001.TabStop = True
        Me.Op_gm001.Text = "支点部・支間部で照査"
        Me.Op_gm001.UseVisualStyleBackColor = True
        '
        'Op_gm002
        '
        Me.Op_gm002.AutoSize = True
        Me.Op_gm002.Location = New System.Drawing.Point(30, 60)
        Me.Op_gm002.Name = "Op_gm002"
        Me.Op_gm002.Size = New System.Drawing.Size(170, 16)
        Me.Op_gm002.TabIndex = 2
        Me.Op_gm002.TabStop = True
        Me.Op_gm002.Text = "各支点部・各支間部毎に照査"
        Me.Op_gm002.UseVisualStyleBackColor = True
        '
        'Bt_Cancel000
        '
        Me.Bt_Cancel000.Location = New System.Drawing.Point(128, 88)
        Me.Bt_Cancel000.Name = "Bt_Cancel000"
        Me.Bt_Cancel000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel000.TabIndex = 4
        Me.Bt_Cancel000.Text = "キャンセル"
        Me.Bt_Cancel000.UseVisualStyleBackColor = True
        '
        'Bt_OK000
        '
        Me.Bt_OK000.Location = New System.Drawing.Point(38, 88)
        Me.Bt_OK000.Name = "Bt_OK000"
        Me.Bt_OK000.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK000.TabIndex = 3
        Me.Bt_OK000.Text = "OK"
        Me.Bt_OK000.UseVisualStyleBackColor = True
        '
        'frmBmEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(230, 124)
        Me.ControlBox = False
        Me.Controls.Add(Me.Bt_Cancel000)
        Me.Controls.Add(Me.Bt_OK000)
        Me.Controls.Add(Me.Op_gm002)
        Me.Controls.Add(Me.Op_gm001)
        Me.Controls.Add(Me.Op_gm000)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBmEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "梁の編集方法"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Op_gm000 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm001 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm002 As System.Windows.Forms.RadioButton
    Friend WithEvents Bt_Cancel000 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK000 As System.Windows.Forms.Button
End Class
End Namespace
