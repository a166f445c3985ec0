' Declares, as Friend WithEvents fields, part of the main form's controls: text boxes, buttons,
' combo boxes, radio buttons, group boxes, labels, a picture box and a grid field typed AEC_GRID.
' Because the fields are WithEvents, methods of this partial class can handle the controls' events
' through Handles clauses. Assigning a different control to one of these fields moves those
' handlers to the new control.
Imports System.Data.OleDb


Imports System.Drawing.Printing
Imports AecLicenseDotNet
Imports System.Runtime.InteropServices.Marshal
Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Every field here holds Nothing until a control is assigned to it, so reading a property
    ''' through it before then throws a NullReferenceException. Friend access lets any code in the
    ''' same assembly reach or replace the control, not only this form.
    ''' </summary>
    Friend WithEvents Txt_gm0016 As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid is declared WithEvents like the standard controls, so its type must expose any
    ''' events that a Handles clause on this field names.
    ''' </summary>
    Friend WithEvents GridofFsk As AEC_GRID
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0014 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0013 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0012 As System.Windows.Forms.TextBox
    Friend WithEvents Bt_gm0014 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0013 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0012 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0011 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0010 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm0012 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0107 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A RadioButton clears the other radio buttons only within its own parent container, so which
    ''' of these three exclude one another depends on the control they are placed in.
    ''' </summary>
    Friend WithEvents Op_gm0102 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0101 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0100 As System.Windows.Forms.RadioButton
    Friend WithEvents Gpb_gm201 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0106 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0105 As System.Windows.Forms.TextBox
    Friend WithEvents Gpb_gm200 As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0104 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0103 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0102 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0101 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0100 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' If this field is set to a new PictureBox, handlers bound through WithEvents follow the new
    ''' instance, and the previous instance stops raising them.
    ''' </summary>
    Friend WithEvents Pic_gm0010 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0117 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0116 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0101 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0115 As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
#End Region

End Class
End Namespace
