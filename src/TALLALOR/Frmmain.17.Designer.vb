Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Pic_gm0100 As System.Windows.Forms.PictureBox
    Friend WithEvents Bt_gm0900 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0901 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0963 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0962 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0961 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0960 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0953 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0952 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0951 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0950 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0941 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0940 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0931 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0930 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0921 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0920 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0911 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0910 As System.Windows.Forms.Button
    Friend WithEvents Op_gm0900 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0901 As System.Windows.Forms.RadioButton
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents GridofTKPos As GARDENIA_GRID
    Friend WithEvents Txt_gm0081 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0080 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0079 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0078 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0077 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0076 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0075 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0074 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0073 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0072 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0071 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0070 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0069 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0068 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0067 As System.Windows.Forms.TextBox
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
End Class
End Namespace
