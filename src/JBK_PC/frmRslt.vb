' Declares the controls and shared public state of the frmRslt form: tab controls and pages, OK
' and Cancel buttons, toolbar buttons, AEC_GRID grids, combo boxes, labels, a status strip and
' further button sets. Each control is a Friend WithEvents field, so methods elsewhere in this
' partial class can subscribe to its events with Handles clauses. Public array fields group
' controls of one kind so code can reach them by index instead of by name. These arrays are
' declared without bounds and stay Nothing until an array is assigned to them. Dispose releases
' the components container before running the base Form cleanup.
Imports AECLicense

Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRslt
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form. WithEvents is what lets a Handles clause bind to the control, and assigning a new
    ''' instance to the field moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents Tab_C000 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P000 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The Cancel and OK buttons are declared as separate fields with matching numeric suffixes;
    ''' nothing in these declarations ties a button to a tab page, so any such pairing is set up
    ''' where the controls are built.
    ''' </summary>
    Friend WithEvents Bt_Cancel000 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK000 As System.Windows.Forms.Button
    Friend WithEvents Tab_P001 As System.Windows.Forms.TabPage
    Friend WithEvents Bt_Cancel001 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK001 As System.Windows.Forms.Button
    ''' <summary>
    ''' The ToolStrip and its four ToolStripButton fields are distinct from the ToolBt array below;
    ''' that array only refers to these buttons if code assigns them into it.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tool_Bt1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Bt4 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The second group of tab controls and pages follows the same suffix pattern as the first,
    ''' with a separate OK and Cancel button field for each.
    ''' </summary>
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
    ''' <summary>
    ''' The grids use the AEC_GRID type from the JBK_PC namespace rather than a standard Forms grid.
    ''' Their declaration order does not follow their numeric suffixes, so nothing should assume
    ''' field order matches numbering.
    ''' </summary>
    Friend WithEvents GridofRslt000 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt002 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt003 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt001 As JBK_PC.AEC_GRID
    ''' <summary>
    ''' The combo box fields are grouped only by naming here; indexed access to them goes through
    ''' the public ComboBox arrays declared further down.
    ''' </summary>
    Friend WithEvents Cmb_gm000 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm001 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Edt000 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Edt001 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These button fields are listed out of numeric order. Only the Bt_gm1 and Bt_gm2 arrays can
    ''' give them an indexable order, and only once code fills those arrays.
    ''' </summary>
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
    ''' <summary>
    ''' The edit and list buttons have matching suffixes with the Cmb_Edt combo boxes, but these
    ''' declarations do not link them.
    ''' </summary>
    Friend WithEvents Bt_Edit000 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList000 As System.Windows.Forms.Button
    Friend WithEvents Bt_Edit001 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList001 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm100 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm101 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm102 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm103 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm104 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm105 As System.Windows.Forms.ComboBox
    Friend WithEvents GridofRslt102 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt100 As JBK_PC.AEC_GRID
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
    Friend WithEvents GridofRslt103 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt101 As JBK_PC.AEC_GRID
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
    Friend WithEvents GridofRslt106 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt104 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt107 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt105 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt110 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt112 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt109 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt108 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt111 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt115 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt114 As JBK_PC.AEC_GRID
    Friend WithEvents GridofRslt113 As JBK_PC.AEC_GRID
    ''' <summary>
    ''' This later set of combo boxes and buttons uses suffixes starting at 200, separate from the
    ''' 000 and 100 sets above.
    ''' </summary>
    Friend WithEvents Cmb_gm200 As System.Windows.Forms.ComboBox
    Friend WithEvents Bt_gm201 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm200 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm203 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm202 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm201 As System.Windows.Forms.ComboBox
    Friend WithEvents Bt_gm205 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm204 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm202 As System.Windows.Forms.ComboBox
    Friend WithEvents Bt_gm207 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm206 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm203 As System.Windows.Forms.ComboBox
    Friend WithEvents Bt_ShowList102 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList103 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList104 As System.Windows.Forms.Button
    Friend WithEvents Bt_ShowList105 As System.Windows.Forms.Button
    Friend WithEvents Bt_Edit102 As System.Windows.Forms.Button
    Friend WithEvents Cmb_Edt104 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The label fields are declared out of numeric order; their text and placement are set
    ''' wherever the controls are initialized.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The status strip holds a single ToolStripStatusLabel field, which code can update to show
    ''' status text on the form.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' These six buttons come in Sv and Rd pairs with suffixes 000 to 005, declared out of order
    ''' like the other control groups.
    ''' </summary>
    Friend WithEvents Bt_Sv000 As System.Windows.Forms.Button
    Friend WithEvents Bt_Rd000 As System.Windows.Forms.Button
    Friend WithEvents Bt_Sv002 As System.Windows.Forms.Button
    Friend WithEvents Bt_Rd002 As System.Windows.Forms.Button
    Friend WithEvents Bt_Sv004 As System.Windows.Forms.Button
    Friend WithEvents Bt_Rd004 As System.Windows.Forms.Button
    Friend WithEvents Bt_Sv001 As System.Windows.Forms.Button
    Friend WithEvents Bt_Rd001 As System.Windows.Forms.Button
    Friend WithEvents Bt_Sv003 As System.Windows.Forms.Button
    Friend WithEvents Bt_Rd003 As System.Windows.Forms.Button
    Friend WithEvents Bt_Sv005 As System.Windows.Forms.Button
    Friend WithEvents Bt_Rd005 As System.Windows.Forms.Button

    ''' <summary>
    ''' Being Public, this field can be read and set from outside the form. As an Integer field, it
    ''' is 0 until something assigns it.
    ''' </summary>
    Public TGyo As Integer      'grid 行
    ''' <summary>
    ''' This is also 0 by default. Callers reading it after the form closes see whatever value was
    ''' last stored.
    ''' </summary>
    Public TRet As Integer      'ret 

    'Tab コントロールをグループ化
    Public Tab_gm() As TabControl

    'ユーザーサポート
    Public ToolBt() As ToolStripButton      '6/19
    ''' <summary>
    ''' Declared beside ToolBt as a Boolean array. Like every array field here it is Nothing until
    ''' assigned, so indexing it before allocation throws a NullReferenceException. Elements of a
    ''' newly created Boolean array start as False.
    ''' </summary>
    Public ToolBL() As Boolean      '6/19

    ''' <summary>
    ''' These ComboBox arrays hold references, not copies, so setting a property through an array
    ''' element changes the control on the form itself.
    ''' </summary>
    Public Cmb_Genk() As ComboBox
    Public Cmb_GnkP() As ComboBox '原価項目シークレット用
    Public Cmb_Glst() As ComboBox
    Public Cmb_Hlst() As ComboBox
    ''' <summary>
    ''' GridofGenk holds references to AEC_GRID instances. An element stays Nothing until a grid is
    ''' stored in it, so loops over it must allow for unfilled slots.
    ''' </summary>
    Public GridofGenk() As AEC_GRID

    'ボタンをグループ化
    Public Bt_gm1() As System.Windows.Forms.Button
    ''' <summary>
    ''' Bt_gm1 and Bt_gm2 group buttons for indexed access. Their length and contents depend
    ''' entirely on what code assigns to them.
    ''' </summary>
    Public Bt_gm2() As System.Windows.Forms.Button

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base Form cleanup runs even if disposing the components
        ' container throws.
        Try
            ' A false disposing value is the finalizer path, where other managed objects must not
            ' be touched, so only an explicit Dispose call releases the components container.
            ' AndAlso also skips the call when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Form's base Dispose releases the window handle and disposes the child controls. It
            ' must run last, after the components container is released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
