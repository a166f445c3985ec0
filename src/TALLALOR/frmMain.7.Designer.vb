Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_gm0114 As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0100 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0113 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0112 As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0111 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0110 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0109 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0108 As System.Windows.Forms.TextBox
    Friend WithEvents GridofTKNum1 As JBK_PC.AEC_GRID
    Friend WithEvents GridofTKNum0 As JBK_PC.AEC_GRID
    Friend WithEvents Pic_gm0011 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox50 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0120 As System.Windows.Forms.TextBox
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Gpb_gm221 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0119 As System.Windows.Forms.TextBox
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Gpb_gm223 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0106 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0105 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox53 As System.Windows.Forms.GroupBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0122 As System.Windows.Forms.TextBox
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0121 As System.Windows.Forms.TextBox
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Gpb_gm220 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0118 As System.Windows.Forms.TextBox
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Gpb_gm222 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0104 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0103 As System.Windows.Forms.RadioButton
    Friend WithEvents Pic_gm0012 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox66 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0201 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0200 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0204 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0203 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
End Class
End Namespace
