Namespace JBK_PC
Partial Class frmRslt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Friend WithEvents Bt_Edit001 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList001 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm100 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm101 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm102 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm103 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm104 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm105 As System.Windows.Forms.ComboBox
    Friend WithEvents GridofRslt102 As AEC_GRID
    Friend WithEvents GridofRslt100 As AEC_GRID
    Friend WithEvents Cmb_Edt102 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Edt100 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Edt103 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Edt101 As System.Windows.Forms.ComboBox

    Friend WithEvents Bt_Edit100 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList100 As System.Windows.Forms.Button

    Friend WithEvents Bt_Edit101 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList101 As System.Windows.Forms.Button

    Friend WithEvents Bt_gm103 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm102 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm101 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm100 As System.Windows.Forms.Button
    Friend WithEvents GridofRslt103 As AEC_GRID
    Friend WithEvents GridofRslt101 As AEC_GRID
    Friend WithEvents Bt_gm107 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm106 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm105 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm104 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm111 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm110 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm109 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm108 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm115 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm114 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm113 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm112 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm119 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm118 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm117 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm116 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm123 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm122 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm121 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm120 As System.Windows.Forms.Button
    Friend WithEvents GridofRslt106 As AEC_GRID
    Friend WithEvents GridofRslt104 As AEC_GRID
    Friend WithEvents GridofRslt107 As AEC_GRID
    Friend WithEvents GridofRslt105 As AEC_GRID
    Friend WithEvents GridofRslt110 As AEC_GRID
    Friend WithEvents GridofRslt112 As AEC_GRID
    Friend WithEvents GridofRslt109 As AEC_GRID
    Friend WithEvents GridofRslt108 As AEC_GRID
    Friend WithEvents GridofRslt111 As AEC_GRID
    Friend WithEvents GridofRslt115 As AEC_GRID
    Friend WithEvents GridofRslt114 As AEC_GRID
    Friend WithEvents GridofRslt113 As AEC_GRID
    Friend WithEvents Cmb_gm200 As System.Windows.Forms.ComboBox
#End Region

End Class
End Namespace
