Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_gm0250 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0254 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0252 As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0248 As System.Windows.Forms.TextBox
    Friend WithEvents Bt_gm0303 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0302 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0301 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0300 As System.Windows.Forms.Button
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0300 As System.Windows.Forms.ComboBox
    Friend WithEvents GridofT_Horo3 As JBK_PC.AEC_GRID
    Friend WithEvents GridofT_Horo2 As JBK_PC.AEC_GRID
    Friend WithEvents GridofT_Horo1 As JBK_PC.AEC_GRID
    Friend WithEvents GridofT_Horo0 As JBK_PC.AEC_GRID
    Friend WithEvents Pic_gm0030 As System.Windows.Forms.PictureBox
    Friend WithEvents GridofDoso As JBK_PC.AEC_GRID
    Friend WithEvents Bt_gm0512 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0511 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0510 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0507 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0506 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0505 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0504 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0503 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0502 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0501 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0500 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm0501 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0500 As System.Windows.Forms.ComboBox
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents GroupBox52 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0600 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox55 As System.Windows.Forms.GroupBox
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0603 As System.Windows.Forms.TextBox
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents Label235 As System.Windows.Forms.Label
    Friend WithEvents Label236 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0602 As System.Windows.Forms.TextBox
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents GroupBox54 As System.Windows.Forms.GroupBox
    Friend WithEvents Bt_gm0600 As System.Windows.Forms.Button
    Friend WithEvents Op_gm0604 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0603 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0602 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox51 As System.Windows.Forms.GroupBox
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0601 As System.Windows.Forms.TextBox
    Friend WithEvents Label231 As System.Windows.Forms.Label
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0600 As System.Windows.Forms.TextBox
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Op_gm0601 As System.Windows.Forms.RadioButton
End Class
End Namespace
