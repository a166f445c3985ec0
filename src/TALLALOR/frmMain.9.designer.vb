Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_gm0257 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0256 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0240 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0206 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0205 As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0238 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0239 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0237 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0235 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0233 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_gm0204 As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_gm0231 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0229 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0236 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0234 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0232 As System.Windows.Forms.TextBox
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0203 As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_gm0230 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0228 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0241 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0255 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0253 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0251 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0249 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
End Class
End Namespace
