Imports System.Reflection

''' <summary>
''' The input screens 土質条件, 他外力, 模式図, 計算条件, 限界状態 and the status-bar guidance, through
''' frmMain as the program sets it up.
''' </summary>
Public Class Input2Tests

    ''' <summary>Types into a text box and leaves it.</summary>
    Friend Shared Sub Type(ByVal t As TextBox, ByVal s As String)
        ' Enter before and Leave after the text, so whatever the screen does on those events runs
        ' as it would for a user; setting Text alone would skip both.
        Fire(t, "Enter")
        t.Text = s
        Fire(t, "Leave")
    End Sub

    ''' <summary>A new project laid out on 基本条件 as typed: 20 m by 10 m, 3 rows of 4 piles.</summary>
    Friend Shared Sub NewDeck()
        ' The four values go to NewProject as typed text, exactly as on 基本条件.
        NewProject("20", "10", "3", "4")
    End Sub

    ''' <summary>Types into a grid cell as the user does: edit, type, leave the edit.</summary>
    Friend Shared Sub TypeCell(ByVal g As DataGridView, ByVal r As Integer, ByVal c As Integer, ByVal s As String)
        ' A click from outside the grid enters the cell even when it is the current one.
        g.CurrentCell = Nothing
        g.CurrentCell = g.Rows(r).Cells(c)
        ' BeginEdit(True) selects the cell's text, so the text set next replaces rather than
        ' appends; EndEdit then commits it through the grid's own edit path.
        g.BeginEdit(True)
        g.EditingControl.Text = s
        g.EndEdit()
    End Sub

    <Fact>
    Public Sub SoilLayersTypedPerPileAreKeptAndShownAgain()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt6.PerformClick()
               ' Two layers: tops -2.5 and -8 in column 0, and 10 and 20 in column 5; grid row 1
               ' column 5 is later read back as N0(2).
               TypeCell(Main.GridofDoso, 0, 0, "-2.5")
               TypeCell(Main.GridofDoso, 0, 5, "10")
               TypeCell(Main.GridofDoso, 1, 0, "-8")
               TypeCell(Main.GridofDoso, 1, 5, "20")
               Type(Main.Txt_gm0015, "60")
               ' > of the pile (法線直角方向), then > of the row (法線平行方向).
               Main.Bt_gm0506.PerformClick()
               ' The next pile has nothing typed yet, so its first cell is blank rather than
               ' showing the previous pile's layers.
               Assert.Equal("", CStr(Main.GridofDoso.Rows(0).Cells(0).Value))
               Main.Bt_gm0502.PerformClick()
               Assert.Equal(2, KuHNum(0))
               ' Switching screen and back, then stepping back to the first pile and row, checks
               ' the data were stored and not only kept in the grid.
               Main.Tool_Bt7.PerformClick()
               Main.Tool_Bt6.PerformClick()
               Main.Bt_gm0500.PerformClick()
               Main.Bt_gm0504.PerformClick()
               ' Stored values are shown again with three decimals: -8 comes back as -8.000.
               Assert.Equal("-8.000", CStr(Main.GridofDoso.Rows(1).Cells(0).Value))
               Assert.Equal("60.0", Main.Txt_gm0015.Text)
               Assert.Equal(60.0, Blgdata.Kihon.Bunbo)
               ' Grid rows 0 and 1 land in index 1 and 2 of the layer arrays, so a pile's layers
               ' are numbered from 1.
               With KuiData2(1).KRow(1).Doso
                   Assert.Equal(2, .Np)
                   Assert.Equal(-2.5, .Hyoko(1))
                   Assert.Equal(20.0, .N0(2))
                   Assert.Equal(1, .khCal(1))
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub SoilCopiesGoToThePilesOfTheRowOrToEveryRowAfterYes()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt6.PerformClick()
               TypeCell(Main.GridofDoso, 0, 0, "-2.5")
               TypeCell(Main.GridofDoso, 1, 0, "-8")
               TypeCell(Main.GridofDoso, 1, 1, "30")
               ' 法線直角方向一括コピー: the other piles of the row, each keeping its own top.
               Answers.Enqueue(DialogResult.Yes)
               ' The copy goes to pile 4 of the same row: it gets both layers and C0(2) of 30, yet
               ' Hyoko(1) reads 0, not the -2.5 typed on pile 1.
               Main.Bt_gm0511.PerformClick()
               With KuiData2(1).KRow(4).Doso
                   Assert.Equal(2, .Np)
                   Assert.Equal(30.0, .C0(2))
                   Assert.Equal(0.0, .Hyoko(1))
               End With
               ' 法線平行方向一括コピー: No copies nothing, Yes copies the row to every row.
               Answers.Enqueue(DialogResult.No)
               ' Answered No, row 3 stays empty, Np 0.
               Main.Bt_gm0510.PerformClick()
               Assert.Equal(0, KuiData2(3).KRow(1).Doso.Np)
               Answers.Enqueue(DialogResult.Yes)
               ' Answered Yes, row 3 gets both pile 1's -2.5 top and pile 4's C0 of 30, so every
               ' pile of the row was copied, not only the one shown.
               Main.Bt_gm0510.PerformClick()
               Assert.Equal(-2.5, KuiData2(3).KRow(1).Doso.Hyoko(1))
               Assert.Equal(30.0, KuiData2(3).KRow(4).Doso.C0(2))
           End Sub)
    End Sub

    ''' <summary>The number of handlers a control's event holds.</summary>
    Friend Shared Function Handlers(ByVal c As Control, ByVal Ev As String) As Integer
        ' WinForms keeps each event's key in a private static field named either Event plus the
        ' name or the name plus Event, so both forms are tried.
        Dim f = GetType(Control).GetField("Event" & Ev, BindingFlags.NonPublic Or BindingFlags.Static)
        If f Is Nothing Then f = GetType(Control).GetField(Ev & "Event", BindingFlags.NonPublic Or BindingFlags.Static)
        ' Events is the protected handler list of Component; the key fetched above picks the
        ' delegate whose invocation list is counted.
        Dim l = CType(GetType(System.ComponentModel.Component).GetProperty("Events", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(c), System.ComponentModel.EventHandlerList)
        Return l(f.GetValue(Nothing)).GetInvocationList().Length
    End Function

    <Fact>
    Public Sub GroundSurfaceIsComputedForEveryPileOnceAClick()
        UI(Sub()
               NewDeck()
               ' 設計水深 前面/背面 and 法勾配 開始/終点; the piles stand at 0.5, 3.5, 6.5 and 9.5 m.
               Type(Main.Txt_gm0006, "-5")
               Type(Main.Txt_gm0007, "-9")
               Type(Main.Txt_gm0008, "2")
               Type(Main.Txt_gm0009, "8")
               Main.Tool_Bt6.PerformClick()
               ' Two clicks on the tab, then exactly one Click handler on Bt_gm0512, shows that
               ' entering the tab does not add the handler again each time.
               Fire(Main.Tab_P050, "Click")
               Fire(Main.Tab_P050, "Click")
               Assert.Equal(1, Handlers(Main.Bt_gm0512, "Click"))
               Main.Bt_gm0512.PerformClick()
               ' Pile 1 takes the front design depth, -5, as its ground surface, shown with three
               ' decimals.
               Assert.Equal("-5.000", CStr(Main.GridofDoso.Rows(0).Cells(0).Value))
               Assert.Equal(-5.0, KuiData2(2).KRow(1).Doso.Hyoko(1))
               ' The base falls from -5 to -9 over the slope, so a pile on it stands lower than -5.
               Assert.Equal(-5.5, KuiData2(2).KRow(2).Doso.Hyoko(1))
               Assert.Equal(-7.0, KuiData2(2).KRow(4).Doso.Hyoko(1))
               ' Pile 4 of row 2 ends with a single layer from the computation.
               Assert.Equal(1, KuiData2(2).KRow(4).Doso.Np)
           End Sub)
    End Sub

    ''' <summary>
    ''' CalNode, which finds where an inclined pile meets the sloped base: y = 2x crosses y = 0 at 0
    ''' inside -1 to 3, and y = x crosses it at 0, the start of 0 to 2.
    ''' </summary>
    <Fact>
    Public Sub LinesAreFoundToCrossWhereTheyDoAlsoAtAnEndOfTheRange()
        ' Returns 1 when the lines meet inside the range and leaves the x of the meeting point in
        ' NodeX; the second call checks that a crossing right on the range start, x = 0, still
        ' counts.
        Assert.Equal(1, CalTool.CalNode(2, 0, 0, 0, -1, 3))
        Assert.Equal(0.0, CalTool.NodeX, 6)
        Assert.Equal(1, CalTool.CalNode(1, 0, 0, 0, 0, 2))
        Assert.Equal(0.0, CalTool.NodeX, 6)
    End Sub

    ''' <summary>
    ''' Fills frmTKList as the user does: name and sizes, the main-girder positions (front) and
    ''' loads (side), the cross-beam loads of 全幅方向 and, after &gt;, of 全長方向; then OK unless
    ''' told not to.
    ''' </summary>
    Friend Shared Sub FillLoad(ByVal d As frmTKList, ByVal Name As String, Optional ByVal Ok As Boolean = True)
        ' Tab 0 is the front and side of the main girders: width 2.5 and length 10, girder
        ' positions 0.5 and 2, then side loads of 100 at 1 and 120 at 5.
        d.Tab_C001.SelectedIndex = 0
        Type(d.Txt_gm003, Name)
        Type(d.Txt_gm004, "2.5")
        Type(d.Txt_gm005, "10")
        TypeCell(d.GridofTKLpc00, 0, 0, "0.5")
        TypeCell(d.GridofTKLpc00, 1, 0, "2")
        TypeCell(d.GridofTKLpc01, 0, 0, "1")
        TypeCell(d.GridofTKLpc01, 0, 1, "100")
        TypeCell(d.GridofTKLpc01, 1, 0, "5")
        TypeCell(d.GridofTKLpc01, 1, 1, "120")
        d.Tab_C001.SelectedIndex = 1
        ' Tab 1 holds cross-beam loads as position and load: 50 at 0.3 and 70 at 2.1 for 全幅方向;
        ' Bt_gm1 steps to 全長方向, where 60 goes at 9.
        TypeCell(d.GridofTKLst, 0, 0, "0.3")
        TypeCell(d.GridofTKLst, 0, 1, "50")
        TypeCell(d.GridofTKLst, 1, 0, "2.1")
        TypeCell(d.GridofTKLst, 1, 1, "70")
        d.Bt_gm1.PerformClick()
        TypeCell(d.GridofTKLst, 0, 0, "9")
        TypeCell(d.GridofTKLst, 0, 1, "60")
        If Ok Then d.Bt_OK1.PerformClick()
    End Sub

    <Fact>
    Public Sub MovingLoadAddedInFrmTKListIsListedAndKept()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt7.PerformClick()
               ' The queued handler fills frmTKList once Bt_gm0610 opens it modally.
               CloseModal.Enqueue(Sub(f) FillLoad(f, "T25"))
               Main.Bt_gm0610.PerformClick()
               Main.Tool_Bt6.PerformClick()
               Main.Tool_Bt7.PerformClick()
               Assert.Equal("T25", CStr(Main.GridofTKList.Rows(0).Cells(0).Value))
               ' A newly added load starts out checked in List_gm0600.
               Assert.True(Main.List_gm0600.GetItemChecked(0))
               ' 使用する移動荷重: a load left unchecked is not used.
               Main.List_gm0600.SetItemChecked(0, False)
               Main.Tool_Bt6.PerformClick()
               ' Unchecked and stored by a screen switch, the load's sww is 0.
               Assert.Equal(0, Blgdata.TK(1).sww)
               Main.Tool_Bt7.PerformClick()
               Assert.False(Main.List_gm0600.GetItemChecked(0))
               Assert.Equal(1, Blgdata.TKNum)
               With Blgdata.TK(1)
                   ' As the asserts show, TKp(0) holds the two girder positions and TKp(1) the
                   ' side loads, while TKh(0) holds the 全幅方向 and TKh(1) the 全長方向 cross-beam loads.
                   Assert.Equal(10.0, .TK_leng(1))
                   Assert.Equal(2, .TKp(0).Ns)
                   Assert.Equal(120.0, .TKp(1).Dpp(2))
                   Assert.Equal(2, .TKh(0).Ns)
                   Assert.Equal(70.0, .TKh(0).Dpp(2))
                   Assert.Equal(1, .TKh(1).Ns)
                   Assert.Equal(9.0, .TKh(1).DDx(1))
               End With
           End Sub)
    End Sub

    ''' <summary>A right click on a row of the moving-load list, which opens its menu.</summary>
    Friend Shared Sub RightClick(ByVal Row As Integer)
        ' The current cell is set first, then CellMouseDown with the right button, at 5,5 inside
        ' column 0 of the row, opens the menu.
        Main.GridofTKList.CurrentCell = Main.GridofTKList.Rows(Row).Cells(0)
        Fire(Main.GridofTKList, "CellMouseDown", New DataGridViewCellMouseEventArgs(0, Row, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)))
    End Sub

    <Fact>
    Public Sub MovingLoadMenuCopiesPastesEditsAndDeletes()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt7.PerformClick()
               CloseModal.Enqueue(Sub(f) FillLoad(f, "T25"))
               Main.Bt_gm0610.PerformClick()
               RightClick(0)
               Assert.True(Main.ContextMenuStrip1.Visible)
               ' Paste stays disabled until something has been copied.
               Assert.False(Main.Menu_TK_Pst.Enabled)
               Main.Menu_TK_Cpy.PerformClick()
               RightClick(1)
               ' Row 1 holds no load yet, so Edit is disabled there while Paste is now enabled.
               Assert.False(Main.Menu_TK_Edt.Enabled)
               Main.Menu_TK_Pst.PerformClick()
               Assert.Equal(2, Blgdata.TKNum)
               Assert.Equal("T25", CStr(Main.GridofTKList.Rows(1).Cells(0).Value))
               ' The pasted load has loads of its own.
               Blgdata.TK(2).TKh(0).Dpp(1) = 55
               ' Changing the pasted load leaves the first at 50, so the paste made separate
               ' arrays rather than sharing the original's.
               Assert.Equal(50.0, Blgdata.TK(1).TKh(0).Dpp(1))
               ' 編集 then キャンセル keeps the load as it was.
               RightClick(1)
               CloseModal.Enqueue(Sub(f)
                                      Dim d As frmTKList = f
                                      d.Tab_C001.SelectedIndex = 0
                                      Type(d.Txt_gm003, "X")
                                      d.Bt_Cancel0.PerformClick()
                                  End Sub)
               Main.Menu_TK_Edt.PerformClick()
               Assert.Equal("T25", Blgdata.TK(2).Name)
               ' Cancel in frmTKList throws away the typed name X, and the load keeps its 55.
               Assert.Equal(55.0, Blgdata.TK(2).TKh(0).Dpp(1))
               ' 削除: Cancel keeps it, OK drops it.
               RightClick(0)
               Answers.Enqueue(DialogResult.Cancel)
               Main.Menu_TK_Del.PerformClick()
               Assert.Equal(2, Blgdata.TKNum)
               ' The delete is on row 0, so once it goes the pasted load, still holding 55, moves
               ' up to TK(1) and grid row 1 is left blank.
               Main.Menu_TK_Del.PerformClick()
               Assert.Equal(1, Blgdata.TKNum)
               Assert.Equal(55.0, Blgdata.TK(1).TKh(0).Dpp(1))
               Assert.Equal("", CStr(Main.GridofTKList.Rows(1).Cells(0).Value))
               ' The menu opened by the right click is closed so it does not stay open into later
               ' tests.
               Main.ContextMenuStrip1.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub MovingLoadIsMirroredPerDirection()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt7.PerformClick()
               CloseModal.Enqueue(Sub(f)
                                      Dim d As frmTKList = f
                                      FillLoad(d, "T25", False)
                                      ' Back to 全幅方向 (2.5 m), which is mirrored; 全長方向 is not.
                                      d.Bt_gm0.PerformClick()
                                      d.Bt_Rvs.PerformClick()
                                      d.Tab_C001.SelectedIndex = 0
                                      ' On the side view, mirrored about 10 m, 1 becomes 9 and 5
                                      ' stays 5; resorted, 5 with 120 comes first and 9 second.
                                      d.Bt_RvsPC.PerformClick()
                                      d.Bt_OK0.PerformClick()
                                  End Sub)
               Main.Bt_gm0610.PerformClick()
               With Blgdata.TK(1)
                   Assert.Equal(0.4, .TKh(0).DDx(1), 6)
                   Assert.Equal(70.0, .TKh(0).Dpp(1))
                   Assert.Equal(2.2, .TKh(0).DDx(2), 6)
                   Assert.Equal(9.0, .TKh(1).DDx(1))
                   ' The side view is mirrored about the 全長, 10 m.
                   Assert.Equal(5.0, .TKp(1).DDx(1))
                   Assert.Equal(120.0, .TKp(1).Dpp(1))
                   Assert.Equal(9.0, .TKp(1).DDx(2))
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub UpliftCoefficientsAreSetInFrmPYatOnOkOnly()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt7.PerformClick()
               ' The coefficient button stays disabled until both Op_gm0600 and Op_gm0604 are
               ' checked.
               Assert.False(Main.Bt_gm0600.Enabled)
               Main.Op_gm0600.Checked = True
               Main.Op_gm0604.Checked = True
               Assert.True(Main.Bt_gm0600.Enabled)
               ' PY picks PYht or PYhh according to S_Hoko, so the asserts hold in either
               ' direction.
               Dim PY = Function() If(Blgdata.Kihon.S_Hoko = 0, Blgdata.GPow.PYht, Blgdata.GPow.PYhh)
               Dim n As Integer
               ' One row a span, k of span 1 in the first.
               CloseModal.Enqueue(Sub(f)
                                      Dim d As frmPYat = f
                                      n = d.GridofPYat.RowCount
                                      TypeCell(d.GridofPYat, 0, 0, "1.5")
                                      TypeCell(d.GridofPYat, n - 1, 0, "0.8")
                                      d.Bt_OK.PerformClick()
                                  End Sub)
               Main.Bt_gm0600.PerformClick()
               ' UBound equals the row count, so grid row 0 fills index 1 and the last row index
               ' n, one-based by span.
               Assert.Equal(UBound(PY()), n)
               Assert.Equal(1.5, PY()(1))
               Assert.Equal(0.8, PY()(n))
               CloseModal.Enqueue(Sub(f)
                                      Dim d As frmPYat = f
                                      TypeCell(d.GridofPYat, 0, 0, "3")
                                      d.Bt_Cancel.PerformClick()
                                  End Sub)
               ' Cancel drops the 3 typed in the first row, leaving 1.5.
               Main.Bt_gm0600.PerformClick()
               Assert.Equal(1.5, PY()(1))
               Main.Tool_Bt6.PerformClick()
               Main.Tool_Bt7.PerformClick()
               ' Both options survive a screen switch.
               Assert.True(Main.Op_gm0604.Checked And Main.Op_gm0600.Checked)
           End Sub)
    End Sub

    <Fact>
    Public Sub SurchargeTypedIsCheckedKeptAndShownAgain()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt7.PerformClick()
               Type(Main.Txt_gm0600, "12.5")
               ' Clearing Msgs first means only the message from the blank entry is checked.
               Msgs.Clear()
               Type(Main.Txt_gm0601, "")
               Assert.Equal({"適切な値を入力して下さい"}, Msgs.ToArray())
               Type(Main.Txt_gm0602, "10.26")
               Type(Main.Txt_gm0607, "クレーン")
               Main.Tool_Bt6.PerformClick()
               Main.Tool_Bt7.PerformClick()
               Assert.Equal(12.5, Blgdata.GPow.Jo_Kju(0))
               Assert.Equal("12.500", Main.Txt_gm0600.Text)
               ' The rejected blank is stored and shown as zero, 0.000.
               Assert.Equal("0.000", Main.Txt_gm0601.Text)
               ' The unit weight shows one decimal, so 10.26 comes back rounded as 10.3, while the
               ' surcharge shows three, 12.500.
               Assert.Equal("10.3", Main.Txt_gm0602.Text)
               Main.Tool_Bt9.PerformClick()
               ' The name typed on this screen shows up again on the Tool_Bt9 screen in
               ' Txt_gm0800.
               Assert.Equal("クレーン", Main.Txt_gm0800.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub SectionForcesAreKeptForSupportAndSpanApart()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt7.PerformClick()
               Main.Tab_C006.SelectedIndex = 1
               TypeCell(Main.GridofDMN, 0, 0, "15")
               TypeCell(Main.GridofDMN, 1, 1, "-4")
               Main.Cmb_gm0600.SelectedIndex = 1
               ' Cmb_gm0600 switches to a second set of values, which starts at zero.
               Assert.Equal("0.000", CStr(Main.GridofDMN.Rows(0).Cells(0).Value))
               TypeCell(Main.GridofDMN, 0, 0, "7")
               Main.Tool_Bt6.PerformClick()
               Main.Tool_Bt7.PerformClick()
               Assert.Equal("7.000", CStr(Main.GridofDMN.Rows(0).Cells(0).Value))
               Main.Cmb_gm0600.SelectedIndex = 0
               Assert.Equal("15.000", CStr(Main.GridofDMN.Rows(0).Cells(0).Value))
               ' D picks DHT or DHH by S_Hoko; as the asserts show, grid row 0 column 0 lands in
               ' M(0,0) and row 1 column 1 in S(0,1), with KPHK indexed by the combo's selection.
               Dim D = If(Blgdata.Kihon.S_Hoko = 0, Blgdata.DHT(Blgdata.Kihon.HoT), Blgdata.DHH(Blgdata.Kihon.HoH))
               Assert.Equal(-4.0, D.KPHK(0).Dmn(1).S(0, 1))
               Assert.Equal(7.0, D.KPHK(1).Dmn(1).M(0, 0))
           End Sub)
    End Sub

    ''' <summary>A left click on the model drawing.</summary>
    Friend Shared Sub ClickModel(ByVal x As Integer, ByVal y As Integer)
        ' MouseDown with the left button at pixel x,y on the drawing, as a click raises it.
        Fire(Main.Pic_gm0070, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    <Fact>
    Public Sub ModelZoomsByTwoClicksShowsWholeAndScrolls()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt8.PerformClick()
               Assert.True(Kln.nl > 0)
               ' w is the width of the whole model in drawing units, the reference for every zoom
               ' below.
               Dim w As Double = x_max - x_min
               ' Two clicks do nothing until 拡大 or 縮小 is chosen.
               ClickModel(100, 100)
               ClickModel(300, 250)
               Assert.Equal(w, x_max - x_min)
               Main.Op_gm0702.Checked = True
               ClickModel(100, 100)
               ClickModel(300, 250)
               ' Two clicks 200 px apart under 拡大 leave less than half the width in view.
               Assert.True(x_max - x_min < w / 2)
               ' Bt_gm0710 shows the whole model again and also clears the 拡大 choice.
               Main.Bt_gm0710.PerformClick()
               Assert.Equal(w, x_max - x_min, 6)
               Assert.False(Main.Op_gm0702.Checked)
               Main.Op_gm0703.Checked = True
               ClickModel(100, 100)
               ClickModel(300, 250)
               Assert.True(x_max - x_min > w)
               Dim x0 As Double = x_min
               Main.Sb_H_gm.Value = 5
               ' Setting the scroll bar to 5 moves x_min by 10 / z_scl and the bar returns to 0,
               ' so each scroll is a relative step and not a position.
               Assert.Equal(x0 + 10 / z_scl, x_min, 6)
               Assert.Equal(0, Main.Sb_H_gm.Value)
           End Sub)
    End Sub

    <Fact>
    Public Sub ModelListFollowsTheDirectionAlsoAfterTheLayoutChanges()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt8.PerformClick()
               ' Three items in the first direction and four after Op_gm0701, matching the 3 and 4
               ' of NewDeck.
               Assert.Equal(3, Main.Cmb_gm0700.Items.Count)
               Main.Op_gm0701.Checked = True
               Assert.Equal(4, Main.Cmb_gm0700.Items.Count)
               Main.Bt_gm0703.PerformClick()
               ' Bt_gm0703 moves the selection to the last of the four, index 3.
               Assert.Equal(3, Main.Cmb_gm0700.SelectedIndex)
               Main.Tool_Bt1.PerformClick()
               Type(Main.Txt_gm0011, "5")
               Main.Tool_Bt8.PerformClick()
               ' After Txt_gm0011 is changed to 5 on 基本条件, the list is rebuilt with five items.
               Assert.Equal(5, Main.Cmb_gm0700.Items.Count)
               Assert.StartsWith("法線直角方向", CStr(Main.Cmb_gm0700.Items(0)))
               ' The first direction is put back for later tests.
               Main.Op_gm0700.Checked = True
           End Sub)
    End Sub

    ''' <summary>Ticks or clears a check-box cell as a click does.</summary>
    Friend Shared Sub Tick(ByVal g As DataGridView, ByVal r As Integer, ByVal c As Integer)
        g.CurrentCell = g.Rows(r).Cells(c)
        g.BeginEdit(True)
        ' The new value is the opposite of the current one; CBool of an empty cell gives False, so
        ' an unset box becomes ticked.
        CType(g.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = Not CBool(g.CurrentCell.Value)
        g.EndEdit()
    End Sub

    <Fact>
    Public Sub LoadCombinationsAndOptionsAreKeptAndShownAgain()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt9.PerformClick()
               Dim Kp = Function() If(Blgdata.Kihon.S_Hoko = 0, Blgdata.KpHT, Blgdata.KpHH)
               ' The old flags are kept so the checks hold whatever they started as: a tick turns
               ' a 0/1 flag into 1 minus itself.
               Dim ke As Integer = Kp().Kke(4, 3), ks As Integer = Kp().Kss(1, 6), ky As Integer = Blgdata.KYT.Kke(2, 1)
               Main.Tab_C008.SelectedIndex = 2
               Tick(Main.GridofCombi0, 4, 3)
               ' 使用限界 skips data column 3: grid column 5 is Kss(, 6).
               Tick(Main.GridofCombi1, 1, 5)
               Main.Tab_C008.SelectedIndex = 1
               Tick(Main.GridofCmby0, 2, 1)
               Main.Op_gm0803.Checked = True
               Main.Cmb_gm0800.SelectedIndex = 3
               ' 杭の考え方 of the second row.
               Main.Tab_C008.SelectedIndex = 0
               Main.GridofPil_Mode.CurrentCell = Main.GridofPil_Mode.Rows(1).Cells(0)
               Main.GridofPil_Mode.BeginEdit(True)
               ' Index 1 of the pile-mode combo is stored as 2.
               CType(Main.GridofPil_Mode.EditingControl, ComboBox).SelectedIndex = 1
               Main.GridofPil_Mode.EndEdit()
               ' Switching screen stores all the choices made on 荷重組合せ.
               Main.Tool_Bt11.PerformClick()
               Assert.Equal(2, If(Blgdata.Kihon.S_Hoko = 0, Blgdata.Jobuko.PJht(1), Blgdata.Jobuko.PJhh(1)))
               Assert.Equal(1 - ke, Kp().Kke(4, 3))
               Assert.Equal(1 - ks, Kp().Kss(1, 6))
               Assert.Equal(1 - ky, Blgdata.KYT.Kke(2, 1))
               Assert.Equal(1, Blgdata.Kihon.sw_EDIT_HR)
               Assert.Equal(3, Blgdata.Kihon.sw_min_TKK)
               Main.Tool_Bt9.PerformClick()
               ' A box shows ticked exactly when the stored flag is 1, that is, when it was 0
               ' before the tick.
               Assert.Equal(ke = 0, CBool(Main.GridofCombi0.Rows(4).Cells(3).Value))
               Assert.Equal(ky = 0, CBool(Main.GridofCmby0.Rows(2).Cells(1).Value))
               Assert.True(Main.Op_gm0803.Checked)
               Assert.Equal(3, Main.Cmb_gm0800.SelectedIndex)
           End Sub)
    End Sub

    <Fact>
    Public Sub LimitStateCoefficientsAreCheckedKeptAndShownAgain()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt11.PerformClick()
               ' 1.234 is kept to two decimals, 1.23.
               Type(Main.Txt_gm0030, "1.234")
               Type(Main.Txt_gm0064, "0.00025")
               Type(Main.Txt_gm0066, "120")
               Type(Main.Txt_gm0085, "0.6")
               Msgs.Clear()
               ' Both -1 and the blank are refused with a message each and end up as zero, as
               ' GanmaF(0,1) and the 0.00 shown below bear out.
               Type(Main.Txt_gm0031, "-1")
               Type(Main.Txt_gm0032, "")
               Assert.Equal({"適切な値を入力して下さい", "適切な値を入力して下さい"}, Msgs.ToArray())
               Main.Op_gm0013.Checked = True
               Main.Tool_Bt9.PerformClick()
               Main.Tool_Bt11.PerformClick()
               With Blgdata.Kihon
                   Assert.Equal(1.23, .GanmaF(0, 0))
                   Assert.Equal(0.0, .GanmaF(0, 1))
                   Assert.Equal(0.00025, .EpF(0))
                   Assert.Equal(120.0, .TKsg)
                   Assert.Equal(0.6, .Ks_PC)
                   Assert.Equal(1, .sw_Wlim)
               End With
               Assert.Equal("1.23", Main.Txt_gm0030.Text)
               Assert.Equal("0.00", Main.Txt_gm0032.Text)
               ' The strain coefficient shows seven decimals, 0.0002500.
               Assert.Equal("0.0002500", Main.Txt_gm0064.Text)
               Assert.Equal("120.0", Main.Txt_gm0066.Text)
               Assert.True(Main.Op_gm0013.Checked)
           End Sub)
    End Sub

    <Fact>
    Public Sub StatusBarGuidesTheControlEnteredOrPointedAt()
        UI(Sub()
               NewDeck()
               Main.Tool_Bt6.PerformClick()
               Dim Bar = Main.ToolStripStatusLabel1
               ' Each copy button's guidance tells its own direction, as its confirmation does.
               Fire(Main.Bt_gm0510, "Enter")
               ' Guidance is set both by entering a control and by the mouse moving over it.
               Assert.Equal("現在表示してある法線直角方向の各土層データを法線平行方向でコピーします", Bar.Text)
               Fire(Main.Bt_gm0511, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 3, 3, 0))
               Assert.Equal("現在表示してある土層データを法線直角方向でコピーします", Bar.Text)
               ' A control with an empty guidance clears the bar.
               Fire(Main.Tab_C005, "Enter")
               Assert.Equal("", Bar.Text)
               Main.Tool_Bt7.PerformClick()
               Main.Txt_gm0602.Text = "10.1"
               Fire(Main.Txt_gm0602, "Enter")
               Assert.Equal("海水の単位体積重量を入力します", Bar.Text)
               ' Entering the box selects all of 10.1, four characters.
               Assert.Equal(4, Main.Txt_gm0602.SelectionLength)
               ' Presses alternate: the first selects all, the next leaves the caret where pressed.
               Fire(Main.Txt_gm0602, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0))
               ' MD_TXT_SEL_FLG flips on each press: set after the first, cleared after the
               ' second.
               Assert.True(MD_TXT_SEL_FLG)
               Fire(Main.Txt_gm0602, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0))
               Assert.False(MD_TXT_SEL_FLG)
               Fire(Main.Op_gm0604, "Enter")
               Assert.Equal("揚圧力の計算式を指定します", Bar.Text)
               Main.Tool_Bt11.PerformClick()
               Fire(Main.Txt_gm0085, "Enter")
               Assert.Equal("PC鋼材の引張応力度の制限係数を入力します", Bar.Text)
               ' A box with no guidance of its own leaves the text as it was.
               Fire(Main.Txt_gm0070, "Enter")
               ' Txt_gm0070 has no guidance of its own, so the bar keeps the previous text.
               Assert.Equal("PC鋼材の引張応力度の制限係数を入力します", Bar.Text)
           End Sub)
    End Sub

End Class
