Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_gm0202 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0201 As System.Windows.Forms.TextBox
    Friend WithEvents Pic_gm0020 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0205 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0200 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Bt_gm0203 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0202 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0201 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0200 As System.Windows.Forms.Button
    Friend WithEvents GridofHoro1 As JBK_PC.AEC_GRID
    Friend WithEvents GridofHoro0 As JBK_PC.AEC_GRID
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0200 As System.Windows.Forms.ComboBox
    Friend WithEvents Pic_gm0021 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GridofHoroLen As JBK_PC.AEC_GRID
    Friend WithEvents Pic_gm0022 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0227 As System.Windows.Forms.TextBox
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0226 As System.Windows.Forms.TextBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0202 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0225 As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0224 As System.Windows.Forms.TextBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0201 As System.Windows.Forms.ComboBox
    Friend WithEvents Gpb_gm300 As System.Windows.Forms.GroupBox
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0211 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0210 As System.Windows.Forms.TextBox
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0209 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0208 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0207 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0206 As System.Windows.Forms.TextBox
    Friend WithEvents GridofTKNum3 As JBK_PC.AEC_GRID

End Class
End Namespace
