Imports System.Reflection

''' <summary>
''' The input screens 基本条件, 杭寸法, 腐食, 受梁, 桁 and 耐震照査 and their dialogs, through frmMain as
''' the program sets it up, and the rules they rest on.
''' </summary>
Public Class InputTests

    ''' <summary>Types into a grid cell and moves on to the next row (or back to the one above).</summary>
    Friend Shared Sub TypCell(ByVal Grid As AEC_GRID, ByVal Row As Integer, ByVal Col As Integer, ByVal Text As String)
        ' The value goes into the editing control, not the cell, so that moving the current cell
        ' away ends the edit and the grid's own end-edit and validation handlers run. The next row
        ' is Row + 1, or Row - 1 on the last row: in a 4-row grid, typing into row 3 moves to row
        ' 2.
        Grid.CurrentCell = Grid(Col, Row)
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Text
        Grid.CurrentCell = Grid(Col, If(Row + 1 < Grid.RowCount, Row + 1, Row - 1))
    End Sub

    ''' <summary>Runs Open, which shows a dialog modally; Work gets the dialog and closes it.</summary>
    Friend Shared Sub InDialog(ByVal Open As Action, ByVal Work As Action(Of Form))
        Dim Err As Exception = Nothing
        ' The closing step is queued before Open because Open blocks until the modal dialog
        ' closes. Program's Answer_Forms dequeues the step when a modal form other than a message
        ' box is on top.
        CloseModal.Enqueue(Sub(f)
                               Try
                                   Work(f)
                               Catch ex As Exception
                                   ' An exception raised inside the dialog's message loop is only
                                   ' kept here. The form is then closed so that Open can return
                                   ' and the error can be thrown on the test's path.
                                   Err = ex
                                   f.Close()
                               End Try
                           End Sub)
        Open()
        ' A step still in the queue means no modal form was seen. It is cleared so that it cannot
        ' close a dialog belonging to a later test.
        If CloseModal.Count > 0 Then CloseModal.Clear() : Throw New Exception("no dialog was shown")
        If Err IsNot Nothing Then Throw New Exception(Err.Message, Err)
    End Sub

    ''' <summary>Picks a file in the open file dialog shown (Mono's dialog: its file name box and 開く).</summary>
    Private Shared Sub PickFile(ByVal Dlg As FileDialog, ByVal FileName As String)
        ' The file name box and the accept button are private fields of FileDialog, read by
        ' reflection. If either field is absent, GetField gives Nothing and the GetValue call
        ' throws.
        Dim Fld As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        CType(GetType(FileDialog).GetField("fileNameComboBox", Fld).GetValue(Dlg), ComboBox).Text = FileName
        CType(GetType(FileDialog).GetField("openSaveButton", Fld).GetValue(Dlg), Button).PerformClick()
    End Sub

    ''' <summary>The messages shown since the count n.</summary>
    Friend Shared Function MsgsSince(ByVal n As Integer) As String
        ' Msgs gains one entry for each message box that Answer_Forms answers, so its tail from n
        ' holds only the step's own messages. With n = 5 and Count = 8, messages 5 to 7 are joined
        ' by "|", and no new message gives an empty string.
        Return String.Join("|", Msgs.GetRange(n, Msgs.Count - n))
    End Function

    ''' <summary>新規 (No to 保存確認), then 基本条件 typed: a 30 m x 12 m deck on 4 x 3 piles.</summary>
    Friend Shared Sub NewDeck()
        NewProject("30", "12", "4", "3")
    End Sub

    ''' <summary>Clicks the side button of screen n (1 基本条件 ... 11 限界状態) and shows its tab Page.</summary>
    Friend Shared Sub Screen(ByVal n As Integer, Optional ByVal Page As Integer = 0)
        ' ToolBt and Tab_gm are zero-based, so screen 1 is index 0.
        Main.ToolBt(n - 1).PerformClick()
        Main.Tab_gm(n - 1).SelectedIndex = Page
    End Sub

    ''' <summary>
    ''' A round trip to screen 2 and back makes screen 1 store its input and show it again, so the
    ''' later asserts check both Blgdata and the redisplayed boxes.
    ''' </summary>
    <Fact>
    Public Sub DeckAndPileLayoutAreKeptAndShownAgain()
        UI(Sub()
               NewDeck()
               Typ(Main.Txt_gm0003, "2.5")
               Assert.Equal("2.500", Main.Txt_gm0003.Text)
               ' A 30 m length over 4 rows of piles gives 3 gaps of 10. The first entry is 0 and
               ' each later entry is the pitch from the pile before.
               Assert.Equal(New String() {"0.000", "10.000", "10.000", "10.000"}, RowTexts(Main.GridofPile0))
               ' Across 12 m with 3 columns, the values 0.5, 5.5 and 5.5 add up to 11.5, which
               ' leaves 0.5 at each edge.
               Assert.Equal(New String() {"0.500", "5.500", "5.500"}, RowTexts(Main.GridofPile1))
               Assert.True(Main.Tool_Bt2.Enabled)
               Screen(2)
               Screen(1)
               Assert.Equal(30.0, Blgdata.Kihon.B_Length)
               Assert.Equal(12.0, Blgdata.Kihon.B_Width)
               Assert.Equal(2.5, Blgdata.Kihon.Jobu_Up)
               Assert.Equal(4, Blgdata.Kihon.KuiCount(0))
               ' T_Kui holds absolute positions counted from 1. The pitches 0, 10 and 10 put pile
               ' 3 at 20.
               Assert.Equal(20.0, Blgdata.Kihon.T_Kui(3))
               Assert.Equal("30.000", Main.Txt_gm0001.Text)
               Assert.Equal("3", Main.Txt_gm0011.Text)
               Assert.Equal(New String() {"0.000", "10.000", "10.000", "10.000"}, RowTexts(Main.GridofPile0))
           End Sub)
    End Sub

    ''' <summary>
    ''' A negative, an empty and a non-numeric entry each give the same message and reset the box to
    ''' zero. The zero is formatted to each box's own number of decimals, and a zero length disables
    ''' Tool_Bt2.
    ''' </summary>
    <Fact>
    Public Sub AWrongDeckValueGetsTheMessageAndZero()
        UI(Sub()
               NewDeck()
               Dim n As Integer = Msgs.Count
               Typ(Main.Txt_gm0001, "-5")
               Assert.Equal("0.000", Main.Txt_gm0001.Text)
               Assert.False(Main.Tool_Bt2.Enabled)
               Typ(Main.Txt_gm0004, "")
               Assert.Equal("0.000", Main.Txt_gm0004.Text)
               Typ(Main.Txt_gm0016, "abc")
               Assert.Equal("0.0", Main.Txt_gm0016.Text)
               Assert.Equal("適切な値を入力して下さい|適切な値を入力して下さい|適切な値を入力して下さい", MsgsSince(n))
           End Sub)
    End Sub

    ''' <summary>
    ''' A count above 20 is clamped to 20 with its own message. A count below 2 is refused and the
    ''' previous 20 is kept. A negative column count becomes 0, empties GridofPile1 and disables
    ''' Tool_Bt2 until a valid 3 is typed.
    ''' </summary>
    <Fact>
    Public Sub PileCountsStayBetweenTwoAndTwenty()
        UI(Sub()
               NewDeck()
               Dim n As Integer = Msgs.Count
               Typ(Main.Txt_gm0010, "25")
               Assert.Equal("20", Main.Txt_gm0010.Text)
               Assert.Equal(20, Main.GridofPile0.RowCount)
               Assert.Equal("杭の最大本数は２０本までです", MsgsSince(n))
               n = Msgs.Count
               Typ(Main.Txt_gm0010, "1")
               Assert.Equal("20", Main.Txt_gm0010.Text)
               Assert.Equal("杭本数は２本以上設定して下さい", MsgsSince(n))
               n = Msgs.Count
               Typ(Main.Txt_gm0011, "-2")
               Assert.Equal("0", Main.Txt_gm0011.Text)
               Assert.Equal(0, Main.GridofPile1.RowCount)
               Assert.Equal(0, Blgdata.Kihon.KuiCount(1))
               Assert.False(Main.Tool_Bt2.Enabled)
               Assert.Equal("適切な値を入力して下さい", MsgsSince(n))
               Typ(Main.Txt_gm0011, "3")
               Assert.True(Main.Tool_Bt2.Enabled)
           End Sub)
    End Sub

    ''' <summary>
    ''' Row 1, column 0 holds the pitch of pile 2. Its range of 0 to 20 is the pitch of pile 2 plus
    ''' that of pile 3 (10 + 10). So 25 is refused, and 20 would put pile 2 on top of pile 3.
    ''' </summary>
    <Fact>
    Public Sub APitchMustKeepThePileBetweenItsNeighbours()
        UI(Sub()
               NewDeck()
               Screen(2)
               Screen(1, 1)
               Dim g As AEC_GRID = Main.GridofPile0
               Dim n As Integer = Msgs.Count
               TypCell(g, 1, 0, "25")
               Assert.Equal("0～20の範囲で入力して下さい", MsgsSince(n))
               Assert.Equal("10.000", g(0, 1).Value)
               n = Msgs.Count
               TypCell(g, 1, 0, "20")
               Assert.Equal("同じ位置に配置することはできません", MsgsSince(n))
               Assert.Equal("10.000", g(0, 1).Value)
               ' With a pitch of 4, the next pitch becomes 16 (10 + 10 - 4), so pile 3 stays at 20
               ' and pile 4 is unchanged.
               TypCell(g, 1, 0, "4")
               Assert.Equal(New String() {"0.000", "4.000", "16.000", "10.000"}, RowTexts(g))
               Screen(2)
               Screen(1)
               Assert.Equal(4.0, Blgdata.Kihon.T_Kui(2))
               Assert.Equal("16.000", Main.GridofPile0(0, 2).Value)
           End Sub)
    End Sub

    ''' <summary>Issue 9: each step button moves its combo as its name says and stops at the ends.</summary>
    <Fact>
    Public Sub StepButtonsMoveTheirComboAndStopAtTheEnds()
        UI(Sub()
               NewDeck()
               Screen(2)
               ' Each combo has four buttons in the order <<, <, >, >>, so button c * 4 + k
               ' belongs to combo c.
               Dim Bt() As Button = {Main.Bt_gm0401, Main.Bt_gm0402, Main.Bt_gm0403, Main.Bt_gm0404, _
                   Main.Bt_gm0500, Main.Bt_gm0501, Main.Bt_gm0502, Main.Bt_gm0503, _
                   Main.Bt_gm0504, Main.Bt_gm0505, Main.Bt_gm0506, Main.Bt_gm0507}
               Dim Cmb() As ComboBox = {Main.Cmb_gm0400, Main.Cmb_gm0500, Main.Cmb_gm0501}
               Dim c As Integer
               For c = 0 To 2
                   ' Cmb_gm0400 is on screen 2, and the other two combos are on screen 6.
                   If c = 1 Then Screen(6)
                   Dim Last As Integer = Cmb(c).Items.Count - 1
                   Bt(c * 4 + 3).PerformClick() : Assert.Equal(Last, Cmb(c).SelectedIndex)     '>>
                   Bt(c * 4 + 2).PerformClick() : Assert.Equal(Last, Cmb(c).SelectedIndex)     '> at the end
                   Bt(c * 4 + 1).PerformClick() : Assert.Equal(Last - 1, Cmb(c).SelectedIndex) '<
                   Bt(c * 4 + 0).PerformClick() : Assert.Equal(0, Cmb(c).SelectedIndex)        '<<
                   Bt(c * 4 + 1).PerformClick() : Assert.Equal(0, Cmb(c).SelectedIndex)        '< at the start
                   Bt(c * 4 + 2).PerformClick() : Assert.Equal(1, Cmb(c).SelectedIndex)        '>
               Next c
               ' The combos' own handlers followed: the row, row and pile now shown are the second.
               Assert.Equal(2, KuHNum(1))
               ' After the loop, each combo is left at SelectedIndex 1, which the program counts
               ' as number 2.
               Assert.Equal(2, KuHNum(0))
               Assert.Equal(2, kuiNum(3))
           End Sub)
    End Sub

    <Fact>
    Public Sub PileDimensionsAreEditedInFrmKuiSunWithTheCatalogue()
        UI(Sub()
               NewDeck()
               Screen(2)
               Dim g As AEC_GRID = Main.GridofKuiSun
               Dim Kei As New List(Of String)
               Dim Thk As New List(Of String)
               ' CellClick selects the cell as a click would. The double-click then opens
               ' frmKuiSun modally, inside InDialog's Open.
               g.CurrentCell = g(1, 0)
               Fire(g, "CellClick", New DataGridViewCellEventArgs(1, 0))
               InDialog(Sub() Fire(g, "CellDoubleClick", New DataGridViewCellEventArgs(1, 0)), _
                        Sub(f)
                            Dim k As frmKuiSun = f
                            Typ(k.Txt_gm0400, "25")
                            k.Chk_gm03.Checked = True
                            ' The combos' items are copied out while the dialog is still open,
                            ' because it is closed by the OK click.
                            For Each it As Object In k.Cmb_gm0420.Items : Kei.Add(it) : Next
                            ' Index 1 of the diameters is 600, and index 3 of its thicknesses is
                            ' 16.
                            k.Cmb_gm0420.SelectedIndex = 1
                            For Each it As Object In k.Cmb_gm0421.Items : Thk.Add(it) : Next
                            k.Cmb_gm0421.SelectedIndex = 3
                            k.Bt_OK.PerformClick()
                        End Sub)
               ' Kt_s_jpn.kui: diameters 500 to 1200, the thicknesses of 600.
               Assert.Equal(New String() {"500.0", "600.0", "700.0", "800.0", "900.0", "1000.0", "1100.0", "1200.0"}, Kei)
               Assert.Equal(New String() {"9.0", "12.0", "14.0", "16.0"}, Thk)
               ' Grid column 1 is pile 2 (KRow(2)) of the row shown, which is KuiData2(1) as the
               ' combo starts on its first row.
               Assert.Equal(25.0, KuiData2(1).KRow(2).Kui.length)
               Assert.Equal(600.0, KuiData2(1).KRow(2).Kui.Kuikei)
               Assert.Equal(16.0, KuiData2(1).KRow(2).Kui.Atsusa(0))
               Assert.Equal(1, KuiData2(1).KRow(2).Kui.Ktlog)
               Screen(1)
               Screen(2)
               ' Rows 1, 3, 4 and 8 of column 1 show the length, diameter, thickness and the
               ' checked box, after a round trip through screen 1.
               Assert.Equal(New String() {"25.000", "600.0", "16.0", "使用"}, New String() {g(1, 1).Value, g(1, 3).Value, g(1, 4).Value, g(1, 8).Value})
               ' The first pile's column keeps its zero length, so the dialog changed only the
               ' pile it was opened on.
               Assert.Equal("0.000", g(0, 1).Value)
           End Sub)
    End Sub

    ''' <summary>
    ''' Setting the cell value directly stands for the OK of frmKuiSun. The copy button then needs a
    ''' Yes to its question, which is queued in Answers.
    ''' </summary>
    <Fact>
    Public Sub ThePileRowShownIsCopiedToEveryRow()
        UI(Sub()
               NewDeck()
               Screen(2)
               Dim j As Integer
               Main.GridofKuiSun(2, 1).Value = "18.000"        'as frmKuiSun's OK leaves pile 3
               Answers.Enqueue(DialogResult.Yes)
               Main.Bt_gm0400.PerformClick()
               For j = 1 To 4
                   Assert.Equal(18.0, KuiData2(j).KRow(3).Kui.length)
               Next j
               ' Bt_gm0404 is the >> button of Cmb_gm0400, so it shows the last of the 4 rows,
               ' where the copied 18 m now appears.
               Main.Bt_gm0404.PerformClick()
               Assert.Equal(4, KuHNum(1))
               Assert.Equal("18.000", Main.GridofKuiSun(2, 1).Value)
           End Sub)
    End Sub

    <Fact>
    Public Sub ThePilesOfTheRowShownOutlastAVisitToTheBasicConditions()
        UI(Sub()
               NewDeck()
               Screen(2)
               ' Combo index 2 is row 3, so grid column 1 maps to KuiData2(3).KRow(2).
               Main.Cmb_gm0400.SelectedIndex = 2
               Main.GridofKuiSun(1, 1).Value = "23.000"        'as frmKuiSun's OK leaves pile 2
               Screen(1)
               Screen(2)
               Assert.Equal(23.0, KuiData2(3).KRow(2).Kui.length)
               Assert.Equal("23.000", Main.GridofKuiSun(1, 1).Value)
           End Sub)
    End Sub

    ''' <summary>
    ''' The row 0 cells are typed in column order. After the Yes to the copy question, each of the 3
    ''' piles holds one level at -2 with a value of 0.1.
    ''' </summary>
    <Fact>
    Public Sub CorrosionIsKeptPerPileAndCopiedToAll()
        UI(Sub()
               NewDeck()
               Screen(2, 1)
               Dim g As AEC_GRID = Main.GridofFsk
               Dim i As Integer
               TypCell(g, 0, 0, "直接入力")
               TypCell(g, 0, 1, "-2")
               TypCell(g, 0, 2, "0.1")
               TypCell(g, 0, 3, "防食なし")
               Answers.Enqueue(DialogResult.Yes)
               Main.Bt_gm0010.PerformClick()
               For i = 1 To 3
                   Assert.Equal(1, KuiData2(0).KRow(i).Fsk.Np)
                   Assert.Equal(-2.0, KuiData2(0).KRow(i).Fsk.LvHe(1))
                   Assert.Equal(0.1, KuiData2(0).KRow(i).Fsk.DVal(1))
               Next i
               ' Bt_gm0014 moves Cmb_gm0012 to its last entry, index 2 for 3 piles, so the edits
               ' that follow belong to pile 3 alone.
               Main.Bt_gm0014.PerformClick()
               Assert.Equal(2, Main.Cmb_gm0012.SelectedIndex)
               TypCell(g, 0, 2, "0.3")
               TypCell(g, 1, 0, "上部工下端")
               TypCell(g, 1, 2, "0.2")
               ' Two round trips through screen 3 check that pile 3's edits are stored and shown
               ' again rather than replaced by the copied values.
               Screen(3)
               Screen(2)
               Screen(3)
               Screen(2)
               Assert.Equal(2, KuiData2(0).KRow(3).Fsk.LvSW(2))
               Assert.Equal("上部工下端", g(0, 1).Value)
               Assert.Equal(0.3, KuiData2(0).KRow(3).Fsk.DVal(1))
               ' Pile 1 keeps the 0.1 from the copy, while pile 3 has 0.3.
               Assert.Equal(0.1, KuiData2(0).KRow(1).Fsk.DVal(1))
               Assert.Equal(New String() {"直接入力", "-2.000", "0.300", "防食なし"}, New String() {g(0, 0).Value, g(1, 0).Value, g(2, 0).Value, g(3, 0).Value})
           End Sub)
    End Sub

    ''' <summary>
    ''' MenuItem_Input003 shows the beam tab. The beam length equals the 12 m deck width.
    ''' </summary>
    <Fact>
    Public Sub TheBeamTotalIsBlueWhenItMatchesTheBeamLength()
        UI(Sub()
               NewDeck()
               Main.MenuItem_Input003.PerformClick()
               Assert.True(Main.Tab_C002.Visible)
               ' 受梁長: the deck width, along which the beam lies (受梁の設置方向 as set up).
               Assert.Equal("12.000", Main.Txt_gm0123.Text)
               Typ(Main.Txt_gm0101, "1")
               Typ(Main.Txt_gm0102, "1")
               Typ(Main.Txt_gm0103, "2")
               Typ(Main.Txt_gm0104, "2")
               ' The total is compared with the beam length: equal is shown in blue, unequal in
               ' red.
               Assert.Equal("12.000", Main.Txt_gm0124.Text)
               Assert.Equal(Color.Blue, Main.Txt_gm0124.ForeColor)
               Dim n As Integer = Msgs.Count
               ' Changing the fourth value from 2 to 0 takes exactly 2 off the total, from 12 to
               ' 10, so that box counts once in the sum.
               Typ(Main.Txt_gm0104, "-2")
               Assert.Equal("適切な値を入力して下さい", MsgsSince(n))
               Assert.Equal("0.000", Main.Txt_gm0104.Text)
               Assert.Equal("10.000", Main.Txt_gm0124.Text)
               Assert.Equal(Color.Red, Main.Txt_gm0124.ForeColor)
               Typ(Main.Txt_gm0104, "2")
               Screen(1)
               Screen(3)
               ' Ukehari.a counts from 1, so a(4) is the fourth box.
               Assert.Equal(2.0, Blgdata.Jobuko.PC.Ukehari.a(4))
               Assert.Equal("2.000", Main.Txt_gm0104.Text)
               Assert.Equal(Color.Blue, Main.Txt_gm0124.ForeColor)
           End Sub)
    End Sub

    <Fact>
    Public Sub HollowGirdersAreAddedEditedDeletedAndReadFromAFile()
        ' The library file goes to the temp folder and is deleted once the UI steps return.
        Dim Hor As String = Path.Combine(Path.GetTempPath(), "InputTests.hor")
        UI(Sub()
               NewDeck()
               Screen(4)
               ' Std is the number of girders before the test adds one, so the new girder sits at
               ' index Std.
               Dim Std As Integer = Main.Cmb_gm0200.Items.Count
               Main.Cmb_gm0200.SelectedIndex = 0
               InDialog(Sub() Main.Bt_gm0220.PerformClick(), _
                        Sub(f)
                            Dim h As frmHoroList = f
                            h.TextBox1.Text = "試験桁"
                            h.Bt_OK.PerformClick()
                        End Sub)
               Assert.Equal(Std + 1, Main.Cmb_gm0200.Items.Count)
               Assert.Equal("試験桁", Main.Cmb_gm0200.Text)
               Assert.True(Main.Bt_gm0221.Enabled)
               ' 編集: a girder 700 high, the third hollow part 250.
               InDialog(Sub() Main.Bt_gm0221.PerformClick(), _
                        Sub(f)
                            Dim h As frmHoroList = f
                            h.GridofHoroSunpo(0, 2).Value = "700"
                            h.GridofHoroSunpo(0, 7).Value = "250"
                            h.Bt_OK.PerformClick()
                        End Sub)
               Assert.Equal(700.0, Blgdata.Jobuko.PC.Horo(Std).PC(7))
               ' The box shows the 700 mm height in metres.
               Assert.Equal("0.700", Main.Txt_gm0216.Text)
               Save_Horo_Data_PCK_Cstm(Hor)
               ' 削除 (OK to the question), then ﾌｧｲﾙ読込 of the saved library.
               Main.Bt_gm0222.PerformClick()
               Assert.Equal(Std, Main.Cmb_gm0200.Items.Count)
               ' Bt_gm0223 shows OpenFileDialog1 modally, and PickFile types the saved file's path
               ' and accepts it.
               InDialog(Sub() Main.Bt_gm0223.PerformClick(), _
                        Sub(f) PickFile(Main.OpenFileDialog1, Hor))
               Assert.Equal(Std + 1, Main.Cmb_gm0200.Items.Count)
               Assert.Equal("試験桁", Main.Cmb_gm0200.Items(Std))
               Assert.Equal(700.0, Blgdata.Jobuko.PC.Horo(Std).PC(7))
           End Sub)
        File.Delete(Hor)
    End Sub

    ''' <summary>
    ''' The girder's top width PC(1) is twice the largest X of its highest strands, also when lower,
    ''' wider strands are listed first.
    ''' </summary>
    <Fact>
    Public Sub TopWidthComesFromTheHighestStrands()
        ' The two lower strands (Y = 50) include the widest, X = 200. The highest pair (Y = 150)
        ' has X values 50 and 120, so the top width is 2 x 120 = 240, not 400.
        Dim h As New HoroData
        h.Init()
        h.Np = 4
        h.Set_PCK(3)
        h.PC(0) = 1000 : h.PC(7) = 600
        h.PCK(0).X = 100 : h.PCK(0).Y = 50
        h.PCK(1).X = 200 : h.PCK(1).Y = 50
        h.PCK(2).X = 50 : h.PCK(2).Y = 150
        h.PCK(3).X = 120 : h.PCK(3).Y = 150
        h.Set_Horo_PCK_Sunpo_Data()
        Assert.Equal(240.0, h.PC(1))
    End Sub

    ''' <summary>The strand areas come from PCK_z_jpn.pcz read at start; a table that cannot be read is reported.</summary>
    <Fact>
    Public Sub StrandAreasComeFromTheTableReadAtStart()
        UI(Sub()
               ' 98.71 is the area the table read at start gives for 12.7.
               Assert.Equal(98.71, Gaibu_Input.Set_Horo_PCK_Aps_Data(12.7))
               Dim n As Integer = Msgs.Count
               ' Reading a missing table adds exactly one message, naming the file.
               Gaibu_Input.Read_PCKozai_Data(Path.Combine(PCJ_PATH, "None.pcz"))
               Assert.Equal(n + 1, Msgs.Count)
               Assert.Contains("None.pcz", Msgs(n))
           End Sub)
    End Sub

    <Fact>
    Public Sub HollowGirderDimensionsAreCheckedOnOK()
        UI(Sub()
               NewDeck()
               Screen(4)
               Main.Cmb_gm0200.SelectedIndex = 0
               FHN = 0
               ' The form is shown modelessly, so OK can be clicked several times and the form
               ' inspected between clicks. It is disposed in Finally because no InDialog closes
               ' it.
               Dim h As New frmHoroList
               h.Show()
               Try
                   Dim g As AEC_GRID = h.GridofHoroSunpo
                   Dim n As Integer = Msgs.Count
                   g(0, 0).Value = "800"           '上幅 800 + 2 x 50 <> 下幅 1000
                   h.Bt_OK.PerformClick()
                   ' 900 + 2 x 50 = 1000 matches the bottom width, so only the next rule can fail.
                   g(0, 0).Value = "900"
                   g(0, 6).Value = "0"             '中空部寸法2 alone zero
                   h.Bt_OK.PerformClick()
                   ' 60 in place of 50 makes the five hollow dimensions sum to 610 against the 600
                   ' height. Each OK click adds one message and leaves the form visible.
                   g(0, 6).Value = "60"            '中空部寸法1～5 sum 610 <> 桁高 600
                   h.Bt_OK.PerformClick()
                   Assert.Equal("上幅と両側のハンチを足し合わせた値が下幅と一致するように入力して下さい|" & _
                                "中空部寸法の値が適切に入力されていません|" & _
                                "中空部寸法1～5を足し合わせた値が桁高と一致するように入力して下さい", MsgsSince(n))
                   Assert.True(h.Visible)
                   ' 50 brings the sum back to 600. OK then adds no message (n + 3 stays) and
                   ' hides the form.
                   g(0, 6).Value = "50"
                   h.Bt_OK.PerformClick()
                   Assert.Equal(n + 3, Msgs.Count)
                   Assert.False(h.Visible)
               Finally
                   h.Dispose()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub GirderLengthsAndNeighbourReactionsAreKept()
        UI(Sub()
               NewDeck()
               Screen(4, 1)
               Dim g As AEC_GRID = Main.GridofHoroLen
               ' Checking Chk_gm0200 shows the check column 13.
               Main.Chk_gm0200.Checked = True
               Assert.True(g.Columns(13).Visible)
               ' 横桁数 3: 2 x L1 + 2 x L2 + 3 x P1 + 2 x P2 against the 10 m girder.
               TypCell(g, 0, 6, "2")
               TypCell(g, 0, 7, "1.5")
               Assert.Equal("N.G.", g(13, 0).Value)
               ' 2 x 2 + 2 x 1.5 + 3 x 1 = 10, which matches the 10 m girder (P2 being 0 here), so
               ' column 12 shows 10.000 and column 13 shows a blue O.K.
               TypCell(g, 0, 8, "1")
               Assert.Equal("10.000", g(12, 0).Value)
               Assert.Equal("O.K.", g(13, 0).Value)
               Assert.Equal(Color.Blue, g(13, 0).Style.ForeColor)
               InDialog(Sub() Main.Bt_gm0210.PerformClick(), _
                        Sub(f)
                            Dim k As frmKTkju = f
                            ' Leaving the box formats 12.5 as 12.500 inside the dialog. The two
                            ' values are stored in Rin(0) and Rin(1).
                            Typ(k.Txt_gm000, "12.5")
                            Typ(k.Txt_gm005, "3")
                            Assert.Equal("12.500", k.Txt_gm000.Text)
                            k.Bt_OK.PerformClick()
                        End Sub)
               Assert.Equal(12.5, Blgdata.Jobuko.PC.Rin(0).Sykt)
               Assert.Equal(3.0, Blgdata.Jobuko.PC.Rin(1).Sykt)
               Screen(1)
               Screen(4)
               ' Horo(1) is the girder row typed, and L(0) and P(0) hold the first length and
               ' pitch.
               Assert.Equal(2.0, Blgdata.Horo(1).L(0))
               Assert.Equal(1.0, Blgdata.Horo(1).P(0))
               Assert.Equal("1.500", g(7, 0).Value)
           End Sub)
    End Sub

    <Fact>
    Public Sub SeismicBarsAreKeptPerCrossSection()
        UI(Sub()
               NewDeck()
               Screen(5)
               Dim g As AEC_GRID = Main.GridofT_Horo0
               ' Bt_gm0302 steps to the next cross section, which starts empty, and Bt_gm0303
               ' jumps to the last, index 5. Bt_gm0300 returns to the first, whose bars are shown
               ' again.
               TypCell(g, 0, 0, "5")
               TypCell(g, 0, 1, "100")
               Main.Bt_gm0302.PerformClick()
               Assert.Equal(1, Main.Cmb_gm0300.SelectedIndex)
               Assert.Equal("", g(0, 0).Value)
               Main.Bt_gm0303.PerformClick()
               Assert.Equal(5, Main.Cmb_gm0300.SelectedIndex)
               Main.Bt_gm0300.PerformClick()
               Assert.Equal(New String() {"5", "100"}, New String() {g(0, 0).Value, g(1, 0).Value})
               Screen(1)
               Screen(5)
               ' The grid shows 5 again after the round trip, while TDan stores 1 for it.
               Assert.Equal(1, Blgdata.Jobuko.PC.TKz(0).TDan(0, 0))
               Assert.Equal(100.0, Blgdata.Jobuko.PC.TKz(0).Pich(0, 0, 0))
               Assert.Equal("5", g(0, 0).Value)
           End Sub)
    End Sub

    Private Shared Function RowTexts(ByVal Grid As AEC_GRID) As String()
        Dim i As Integer
        ' The array is sized from RowCount, so a grid with no rows gives an empty array.
        Dim s(Grid.RowCount - 1) As String
        For i = 0 To Grid.RowCount - 1
            s(i) = CStr(Grid(0, i).Value)
        Next i
        Return s
    End Function

End Class
