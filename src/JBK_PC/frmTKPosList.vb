' A dialog that lists, for one selected case, each load position with its influence value E, load
' P and product E×P in a fixed 21-row grid, with their total in the last row. Load lays out the
' grid, restores the window position and sets Dlg_TKP_Flg to 1. Closing stores the position and
' resets the flag. Set_Grid_ETK_Data and Set_FormName are public and fill the rows and the title.
' Row filling relies on the 21 rows created during Load.
Namespace JBK_PC
Public Class frmTKPosList
    '---------------------------------------------
    '　終了処理
    '---------------------------------------------
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    '---------------------------------------------
    '　Gridの書式設定
    '---------------------------------------------
    Private Sub Set_Grid_ETK(ByVal Grid As AEC_GRID)

        Dim i As Integer
        Dim Tate As Integer, Yoko As Integer

        ' The header, width and cell lines below address columns 0 to 3.
        Grid.Set_GridofRowCount_TxtAll(4)
        ' Rows 0 to 19 hold entries and row 20 is the total row.
        Grid.RowCount = 21

        Grid.Columns(0).HeaderText = "作用位置"
        Grid.Columns(1).HeaderText = "影響線E"
        Grid.Columns(2).HeaderText = "作用荷重P"
        Grid.Columns(3).HeaderText = "E×P"

        Grid.Rows(20).HeaderCell.Value = "合計"

        Grid.RowHeadersWidth = 45
        Grid.Columns(0).Width = 66
        Grid.Columns(1).Width = 67
        Grid.Columns(2).Width = 67
        Grid.Columns(3).Width = 66

        Grid.ColumnHeadersHeight = 16
        ' Height is header plus 2 plus 16 per row: 18 + 21×16 = 354. Width is 45 + 2 + 66 + 67 +
        ' 67 + 66 = 313. The control is sized to fit without scrollbars.
        Tate = Grid.ColumnHeadersHeight + 2

        For i = 0 To Grid.Rows.Count - 1
            Grid.Rows(i).Height = 16
            Tate = Tate + Grid.Rows(i).Height
        Next i

        Yoko = Grid.RowHeadersWidth + 2
        For i = 0 To Grid.Columns.Count - 1
            Yoko = Yoko + Grid.Columns(i).Width
        Next i

        Grid.Width = Yoko
        Grid.Height = Tate

        ' Only column 3 of the total row carries a value, so the other three cells get a centred
        ' rule.
        Grid.Rows(20).Cells(0).Value = "────"
        Grid.Rows(20).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Rows(20).Cells(1).Value = "────"
        Grid.Rows(20).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Rows(20).Cells(2).Value = "────"
        Grid.Rows(20).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Setting and then deselecting the first cell leaves a current cell but no highlighted
        ' cell or row when the grid is shown.
        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub

    '---------------------------------------------
    '　影響面計算での入力データをGridに表示
    '---------------------------------------------
    Public Sub Set_Grid_ETK_Data(ByVal Grid As AEC_GRID)

        Dim Dpp As Double, Dxx As Double, Ddx As Double, thDpp As Double
        Dim Sum As Double
        Dim i As Integer
        Dim prvCmb90 As Integer, prvH9 As Integer = 0

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'KSettei_Prtより
        prvCmb90 = Cmb90(5)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Sum = 0#
        ' The count and every per-position value come from eTK(Cmb90(5)) using the same key
        ' arguments; i runs from 0, so positions map to grid rows 0 onward.
        For i = 0 To eTK(prvCmb90).get_TkpNt(HkNm, FgNm, CmbNz(Cmb90(4)), TKGyo, Cmb90(1)) - 1

            Dpp = eTK(prvCmb90).get_TkpDpp(HkNm, FgNm, CmbNz(Cmb90(4)), TKGyo, i, Cmb90(1))
            Dxx = eTK(prvCmb90).get_TkpDxx(HkNm, FgNm, CmbNz(Cmb90(4)), TKGyo, i, Cmb90(1))
            Ddx = eTK(prvCmb90).get_TkpDdx(HkNm, FgNm, CmbNz(Cmb90(4)), TKGyo, i, Cmb90(1))
            prvH9 = eTK(prvCmb90).get_TkpRp(HkNm, FgNm, CmbNz(Cmb90(4)), TKGyo, Cmb90(1))
            ' Unlike the other getters, this one takes a one-based position and an index offset by
            ' twice the value read just above.
            thDpp = eTK(prvCmb90).get_thDpp(HkNm + 2 * prvH9, i + 1)

            '作用位置、E、P、E*P
            Sum = Sum + Dpp
            Grid.Rows(i).HeaderCell.Value = CStr(i + 1)
            Grid.Rows(i).Cells(0).Value = Format(Dxx, "##0.000")
            Grid.Rows(i).Cells(1).Value = Format(Ddx, "##0.000000")
            Grid.Rows(i).Cells(2).Value = Format(thDpp, "##0.000")
            Grid.Rows(i).Cells(3).Value = Format(Dpp, "##0.000")
        Next i

        ' Blanks every entry row from the count up to row 19, so values from a previous call do
        ' not remain; with a count of 0 all twenty are cleared.
        For i = eTK(prvCmb90).get_TkpNt(HkNm, FgNm, CmbNz(Cmb90(4)), TKGyo, Cmb90(1)) To Grid.Rows.Count - 2
            Grid.Rows(i).HeaderCell.Value = ""
            Grid.Rows(i).Cells(0).Value = ""
            Grid.Rows(i).Cells(1).Value = ""
            Grid.Rows(i).Cells(2).Value = ""
            Grid.Rows(i).Cells(3).Value = ""
        Next i

        Grid.Rows(Grid.Rows.Count - 1).Cells(3).Value = Format(Sum, "##0.000")
        ' All cells, the total row included, are made read-only.
        For i = 0 To Grid.Rows.Count - 1
            Grid.Rows(i).Cells(0).ReadOnly = True
            Grid.Rows(i).Cells(1).ReadOnly = True
            Grid.Rows(i).Cells(2).ReadOnly = True
            Grid.Rows(i).Cells(3).ReadOnly = True
        Next i

    End Sub
    '-----------------------------------------------------------
    '　フォーム名設定
    '-----------------------------------------------------------
    Public Sub Set_FormName()

        Dim cmbTexts(1) As String

        cmbTexts(0) = frmMain.Cmb_gm0905.Text
        cmbTexts(1) = frmMain.Cmb_gm0903.Text
        ' The title joins the two frmMain combo box texts, for example "A－B".
        Me.Text = cmbTexts(0) & "－" & cmbTexts(1)

    End Sub

    '---------------------------------------------
    '　終了処理
    '---------------------------------------------
    Private Sub frmTKPosList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Saved so the next Load reopens the dialog at the same place.
        prvTop = Me.Top
        prvLft = Me.Left
        Dlg_TKP_Flg = 0

    End Sub

    '---------------------------------------------
    '　初期処理:桁選択Gridから呼ばれる場合の処理
    '---------------------------------------------
    Private Sub frmTKPosList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Stays 1 while the dialog is open; FormClosing resets it to 0.
        Dlg_TKP_Flg = 1
        Call Set_Grid_ETK(Me.GridofETK)
        Me.Left = CInt(prvLft)
        Me.Top = CInt(prvTop)

    End Sub

End Class
End Namespace
