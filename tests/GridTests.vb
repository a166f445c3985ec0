Imports System.Reflection

''' <summary>
''' Issue 3: the rules the grid AEC_GRID enforces that the input screens rest on, through grids as the
''' forms set them up (frmMain's GridofDoso and GridofHoroLen, frmTKList's GridofTKLst).
''' </summary>
Public Class GridTests

    ''' <summary>A key pressed on the grid: Enter comes as a dialog key, Delete through KeyDown.</summary>
    Private Shared Sub Key(ByVal Grid As AEC_GRID, ByVal k As Keys)
        ' ProcessDialogKey is not public, so it is reached through reflection on this grid
        ' instance, with Enter passed as its only argument.
        If k = Keys.Enter Then
            GetType(AEC_GRID).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, New Object() {k})
        Else
            ' Other keys are raised as the grid's KeyDown event, which is where Delete is handled.
            Fire(Grid, "KeyDown", New KeyEventArgs(k))
        End If
    End Sub

    ''' <summary>
    ''' Joins the column-0 values of the first n rows, each followed by a comma; an empty cell adds
    ''' only its comma, so rows 1.000, empty, 2.000 give "1.000,,2.000,".
    ''' </summary>
    Private Shared Function Col0(ByVal Grid As AEC_GRID, ByVal n As Integer) As String
        Dim i As Integer
        Dim s As String = ""
        For i = 0 To n - 1
            s = s & CStr(Grid(0, i).Value) & ","
        Next i
        Return s
    End Function

    <Fact>
    Public Sub TheRowCountFollowsTheRowsTypedAndNumbersThem()
        UI(Sub()
               InputTests.NewDeck()
               InputTests.Screen(6)
               Dim g As AEC_GRID = Main.GridofDoso
               Dim n As Integer = g.AEC_RowCount
               ' Typing into row n, the first free row, formats the value to three decimals, adds
               ' one to the row count and sets the change flag.
               InputTests.TypCell(g, n, 0, "-3")
               Assert.Equal("-3.000", g(0, n).Value)
               Assert.Equal(n + 1, g.AEC_RowCount)
               Assert.True(g.AEC_Gyo_CFlg)
               ' Moving to another screen and back reloads the grid from the pile data, so the
               ' checks that follow test what was stored, not what was typed.
               InputTests.Screen(1)
               InputTests.Screen(6)
               Assert.Equal(n + 1, g.AEC_RowCount)
               Assert.Equal(CStr(n + 1), g.Rows(n).HeaderCell.Value)
               Assert.Equal(-3.0, KuiData2(1).KRow(1).Doso.Hyoko(n + 1))
           End Sub)
    End Sub

    <Fact>
    Public Sub TheRowMenuDeletesInsertsAndCopiesRowsWithinTheGrid()
        Dim Num As Integer
        UI(Sub()
               InputTests.NewDeck()
               InputTests.Screen(7)
               ' The list's count is kept so the end of the test can show that Cancel left it
               ' unchanged.
               Num = Blgdata.TKNum
               InputTests.InDialog(Sub() Main.Bt_gm0610.PerformClick(), _
                   Sub(f)
                       Dim g As AEC_GRID = CType(f, frmTKList).GridofTKLst
                       Dim r As Integer
                       CType(f, frmTKList).Tab_C001.SelectedIndex = 1         '受梁
                       ' A right click decides which row-menu items are available; on this grid
                       ' all three are.
                       Fire(g, "MouseDown", New MouseEventArgs(MouseButtons.Right, 1, 60, 50, 0))
                       Assert.True(g.Grid_Data_Del.Available And g.Grid_Data_Ins.Available And g.Grid_Data_CIs.Available)
                       g.ContextMenuStrip.Show(g, New Point(60, 50))
                       Assert.True(g.ContextMenuStrip.Visible)
                       g.ContextMenuStrip.Close()
                       For r = 0 To 2
                           InputTests.TypCell(g, r, 0, CStr(r + 1))
                       Next r
                       Assert.Equal(3, g.AEC_RowCount)
                       g.CurrentCell = g(0, 1)
                       ' Tracing rows 1, 2, 3: inserting at row 1 gives 1, blank, 2, 3, and
                       ' copy-inserting row 0 gives 1, 1, blank, 2, 3, which is the string checked
                       ' below.
                       g.Grid_Data_Ins.PerformClick()
                       g.CurrentCell = g(0, 0)
                       g.Grid_Data_CIs.PerformClick()
                       Assert.Equal("1.000,1.000,,2.000,3.000,,", Col0(g, 6))
                       Assert.Equal(New Object() {"5", ""}, New Object() {g.Rows(4).HeaderCell.Value, g.Rows(5).HeaderCell.Value})
                       ' Deleting row 4 removes the 3.000, leaving 1, 1, blank, 2 and a row count
                       ' of 4.
                       g.CurrentCell = g(0, 4)
                       g.Grid_Data_Del.PerformClick()
                       Assert.Equal("1.000,1.000,,2.000,,", Col0(g, 5))
                       Assert.Equal(4, g.AEC_RowCount)
                       ' Filled to its 20 rows, the grid takes no more.
                       For r = 4 To 19
                           InputTests.TypCell(g, r, 0, CStr(r))
                       Next r
                       g.CurrentCell = g(0, 0)
                       g.Grid_Data_CIs.PerformClick()
                       Assert.Equal(20, g.AEC_RowCount)
                       Assert.Equal("19.000", g(0, 19).Value)
                       ' Cancel drops the edits, which the check after UI confirms through TKNum.
                       CType(f, frmTKList).Bt_Cancel1.PerformClick()
                   End Sub)
           End Sub)
        Assert.Equal(Num, Blgdata.TKNum)
    End Sub

    <Fact>
    Public Sub TheGirderLengthGridHidesTheRowMenuAndKeepsItsComputedCells()
        UI(Sub()
               InputTests.NewDeck()
               InputTests.Screen(4, 1)
               Dim g As AEC_GRID = Main.GridofHoroLen
               ' On this grid the same right click leaves all three items unavailable, and the
               ' menu does not open when shown.
               Fire(g, "MouseDown", New MouseEventArgs(MouseButtons.Right, 1, 80, 30, 0))
               Assert.False(g.Grid_Data_Del.Available Or g.Grid_Data_Ins.Available Or g.Grid_Data_CIs.Available)
               g.ContextMenuStrip.Show(g, New Point(80, 30))
               Assert.False(g.ContextMenuStrip.Visible)
               ' 支間長, 桁長 and 計算支間長 are computed: they take no typing; L1 does.
               g.CurrentCell = g(1, 0)
               ' BeginEdit returns False on a computed column and True on L1; CancelEdit then
               ' leaves L1's value as it was.
               Assert.False(g.BeginEdit(True))
               g.CurrentCell = g(6, 0)
               Assert.True(g.BeginEdit(True))
               g.CancelEdit()
           End Sub)
    End Sub

    <Fact>
    Public Sub CellsThatMayNotBeEditedTakeTheirColoursWhenTheGridIsReloaded()
        UI(Sub()
               InputTests.NewDeck()
               InputTests.Screen(6)
               Dim g As AEC_GRID = Main.GridofDoso
               ' Setting ReadOnly alone does not recolour the cell; only the reload started by the
               ' button below applies the not-edit colours.
               g(7, 0).ReadOnly = True
               Main.Bt_gm0506.PerformClick()          'the next pile: Set_Grid_Doso_Data
               Assert.Equal(g.AEC_CellBackColorNotEdit, g(7, 0).Style.BackColor)
               Assert.Equal(g.AEC_CellForeColorNotEdit, g(7, 0).Style.ForeColor)
               ' The neighbouring editable cell keeps the default Color.Empty.
               Assert.Equal(Color.Empty, g(6, 0).Style.BackColor)
               g(7, 0).ReadOnly = False
               Main.Bt_gm0504.PerformClick()
               Assert.Equal(Color.Empty, g(7, 0).Style.BackColor)
           End Sub)
    End Sub

    <Fact>
    Public Sub EnterAndDeleteKeysActAsTheFlagsSay()
        UI(Sub()
               InputTests.NewDeck()
               ' AEC_EnterFlg (set on the 耐震照査 grids): Enter moves right, and from the last
               ' column to the next row.
               InputTests.Screen(5)
               Dim t As AEC_GRID = Main.GridofT_Horo0
               ' CurrentCellAddress is (column, row): the first Enter moves to (1, 0), and the
               ' second wraps to the start of row 1.
               t.CurrentCell = t(0, 0)
               Key(t, Keys.Enter)
               Assert.Equal(New Point(1, 0), t.CurrentCellAddress)
               Key(t, Keys.Enter)
               Assert.Equal(New Point(0, 1), t.CurrentCellAddress)
               ' Without it (土質条件), Enter moves down.
               InputTests.Screen(6)
               Dim g As AEC_GRID = Main.GridofDoso
               g.CurrentCell = g(6, 0)
               Key(g, Keys.Enter)
               Assert.Equal(New Point(6, 1), g.CurrentCellAddress)
               ' Delete clears the chosen cells only where AEC_KeyCmdDelFlg is set, and never a cell
               ' that may not be edited.
               g(1, 0).Value = "5.000"
               g(2, 0).Value = "6.000"
               g(2, 0).ReadOnly = True
               g.CurrentCell = g(1, 0)
               g(2, 0).Selected = True
               ' With AEC_KeyCmdDelFlg off, Delete leaves the value in place.
               Key(g, Keys.Delete)
               Assert.Equal("5.000", g(1, 0).Value)
               g.AEC_KeyCmdDelFlg = True
               ' Finally puts the flag and ReadOnly back even if the key handler throws, because
               ' Main is shared with the tests that follow.
               Try
                   Key(g, Keys.Delete)
               Finally
                   g.AEC_KeyCmdDelFlg = False
                   g(2, 0).ReadOnly = False
               End Try
               ' The chosen editable cell is cleared to "", while the read-only cell keeps 6.000.
               Assert.Equal(New Object() {"", "6.000"}, New Object() {g(1, 0).Value, g(2, 0).Value})
           End Sub)
    End Sub

End Class
