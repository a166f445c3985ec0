Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKTkju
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Txt_gm000 = New System.Windows.Forms.TextBox
        Me.Txt_gm001 = New System.Windows.Forms.TextBox
        Me.Txt_gm002 = New System.Windows.Forms.TextBox
        Me.Txt_gm003 = New System.Windows.Forms.TextBox
        Me.Txt_gm004 = New System.Windows.Forms.TextBox
        Me.Txt_gm005 = New System.Windows.Forms.TextBox
        Me.Txt_gm006 = New System.Windows.Forms.TextBox
        Me.Txt_gm007 = New System.Windows.Forms.TextBox
        Me.Txt_gm008 = New System.Windows.Forms.TextBox
        Me.Txt_gm009 = New System.Windows.Forms.TextBox
        Me.Bt_OK = New System.Windows.Forms.Button
        Me.Bt_Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Txt_gm000
        '
        Me.Txt_gm000.Location = New System.Drawing.Point(118, 30)
        Me.Txt_gm000.Name = "Txt_gm000"
        Me.Txt_gm000.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm000.TabIndex = 0
        Me.Txt_gm000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm001
        '
        Me.Txt_gm001.Location = New System.Drawing.Point(118, 55)
        Me.Txt_gm001.Name = "Txt_gm001"
        Me.Txt_gm001.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm001.TabIndex = 1
        Me.Txt_gm001.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm002
        '
        Me.Txt_gm002.Location = New System.Drawing.Point(118, 80)
        Me.Txt_gm002.Name = "Txt_gm002"
        Me.Txt_gm002.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm002.TabIndex = 2
        Me.Txt_gm002.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm003
        '
        Me.Txt_gm003.Location = New System.Drawing.Point(118, 105)
        Me.Txt_gm003.Name = "Txt_gm003"
        Me.Txt_gm003.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm003.TabIndex = 3
        Me.Txt_gm003.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm004
        '
        Me.Txt_gm004.Location = New System.Drawing.Point(118, 130)
        Me.Txt_gm004.Name = "Txt_gm004"
        Me.Txt_gm004.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm004.TabIndex = 4
        Me.Txt_gm004.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm005
        '
        Me.Txt_gm005.Location = New System.Drawing.Point(208, 30)
        Me.Txt_gm005.Name = "Txt_gm005"
        Me.Txt_gm005.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm005.TabIndex = 5
        Me.Txt_gm005.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm006
        '
        Me.Txt_gm006.Location = New System.Drawing.Point(208, 55)
        Me.Txt_gm006.Name = "Txt_gm006"
        Me.Txt_gm006.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm006.TabIndex = 6
        Me.Txt_gm006.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm007
        '
        Me.Txt_gm007.Location = New System.Drawing.Point(208, 80)
        Me.Txt_gm007.Name = "Txt_gm007"
        Me.Txt_gm007.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm007.TabIndex = 7
        Me.Txt_gm007.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm008
        '
        Me.Txt_gm008.Location = New System.Drawing.Point(208, 105)
        Me.Txt_gm008.Name = "Txt_gm008"
        Me.Txt_gm008.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm008.TabIndex = 8
        Me.Txt_gm008.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_gm009
        '
        Me.Txt_gm009.Location = New System.Drawing.Point(208, 130)
        Me.Txt_gm009.Name = "Txt_gm009"
        Me.Txt_gm009.Size = New System.Drawing.Size(80, 19)
        Me.Txt_gm009.TabIndex = 9
        Me.Txt_gm009.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "主桁"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "桁間コンクリート"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "海側地覆"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "陸側地覆"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 12)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "舗装"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(118, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 12)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "左側径間(kN)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(208, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 12)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "右側径間(kN)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bt_OK
        '
        Me.Bt_OK.Location = New System.Drawing.Point(106, 162)
        Me.Bt_OK.Name = "Bt_OK"
        Me.Bt_OK.Size = New System.Drawing.Size(90, 24)
        Me.Bt_OK.TabIndex = 10
        Me.Bt_OK.Text = "OK"
        Me.Bt_OK.UseVisualStyleBackColor = True
        '
        'Bt_Cancel
        '
        Me.Bt_Cancel.Location = New System.Drawing.Point(199, 162)
        Me.Bt_Cancel.Name = "Bt_Cancel"
        Me.Bt_Cancel.Size = New System.Drawing.Size(90, 24)
        Me.Bt_Cancel.TabIndex = 11
        Me.Bt_Cancel.Text = "キャンセル"
        Me.Bt_Cancel.UseVisualStyleBackColor = True
        '
        'frmKTkju
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 206)
        Me.ControlBox = False
        Me.Controls.Add(Me.Bt_Cancel)
        Me.Controls.Add(Me.Bt_OK)
        Me.Controls.Add(Me.Txt_gm009)
        Me.Controls.Add(Me.Txt_gm008)
        Me.Controls.Add(Me.Txt_gm007)
        Me.Controls.Add(Me.Txt_gm006)
        Me.Controls.Add(Me.Txt_gm005)
        Me.Controls.Add(Me.Txt_gm004)
        Me.Controls.Add(Me.Txt_gm003)
        Me.Controls.Add(Me.Txt_gm002)
        Me.Controls.Add(Me.Txt_gm001)
        Me.Controls.Add(Me.Txt_gm000)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKTkju"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "隣径間反力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm000 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm001 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm002 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm003 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm004 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm005 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm006 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm007 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm008 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm009 As System.Windows.Forms.TextBox
    Friend WithEvents Bt_OK As System.Windows.Forms.Button
    Friend WithEvents Bt_Cancel As System.Windows.Forms.Button
End Class
End Namespace
