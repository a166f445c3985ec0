Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_gm0043 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0042 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0041 As System.Windows.Forms.TextBox
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0040 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0039 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0038 As System.Windows.Forms.TextBox
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0037 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0036 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0035 As System.Windows.Forms.TextBox
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0034 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0033 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0032 As System.Windows.Forms.TextBox
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0031 As System.Windows.Forms.TextBox
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0030 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0066 As System.Windows.Forms.TextBox
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents GroupBox46 As System.Windows.Forms.GroupBox
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0065 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0064 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox45 As System.Windows.Forms.GroupBox
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0063 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0061 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0062 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0060 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0013 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0012 As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents F_ToolStripMenuItem00 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents F_ToolStripMenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents F_ToolStripMenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents F_ToolStripMenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox67 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0002 As System.Windows.Forms.ComboBox
    Friend WithEvents Op_gm0009 As System.Windows.Forms.RadioButton

End Class
End Namespace
