Namespace JBK_PC
Partial Class frmRslt
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Friend WithEvents Tab_C000 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P000 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel000 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK000 As System.Windows.Forms.Button
    Friend WithEvents Tab_P001 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel001 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK001 As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tool_Bt1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_C001 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P010 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel010 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK010 As System.Windows.Forms.Button
    Friend WithEvents Tab_P011 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel011 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK011 As System.Windows.Forms.Button
    Friend WithEvents Tab_C002 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P020 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel020 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK020 As System.Windows.Forms.Button
    Friend WithEvents Tab_P021 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel021 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK021 As System.Windows.Forms.Button
    Friend WithEvents Tab_C003 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P030 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel030 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK030 As System.Windows.Forms.Button
    Friend WithEvents Tab_P031 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel031 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK031 As System.Windows.Forms.Button
    Friend WithEvents GridofRslt000 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt002 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt003 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt001 As JBK_PC.AEC_GRID
    Friend WithEvents Cmb_gm000 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm001 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Edt000 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Edt001 As System.Windows.Forms.ComboBox
    Friend WithEvents Bt_gm000 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm003 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm002 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm001 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm007 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm006 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm005 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm004 As System.Windows.Forms.Button
    Friend WithEvents Cmb_Edt002 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Edt003 As System.Windows.Forms.ComboBox
    Friend WithEvents Bt_Edit000 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList000 As System.Windows.Forms.Button
#End Region 
End Class
End Namespace
