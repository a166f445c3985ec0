Option Explicit On
Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Like every field here, this starts as Nothing, so code that disposes through it must test
    ''' for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods attach through Handles clauses. Assigning a new control to one of
    ''' these fields moves those handlers to it and detaches them from the old control, but handlers
    ''' added with AddHandler stay on the old control.
    ''' </summary>
    Friend WithEvents Tab_C000 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' A TabPage can sit in only one TabControl at a time, so adding it to another control's
    ''' TabPages takes it out of the first. Setting Visible to False on a TabPage leaves its tab
    ''' header showing. To hide a page, remove it from TabPages and insert it again at the wanted
    ''' index later.
    ''' </summary>
    Friend WithEvents Tab_P000 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P001 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P002 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Nothing in these declarations puts a Tab_P page inside a Tab_C control. Which pages a
    ''' control holds comes only from its TabPages collection, so code should read that collection
    ''' rather than match the digits in the names.
    ''' </summary>
    Friend WithEvents Tab_C001 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P010 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P011 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A TabControl raises Selecting before SelectedIndexChanged, and setting Cancel on its
    ''' TabControlCancelEventArgs refuses the page change. A check that must run before the user
    ''' leaves a page belongs in Selecting or Deselecting, because SelectedIndexChanged arrives only
    ''' after the switch has happened.
    ''' </summary>
    Friend WithEvents Tab_C002 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P020 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P021 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P022 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' SelectedIndex counts pages by their position in TabPages, starting at 0, and is -1 when the
    ''' control holds no pages. Removing a page shifts every later page down by one, so stored
    ''' indexes go stale, while a stored TabPage reference stays correct.
    ''' </summary>
    Friend WithEvents Tab_C003 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P030 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P031 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P032 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' SelectedTab is Nothing whenever SelectedIndex is -1. Code that reads SelectedTab.Name, or
    ''' compares SelectedTab with a Tab_P field, must allow for Nothing while the control has no
    ''' pages.
    ''' </summary>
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
    ''' <summary>
    ''' Tab_P033 and Tab_P083 are declared here, apart from Tab_P030 to Tab_P032 and Tab_P080 to
    ''' Tab_P082, so reading this block in number order misses them. Declaration order does not
    ''' affect tab order, which follows the TabPages collection.
    ''' </summary>
    Friend WithEvents Tab_P033 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P083 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the old one, so a replaced bitmap
    ''' keeps its memory until it is disposed or collected. SizeMode decides the scaling: Normal
    ''' draws from the top-left corner and clips the rest, and Zoom keeps the aspect ratio.
    ''' </summary>
    Friend WithEvents Pic_gm0001 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0000 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Setting Enabled to False on a GroupBox disables every control inside it. A child's Enabled
    ''' property then reads False even though its own setting stays True, and reads True again once
    ''' the group is re-enabled, so a test of a child's Enabled also reflects the group's state.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Setting Checked to True from code unchecks the other radio buttons in the same container and
    ''' raises CheckedChanged, just as a click does. Code that fills the form from stored values
    ''' therefore runs these handlers too, unless it guards against that.
    ''' </summary>
    Friend WithEvents Op_gm0002 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0001 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TextChanged fires whether the user types or code assigns Text, so filling many boxes from
    ''' code runs each box's handler once per assignment.
    ''' </summary>
    Friend WithEvents Txt_gm0000 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' Val reads digits only up to the first character it cannot use and ignores the rest, so
    ''' Val("12.5m") is 12.5 and Val("1,000") is 1. CDbl("1,000") follows the current culture and
    ''' gives 1000 where a comma groups thousands, so Val and CDbl can disagree on the same text.
    ''' </summary>
    Friend WithEvents Txt_gm0009 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' CDbl and Double.Parse use the current culture, so where the decimal separator is a comma,
    ''' "1.5" is not read as one and a half. Double.Parse with CultureInfo.InvariantCulture always
    ''' treats the period as the decimal point.
    ''' </summary>
    Friend WithEvents Txt_gm0008 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' MaxLength defaults to 32767 characters and limits only what the user types, not text
    ''' assigned from code. A length rule for values loaded from a file therefore cannot rely on it.
    ''' </summary>
    Friend WithEvents Txt_gm0007 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Double arithmetic is binary, so 0.1 + 0.2 = 0.3 evaluates to False. Comparing numbers read
    ''' from these boxes with = can fail for values that look equal, while a tolerance test such as
    ''' Math.Abs(a - b) &lt; 1E-9 gives the expected answer.
    ''' </summary>
    Friend WithEvents Txt_gm0006 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Group box fields use both the Gbp_ and Gpb_ prefixes, so a search by prefix must cover both
    ''' spellings.
    ''' </summary>
    Friend WithEvents Gbp_gm004 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A Label draws &amp; as an underline under the next character while UseMnemonic is True, its
    ''' default. A caption "A&amp;B" therefore shows as AB with B underlined, and a literal
    ''' ampersand needs "&amp;&amp;".
    ''' </summary>
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' ReadOnly stops typing but still lets code set Text, and TextChanged still fires. Enabled
    ''' False goes further: the box cannot take focus and its text cannot be selected or copied.
    ''' </summary>
    Friend WithEvents Txt_gm0004 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Validating fires when focus leaves the box for a control whose CausesValidation is True.
    ''' Setting e.Cancel in that handler keeps focus in the box until its text passes.
    ''' </summary>
    Friend WithEvents Txt_gm0003 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' When focus leaves by keyboard, Leave fires first, then Validating, then Validated, and
    ''' LostFocus last. A Leave handler therefore sees the text before any correction that this
    ''' box's Validating handler makes.
    ''' </summary>
    Friend WithEvents Txt_gm0002 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' CInt on text beyond the Integer range, such as "3000000000", raises OverflowException
    ''' instead of wrapping to a negative number, so a conversion of user text to Integer needs a
    ''' range check or a handler.
    ''' </summary>
    Friend WithEvents Txt_gm0001 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A radio button whose AutoCheck is False does not check itself when clicked, so code must set
    ''' Checked. The other buttons in its container are then not cleared automatically.
    ''' </summary>
    Friend WithEvents Op_gm0011 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0010 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Anything drawn with a Graphics from CreateGraphics disappears the next time the control
    ''' repaints, for instance after the window is covered or resized. Drawing that must stay
    ''' belongs in the Paint handler or in a bitmap assigned to Image.
    ''' </summary>
    Friend WithEvents Pic_gm0002 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0011 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0010 As System.Windows.Forms.TextBox
    Friend WithEvents GridofPile1 As JBK_PC.AEC_GRID
    ''' <summary>
    ''' A DataGridViewColumn can belong to at most one DataGridView. Adding a column that is already
    ''' in one grid's Columns to another grid throws InvalidOperationException, so each grid needs
    ''' its own column objects.
    ''' </summary>
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridofPile0 As JBK_PC.AEC_GRID
    ''' <summary>
    ''' A cell's Value is Nothing until something is stored in it, and CDbl(Nothing) returns 0, so
    ''' an untouched cell converts the same as one holding 0. Code that must tell blank from zero
    ''' has to test for Nothing before converting.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With DropDownStyle DropDown the user can type text that matches no item. Text then holds
    ''' that text while SelectedIndex is -1, and only DropDownList restricts the choice to listed
    ''' items.
    ''' </summary>
    Friend WithEvents Cmb_gm0011 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Setting SelectedIndex from code raises SelectedIndexChanged just as a user choice does. A
    ''' value below -1, or at or past Items.Count, throws ArgumentOutOfRangeException, so with three
    ''' items the valid values are -1, 0, 1 and 2.
    ''' </summary>
    Friend WithEvents Cmb_gm0010 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Pic_gm0003 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A picture loaded with Image.FromFile keeps its file locked until the Image is disposed.
    ''' Overwriting or deleting that file while the box still shows the picture fails.
    ''' </summary>
    Friend WithEvents Pic_gm0005 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0004 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0007 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0006 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Items holds objects, and the box shows each item's ToString unless DisplayMember is set.
    ''' SelectedItem returns the object and Text returns the shown string. Items.Add returns the new
    ''' item's index, which is its sorted position when Sorted is True.
    ''' </summary>
    Friend WithEvents Cmb_gm0001 As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_gm0021 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    ''' <summary>
    ''' A number turned into text with CStr follows the current culture, so 1.5 becomes "1,5" where
    ''' the decimal separator is a comma. Reading that back with Val gives 1 rather than 1.5.
    ''' </summary>
    Friend WithEvents Txt_gm0020 As System.Windows.Forms.TextBox
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0019 As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0018 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0017 As System.Windows.Forms.TextBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0016 As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents GridofFsk As JBK_PC.AEC_GRID
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0014 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0013 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0012 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PerformClick raises Click only when the button is enabled and visible, so calling it on a
    ''' disabled button does nothing.
    ''' </summary>
    Friend WithEvents Bt_gm0014 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0013 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0012 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0011 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0010 As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndexChanged fires only when the index actually changes, so choosing the same item
    ''' again raises nothing. SelectionChangeCommitted fires only for a choice the user makes, never
    ''' for a change made from code.
    ''' </summary>
    Friend WithEvents Cmb_gm0012 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0107 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Arrow keys move the check from one radio button to the next in the same container, raising
    ''' CheckedChanged at each step. A handler that does heavy work runs once for every button
    ''' passed.
    ''' </summary>
    Friend WithEvents Op_gm0102 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0101 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0100 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Setting Visible to False on a group box hides every control inside it. As with Enabled, each
    ''' child's Visible then reads False even when its own setting is True.
    ''' </summary>
    Friend WithEvents Gpb_gm201 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0106 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0105 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A control inside a group box has its Location measured from the group box's client area, not
    ''' from the form. Converting that position to form coordinates takes PointToScreen on the group
    ''' box and then PointToClient on the form.
    ''' </summary>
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
    ''' ClientSize excludes the border, so with a border style the drawing area is smaller than
    ''' Size. Mouse event coordinates are relative to that client area, with 0,0 at its top-left
    ''' corner.
    ''' </summary>
    Friend WithEvents Pic_gm0010 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0117 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0116 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    ''' <summary>
    ''' Adding many items one at a time redraws the list after each Add. Wrapping the refill in
    ''' BeginUpdate and EndUpdate holds back redrawing until the end.
    ''' </summary>
    Friend WithEvents Cmb_gm0101 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0115 As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0114 As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    ''' <summary>
    ''' Sorted True orders items as strings, so "10" comes before "9". A list of numbers that must
    ''' stay in numeric order has to be added in that order with Sorted left False.
    ''' </summary>
    Friend WithEvents Cmb_gm0100 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0113 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0112 As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text set on a box whose window does not exist yet is still stored and appears once the box
    ''' is shown. Boxes on tab pages the user has not opened can therefore be filled ahead of time.
    ''' </summary>
    Friend WithEvents Txt_gm0111 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0110 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0109 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0108 As System.Windows.Forms.TextBox
    Friend WithEvents GridofTKNum1 As JBK_PC.AEC_GRID
    Friend WithEvents GridofTKNum0 As JBK_PC.AEC_GRID
    Friend WithEvents Pic_gm0011 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox50 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0120 As System.Windows.Forms.TextBox
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Gpb_gm221 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0119 As System.Windows.Forms.TextBox
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Gpb_gm223 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With AutoCheck True, setting Checked on two radio buttons in the same container leaves only
    ''' the last one checked. The order of those assignments decides which choice survives.
    ''' </summary>
    Friend WithEvents Op_gm0106 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0105 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox53 As System.Windows.Forms.GroupBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0122 As System.Windows.Forms.TextBox
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0121 As System.Windows.Forms.TextBox
    Friend WithEvents Label218 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabIndex is compared only among controls with the same parent. The Tab key therefore walks
    ''' through the controls inside a group box in their own TabIndex order before it moves past the
    ''' group.
    ''' </summary>
    Friend WithEvents Gpb_gm220 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0118 As System.Windows.Forms.TextBox
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Gpb_gm222 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0104 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0103 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A PictureBox cannot take focus, so it never raises KeyDown or KeyPress. Key handling meant
    ''' for it has to happen at the form, for instance with KeyPreview set to True.
    ''' </summary>
    Friend WithEvents Pic_gm0012 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox66 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0201 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0200 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0204 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0203 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0202 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0201 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Refresh repaints a control at once, while Invalidate only marks it for painting when pending
    ''' messages are next processed. A loop that calls Invalidate on each pass therefore produces
    ''' one paint at the end rather than one per pass.
    ''' </summary>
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
    ''' <summary>
    ''' Enter raises a button's Click when the button has focus or is the form's AcceptButton, and
    ''' Space does when it has focus. Both paths run the same Click handlers as a mouse click.
    ''' </summary>
    Friend WithEvents Bt_gm0203 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0202 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0201 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0200 As System.Windows.Forms.Button
    Friend WithEvents GridofHoro1 As JBK_PC.AEC_GRID
    Friend WithEvents GridofHoro0 As JBK_PC.AEC_GRID
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' AutoCompleteMode has no effect until AutoCompleteSource is also set. With ListItems as the
    ''' source, the suggestions come from Items.
    ''' </summary>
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
    ''' <summary>
    ''' GridofTKNum3 and GridofTKNum2 are declared here, apart from GridofTKNum1 and GridofTKNum0.
    ''' The GridofTKN_uk and GridofTKN_hr arrays are separate variables that hold grids only through
    ''' assignment.
    ''' </summary>
    Friend WithEvents GridofTKNum3 As JBK_PC.AEC_GRID
    Friend WithEvents GridofTKNum2 As JBK_PC.AEC_GRID
    Friend WithEvents Gpb_gm301 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox65 As System.Windows.Forms.GroupBox
    Friend WithEvents Label249 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0258 As System.Windows.Forms.TextBox
    Friend WithEvents Label250 As System.Windows.Forms.Label
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0222 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0223 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0221 As System.Windows.Forms.TextBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    ''' <summary>
    ''' CDbl on text made only of spaces throws InvalidCastException, as it does on empty text. Val
    ''' on the same text returns 0 without error, so with Val a blank entry and a zero read the
    ''' same.
    ''' </summary>
    Friend WithEvents Txt_gm0220 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0219 As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0218 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0217 As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0216 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0215 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0214 As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0213 As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0212 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Drawing into a Bitmap through Graphics.FromImage and assigning that Bitmap to Image keeps
    ''' the picture across repaints. A change drawn into a Bitmap that is already shown appears only
    ''' after Invalidate or Refresh.
    ''' </summary>
    Friend WithEvents Pic_gm0023 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' Math.Round also rounds halves to even by default, so Math.Round(2.5) is 2 and
    ''' Math.Round(3.5) is 4. Passing MidpointRounding.AwayFromZero gives 3 and 4 instead.
    ''' </summary>
    Friend WithEvents Txt_gm0243 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0242 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0247 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0246 As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0245 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0244 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0257 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0256 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0240 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' FindStringExact returns the index of the first item whose text equals the given string,
    ''' ignoring case, or -1 when none matches. Passing that result straight to SelectedIndex clears
    ''' the selection when nothing matches.
    ''' </summary>
    Friend WithEvents Cmb_gm0206 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0205 As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0238 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0239 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0237 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0235 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0233 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_gm0204 As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_gm0231 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0229 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0236 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0234 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0232 As System.Windows.Forms.TextBox
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0203 As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_gm0230 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0228 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0241 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0255 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0253 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0251 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0249 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0250 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0254 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0252 As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0248 As System.Windows.Forms.TextBox
    Friend WithEvents Bt_gm0303 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0302 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0301 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0300 As System.Windows.Forms.Button
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0300 As System.Windows.Forms.ComboBox
    Friend WithEvents GridofT_Horo3 As JBK_PC.AEC_GRID
    Friend WithEvents GridofT_Horo2 As JBK_PC.AEC_GRID
    Friend WithEvents GridofT_Horo1 As JBK_PC.AEC_GRID
    Friend WithEvents GridofT_Horo0 As JBK_PC.AEC_GRID
    Friend WithEvents Pic_gm0030 As System.Windows.Forms.PictureBox
    Friend WithEvents GridofDoso As JBK_PC.AEC_GRID
    ''' <summary>
    ''' The button numbers here skip 0508 and 0509, so code that builds names from a counter must
    ''' not assume a contiguous range.
    ''' </summary>
    Friend WithEvents Bt_gm0512 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0511 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0510 As System.Windows.Forms.Button
    ''' <summary>
    ''' A button's Tag holds any object and is Nothing by default. CInt(Nothing) gives 0, so a
    ''' button with no Tag reads the same as one tagged 0.
    ''' </summary>
    Friend WithEvents Bt_gm0507 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0506 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0505 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0504 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0503 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0502 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0501 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0500 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm0501 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0500 As System.Windows.Forms.ComboBox
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents GroupBox52 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0601 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0600 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox55 As System.Windows.Forms.GroupBox
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0603 As System.Windows.Forms.TextBox
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents Label235 As System.Windows.Forms.Label
    Friend WithEvents Label236 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0602 As System.Windows.Forms.TextBox
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents GroupBox54 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The form handles no other input while a Click handler runs, unless the handler calls
    ''' Application.DoEvents. DoEvents lets queued clicks through, including another click on the
    ''' same button before the first run ends.
    ''' </summary>
    Friend WithEvents Bt_gm0600 As System.Windows.Forms.Button
    Friend WithEvents Op_gm0604 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0603 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0602 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox51 As System.Windows.Forms.GroupBox
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0601 As System.Windows.Forms.TextBox
    Friend WithEvents Label231 As System.Windows.Forms.Label
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0600 As System.Windows.Forms.TextBox
    Friend WithEvents Label226 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedItems and SelectedItems are independent, so an item can be checked without being
    ''' selected. ItemCheck fires before the check state changes, so inside that handler
    ''' CheckedItems still shows the old state.
    ''' </summary>
    Friend WithEvents List_gm0600 As System.Windows.Forms.CheckedListBox
    Friend WithEvents GridofTKList As JBK_PC.AEC_GRID
    Friend WithEvents GroupBox58 As System.Windows.Forms.GroupBox
    Friend WithEvents GridofDMN As JBK_PC.AEC_GRID
    Friend WithEvents Cmb_gm0600 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox57 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0610 As System.Windows.Forms.TextBox
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0609 As System.Windows.Forms.TextBox
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0608 As System.Windows.Forms.TextBox
    Friend WithEvents Label245 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0607 As System.Windows.Forms.TextBox
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents GroupBox56 As System.Windows.Forms.GroupBox
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0606 As System.Windows.Forms.TextBox
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0605 As System.Windows.Forms.TextBox
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents Label238 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0604 As System.Windows.Forms.TextBox
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents Bt_gm0710 As System.Windows.Forms.Button
    Friend WithEvents Op_gm0703 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0702 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox60 As System.Windows.Forms.GroupBox
    Friend WithEvents Bt_gm0703 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0702 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0701 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0700 As System.Windows.Forms.Button
    Friend WithEvents Cmb_gm0700 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox59 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0701 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0700 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' MouseDown, MouseMove and MouseUp give X and Y in the control's client coordinates. While a
    ''' button is held after MouseDown, the control captures the mouse, so MouseMove keeps arriving
    ''' with negative or oversized X and Y once the pointer leaves the control.
    ''' </summary>
    Friend WithEvents Pic_gm0070 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A user can drag a scroll bar only as far as Maximum - LargeChange + 1, although code may set
    ''' Value up to Maximum. For example, with Maximum 100 and LargeChange 10, the highest Value
    ''' reachable by dragging is 91.
    ''' </summary>
    Friend WithEvents Sb_H_gm As System.Windows.Forms.HScrollBar
    ''' <summary>
    ''' Scroll reports the kind of move in ScrollEventArgs.Type and fires several times during one
    ''' drag, ending with EndScroll. ValueChanged fires for every change of Value, including changes
    ''' from code, which Scroll does not report. Setting Value outside Minimum to Maximum throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents Sb_V_gm As System.Windows.Forms.VScrollBar
    Friend WithEvents GroupBox62 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox64 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0022 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0021 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox63 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0020 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0019 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox61 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0018 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0017 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox49 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0411 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0410 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0409 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox47 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0406 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0405 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0404 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0403 As System.Windows.Forms.RadioButton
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
    Friend WithEvents Txt_gm0043 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0042 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0041 As System.Windows.Forms.TextBox
    Friend WithEvents Label192 As System.Windows.Forms.Label
    ''' <summary>
    ''' In VB, / always returns a Double, even for two Integers, so 7 / 2 is 3.5, while 7 \ 2 is 3.
    ''' Integer division with \ by zero throws DivideByZeroException instead of giving Infinity.
    ''' </summary>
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
    ''' <summary>
    ''' ShowDialog returns DialogResult.Cancel when the user closes the dialog without choosing, so
    ''' FileName should be read only after an OK result.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Filter pairs a description with a pattern, separated by |, so "Text|*.txt|All|*.*" offers
    ''' two choices. FilterIndex counts from 1, so 2 selects All. OverwritePrompt is True by
    ''' default, so the user is asked before an existing file is replaced. With AddExtension True
    ''' and DefaultExt set, a name typed without an extension gets DefaultExt appended.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' A ToolStripMenuItem's ShortcutKeys raise its Click even while its menu is closed, but only
    ''' when the item is enabled. A disabled item ignores both clicks and shortcuts.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Toolbar and menu items are components, not controls, so they never appear in the form's
    ''' Controls collection. A loop over Controls that enables or disables everything skips them,
    ''' because they live in each strip's Items.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' A menu item's children live in its DropDownItems collection. A walk over a strip's Items
    ''' reaches only the first level and must recurse to find nested items.
    ''' </summary>
    Friend WithEvents F_ToolStripMenuItem00 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents F_ToolStripMenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents F_ToolStripMenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents F_ToolStripMenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox67 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Cmb_gm0002 As System.Windows.Forms.ComboBox
    Friend WithEvents Op_gm0009 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0008 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' With CheckOnClick True, each click toggles Checked before the Click handlers run, so a
    ''' handler that reads Checked sees the new state.
    ''' </summary>
    Friend WithEvents MenuItem_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_SaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' There are exactly five recent-file menu items, so a list longer than five needs more items
    ''' here.
    ''' </summary>
    Friend WithEvents MenuItem_RecentFile01 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Visible on a menu item reads False whenever its menu is closed, because it also reflects the
    ''' parent's visibility. Available returns the item's own setting, so code that checks whether
    ''' an entry is meant to show should read Available.
    ''' </summary>
    Friend WithEvents MenuItem_RecentFile02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile05 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A separator takes an index in Items like any other item. Positions counted in Items include
    ''' separators, so an entry inserted at a fixed index shifts when a separator is added before
    ''' it.
    ''' </summary>
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_End As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' There are eleven input menu items, eleven Tool_Bt buttons and eleven Tab_C tab controls.
    ''' Nothing in these declarations pairs them by index.
    ''' </summary>
    Friend WithEvents MenuItem_Input001 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripItem's Enabled also reads False when its owning strip is disabled, whatever its
    ''' own setting. A disabled item greys out and does not raise Click.
    ''' </summary>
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
    ''' <summary>
    ''' Clicking a ToolStripButton does not take focus from the control that has it, so that control
    ''' raises no Leave or Validating. Text typed into a box just before the click may not yet have
    ''' passed those checks.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' With CheckOnClick True, a ToolStripButton toggles Checked before Click is raised. With it
    ''' False, the button stays unchecked until code sets Checked, so code alone decides which of
    ''' several buttons shows as pressed.
    ''' </summary>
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
    Friend WithEvents Tool_Bt11 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' When one context menu serves several controls, its SourceControl property gives the control
    ''' it was opened on.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' A ToolStripStatusLabel with Spring True takes whatever width the strip has left. Text longer
    ''' than the label is cut off rather than wrapped.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents GroupBox48 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0408 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0407 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0005 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Text set on a status label inside a long loop is not painted until the loop ends and pending
    ''' messages are processed. Progress text set that way shows only at the end unless the strip is
    ''' refreshed inside the loop.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Cmb_gm0400 As System.Windows.Forms.ComboBox
    Friend WithEvents GridofKuiSun As JBK_PC.AEC_GRID
    Friend WithEvents Bt_gm0404 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0403 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0402 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0401 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0400 As System.Windows.Forms.Button
    Friend WithEvents GroupBox69 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox68 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0023 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0022 As System.Windows.Forms.TextBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Bt_gm0610 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip raises Opening before it appears, and setting e.Cancel there stops it
    ''' from showing. Items shown in it can be enabled or disabled in that handler, so their state
    ''' matches the moment the menu opens.
    ''' </summary>
    Friend WithEvents Menu_TK_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_TK_Edt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_TK_Del As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The Clipboard class needs a single-threaded apartment thread. Clipboard.SetText throws
    ''' ArgumentNullException for Nothing or an empty string, and Clipboard.GetText returns an empty
    ''' string when the clipboard holds no text.
    ''' </summary>
    Friend WithEvents Menu_TK_Cpy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_TK_Pst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox70 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox72 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox71 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0800 As System.Windows.Forms.RadioButton
    Friend WithEvents Cmb_gm0800 As System.Windows.Forms.ComboBox
    Friend WithEvents Op_gm0801 As System.Windows.Forms.RadioButton
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents GroupBox73 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Every Lbl_Dmy08nn and Lbl_DmyL08nn has a Pnl_ field with the same suffix. This block covers
    ''' 0800 to 0818 and L0800 to L0806, and the one below covers 0850 to 0867 and L0850 to L0853.
    ''' </summary>
    Friend WithEvents Lbl_Dmy0810 As System.Windows.Forms.Label
    ''' <summary>
    ''' Z-order within a container follows the order of its Controls collection, with index 0 in
    ''' front. A label brought in front of a panel with BringToFront covers the part of the panel
    ''' beneath it.
    ''' </summary>
    Friend WithEvents Lbl_Dmy0809 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0807 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0806 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0805 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0804 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0803 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0802 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0801 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0800 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DmyL0806 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DmyL0805 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DmyL0804 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DmyL0803 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DmyL0802 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DmyL0801 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DmyL0800 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0818 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0817 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0816 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0815 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0814 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0812 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Dmy0811 As System.Windows.Forms.Label
    ''' <summary>
    ''' Location is a Point structure returned by value, so Pnl_Dmy0800.Location.X = 10 does not
    ''' compile in VB. Moving a panel along one axis means assigning a whole new Point, such as New
    ''' Point(10, Pnl_Dmy0800.Location.Y).
    ''' </summary>
    Friend WithEvents Pnl_Dmy0800 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0816 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0815 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0812 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0811 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0809 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0807 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0806 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0805 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0804 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0803 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0802 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0801 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0817 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0818 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0810 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0814 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Pnl_Dmy0808 with Lbl_Dmy0808, and Pnl_Dmy0813 with Lbl_Dmy0813, are declared after the rest
    ''' of this block, away from their neighbours in number.
    ''' </summary>
    Friend WithEvents Pnl_Dmy0808 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0808 As System.Windows.Forms.Label
    Friend WithEvents Pnl_DmyL0806 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_DmyL0804 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_DmyL0803 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_DmyL0805 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_DmyL0802 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_DmyL0801 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_DmyL0800 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Dmy0813 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0813 As System.Windows.Forms.Label
    Friend WithEvents GroupBox74 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A panel's Controls collection owns its children, so disposing the panel also disposes each
    ''' control in it. A field that still refers to such a child then points at a disposed control.
    ''' </summary>
    Friend WithEvents Pnl_Dmy0862 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0862 As System.Windows.Forms.Label
    Friend WithEvents Pnl_DmyL0853 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_DmyL0853 As System.Windows.Forms.Label
    Friend WithEvents Pnl_DmyL0852 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_DmyL0852 As System.Windows.Forms.Label
    Friend WithEvents Pnl_DmyL0851 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_DmyL0851 As System.Windows.Forms.Label
    Friend WithEvents Pnl_DmyL0850 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_DmyL0850 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0857 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0857 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0866 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0866 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0867 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0867 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0859 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0859 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0863 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0863 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0865 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0865 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0864 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0864 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0861 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0861 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0860 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0860 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0858 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0858 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0856 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0856 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0855 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0855 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0854 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0854 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0853 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0853 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0852 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0852 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0851 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0851 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Dmy0850 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Dmy0850 As System.Windows.Forms.Label
    Friend WithEvents GridofCombi0 As JBK_PC.AEC_GRID
    Friend WithEvents GridofCombi1 As JBK_PC.AEC_GRID
    Friend WithEvents Pic_gm0900 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0902 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0901 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0911 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gm0910 As System.Windows.Forms.PictureBox
    Friend WithEvents Cmb_gm0902 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0901 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0900 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0905 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0904 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_gm0903 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This pair follows the same reachable-range rule as Sb_H_gm and Sb_V_gm.
    ''' </summary>
    Friend WithEvents Sb_V_gm10 As System.Windows.Forms.VScrollBar
    Friend WithEvents Sb_H_gm10 As System.Windows.Forms.HScrollBar
    ''' <summary>
    ''' Pic_gm0100 and Pic_gm0010 differ only in digit order. The Pic_gm and Pic_gm1 arrays are
    ''' separate from every Pic_gm field until code stores controls in them.
    ''' </summary>
    Friend WithEvents Pic_gm0100 As System.Windows.Forms.PictureBox
    Friend WithEvents Bt_gm0900 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0901 As System.Windows.Forms.Button
    ''' <summary>
    ''' The Bt_gm09 buttons come in pairs ending 0 and 1 for 10 to 40, in runs of four for 50 to 53
    ''' and 60 to 63, and as 0900 and 0901. They are declared in descending order, so a loop that
    ''' builds names from a counter must follow these exact suffixes.
    ''' </summary>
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
    Friend WithEvents GridofTKPos As JBK_PC.AEC_GRID
    ''' <summary>
    ''' Txt_gm0067 to Txt_gm0081 are declared here in descending order, with Txt_gm0082 to
    ''' Txt_gm0087 further down. Like every Txt_gm field, each is a separate variable that an array
    ''' such as Txt_gm01 holds only if code puts it there.
    ''' </summary>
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
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Gbp_gm800 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm0804 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0803 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0802 As System.Windows.Forms.RadioButton
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0084 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0083 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0082 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Txt_gm0259 to Txt_gm0262 are declared here, far from the rest of the Txt_gm02 fields, so a
    ''' search of the earlier block does not find them.
    ''' </summary>
    Friend WithEvents Txt_gm0259 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox75 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm0261 As System.Windows.Forms.TextBox
    Friend WithEvents Pic_gm0008 As System.Windows.Forms.PictureBox
    Friend WithEvents Txt_gm0262 As System.Windows.Forms.TextBox
    Friend WithEvents Label248 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0024 As System.Windows.Forms.TextBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0260 As System.Windows.Forms.TextBox
    Friend WithEvents Label251 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label252 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0085 As System.Windows.Forms.TextBox
    Friend WithEvents Label254 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0087 As System.Windows.Forms.TextBox
    Friend WithEvents Label253 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0086 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox76 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox77 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Panel and label numbers here have gaps, such as Panel6, Panel7, Panel8, Panel18, Panel22 and
    ''' Panel26. The numbers give neither a count nor a range to loop over.
    ''' </summary>
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label272 As System.Windows.Forms.Label
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Label276 As System.Windows.Forms.Label
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents GridofCmby0 As JBK_PC.AEC_GRID
    Friend WithEvents GroupBox78 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Label285 As System.Windows.Forms.Label
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Label288 As System.Windows.Forms.Label
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents Label295 As System.Windows.Forms.Label
    Friend WithEvents Panel48 As System.Windows.Forms.Panel
    Friend WithEvents Label302 As System.Windows.Forms.Label
    Friend WithEvents GridofCmby1 As JBK_PC.AEC_GRID
    Friend WithEvents Label255 As System.Windows.Forms.Label
    ''' <summary>
    ''' With AutoScroll True, a panel shows scroll bars when its children extend past its client
    ''' area. AutoScrollPosition then reads negative values, and each child's Location is offset by
    ''' that amount while the panel is scrolled.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label256 As System.Windows.Forms.Label
    Friend WithEvents Label257 As System.Windows.Forms.Label
    Friend WithEvents Label258 As System.Windows.Forms.Label
    Friend WithEvents Label259 As System.Windows.Forms.Label
    Friend WithEvents Label263 As System.Windows.Forms.Label
    Friend WithEvents Label264 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GridofGLength As JBK_PC.AEC_GRID
    Friend WithEvents Label266 As System.Windows.Forms.Label
    Friend WithEvents Label265 As System.Windows.Forms.Label
    Friend WithEvents Label267 As System.Windows.Forms.Label
    Friend WithEvents Label268 As System.Windows.Forms.Label
    Friend WithEvents Label269 As System.Windows.Forms.Label
    Friend WithEvents Label270 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label271 As System.Windows.Forms.Label
    Friend WithEvents Label273 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents Label278 As System.Windows.Forms.Label
    Friend WithEvents Label277 As System.Windows.Forms.Label
    Friend WithEvents Label275 As System.Windows.Forms.Label
    Friend WithEvents Label274 As System.Windows.Forms.Label
    Friend WithEvents Label281 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents MenuItem_Inport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Txt_gm0800 to Txt_gm0803 share digits with Cmb_gm0800 and Op_gm0800 to Op_gm0804, but each
    ''' name is a separate field of its own type.
    ''' </summary>
    Friend WithEvents Txt_gm0802 As System.Windows.Forms.TextBox
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0801 As System.Windows.Forms.TextBox
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0800 As System.Windows.Forms.TextBox
    Friend WithEvents Label286 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0803 As System.Windows.Forms.TextBox
    Friend WithEvents Label290 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Bt_Help suffixes run 0000 to 0002, 0100 to 0101, 0200 to 0202, 0300 to 0303, 0400, 0500,
    ''' 0600 to 0601, 0700, 0800 to 0803, 0900 to 0901 and 1000 to 1002. No single counter covers
    ''' them.
    ''' </summary>
    Friend WithEvents Bt_Help0000 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0001 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0002 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0100 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0101 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0200 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0201 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0202 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0300 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0301 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0302 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0303 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0400 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0500 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0600 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0601 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0700 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0800 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0801 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0802 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0803 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0900 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help0901 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help1000 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help1001 As System.Windows.Forms.Button
    Friend WithEvents Bt_Help1002 As System.Windows.Forms.Button
    Friend WithEvents Label291 As System.Windows.Forms.Label
    Friend WithEvents Label292 As System.Windows.Forms.Label
    ''' <summary>
    ''' When ThreeState is True, Checked reads True for both the Checked and Indeterminate states,
    ''' so code that must tell them apart reads CheckState. CheckedChanged does not fire on a move
    ''' between Checked and Indeterminate, while CheckStateChanged does.
    ''' </summary>
    Friend WithEvents Chk_gm0200 As System.Windows.Forms.CheckBox
    Friend WithEvents Label294 As System.Windows.Forms.Label
    Friend WithEvents Label293 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0124 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm0123 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    Friend WithEvents GridofPil_Mode As JBK_PC.AEC_GRID
    Friend WithEvents Bt_gm0210 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0221 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0220 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0222 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0223 As System.Windows.Forms.Button
    Friend WithEvents Label297 As System.Windows.Forms.Label
    Friend WithEvents Label296 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm0025 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox79 As System.Windows.Forms.GroupBox
    Friend WithEvents GridofUkSKj As JBK_PC.AEC_GRID

    ''' <summary>
    ''' Every array field below is declared without bounds, so it is Nothing until it is assigned or
    ''' sized with ReDim. Indexing it before then throws NullReferenceException, and a ReDim without
    ''' Preserve drops the elements it held.
    ''' </summary>
    Private Pic_bm() As System.Drawing.Graphics
    ''' <summary>
    ''' This array is Private, unlike the Public control arrays that follow, so only members of this
    ''' class can fill or replace it.
    ''' </summary>
    Private Pic_gm() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Any caller holding the form can replace these Public arrays wholesale. A reference to the
    ''' array taken before the replacement still points at the old array.
    ''' </summary>
    Public Tab_gm() As System.Windows.Forms.TabControl
    ''' <summary>
    ''' These arrays are zero-based, so ReDim ToolBt(10) makes eleven slots, 0 to 10. A loop For i =
    ''' 0 To UBound(ToolBt) covers them all, while For i = 1 To 11 skips slot 0 and then runs past
    ''' the end.
    ''' </summary>
    Public ToolBt() As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Storing a menu item in ToolSt copies only its reference, so setting Enabled or Checked
    ''' through ToolSt(i) changes the same item any field naming it refers to. Setting a slot to
    ''' Nothing leaves the item itself untouched.
    ''' </summary>
    Public ToolSt() As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Elements of a newly sized Boolean array start as False. Nothing in these declarations ties
    ''' the length of ToolBL to ToolBt or ToolSt, so code that walks them together must check each
    ''' Length.
    ''' </summary>
    Public ToolBL() As Boolean
    ''' <summary>
    ''' This Private status label field is separate from ToolStripStatusLabel1. It refers to a label
    ''' only after this class assigns one, and setting Text through it while it is Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Private HelpMsgLabel As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' SelectedIndex is -1 while no item is chosen, including right after Items is cleared, so
    ''' lookups driven by the index must handle -1.
    ''' </summary>
    Public Cmb_gm001() As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Cmb_gm001, Cmb_gm010 and Cmb_gm10 differ only in zeros but are three separate arrays. An
    ''' index that is valid for one says nothing about the length of another.
    ''' </summary>
    Public Cmb_gm010() As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A radio button unchecks only the other buttons in its own parent container. CheckedChanged
    ''' fires for the button turning off as well as the one turning on, so handlers that react to a
    ''' choice should test Checked.
    ''' </summary>
    Public Op_gm0() As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Array fields are not declared WithEvents, so a Handles clause cannot name their elements and
    ''' their events need AddHandler. A handler attached that way stays on that button even after
    ''' the array slot is given a different button.
    ''' </summary>
    Public Op_gm1() As System.Windows.Forms.RadioButton
    Public Op_gm4() As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' TextBox.Text is an empty string, not Nothing, when the box is blank. CDbl on that text
    ''' throws InvalidCastException, while Double.TryParse returns False and leaves 0.
    ''' </summary>
    Public Txt_gm01() As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Txt_gm01 to Txt_gm04, Txt_gm10, Txt_gm20, Txt_gm60 and Txt_gm80 are separate arrays. One
    ''' TextBox can sit in several of them, and a change made through one array then shows through
    ''' every other that holds it.
    ''' </summary>
    Public Txt_gm02() As System.Windows.Forms.TextBox
    Public Txt_gm03() As System.Windows.Forms.TextBox
    Public Txt_gm04() As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Array elements share the AEC_GRID type with the single grid fields above. If a slot and a
    ''' named field are given the same grid object, a change made through one is seen through the
    ''' other.
    ''' </summary>
    Public GridofPile() As JBK_PC.AEC_GRID
    ''' <summary>
    ''' A handler attached with AddHandler to buttons in a button array receives the clicked button
    ''' as sender. Array.IndexOf(Bt_gm11, DirectCast(sender, Button)) finds its slot, or returns -1
    ''' when the button is in none.
    ''' </summary>
    Public Bt_gm11() As System.Windows.Forms.Button
    Public Pic_gm1() As System.Windows.Forms.PictureBox
    Public GridofTKN_uk() As JBK_PC.AEC_GRID
    Public Cmb_gm10() As System.Windows.Forms.ComboBox
    Public Op_gm10() As System.Windows.Forms.RadioButton
    Public Txt_gm10() As System.Windows.Forms.TextBox
    Public GridofTKN_hr() As JBK_PC.AEC_GRID
    Public GridofHoro() As JBK_PC.AEC_GRID
    Public Op_gm20() As System.Windows.Forms.RadioButton
    Public Cmb_gm20() As System.Windows.Forms.ComboBox
    Public Cmb_gm21() As System.Windows.Forms.ComboBox
    Public Cmb_gm22() As System.Windows.Forms.ComboBox
    Public Bt_gm21() As System.Windows.Forms.Button
    Public Txt_gm20() As System.Windows.Forms.TextBox
    Public GridofTHoro() As JBK_PC.AEC_GRID
    Public Cmb_gm40() As System.Windows.Forms.ComboBox
    Public Bt_gm40() As System.Windows.Forms.Button
    Public Op_gm40() As System.Windows.Forms.RadioButton
    Public Cmb_gm50() As System.Windows.Forms.ComboBox
    Public Bt_gm50() As System.Windows.Forms.Button
    Public Bt_gm51() As System.Windows.Forms.Button
    Public Txt_gm60() As System.Windows.Forms.TextBox
    Public Op_gm60() As System.Windows.Forms.RadioButton
    Public Op_gm70() As System.Windows.Forms.RadioButton
    Public Op_gm71() As System.Windows.Forms.RadioButton
    Public Bt_gm70() As System.Windows.Forms.Button
    Public Txt_gm80() As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Pnl_Dmy80, Pnl_DmyL80, Lbl_Dmy80 and Lbl_DmyL80, and the matching 81 arrays, are separate
    ''' arrays. Nothing here forces their lengths to match, so code that pairs element i of one with
    ''' element i of another must check both bounds.
    ''' </summary>
    Public Pnl_Dmy80() As System.Windows.Forms.Panel
    Public Pnl_DmyL80() As System.Windows.Forms.Panel
    Public Lbl_Dmy80() As System.Windows.Forms.Label
    Public Lbl_DmyL80() As System.Windows.Forms.Label
    Public Pnl_gm80() As System.Windows.Forms.Panel
    Public Chk_gm80() As System.Windows.Forms.CheckBox
    Public Pnl_Dmy81() As System.Windows.Forms.Panel
    Public Pnl_DmyL81() As System.Windows.Forms.Panel
    Public Lbl_Dmy81() As System.Windows.Forms.Label
    Public Lbl_DmyL81() As System.Windows.Forms.Label
    ''' <summary>
    ''' Point is a structure, so Pnt_Dmy80_HH(i).X = 5 changes the stored element in place. Copying
    ''' an element into a local and changing the local leaves the array unchanged.
    ''' </summary>
    Public Pnt_Dmy80_HH() As System.Drawing.Point
    ''' <summary>
    ''' After ReDim every Point element is 0,0, the same as Point.Empty, so a slot never filled
    ''' looks like one set to the origin. Comparing two Points with = compares both X and Y.
    ''' </summary>
    Public Pnt_Dmy80_HT() As System.Drawing.Point
    Public Pnt_Dmy81_HH() As System.Drawing.Point
    Public Pnt_Dmy81_HT() As System.Drawing.Point
    Public Pnt_Grid() As System.Drawing.Point
    Public GridofCombi() As JBK_PC.AEC_GRID
    Public GridofCmbYK() As JBK_PC.AEC_GRID
    Public Cmb_gm90() As System.Windows.Forms.ComboBox
    Public Pic_gm90() As System.Windows.Forms.PictureBox
    Public Pic_gm91() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These three Integer flags start at 0 and are Private, so only members of this class can
    ''' change them.
    ''' </summary>
    Private TK_FLG As Integer
    ''' <summary>
    ''' CInt(True) is -1 in VB, so a Boolean stored in one of these Integer flags gives -1 and 0
    ''' rather than 1 and 0. A test written as = 1 misses a flag set that way, while &lt;&gt; 0
    ''' catches it.
    ''' </summary>
    Private CP_FLG As Integer
    Private UkeP_Flg As Integer
    ''' <summary>
    ''' Until assigned, the Integer fields are 0 and the Double fields are 0.0. A Double divided by
    ''' an unassigned Mouse_kx or Mouse_ky gives Infinity, or NaN for 0/0, instead of raising an
    ''' error, and that value carries silently into later arithmetic.
    ''' </summary>
    Public Mouse_sw As Integer
    ''' <summary>
    ''' These Public fields are plain storage that raises no notification. Any code holding the form
    ''' can write them at any time and nothing runs in response, so code that must react to a new
    ''' value has to be called after the write.
    ''' </summary>
    Public Mouse_xa As Integer
    Public Mouse_ya As Integer
    Public Mouse_xb As Integer
    Public Mouse_yb As Integer
    ''' <summary>
    ''' Converting a Double into one of the Integer coordinates with CInt rounds halves to even, so
    ''' CInt(2.5) is 2 and CInt(3.5) is 4. Int rounds toward negative infinity and Fix rounds toward
    ''' zero, so Int(-2.5) is -3 and Fix(-2.5) is -2.
    ''' </summary>
    Public Mouse_kx As Double
    Public Mouse_ky As Double
    Public Disp_mode As Integer
    ''' <summary>
    ''' Both Raver_ switches are False until assigned.
    ''' </summary>
    Public Raver_DispSW As Boolean
    ''' <summary>
    ''' The Mse_ set matches the Mouse_ set field for field and type for type, but it is separate
    ''' storage, so writing one set never changes the other.
    ''' </summary>
    Public Mse_sw As Integer
    Public Mse_xa As Integer
    Public Mse_ya As Integer
    Public Mse_xb As Integer
    Public Mse_yb As Integer
    Public Mse_kx As Double
    Public Mse_ky As Double
    Public Dsp_md As Integer
    Public Raver_DpEKSW As Boolean
End Class
End Namespace
