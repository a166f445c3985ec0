Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents List_gm0600 As System.Windows.Forms.CheckedListBox
    Friend WithEvents GridofTKList As AEC_GRID
    Friend WithEvents GroupBox58 As System.Windows.Forms.GroupBox
    Friend WithEvents GridofDMN As AEC_GRID
    Friend WithEvents Cmb_gm0600 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox57 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0610 As System.Windows.Forms.TextBox
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0609 As System.Windows.Forms.TextBox
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0608 As System.Windows.Forms.TextBox
    Friend WithEvents Label245 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0607 As System.Windows.Forms.TextBox
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents GroupBox56 As System.Windows.Forms.GroupBox
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0606 As System.Windows.Forms.TextBox
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0605 As System.Windows.Forms.TextBox
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents Label238 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0604 As System.Windows.Forms.TextBox
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents Bt_gm0710 As System.Windows.Forms.Button
    Friend WithEvents Op_gm0703 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0702 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox60 As System.Windows.Forms.GroupBox
    Friend WithEvents Bt_gm0703 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0702 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0701 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0700 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm0700 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox59 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0701 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0700 As System.Windows.Forms.RadioButton
    Friend WithEvents Pic_gm0070 As System.Windows.Forms.PictureBox
    Friend WithEvents Sb_H_gm As System.Windows.Forms.HScrollBar
    Friend WithEvents Sb_V_gm As System.Windows.Forms.VScrollBar
    Friend WithEvents GroupBox62 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox64 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0022 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0021 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox63 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0020 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0019 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox61 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0018 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0017 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox49 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0411 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0410 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0409 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox47 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0406 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0405 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0404 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0403 As System.Windows.Forms.RadioButton
End Class
End Namespace
