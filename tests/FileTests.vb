''' <summary>
''' The file jobs of the main window, through its menu: 新規, 開く, the recent files, 桟橋データのインポート,
''' 上書き保存, 名前を付けて保存 and 終了. File dialogs are answered with Pick, the save and recent-file
''' items behind the licence check are reached with Licensed.
''' </summary>
Public Class FileTests
    Private Shared ReadOnly SJIS As Text.Encoding = Text.Encoding.GetEncoding("Shift-JIS")
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetDirectoryName(GetType(FileTests).Assembly.Location), "DATA")
    Private Const Prompt As String = "データは更新されています。保存しますか？"

    ''' <summary>Types Text into Box and leaves it, as the user does.</summary>
    ''' <summary>新規 (changes of the project shown are not saved), then a 30 x 20 m deck on 3 x 4 piles.</summary>
    Private Shared Sub MakeProject()
        NewProject("30", "20", "3", "4")
    End Sub

    ''' <summary>新規追加 on the 桁 screen: the girder shown, copied as one of the project's own.</summary>
    Private Shared Sub AddGirder()
        Main.ToolBt(3).Checked = True
        CloseModal.Enqueue(Sub(h) CType(h, frmHoroList).Bt_OK.PerformClick())
        Main.Bt_gm0220.PerformClick()
    End Sub

    ''' <summary>Answers the next file dialog: FileName typed in and its OK button pressed.</summary>
    Friend Shared Sub Pick(ByVal FileName As String)
        CloseModal.Enqueue(Sub(d)
                               d.Controls.OfType(Of ComboBox)().First(Function(c) c.TabIndex = 1).Text = FileName
                               CType(d.AcceptButton, Button).PerformClick()
                           End Sub)
    End Sub

    ''' <summary>Runs Job with the menu of a licensed program, then puts the evaluation mode back.</summary>
    Private Shared Sub Licensed(ByVal Job As Action)
        SP_MODE = 1
        Sp_Pro_Menu_Check()
        Try
            Job()
        Finally
            SP_MODE = -1
            Sp_Pro_Menu_Check()
        End Try
    End Sub

    ''' <summary>Adds what the controls in c show to d, by control name (grid cells as name(row,column)).</summary>
    Private Shared Sub Walk(ByVal c As Control, ByVal d As Dictionary(Of String, String))
        For Each x As Control In c.Controls
            If TypeOf x Is TextBox OrElse TypeOf x Is ComboBox Then
                d(x.Name) = x.Text
            ElseIf TypeOf x Is RadioButton Then
                d(x.Name) = CType(x, RadioButton).Checked.ToString()
            ElseIf TypeOf x Is DataGridView Then
                For Each row As DataGridViewRow In CType(x, DataGridView).Rows
                    For Each cell As DataGridViewCell In row.Cells
                        d(x.Name & "(" & row.Index & "," & cell.ColumnIndex & ")") = CStr(cell.Value)
                    Next
                Next
            End If
            Walk(x, d)
        Next
    End Sub

    ''' <summary>
    ''' Entries Fill leaves alone: the pile layout (typed in MakeProject), the 受梁長 the 受梁 screen
    ''' works out itself, the 断面力名称 boxes of 計算条件 that show the names typed on 他外力２, and
    ''' the lists that only choose which pile, section or part a grid shows.
    ''' </summary>
    Private Shared ReadOnly Fixed As String() = {"Txt_gm0001", "Txt_gm0002", "Txt_gm0010", "Txt_gm0011", "Op_gm0001", "Op_gm0002",
        "GridofPile0", "GridofPile1", "Txt_gm0123", "Txt_gm0124", "Cmb_gm0400", "Cmb_gm0012", "Cmb_gm0500", "Cmb_gm0501", "Cmb_gm0300", "Cmb_gm0600",
        "GroupBox10"}

    ''' <summary>
    ''' Enters a value of its own into every entry of screen c and adds its name to Typed: boxes and
    ''' grid cells get a number with as many decimals as they show (a name where they show text), each
    ''' option group and list its last choice, each check the other mark. Grid rows after the first are
    ''' filled where they hold data.
    ''' </summary>
    Private Shared Sub Fill(ByVal c As Control, ByVal Typed As HashSet(Of String))
        For Each x As Control In c.Controls
            If Fixed.Contains(x.Name) Then Continue For
            If TypeOf x Is TextBox AndAlso x.Enabled AndAlso Not CType(x, TextBox).ReadOnly Then
                x.Text = If(x.Text = "" OrElse Not IsNumeric(x.Text), "名" & Typed.Count, Number(x.Text, Typed.Count))
                Typed.Add(x.Name)
            ElseIf TypeOf x Is RadioButton AndAlso x Is x.Parent.Controls.OfType(Of RadioButton)().LastOrDefault(Function(o) o.Enabled) Then
                CType(x, RadioButton).Checked = True
                Typed.Add(x.Name)
            ElseIf TypeOf x Is ComboBox AndAlso x.Enabled AndAlso CType(x, ComboBox).Items.Count > 1 Then
                CType(x, ComboBox).SelectedIndex = CType(x, ComboBox).Items.Count - 1
                Typed.Add(x.Name)
            ElseIf TypeOf x Is DataGridView AndAlso x.Enabled Then
                For Each row As DataGridViewRow In CType(x, DataGridView).Rows
                    If row.Index > 0 AndAlso CStr(row.Cells(0).Value) = "" Then Continue For
                    For Each cell As DataGridViewCell In row.Cells
                        If cell.ReadOnly OrElse Not cell.Visible Then Continue For
                        If TypeOf cell Is DataGridViewComboBoxCell Then
                            cell.Value = CType(cell, DataGridViewComboBoxCell).Items.Cast(Of Object)().Last()
                        ElseIf TypeOf cell Is DataGridViewCheckBoxCell Then
                            cell.Value = Not CBool(cell.Value)
                        ElseIf CStr(cell.Value) = "" OrElse IsNumeric(CStr(cell.Value)) Then
                            cell.Value = Number(CStr(cell.Value), Typed.Count)
                        Else
                            Continue For
                        End If
                        Typed.Add(x.Name & "(" & row.Index & "," & cell.ColumnIndex & ")")
                    Next
                Next
            End If
            Fill(x, Typed)
        Next
    End Sub

    ''' <summary>A number between 1 and 8 made from k, with as many decimals as Shown has.</summary>
    Private Shared Function Number(ByVal Shown As String, ByVal k As Integer) As String
        Dim Decimals = If(Shown.Contains("."), Shown.Length - Shown.IndexOf(".") - 1, 0)
        Return Format(k Mod 7 + 1 + (k * 37 Mod 1000) / 1000, "0" & If(Decimals > 0, "." & New String("0"c, Decimals), ""))
    End Function

    ''' <summary>The value of the fixed 11-column field that starts the line of FileName ending in Label.</summary>
    Private Shared Function Field(ByVal FileName As String, ByVal Label As String) As Double
        Return Val(Mid(File.ReadAllLines(FileName, SJIS).First(Function(l) l.EndsWith(Label)), 1, 11))
    End Function

    <Fact>
    Public Sub NewAsksToSaveChangesAndStartsFromTheTemplate()
        UI(Sub()
               MakeProject()
               AddGirder()
               AddGirder()
               Dim n = Msgs.Count
               Answers.Enqueue(DialogResult.No)
               Main.MenuItem_New.PerformClick()
               Assert.Equal(Prompt, Msgs(n))
               Assert.Equal({"PC横桟橋上部工 - 無題", "0.000", "0"}, {Main.Text, Main.Txt_gm0001.Text, Main.Txt_gm0010.Text})
               Assert.False(Main.Tool_Bt2.Enabled)
               ' The girders of the project left behind are not carried into the new one.
               Assert.Equal(HoroNumber, Main.Cmb_gm0200.Items.Count)
           End Sub)
    End Sub

    ''' <summary>
    ''' Every entry of every screen, saved (SaveFileAs's fixed 11-column fields) and opened again
    ''' (OpenFileAs's Mid and Val), shows what was entered; the girder of the project's own comes
    ''' back from its .hor file.
    ''' </summary>
    <Fact>
    Public Sub OpenShowsTheSavedProjectOnEveryScreen()
        Dim f = Path.Combine(Folder, "Open.pcj")
        File.Delete(f)
        Dim Typed As New HashSet(Of String), Entered As New Dictionary(Of String, String), Shown As New Dictionary(Of String, String)
        UI(Sub()
               MakeProject()
               AddGirder()
               For i = 0 To 10
                   If i = 7 Then Continue For ' 模式図 only draws
                   Main.ToolBt(i).Checked = True
                   Fill(Main.Tab_gm(i), Typed)
                   Walk(Main.Tab_gm(i), Entered)
               Next
               Main.ToolBt(0).Checked = True
               Licensed(Sub()
                            Pick(f)
                            Main.MenuItem_SaveAs.PerformClick()
                        End Sub)
               Main.MenuItem_New.PerformClick()
               Assert.Equal("0.000", Main.Txt_gm0001.Text)
               Pick(f)
               Main.MenuItem_Open.PerformClick()
               Assert.Equal("PC横桟橋上部工 - Open", Main.Text)
               ' The soil layers the 土質条件 grid still showed are not written into the opened project.
               Assert.Equal(0, KuiData2(0).KRow(0).Doso.Np)
               For i = 0 To 10
                   Main.ToolBt(i).Checked = True
                   Walk(Main.Tab_gm(i), Shown)
               Next
           End Sub)
        Assert.Empty(From k In Typed
                     Where Entered(k) <> Shown(k) AndAlso Not (IsNumeric(Entered(k)) AndAlso Val(Entered(k)) = Val(Shown(k)))
                     Select k & ": " & Entered(k) & " / " & Shown(k))
    End Sub

    <Fact>
    Public Sub OpenRefusesAFileOfANewerVersion()
        Dim f = Path.Combine(Folder, "Newer.pcj")
        Dim Template = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(Folder), "NewFile.pcj"), SJIS)
        UI(Sub()
               Template(0) = CStr(SYS_VER_NUM + 1)
               File.WriteAllLines(f, Template, SJIS)
               MakeProject()
               Dim n = Msgs.Count
               Answers.Enqueue(DialogResult.No)
               Pick(f)
               Main.MenuItem_Open.PerformClick()
               Assert.Contains(Msgs.Skip(n), Function(m) m.StartsWith("開こうとしているファイルは" & vbCr & "現在使用しているシステムのバージョンよりも新しい"))
               Assert.Equal({"PC横桟橋上部工 - 無題", "30.000"}, {Main.Text, Main.Txt_gm0001.Text})
               ' Refused, the file neither becomes the project's name nor enters the recent files.
               Assert.Equal("UNTITLED.CDT", PCJ_FTitle)
               Assert.NotEqual(f, Main.MenuItem_RecentFile02.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub RecentFilesOpenTheProjectsLastUsedOrTellOfOneGone()
        Dim a = Path.Combine(Folder, "RecentA.pcj"), b = Path.Combine(Folder, "RecentB.pcj")
        File.Delete(a)
        File.Delete(b)
        UI(Sub()
               MakeProject()
               Licensed(Sub()
                            Pick(a)
                            Main.MenuItem_SaveAs.PerformClick()
                            Typ(Main.Txt_gm0001, "40")
                            Pick(b)
                            Main.MenuItem_SaveAs.PerformClick()
                            Assert.Equal({b, a}, {Main.MenuItem_RecentFile02.Text, Main.MenuItem_RecentFile03.Text})
                            Main.MenuItem_RecentFile03.PerformClick()
                            Assert.Equal({"PC横桟橋上部工 - RecentA", "30.000"}, {Main.Text, Main.Txt_gm0001.Text})
                            Assert.Equal({a, b}, {Main.MenuItem_RecentFile02.Text, Main.MenuItem_RecentFile03.Text})
                            File.Delete(b)
                            Main.MenuItem_RecentFile03.PerformClick()
                            Assert.Equal("ファイルが見つかりません", Msgs.Last())
                            Assert.Equal("RecentA.pcj", PCJ_FTitle)
                        End Sub)
           End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheProjectAndItsGirdersBesideIt()
        Dim f = Path.Combine(Folder, "SaveAs.pcj")
        File.Delete(f)
        Dim Girder As String = Nothing
        UI(Sub()
               MakeProject()
               AddGirder()
               Girder = Main.Cmb_gm0200.Text
               Licensed(Sub()
                            Pick(f)
                            Main.MenuItem_SaveAs.PerformClick()
                        End Sub)
               Assert.Equal("PC横桟橋上部工 - SaveAs", Main.Text)
           End Sub)
        Assert.Equal(30, Field(f, "$平面形状　延長"))
        Dim Hor = File.ReadAllLines(Path.ChangeExtension(f, "hor"), SJIS)
        Assert.Equal(1, Val(Mid(Hor(0), 1, 11)))
        Assert.Equal(Girder, Hor(1))
    End Sub

    <Fact>
    Public Sub SaveWritesTheChangesOverTheProjectFile()
        Dim f = Path.Combine(Folder, "Save.pcj")
        File.Delete(f)
        UI(Sub()
               MakeProject()
               Licensed(Sub()
                            Pick(f)
                            Main.MenuItem_Save.PerformClick() ' no name yet: asked as by Save As
                            Typ(Main.Txt_gm0001, "45.5")
                            CloseModal.Enqueue(Sub(d) d.DialogResult = DialogResult.Cancel)
                            Main.MenuItem_Save.PerformClick()
                            Assert.Equal(1, CloseModal.Count) ' no dialog this time
                            CloseModal.Clear()
                        End Sub)
           End Sub)
        Assert.Equal(45.5, Field(f, "$平面形状　延長"))
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveChangesAndCancelKeepsTheWindowOpen()
        Dim n As Integer
        UI(Sub()
               MakeProject()
               n = Msgs.Count
               Licensed(Sub()
                            Answers.Enqueue(DialogResult.Cancel)
                            Main.MenuItem_End.PerformClick()
                        End Sub)
               Assert.True(Main.Visible)
           End Sub)
        Assert.Equal(Prompt, Msgs(n))
    End Sub

    ''' <summary>Lines of an import file: blank lines its reader steps over, and lines of 11-column fields.</summary>
    Private Class Lines
        Inherits List(Of String)
        Public Sub Skip(ByVal n As Integer)
            AddRange(Enumerable.Repeat("", n))
        End Sub
        Public Sub Put(ParamArray v() As Double)
            Add(String.Concat(v.Select(Function(x) x.ToString(Globalization.CultureInfo.InvariantCulture).PadLeft(11))))
        End Sub
    End Class

    ''' <summary>
    ''' Adds to L, from its 延長 on, a 20 x 10 m deck on 2 x 2 piles, 受梁 a(1) 1.5 and 牽引力 12.5, with
    ''' Gap1, Gap2 and Gap3 lines the reader steps over between 幅 and the pile counts, the pile
    ''' positions and a(1), and a(1) and 牽引力; then imports it from FileName through the menu and checks
    ''' the 基本条件, 受梁 and 他外力 screens.
    ''' </summary>
    Private Shared Sub Import(ByVal FileName As String, ByVal L As Lines, ByVal Gap1 As Integer, ByVal Gap2 As Integer, ByVal Gap3 As Integer)
        L.Put(20) : L.Put(10) : L.Skip(Gap1) : L.Put(2) : L.Put(2)
        L.Skip(1) : L.Put(0) : L.Put(20) : L.Put(20)
        L.Skip(1) : L.Put(0) : L.Put(10) : L.Put(10)
        L.Skip(Gap2) : L.Put(1.5) : L.Skip(Gap3) : L.Put(12.5)
        File.WriteAllLines(FileName, L, SJIS)
        UI(Sub()
               Answers.Enqueue(DialogResult.No)
               Pick(FileName)
               Main.MenuItem_Inport.PerformClick()
               Answers.Clear()
               Assert.Equal("PC横桟橋上部工 - " & Path.GetFileNameWithoutExtension(FileName), Main.Text)
               Assert.Equal({"取込", "20.000", "10.000", "2", "2"}, {Main.Txt_gm0000.Text, Main.Txt_gm0001.Text, Main.Txt_gm0002.Text, Main.Txt_gm0010.Text, Main.Txt_gm0011.Text})
               Main.ToolBt(2).Checked = True
               Assert.Equal("1.500", Main.Txt_gm0100.Text)
               Main.ToolBt(6).Checked = True
               Assert.Equal("12.500", Main.Txt_gm0605.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub ImportReadsAPr3File()
        Dim L As New Lines From {"1", "取込"}
        L.Skip(36)
        L.Put(0, 0) ' PC桟橋, 受梁の設置位置
        L.Skip(36)
        ' Before a(1): 桁丸め etc., two 腐食 passes of 4 piles, 4 pile blocks of 52 lines, the 杭先端 to
        ' 設計震度 lines and the 検討位置 lines. Before 牽引力: the 受梁 to 舗装 lines and 単位体積重量 etc.
        Import(Path.Combine(Folder, "Import.pr3"), L, 10, 3 + 2 * 12 + 1 + 4 * 52 + 13 + 8 + 2, 31 + 12)
    End Sub

    <Fact>
    Public Sub ImportReadsAPr2File()
        Dim L As New Lines From {"0", "取込"}
        L.Skip(8)
        L.Put(0) ' PC桟橋
        L.Skip(30)
        ' Before 牽引力: the 受梁 to 杭自重 lines, 4 pile blocks of 20 lines, 施工方法 with 4 piles,
        ' α, 4 piles without soil layers and 単位体積重量.
        Import(Path.Combine(Folder, "Import.pr2"), L, 11, 18, 41 + 4 * 20 + 26 + 12 + 5)
    End Sub

    <Fact>
    Public Sub ImportReadsAPirFile()
        Dim L As New Lines From {"11303", "取込"}
        L.Put(0) ' PC桟橋
        L.Skip(28)
        ' As the .pr2 file, with pile blocks of 18 lines.
        Import(Path.Combine(Folder, "Import.pir"), L, 11, 18, 41 + 4 * 18 + 26 + 12 + 5)
    End Sub
End Class
