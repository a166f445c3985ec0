Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Op_gm0402 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0401 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0400 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0004 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0003 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0006 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0005 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0016 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0015 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0014 As System.Windows.Forms.RadioButton
    Friend WithEvents Txt_gm0015 As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents GroupBox42 As System.Windows.Forms.GroupBox
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0054 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0053 As System.Windows.Forms.TextBox
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0052 As System.Windows.Forms.TextBox
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0051 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0059 As System.Windows.Forms.TextBox
    Friend WithEvents Label206 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0058 As System.Windows.Forms.TextBox
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0057 As System.Windows.Forms.TextBox
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0056 As System.Windows.Forms.TextBox
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0055 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0050 As System.Windows.Forms.TextBox
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0049 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0048 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0047 As System.Windows.Forms.TextBox
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0046 As System.Windows.Forms.TextBox
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0045 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0044 As System.Windows.Forms.TextBox
    Friend WithEvents Label193 As System.Windows.Forms.Label
End Class
End Namespace
