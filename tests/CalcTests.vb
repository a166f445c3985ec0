Imports System.Reflection

''' <summary>計算 > 実行, 結果表示 (frmRslt, frmBmEdit, frmRTList), 影響線計算 and the influence-line screen.</summary>
Public Class CalcTests

    ''' <summary>
    ''' Makes a project from 新規: a deck 20 m long and 10 m wide with 3 × 4 piles typed in 基本条件,
    ''' the 受梁 across the width on piles at 0, 3, 7 and 10 m, the rest the checks ask for put in the
    ''' data, and one moving load "T-20" of 2 wheels. Girder = True sets 検討方向 to 法線平行 (the
    ''' girders).
    ''' </summary>
    Private Shared Sub MakeProject(Optional ByVal Girder As Boolean = False)
        UI(Sub()
               NewProject("20", "10", "3", "4")
               Typ(Main.Txt_gm0003, "3")
               Typ(Main.Txt_gm0004, "1.5")
               Y_Pos(1) = 0 : Y_Pos(2) = 3 : Y_Pos(3) = 7 : Y_Pos(4) = 10
               If Girder Then Main.Op_gm0(0).Checked = True
               With Blgdata.Jobuko.PC
                   .Ukehari.a(1) = 0.5 : .Ukehari.a(2) = 0.25 : .Ukehari.a(3) = 2 : .Ukehari.a(4) = 0.75 : .Ukehari.a(5) = 1 : .Ukehari.a(6) = 0.5
                   .HTK(0).TKei = 2 : .HTK(0).Pich = 0.25 : .HTK(0).Cple = 2      '支点部のせん断補強筋 D10
                   .HosoAtsu = 0.05 : .Tifuku(0).Haba = 0.5 : .Tifuku(1).Haba = 0.5 : .HoroCnt = 6 : .HDanse = 1 : .KDanse = 1 : .YDanse = 1
                   For i = 0 To 1
                       .YkoKeta.H0(i) = 1 : .YkoKeta.H1(i) = 0.2 : .YkoKeta.H2(i) = 0.3 : .YkoKeta.H3(i) = 0.5
                   Next
               End With
               For i = 1 To Blgdata.HNum
                   Blgdata.Horo(i).Ny = 1 : Blgdata.Horo(i).P(0) = Blgdata.Horo(i).SL : Blgdata.Horo(i).Q(0) = 1 : Blgdata.Horo(i).Q(1) = 1
               Next
               For i = 1 To 3
                   For j = 1 To 4
                       With KuiData2(i).KRow(j)
                           .Kui.length = 30 : .Kui.Kuikei = 800 : .Kui.Atsusa(0) = 12 : .Kui.Atsusa(1) = 12
                           .Doso.Np = 2 : .Doso.Hyoko(1) = -5 : .Doso.Hyoko(2) = -15 : .Doso.N0(1) = 5 : .Doso.N0(2) = 20
                       End With
                   Next
               Next
               AddLoad("T-20", 2)
               Main.ChkPCJData()
           End Sub)
    End Sub

    ''' <summary>Adds a moving load of Ns wheels 1 m apart, 50 kN × wheel number, to 受梁 and 主桁.</summary>
    Private Shared Sub AddLoad(ByVal Name As String, ByVal Ns As Integer)
        Blgdata.TKNum += 1
        ReDim Preserve Blgdata.TK(Blgdata.TKNum)
        Blgdata.TK(Blgdata.TKNum).Init()
        With Blgdata.TK(Blgdata.TKNum)
            .sww = 1 : .Name = Name : .TK_leng(0) = Ns : .TK_leng(1) = Ns
            For i = 0 To 1
                .TKh(i).Ns = Ns : .TKp(i).Ns = Ns
                For w = 1 To Ns
                    .TKh(i).DDx(w) = w - 0.5 : .TKh(i).Dpp(w) = 50 * w : .TKp(i).DDx(w) = w - 0.5 : .TKp(i).Dpp(w) = 50 * w
                Next
            Next
        End With
    End Sub

    ''' <summary>Runs a step with the licence check passed (SP_MODE set here, as a test may).</summary>
    Private Shared Sub Licensed(ByVal Stp As Action)
        UI(Sub()
               Try
                   SP_MODE = 1 : Sp_Pro_Menu_Check()
                   Stp()
               Finally
                   SP_MODE = -1 : Sp_Pro_Menu_Check()
               End Try
           End Sub)
    End Sub

    Private Shared Sub RunCal()
        Answers.Enqueue(DialogResult.No)        '保存確認
        Main.MenuItem_RunCal.PerformClick()
    End Sub

    ''' <summary>
    ''' The forms shown modally over frmRslt (its message boxes, frmBmEdit), which Program's
    ''' answerer leaves alone (it looks at the first modal form only): each is handed, in turn, to
    ''' the next action queued here; a message box's text is added to Msgs. A form handled is left
    ''' alone while it is still shown (Mono keeps the DialogResult of its last showing).
    ''' </summary>
    Private Shared Nested As New Queue(Of Action(Of Form))
    Private Shared WithEvents Ticker As Windows.Forms.Timer

    Private Shared Last As Form

    Private Shared Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
        If f IsNot Last AndAlso Nested.Count > 0 AndAlso f.Modal AndAlso f.Visible AndAlso Not TypeOf f Is frmRslt Then
            Nested.Dequeue()(f)
            Last = If(f.Visible, f, Nothing)
        End If
    End Sub

    Private Shared Sub Ans(ByVal r As DialogResult)
        Nested.Enqueue(Sub(f)
                           Msgs.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                           f.DialogResult = r
                       End Sub)
    End Sub

    ''' <summary>
    ''' Runs Stp (licensed), and Act on frmRslt from the UI thread while Stp shows it modally;
    ''' frmRslt is then closed unless Act closed it. False when Stp showed no frmRslt.
    ''' </summary>
    Private Shared Function WithRslt(ByVal Stp As Action, ByVal Act As Action(Of frmRslt)) As Boolean
        Dim Err As Exception = Nothing
        Dim Shown As Boolean
        UI(Sub()
               If Ticker Is Nothing Then Ticker = New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
           End Sub)
        CloseModal.Enqueue(Sub(f) f.BeginInvoke(Sub()
                                                    Shown = TypeOf f Is frmRslt
                                                    Try
                                                        If Shown Then Act(f)
                                                    Catch ex As Exception
                                                        Err = ex
                                                    End Try
                                                    If f.Visible Then f.Close()
                                                End Sub))
        Licensed(Stp)
        CloseModal.Clear() : Answers.Clear() : Nested.Clear()
        If Err IsNot Nothing Then Throw New Exception(Err.Message, Err)
        Return Shown
    End Function

    Private Shared Function Items(ByVal c As ComboBox) As String()
        Return c.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

    ''' <summary>Picks bar diameter Kei for cell (col, row) of a result grid as a user does: double-click, choose, Enter (the list leaves).</summary>
    Private Shared Sub EditBar(ByVal g As DataGridView, ByVal Edt As ComboBox, ByVal col As Integer, ByVal row As Integer, ByVal Kei As Integer)
        Dim NP = BindingFlags.NonPublic Or BindingFlags.Instance
        g.CurrentCell = g(col, row)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", NP).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
        Assert.True(Edt.Visible)
        Edt.SelectedIndex = Items(Edt).ToList().FindIndex(Function(s) Val(s) = Kei)
        GetType(Control).GetMethod("OnKeyPress", NP).Invoke(Edt, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>Value of row r of a result grid, column c (0 上側, 1 下側).</summary>
    Private Shared Function Cel(ByVal g As DataGridView, ByVal r As Integer, Optional ByVal c As Integer = 0) As Double
        Return Val(g(c, r).Value)
    End Function

    '----- 計算 > 実行 -----

    <Fact>
    Public Sub ACalculationEndsWithTheResultsOfTheProjectsBeams()
        MakeProject()
        Dim Md(1) As Double
        Assert.True(WithRslt(AddressOf RunCal,
                             Sub(r)
                                 Assert.True(r.Tool_Bt1.Visible And Not r.Tool_Bt2.Visible)
                                 ' 4 piles under the 受梁: 4 supports and 3 spans, in the list and in 一覧表示.
                                 Assert.Equal({"支点部1", "支点部2", "支点部3", "支点部4", "支間部1", "支間部2", "支間部3"}, Items(r.Cmb_gm000))
                                 Assert.Equal(10.0, FILE_IO_RT.jbp(0).HTK_Kei)
                                 Application.OpenForms.OfType(Of frmRTList).Single().Bt_OK000.PerformClick()
                                 Assert.Empty(Application.OpenForms.OfType(Of frmRTList))
                                 r.Bt_ShowList000.PerformClick()
                                 Assert.Equal(7, Application.OpenForms.OfType(Of frmRTList).Single().GridofRTList000.RowCount)
                                 ' The supports sit beside spans of 3 and 4 m, so their moments differ.
                                 Md(0) = Cel(r.GridofRslt000, 2)
                                 r.Bt_gm002.PerformClick()
                                 Assert.Equal(1, r.Cmb_gm000.SelectedIndex)
                                 Md(1) = Cel(r.GridofRslt000, 2)
                                 r.Bt_gm003.PerformClick()
                                 Assert.Equal("支間部3", r.Cmb_gm000.Text)
                                 r.Bt_gm000.PerformClick()
                                 Assert.Equal(Md(0), Cel(r.GridofRslt000, 2))
                             End Sub))
        Assert.True(Md(0) > 0 And Md(1) > Md(0))
        ' The influence lines the calculation made are in the influence-line screen, which stays
        ' when the grid of load positions gets its window (when first shown; made here again).
        UI(Sub()
               Main.ToolBt(9).Checked = True
               Main.Tab_C009.SelectedIndex = 1
               GetType(Control).GetMethod("RecreateHandle", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.GridofTKPos, Nothing)
               Assert.False(Main.IsDisposed)
               Assert.Contains("T-20", Items(Main.Cmb_gm0905))
               Main.ToolBt(0).Checked = True
           End Sub)
    End Sub

    ''' <summary>Runs 計算 > 実行 on the project made and changed by Chg; gives the frmError message it stops with.</summary>
    Private Shared Function Refused(ByVal Chg As Action) As String
        Dim Msg As String = ""
        MakeProject()
        UI(Chg)
        CloseModal.Enqueue(Sub(f)
                               If TypeOf f Is frmError Then Msg = ErMsgMoji
                               f.Close()
                           End Sub)
        Licensed(AddressOf RunCal)
        CloseModal.Clear() : Answers.Clear()
        Assert.True(UI(Function() Main.Enabled))
        Return Msg
    End Function

    <Fact>
    Public Sub AProjectTheChecksRefuseStopsWithFrmError()
        ' The program's own checks (Data_Check), before any program starts.
        Assert.StartsWith("杭設置位置が正しくありません", Refused(Sub() T_Pos(3) = 19))
        Assert.StartsWith("受梁諸元により算定された受梁長が正しくありません", Refused(Sub() Blgdata.Jobuko.PC.Ukehari.a(4) = 1))
        Assert.StartsWith("移動荷重の作用荷重が入力されていません", Refused(Sub() Blgdata.TK(1).TKh = {New TK_HariData, New TK_HariData}))
        ' PCCreateData's checks of the piles (CHK_DATA), read after it ran.
        Assert.StartsWith("杭の肉厚が正しく設定されていません" & vbCr & "　　法線平行方向2列目" & vbCr & "　　法線直角方向3列目",
                          Refused(Sub() KuiData2(2).KRow(3).Kui.Atsusa(0) = 400))
        Assert.StartsWith("杭長が土層の最下層まで貫入していません", Refused(Sub() KuiData2(1).KRow(1).Kui.length = 10))
    End Sub

    '----- 結果表示 (frmRslt) -----

    <Fact>
    Public Sub GirderResultsShowTheJointSpanAndCrossBeamGroups()
        MakeProject(Girder:=True)
        Assert.True(WithRslt(AddressOf RunCal,
                             Sub(r)
                                 Assert.False(r.Tool_Bt1.Visible)
                                 Assert.True(r.Tool_Bt2.Checked And r.Tab_C001.Visible)
                                 ' 3 rows of piles: joints at the right of 1, both sides of 2, the left of 3.
                                 Assert.Equal({"連結部1  右", "連結部2  左", "連結部2  右", "連結部3  左"}, Items(r.Cmb_gm100))
                                 Assert.Equal({"連結部1  右", "連結部2  左", "連結部2  右", "連結部3  左", "支間部1", "支間部2"}, Items(r.Cmb_gm102))
                                 r.Bt_gm103.PerformClick()
                                 r.Bt_gm101.PerformClick()
                                 Assert.Equal("連結部2  右", r.Cmb_gm100.Text)
                                 r.Bt_gm201.PerformClick()
                                 Assert.Equal("中桁部", r.Cmb_gm200.Text)
                                 r.Tool_Bt3.PerformClick()
                                 Assert.True(r.Tab_C002.Visible And Not r.Tab_C001.Visible)
                                 r.Tool_Bt4.PerformClick()
                                 Assert.True(r.Tab_C003.Visible And Not r.Tab_C002.Visible)
                             End Sub))
    End Sub

    <Fact>
    Public Sub ABarDiameterEditRecomputesTheSectionsOfTheScopeChosenInFrmBmEdit()
        MakeProject()
        Assert.True(WithRslt(AddressOf RunCal,
                             Sub(r)
                                 Dim g = r.GridofRslt000
                                 Dim Mu = Cel(g, 13), Ratio = Cel(g, 14)
                                 ' 各支点部・各支間部: only 支点部1 takes D22, and its capacity grows.
                                 Nested.Enqueue(Sub(f)
                                                    Assert.Equal("各支点部・各支間部で照査", CType(f, frmBmEdit).Op_gm002.Text)
                                                    CType(f, frmBmEdit).Op_gm002.Checked = True
                                                    CType(f, frmBmEdit).Bt_OK000.PerformClick()
                                                End Sub)
                                 r.Bt_Edit000.PerformClick()
                                 Assert.Equal(2, khn.sw_EDIT_HR)
                                 EditBar(g, r.Cmb_Edt000, 0, 3, 22)
                                 Assert.Equal({22.0, 13.0}, {Cel(g, 3), Cel(g, 3, 1)})
                                 Assert.True(Cel(g, 13) > 2 * Mu And Cel(g, 14) < Ratio / 2)
                                 r.Cmb_gm000.SelectedIndex = 6
                                 Assert.Equal(13.0, Cel(g, 3))
                                 ' 梁全体: D25 on 支間部3 goes to every section.
                                 Nested.Enqueue(Sub(f)
                                                    CType(f, frmBmEdit).Op_gm000.Checked = True
                                                    CType(f, frmBmEdit).Bt_OK000.PerformClick()
                                                End Sub)
                                 r.Bt_Edit000.PerformClick()
                                 EditBar(g, r.Cmb_Edt000, 0, 3, 25)
                                 r.Bt_gm000.PerformClick()
                                 Assert.Equal(25.0, Cel(g, 3))
                             End Sub))
    End Sub

    <Fact>
    Public Sub BarDataIsSavedToAndReadFromTheCsBFileWhoseCountsMustMatch()
        MakeProject()
        Dim CsB = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Uke_tkn_data.csB")
        File.Delete(CsB)
        Assert.True(WithRslt(AddressOf RunCal,
                             Sub(r)
                                 Dim g = r.GridofRslt000
                                 Ans(DialogResult.Yes)
                                 r.Bt_Sv000.PerformClick()
                                 Assert.Contains("4,支点部数", File.ReadAllLines(CsB, Text.Encoding.GetEncoding("Shift-JIS")))
                                 EditBar(g, r.Cmb_Edt000, 0, 3, 22)
                                 Ans(DialogResult.Yes)
                                 r.Bt_Rd000.PerformClick()
                                 Assert.Equal(13.0, Cel(g, 3))
                                 ' A file saved for other counts of supports and spans is refused.
                                 EditBar(g, r.Cmb_Edt000, 0, 3, 22)
                                 File.WriteAllText(CsB, File.ReadAllText(CsB, Text.Encoding.GetEncoding("Shift-JIS")).Replace("4,支点部数", "5,支点部数"), Text.Encoding.GetEncoding("Shift-JIS"))
                                 Ans(DialogResult.Yes)
                                 Ans(DialogResult.OK)
                                 r.Bt_Rd000.PerformClick()
                                 Assert.Equal(22.0, Cel(g, 3))
                             End Sub))
        Assert.Contains(Msgs, Function(m) m.StartsWith("以前保存した梁に関するデータ（支点部数、支間部数）が"))
    End Sub

    <Fact>
    Public Sub OkKeepsTheEditedBarsForTheNextDisplayAndCancelDropsThem()
        MakeProject()
        Dim Kei As Double
        Dim Show As Action = Sub() Main.MenuItem_RunDsp.PerformClick()
        WithRslt(AddressOf RunCal,
                 Sub(r)
                     EditBar(r.GridofRslt000, r.Cmb_Edt000, 0, 3, 22)
                     r.Bt_OK000.PerformClick()
                 End Sub)
        Assert.True(WithRslt(Show, Sub(r)
                                       Kei = Cel(r.GridofRslt000, 3)
                                       EditBar(r.GridofRslt000, r.Cmb_Edt000, 0, 3, 29)
                                       r.Bt_Cancel000.PerformClick()
                                   End Sub))
        Assert.Equal(22.0, Kei)
        Assert.True(WithRslt(Show, Sub(r) Kei = Cel(r.GridofRslt000, 3)))
        Assert.Equal(22.0, Kei)
    End Sub

    <Fact>
    Public Sub ResultsOfOtherDataThanCalculatedAreShownOnlyAfterAWarning()
        MakeProject()
        Dim Show As Action = Sub()
                                 Main.MenuItem_RunDsp.PerformClick()
                             End Sub
        Dim n = Msgs.Count
        WithRslt(AddressOf RunCal, Sub(r) Return)
        Assert.True(WithRslt(Show, Sub(r) Return))
        Assert.DoesNotContain(Msgs.Skip(n), Function(m) m.Contains("異なります"))
        ' Changed data: No (the default) shows nothing, Yes the results.
        UI(Sub() Main.Txt_gm01(0).Text = "変更後")
        Answers.Enqueue(DialogResult.No)
        Assert.False(WithRslt(Show, Sub(r) Return))
        Assert.Contains(Msgs, Function(m) m.StartsWith("計算を行ったデータと現在のデータが異なります"))
        Answers.Enqueue(DialogResult.Yes)
        Assert.True(WithRslt(Show, Sub(r) Return))
        ' Results of an older version of the program.
        UI(Sub() Main.Txt_gm01(0).Text = "")
        Dim Si = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "PCJ_WIN_SI.CAL")
        Dim SJ = Text.Encoding.GetEncoding("Shift-JIS")
        File.WriteAllLines(Si, {"10000"}.Concat(File.ReadAllLines(Si, SJ).Skip(1)), SJ)
        Answers.Enqueue(DialogResult.No)
        Assert.False(WithRslt(Show, Sub(r) Return))
        Assert.Contains(Msgs, Function(m) m.StartsWith("計算を行ったバージョンと現在使用しているバージョンが異なります"))
    End Sub

    <Fact>
    Public Sub AProjectOpenedAgainShowsItsOwnResults()
        Dim Dir = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "DATA")
        Dim a = Path.Combine(Dir, "RsltA.pcj"), b = Path.Combine(Dir, "RsltB.pcj")
        Dim Md(2) As Double
        For Each f In {a, b}
            File.Delete(f)
            MakeProject()
            ' B's 受梁 is higher, so heavier.
            If f = b Then UI(Sub() Blgdata.Jobuko.PC.Ukehari.a(5) = 1.5)
            Licensed(Sub()
                         FileTests.Pick(f)
                         Main.MenuItem_SaveAs.PerformClick()
                     End Sub)
            WithRslt(AddressOf RunCal, Sub(r) Md(If(f = a, 0, 1)) = Cel(r.GridofRslt000, 2))
        Next f
        UI(Sub()
               FileTests.Pick(a)
               Main.MenuItem_Open.PerformClick()
           End Sub)
        Answers.Enqueue(DialogResult.Yes)       '計算を行ったデータと現在のデータが異なります
        Assert.True(WithRslt(Sub() Main.MenuItem_RunDsp.PerformClick(), Sub(r) Md(2) = Cel(r.GridofRslt000, 2)))
        Assert.True(Md(1) > Md(0))
        Assert.Equal(Md(0), Md(2))
    End Sub

    <Fact>
    Public Sub PrintAfterACalculationMakesTheReportOfTheProject()
        MakeProject()
        Dim Pdt = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "PCJ_WIN.pdt")
        WithRslt(AddressOf RunCal, Sub(r) Return)
        Licensed(Sub() Main.MenuItem_Print.PerformClick())
        Assert.Contains(File.ReadAllLines(Pdt, Text.Encoding.GetEncoding("Shift-JIS")), Function(l) l.Contains("法線平行方向 3 列、法線直角方向 4 列"))
        Assert.True(UI(Function() Main.Enabled))
    End Sub

    '----- 影響線計算 and the influence-line screen -----

    ''' <summary>Makes the project (with Load added), shows the influence-line screen and runs 影響線計算, no licence needed.</summary>
    Private Shared Sub InfluenceLines(Optional ByVal Load As Integer = 0)
        MakeProject()
        UI(Sub()
               If Load > 0 Then AddLoad("T" & Load, Load)
               Main.ToolBt(9).Checked = True
               Main.Tab_C009.SelectedIndex = 1
               Answers.Enqueue(DialogResult.No)
               Main.Bt_gm0900.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub InfluenceLineCalculationFillsTheScreen()
        InfluenceLines()
        UI(Sub()
               Try
                   Assert.Equal({"受梁", "モーメント", "正", "全幅", "支点部 1  左", "T-20"}, Main.Cmb_gm90.Select(Function(c) c.Text).ToArray())
                   Assert.Equal(11, Main.Cmb_gm0904.Items.Count)      '4 supports × 左右, 3 spans
                   ' The lines are drawn: the picture holds something besides its black.
                   Dim Bm As Bitmap = Main.Pic_gm0100.Image
                   Assert.Contains(Enumerable.Range(0, Bm.Width \ 4).Select(Function(x) Bm.GetPixel(x * 4, Bm.Height \ 2).ToArgb()), Function(c) c <> Color.Black.ToArgb())
                   Main.Bt_gm0952.PerformClick()
                   Main.Bt_gm0952.PerformClick()
                   Assert.Equal("支間部 1", Main.Cmb_gm0904.Text)
                   Main.Bt_gm0953.PerformClick()
                   Assert.Equal("支点部 4  右", Main.Cmb_gm0904.Text)
                   Main.Bt_gm0921.PerformClick()
                   Main.Bt_gm0931.PerformClick()
                   Main.Bt_gm0941.PerformClick()
                   Assert.Equal({"せん断力", "負", "全長"}, {Main.Cmb_gm0901.Text, Main.Cmb_gm0902.Text, Main.Cmb_gm0903.Text})
                   ' 拡大 over a box of two clicks, 全体, and the scroll bar.
                   Dim Wide = Ex_max - Ex_min
                   Main.Op_gm0900.Checked = True
                   For Each p In {New Point(100, 100), New Point(300, 250)}
                       GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.Pic_gm0100, {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
                   Next
                   Assert.True(Ex_max - Ex_min < Wide / 2)
                   Main.Bt_gm0901.PerformClick()
                   Assert.Equal(Wide, Ex_max - Ex_min, 6)
                   Dim X0 = Ex_min
                   Main.Sb_H_gm10.Value = 1
                   Assert.True(Ex_min > X0 And Main.Sb_H_gm10.Value = 0)
               Finally
                   Main.ToolBt(0).Checked = True
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub PickingALoadPositionListsItsWheelsInFrmTKPosList()
        InfluenceLines(Load:=7)
        UI(Sub()
               Try
                   Main.Cmb_gm0904.SelectedIndex = 2                  '支間部 1
                   Dim g = Main.GridofTKPos
                   ' T-20: each wheel at the peak, as given and reversed.
                   Assert.Equal({"1.000", "0.000", "1.000", "0.000", ""}, Enumerable.Range(0, 5).Select(Function(i) CStr(g(0, i).Value)).ToArray())
                   g.CurrentCell = g(0, 1)
                   Dim L = Application.OpenForms.OfType(Of frmTKPosList).Single()
                   Assert.Equal("T-20－全幅", L.Text)
                   Dim Rows = Enumerable.Range(0, 2).Select(Function(i) L.GridofETK.Rows(i).Cells.Cast(Of DataGridViewCell).Select(Function(c) Val(c.Value)).ToArray()).ToArray()
                   Assert.Equal({0.5, 1.5}, Rows.Select(Function(c) c(0)))                 '作用位置
                   Assert.Equal({50.0, 100.0}, Rows.Select(Function(c) c(2)))                '作用荷重
                   Assert.Equal(Rows(0)(1) * 50 + Rows(1)(1) * 100, Val(L.GridofETK(3, 20).Value), 2)
                   ' The 7-wheel load has 14 positions, more than the 12 rows; another 着目位置
                   ' keeps 14, and a load of fewer positions picks its own first one.
                   Main.Bt_gm0962.PerformClick()
                   Assert.Equal(14, g.RowCount)
                   Main.Bt_gm0952.PerformClick()
                   Assert.Equal(14, g.RowCount)
                   g.CurrentCell = g(0, 13)
                   Main.Bt_gm0960.PerformClick()
                   Assert.Equal(12, g.RowCount)
                   Assert.Equal(0, TKGyo)
               Finally
                   Main.ToolBt(0).Checked = True
               End Try
               Assert.Empty(Application.OpenForms.OfType(Of frmTKPosList))
           End Sub)
    End Sub
End Class
