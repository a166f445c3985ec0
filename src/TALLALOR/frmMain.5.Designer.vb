Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tab_C000 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P000 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P001 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P002 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C001 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P010 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P011 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C002 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P020 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P021 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P022 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C003 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P030 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P031 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P032 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C004 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P040 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C005 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P050 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C006 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P060 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P061 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C007 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P070 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C008 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P080 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P081 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P082 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C009 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P090 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P091 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_C010 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P100 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P101 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P102 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P033 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P083 As System.Windows.Forms.TabPage
    Friend WithEvents Pic_gm0001 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0000 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0002 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0001 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0000 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0009 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0008 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0007 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0006 As System.Windows.Forms.TextBox
    Friend WithEvents Gbp_gm004 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
End Namespace
