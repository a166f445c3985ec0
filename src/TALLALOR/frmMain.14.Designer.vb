Namespace JBK_PC
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Op_gm0008 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_SaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_RecentFile01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_End As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input009 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Input011 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RunCal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RunDsp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_HelpM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_HelpN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_HelpV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_RevRec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Update As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_NewVer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton

    Friend WithEvents Tool_Bt1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt7 As System.Windows.Forms.ToolStripButton

    Friend WithEvents Tool_Bt8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt10 As System.Windows.Forms.ToolStripButton

End Class
End Namespace
