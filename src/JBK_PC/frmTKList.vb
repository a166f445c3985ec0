' Edits one moving-load entry, Blgdata.TK(TKN), in a two-tab dialog built from text boxes, option
' buttons and AEC_GRID tables, and draws the loads as diagrams in picture boxes. Set_Data_TK
' copies the entry into the controls and Get_Data_TK copies them back; the reverse, read, save and
' OK buttons all call Get_Data_TK first, then work on the entry and, where needed, refill the
' controls. GridofTKLst shows one of the two lists TKh(0) or TKh(1), chosen by Cmb_gm001, while
' GridofTKp(0) and GridofTKp(1) show TKp(0) and TKp(1). Drawing relies on shared scale values
' (xmin, xmax, ymax, zscl, Csy) that a *_Scl routine sets and the matching *_Dat routine reads, so
' the two must run in that order. qGyo and qRet remember the grid cell last entered for
' highlighting, and TKMoji remembers the direction text last shown so that grid edits go to the
' right list when the direction changes.
Namespace JBK_PC
Public Class frmTKList

    ''' <summary>
    ''' Only the step buttons Bt_gm0 and Bt_gm1 change this value, and each keeps it between 0 and
    ''' the last item index before writing it to the combo box.
    ''' </summary>
    Private CmbNum1 As Integer                      '' Cmb_gm001の選択項目
    Private Grd_Flg As Integer
    ''' <summary>
    ''' Index 0 draws the 全幅 view and index 1 the 全長 view; each Graphics wraps the bitmap made for
    ''' the matching Pic_gm box in Set_Frm_Data and is released in the Disposed handler.
    ''' </summary>
    Private Pic_bm() As Graphics
    Private Pic_gm() As PictureBox
    ''' <summary>
    ''' Single picture box and its Graphics for the tab 1 diagram, which Draw_TK_H draws for
    ''' whichever direction Cmb_gm001 shows.
    ''' </summary>
    Private Pic_bmh As Graphics
    Private Pic_gmh As PictureBox
    ''' <summary>
    ''' Five explanatory pictures. The option and group-box handlers show one of them and hide
    ''' Pic_gmh while it is up; the other enter handlers hide all five and show Pic_gmh again.
    ''' </summary>
    Private Pic_gmE() As PictureBox
    Private Op_gm() As RadioButton
    ''' <summary>
    ''' Row and column of the cell last entered or clicked in a grid; the draw routines use them to
    ''' highlight that row's position or load, and CellEndEdit checks that cell.
    ''' </summary>
    Private qGyo As Integer
    Private qRet As Integer
    ''' <summary>
    ''' Elements 0 and 1 line up with Pic_gm, Pic_bm and TKp of the same index.
    ''' </summary>
    Private GridofTKp() As AEC_GRID                 '' グリッド番号

    Private Sub frmTKList_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stores the window position so the next Load can put the form back in the same place.
        TKLsLft = Me.Left : TKLsTop = Me.Top
    End Sub

    ''' <summary>
    ''' Releases what Set_Frm_Data created: two Graphics and bitmaps for Pic_gm and one of each for
    ''' Pic_gmh. Each image is detached from its PictureBox before disposal, so the box no longer
    ''' refers to a disposed bitmap.
    ''' </summary>
    Private Sub frmTKList_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Dim xx As Integer
        Dim img As Image
        For xx = 0 To 1
            Pic_bm(xx).Dispose()
            img = Pic_gm(xx).Image : Pic_gm(xx).Image = Nothing : img.Dispose()
        Next
        Pic_bmh.Dispose()
        img = Pic_gmh.Image : Pic_gmh.Image = Nothing : img.Dispose()
    End Sub

    Private Sub frmTKList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xx As Integer
        ' TKMoji is emptied before Set_Cmb_HL selects a direction; the SelectedIndexChanged event
        ' this raises then only fills the grid and skips saving it to a list.
        TKMoji = ""
        ' Nothing in this form shows these controls again; Cmb_gm000 still carries the entry's
        ' Sers value.
        GroupBox2.Visible = False : GroupBox2.Enabled = False
        Cmb_gm000.Visible = False : Cmb_gm000.Enabled = False
        ' The part grids are reached through this array so that methods can take the direction
        ' index 0 or 1.
        ReDim GridofTKp(1)
        GridofTKp(0) = GridofTKLpc00
        GridofTKp(1) = GridofTKLpc01

        ' Tab pages take the form's background colour instead of the visual-style one.
        For xx = 0 To Tab_C001.TabCount - 1
            Tab_C001.TabPages(xx).UseVisualStyleBackColor = False
            Tab_C001.TabPages(xx).BackColor = Me.BackColor
        Next
        Me.Left = TKLsLft : Me.Top = TKLsTop
        ' Order matters: Set_Frm_Data builds the bitmaps and grid layouts that the combo events
        ' and drawing use, the combo lists must exist before Set_Data_TK selects items in them,
        ' and drawing comes last so it reads the filled text boxes and grids.
        Call Set_Frm_Data()
        Call Set_Cmb_Sers()
        Call Set_Cmb_HL()
        ' Sets GroupBox5 and GroupBox6 from the check box's current state; Set_Data_TK then sets
        ' the check box, which runs the same code through the event if the state changes.
        Call Chk_gm00_CheckedChanged()
        Call Set_Data_TK()
        ' Only the current tab's diagrams are drawn: tab 0 has the two part pictures, tab 1 the
        ' single picture.
        If Tab_C001.SelectedIndex = 0 Then
            Call Draw_TK_P(0, 0)
            Call Draw_TK_P(0, 1)
        Else
            Call Draw_TK_H(0)
        End If
    End Sub

    Private Sub Set_Frm_Data()
        Dim xx As Integer
        ' Controls are gathered into arrays so that handlers can reach them by an index taken from
        ' a control name or a direction number.
        ReDim Op_gm(4)
        Op_gm(0) = Op_gm000 : Op_gm(1) = Op_gm001 : Op_gm(2) = Op_gm002 : Op_gm(3) = Op_gm003 : Op_gm(4) = Op_gm004

        ReDim Pic_bm(1) : ReDim Pic_gm(1)
        Pic_gm(0) = Pic_gmp00 : Pic_gm(1) = Pic_gmp01
        For xx = 0 To 1
            ' Each bitmap takes the client size its box has at load time, and the *_Scl routines
            ' size their coordinates to the same client rectangle.
            Pic_gm(xx).Image = New Bitmap(Pic_gm(xx).ClientRectangle.Width, Pic_gm(xx).ClientRectangle.Height)
            Pic_bm(xx) = Graphics.FromImage(Pic_gm(xx).Image)
        Next
        Pic_gmh = Pic_gmh00
        Pic_gmh.Image = New Bitmap(Pic_gmh.ClientRectangle.Width, Pic_gmh.ClientRectangle.Height)
        Pic_bmh = Graphics.FromImage(Pic_gmh.Image)

        ReDim Pic_gmE(4)
        Pic_gmE(0) = Pic_gme00 : Pic_gmE(1) = Pic_gme01 : Pic_gmE(2) = Pic_gme02 : Pic_gmE(3) = Pic_gme03 : Pic_gmE(4) = Pic_gme04
        ' The form starts with the drawn diagram visible and every explanatory picture hidden.
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next

        ' Layouts only; the data goes in later through Set_Data_TK.
        Call Set_GridofTK(GridofTKLst)
        Call Set_GridofTKpc(0, GridofTKp(0)) : Call Set_GridofTKpc(1, GridofTKp(1))

    End Sub

    Private Sub Set_Data_TK()
        '' TK項目
        Cmb_gm000.SelectedIndex = Blgdata.TK(TKN).Sers
        ' The two tabs have separate text boxes for the same fields: tab 0 uses Txt_gm003 to
        ' Txt_gm005 and Txt_gm010 to Txt_gm013, tab 1 uses Txt_gm000 to Txt_gm002 and Txt_gm006 to
        ' Txt_gm009. Only the set on the current tab is filled; Tab_C001_SelectedIndexChanged
        ' copies values across when the tab changes.
        If Tab_C001.SelectedIndex = 0 Then
            Txt_gm003.Text = Blgdata.TK(TKN).Name
            ' Lengths get three decimals, so 12.5 shows as 12.500; the Sk_Ds values below show as
            ' whole numbers.
            Txt_gm004.Text = Format(Blgdata.TK(TKN).TK_leng(0), "##0.000")
            Txt_gm005.Text = Format(Blgdata.TK(TKN).TK_leng(1), "##0.000")
            Txt_gm010.Text = Format(Blgdata.TK(TKN).Sk_Ds_Et(0), "##0")
            Txt_gm011.Text = Format(Blgdata.TK(TKN).Sk_Ds_Et(1), "##0")
            Txt_gm012.Text = Format(Blgdata.TK(TKN).Sk_Ds_Ek(0), "##0")
            Txt_gm013.Text = Format(Blgdata.TK(TKN).Sk_Ds_Ek(1), "##0")
        Else
            Txt_gm000.Text = Blgdata.TK(TKN).Name
            Txt_gm001.Text = Format(Blgdata.TK(TKN).TK_leng(0), "##0.000")
            Txt_gm002.Text = Format(Blgdata.TK(TKN).TK_leng(1), "##0.000")
            Txt_gm006.Text = Format(Blgdata.TK(TKN).Sk_Ds_Et(0), "##0")
            Txt_gm007.Text = Format(Blgdata.TK(TKN).Sk_Ds_Et(1), "##0")
            Txt_gm008.Text = Format(Blgdata.TK(TKN).Sk_Ds_Ek(0), "##0")
            Txt_gm009.Text = Format(Blgdata.TK(TKN).Sk_Ds_Ek(1), "##0")

        End If
        ' Any nonzero sw_CalB checks the box, while Get_Data_TK writes back only 0 or 1.
        If Blgdata.TK(TKN).sw_CalB = 0 Then
            Chk_gm00.Checked = False
        Else
            Chk_gm00.Checked = True
        End If

        ' Op_gm(0) and Op_gm(1) stand for sw_TKptnB, and Op_gm(2) to Op_gm(4) for sw_EKptnB; a
        ' nonzero sw_TKptnB selects Op_gm(1), and any sw_EKptnB other than 0 or 1 selects
        ' Op_gm(4).
        If Blgdata.TK(TKN).sw_TKptnB = 0 Then
            Op_gm(0).Checked = True
        Else
            Op_gm(1).Checked = True
        End If

        If Blgdata.TK(TKN).sw_EKptnB = 0 Then
            Op_gm(2).Checked = True
        ElseIf Blgdata.TK(TKN).sw_EKptnB = 1 Then
            Op_gm(3).Checked = True
        Else
            Op_gm(4).Checked = True
        End If
        ' -1 makes the method use the direction selected in Cmb_gm001.
        Call Set_GridofTK_Data(GridofTKLst, -1)
        Call Set_GridofTKpc_Data(GridofTKp(0), 0) : Set_GridofTKpc_Data(GridofTKp(1), 1)
    End Sub

    Private Sub Get_Data_TK()
        '' 項目数は主桁数分も含めること 
        Blgdata.TK(TKN).Sers = Cmb_gm000.SelectedIndex
        ' Reads from the text boxes of the current tab, mirroring Set_Data_TK. Val takes the
        ' leading number, so a box holding "abc" or nothing stores 0.
        If Tab_C001.SelectedIndex = 0 Then
            Blgdata.TK(TKN).Name = Txt_gm003.Text
            Blgdata.TK(TKN).TK_leng(0) = Val(Txt_gm004.Text)
            Blgdata.TK(TKN).TK_leng(1) = Val(Txt_gm005.Text)
            Blgdata.TK(TKN).Sk_Ds_Et(0) = Val(Txt_gm010.Text)
            Blgdata.TK(TKN).Sk_Ds_Et(1) = Val(Txt_gm011.Text)
            Blgdata.TK(TKN).Sk_Ds_Ek(0) = Val(Txt_gm012.Text)
            Blgdata.TK(TKN).Sk_Ds_Ek(1) = Val(Txt_gm013.Text)
        Else
            Blgdata.TK(TKN).Name = Txt_gm000.Text
            Blgdata.TK(TKN).TK_leng(0) = Val(Txt_gm001.Text)
            Blgdata.TK(TKN).TK_leng(1) = Val(Txt_gm002.Text)
            Blgdata.TK(TKN).Sk_Ds_Et(0) = Val(Txt_gm006.Text)
            Blgdata.TK(TKN).Sk_Ds_Et(1) = Val(Txt_gm007.Text)
            Blgdata.TK(TKN).Sk_Ds_Ek(0) = Val(Txt_gm008.Text)
            Blgdata.TK(TKN).Sk_Ds_Ek(1) = Val(Txt_gm009.Text)
        End If
        If Chk_gm00.Checked = False Then
            Blgdata.TK(TKN).sw_CalB = 0
        Else
            Blgdata.TK(TKN).sw_CalB = 1
        End If

        ' Only Op_gm(0) is tested, so 1 is stored whenever it is unchecked; likewise 2 is stored
        ' when neither Op_gm(2) nor Op_gm(3) is checked.
        If Op_gm(0).Checked = True Then
            Blgdata.TK(TKN).sw_TKptnB = 0
        Else
            Blgdata.TK(TKN).sw_TKptnB = 1
        End If

        If Op_gm(2).Checked = True Then
            Blgdata.TK(TKN).sw_EKptnB = 0
        ElseIf Op_gm(3).Checked = True Then
            Blgdata.TK(TKN).sw_EKptnB = 1
        Else
            Blgdata.TK(TKN).sw_EKptnB = 2
        End If

        ' GridofTKLst goes to the list of the direction last shown, found through TKMoji, and each
        ' part grid to its own TKp list.
        Call Get_GridofTK_Data(GridofTKLst, -1)
        Call Get_GridofTKpc_Data(GridofTKp(0), 0) : Get_GridofTKpc_Data(GridofTKp(1), 1)
    End Sub

    Private Sub Set_GridofTK(ByVal Grid As AEC_GRID)
        Dim xx, ysize, xsize As Integer
        '' 行数(10)
        Grid.Set_GridofRowCount_TxtAll(2)
        ' Twenty rows exist but the control is sized to show ten, so rows 11 to 20 are reached by
        ' scrolling.
        Grid.RowCount = 20
        For xx = 0 To Grid.ColumnCount - 1
            Grid.Columns(xx).Width = 80
        Next
        For xx = 0 To Grid.RowCount - 1
            Grid.Rows(xx).Height = 16
        Next
        '項目枠サイズ
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.ColumnHeadersHeight = 40

        Grid.TopLeftHeaderCell.Value = "No"
        '' 列名
        Grid.Columns(0).HeaderText = "作用位置(m)"
        Grid.Columns(1).HeaderText = "作用荷重(kN)"

        '' 小数点
        Grid.Set_KetaMoji(0, "#0.000", True)
        Grid.Set_KetaMoji(1, "#0.000", True)
        '' 幅
        Grid.RowHeadersWidth = 30

        ' The control size follows from the layout: width 30 + 80 + 80 + 16 + 3 = 209 pixels,
        ' height 40 + 10 × 16 + 3 = 203 pixels.
        xsize = Grid.RowHeadersWidth
        For xx = 0 To 1
            xsize = xsize + Grid.Columns(xx).Width
        Next

        ysize = Grid.ColumnHeadersHeight
        For xx = 0 To Grid.RowCount - 1
            Grid.Rows(xx).Height = 16
        Next
        For xx = 0 To 9
            ysize = ysize + Grid.Rows(xx).Height
        Next

        xsize = xsize + 16
        Grid.AEC_LineMenuFlag = True
        Grid.Width = xsize + 3 : Grid.Height = ysize + 3 '' 枠線調整
        ' Setting the current cell and then clearing its selection leaves the grid with a current
        ' position but no highlighted cell.
        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False : Grid.CurrentRow.Selected = False
        Grid.AEC_LineNoFlag = True
        Grid.AEC_EnterFlg = True

    End Sub

    Private Sub Set_GridofTK_Data(ByVal Grid As AEC_GRID, ByVal n As Integer)
        Dim xx, ii As Integer
        ' An n of 0 or more picks the list directly; a negative n uses the direction selected in
        ' Cmb_gm001.
        ii = Cmb_gm001.SelectedIndex
        If n >= 0 Then
            ii = n
        End If

        '' データを登録する
        For xx = 0 To Blgdata.TK(TKN).TKh(ii).Ns - 1
            Grid.Rows(xx).HeaderCell.Value = CStr(xx + 1)
            Grid.Rows(xx).Cells(0).Value = Format(Blgdata.TK(TKN).TKh(ii).DDx(xx + 1), "##0.000")
            Grid.Rows(xx).Cells(1).Value = Format(Blgdata.TK(TKN).TKh(ii).Dpp(xx + 1), "##0.000")
        Next
        ' Rows past Ns are blanked so that the Get routines and the drawing, which stop at the
        ' first blank cell, see exactly Ns rows. When Ns is 0 every row is blanked.
        For xx = Blgdata.TK(TKN).TKh(ii).Ns To Grid.RowCount - 1
            Grid.Rows(xx).HeaderCell.Value = ""
            Grid.Rows(xx).Cells(0).Value = ""
            Grid.Rows(xx).Cells(1).Value = ""
        Next

        Grid.AEC_RowCount = Blgdata.TK(TKN).TKh(ii).Ns

    End Sub

    Private Sub Get_GridofTK_Data(ByVal Grid As AEC_GRID, ByVal n As Integer)
        Dim xx, ii, zz As Integer
        '' 項目数は主桁数分も含めること
        For xx = 0 To Cmb_gm001.Items.Count - 1
            If TKMoji = Cmb_gm001.Items(xx) Then Exit For
        Next
        ii = xx
        If n >= 0 Then
            ii = n
        End If

        ' Counts the leading rows with both cells filled; the first row missing either value ends
        ' the list and later rows are ignored. Example: rows 1 and 2 full, row 3 without a load
        ' and row 4 full give Ns = 2.
        zz = 0
        For xx = 0 To Grid.RowCount - 1
            If Grid.Rows(xx).Cells(0).Value <> "" And Grid.Rows(xx).Cells(1).Value <> "" Then
            Else
                Exit For
            End If
            zz = zz + 1
        Next
        If zz <> Blgdata.TK(TKN).TKh(ii).Ns Then
            Blgdata.TK(TKN).TKh(ii).Ns = zz
        End If

        ' Values are stored 1-based from the rows counted above; Val turns text such as "3.5m"
        ' into 3.5.
        For xx = 0 To Blgdata.TK(TKN).TKh(ii).Ns - 1
            Blgdata.TK(TKN).TKh(ii).DDx(xx + 1) = Val(Grid.Rows(xx).Cells(0).Value)
            Blgdata.TK(TKN).TKh(ii).Dpp(xx + 1) = Val(Grid.Rows(xx).Cells(1).Value)
        Next

    End Sub

    Private Sub Set_GridofTKpc(ByVal Index As Integer, ByVal Grid As AEC_GRID)
        Dim xx, ysize, xsize As Integer
        '' 行数(10)
        Grid.Set_GridofRowCount_TxtAll(2)
        Grid.RowCount = 20
        For xx = 0 To Grid.ColumnCount - 1
            Grid.Columns(xx).Width = 80
        Next
        For xx = 0 To Grid.RowCount - 1
            Grid.Rows(xx).Height = 16
        Next
        '項目枠サイズ
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.ColumnHeadersHeight = 40

        Grid.TopLeftHeaderCell.Value = "No"
        '' 列名
        Grid.Columns(0).HeaderText = "作用位置(m)"
        Grid.Set_KetaMoji(0, "#0.000", True)
        ' Grid 0 holds positions only: its load column gets no header or format and is hidden,
        ' while grid 1 keeps both columns.
        If Index <> 0 Then
            Grid.Columns(1).HeaderText = "作用荷重(kN)"
            Grid.Set_KetaMoji(1, "#0.000", True)
        End If
        If Index = 0 Then Grid.Columns(1).Visible = False

        '' 幅
        Grid.RowHeadersWidth = 30

        ' Hidden columns are left out of the width, so grid 0 comes to 30 + 80 + 16 + 3 = 129
        ' pixels and grid 1 to 209; both are 203 pixels high, like GridofTKLst.
        xsize = Grid.RowHeadersWidth
        For xx = 0 To Grid.ColumnCount - 1
            If Grid.Columns(xx).Visible = True Then
                xsize = xsize + Grid.Columns(xx).Width
            End If
        Next

        ysize = Grid.ColumnHeadersHeight
        For xx = 0 To Grid.RowCount - 1
            Grid.Rows(xx).Height = 16
        Next
        For xx = 0 To 9
            ysize = ysize + Grid.Rows(xx).Height
        Next

        xsize = xsize + 16
        Grid.AEC_LineMenuFlag = True
        Grid.Width = xsize + 3 : Grid.Height = ysize + 3 '' 枠線調整
        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False : Grid.CurrentRow.Selected = False
        Grid.AEC_LineNoFlag = True
        Grid.AEC_EnterFlg = True
    End Sub

    Private Sub Set_GridofTKpc_Data(ByVal Grid As AEC_GRID, ByVal Index As Integer)
        Dim xx As Integer
        '' データを登録する
        For xx = 0 To Blgdata.TK(TKN).TKp(Index).Ns - 1
            Grid.Rows(xx).HeaderCell.Value = CStr(xx + 1)
            Grid.Rows(xx).Cells(0).Value = Format(Blgdata.TK(TKN).TKp(Index).DDx(xx + 1), "##0.000")
            Grid.Rows(xx).Cells(1).Value = Format(Blgdata.TK(TKN).TKp(Index).Dpp(xx + 1), "##0.000")
        Next
        For xx = Blgdata.TK(TKN).TKp(Index).Ns To Grid.RowCount - 1
            Grid.Rows(xx).HeaderCell.Value = ""
            Grid.Rows(xx).Cells(0).Value = ""
            Grid.Rows(xx).Cells(1).Value = ""
        Next

        Grid.AEC_RowCount = Blgdata.TK(TKN).TKp(Index).Ns
    End Sub

    Private Sub Get_GridofTKpc_Data(ByVal Grid As AEC_GRID, ByVal Index As Integer)
        Dim xx, zz As Integer

        zz = 0
        For xx = 0 To Grid.RowCount - 1
            ' For grid 0 only the position column decides the count, because its load column is
            ' hidden; grid 1 needs both cells, like GridofTKLst.
            If Index = 0 Then
                If Grid.Rows(xx).Cells(0).Value = "" Then Exit For
                zz = zz + 1
            Else
                If Grid.Rows(xx).Cells(0).Value <> "" And Grid.Rows(xx).Cells(1).Value <> "" Then
                Else
                    Exit For
                End If
                zz = zz + 1
            End If
        Next
        If zz <> Blgdata.TK(TKN).TKp(Index).Ns Then
            Blgdata.TK(TKN).TKp(Index).Ns = zz
        End If

        ' Dpp is read from column 1 for grid 0 too, which stores back the hidden loads put there
        ' by Set_GridofTKpc_Data.
        For xx = 0 To Blgdata.TK(TKN).TKp(Index).Ns - 1
            Blgdata.TK(TKN).TKp(Index).DDx(xx + 1) = Val(Grid.Rows(xx).Cells(0).Value)
            Blgdata.TK(TKN).TKp(Index).Dpp(xx + 1) = Val(Grid.Rows(xx).Cells(1).Value)
        Next
    End Sub

    Private Sub Set_Cmb_Sers()
        Cmb_gm000.Items.Clear()
        Cmb_gm000.Items.Add("トラック・トレーラー")
        Cmb_gm000.Items.Add("フォークリフト")
        Cmb_gm000.Items.Add("トラッククレーン(アウトリガー)")
        Cmb_gm000.Items.Add("ガントリークレーン")
        ' Index 0 is only a starting value; Set_Data_TK then selects the entry's Sers.
        Cmb_gm000.SelectedIndex = 0
    End Sub

    Private Sub Set_Cmb_HL()
        Cmb_gm001.Items.Clear()
        Cmb_gm001.Items.Add("全幅方向")
        Cmb_gm001.Items.Add("全長方向")
        ' Item indexes 0 and 1 are also the indexes into TKh and TK_leng used for the grid and for
        ' reversing. Selecting 0 raises SelectedIndexChanged, which fills GridofTKLst and draws.
        Cmb_gm001.SelectedIndex = 0

    End Sub

    Private Sub Bt_gm0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0.Click
        ' Steps to the previous direction and stops at 0; a changed index raises the combo's
        ' SelectedIndexChanged, which saves and reloads the grid.
        CmbNum1 = CmbNum1 - 1
        If CmbNum1 < 0 Then CmbNum1 = 0
        Cmb_gm001.SelectedIndex = CmbNum1
    End Sub

    Private Sub Bt_gm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm1.Click
        ' Steps to the next direction and stops at the last item: with two items, pressing at
        ' index 1 gives 2, which is clamped back to 1.
        CmbNum1 = CmbNum1 + 1
        If CmbNum1 >= Cmb_gm001.Items.Count - 1 Then CmbNum1 = Cmb_gm001.Items.Count - 1
        Cmb_gm001.SelectedIndex = CmbNum1
    End Sub

    Private Sub Bt_Rvs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Rvs.Click
        Dim xx, ii, zz As Integer
        Dim ddx(20), dpp(20) As Double      '' 支点間距離、荷重
        ' Reverses the load list of the direction shown, mirroring each position about the middle
        ' of that direction's length TK_leng(ii).
        ii = Cmb_gm001.SelectedIndex
        '' Gridに入っているデータを取得する
        Call Get_Data_TK()
        '' データの左右反転
        For xx = 1 To Blgdata.TK(TKN).TKh(ii).Ns
            ' The list is copied to local arrays first because the loop below overwrites DDx and
            ' Dpp in place; the local arrays use elements 1 to 20, matching the 20 grid rows.
            ddx(xx) = Blgdata.TK(TKN).TKh(ii).DDx(xx)
            dpp(xx) = Blgdata.TK(TKN).TKh(ii).Dpp(xx)
        Next
        ' zz counts down, so element xx takes element Ns + 1 - xx. Example with TK_leng 10 and
        ' positions 1, 4 and 9: the new positions are 10 - 9 = 1, 10 - 4 = 6 and 10 - 1 = 9, and
        ' the loads swap order the same way, so an ascending list stays ascending.
        zz = Blgdata.TK(TKN).TKh(ii).Ns
        For xx = 1 To Blgdata.TK(TKN).TKh(ii).Ns
            zz = zz - 1
            Blgdata.TK(TKN).TKh(ii).DDx(xx) = Blgdata.TK(TKN).TK_leng(ii) - ddx(zz + 1)
            Blgdata.TK(TKN).TKh(ii).Dpp(xx) = dpp(zz + 1)
        Next
        '' Gridにデータをセットする
        Set_Data_TK()
        ' Redraws the current tab from the refilled controls, because the diagrams read the grids
        ' and text boxes rather than the stored entry.
        If Tab_C001.SelectedIndex = 0 Then
            Call Draw_TK_P(0, 0)
            Call Draw_TK_P(0, 1)
        Else
            Call Draw_TK_H(0)
        End If
    End Sub

    ''' <summary>
    ''' Both tabs share this handler. Files not ending in ".TKH" go to the TKD reader. The controls
    ''' are stored into the entry first, as 書込 does, so a .TKD file, which holds one direction,
    ''' keeps the rest of what is shown. The record left in CTK replaces the entry, and the controls
    ''' are refilled from it.
    ''' </summary>
    Private Sub Bt_Read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Read1.Click, Bt_Read0.Click
        '   荷重データを読み込む
        Dim FNAME As String = ""
        With OpenFileDialog1
            .FileName = ""
            ' Both extensions are offered, and the choice of reader below depends only on the
            ' extension of the chosen name.
            .Filter = "荷重データ(*.TKH)|*.TKH|荷重データ(*.TKD)|*.TKD"
            .InitialDirectory = PCJ_TKDT
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            FNAME = OpenFileDialog1.FileName
            Call Get_Data_TK()
            ' Mid from Len - 3 takes the last four characters, and UCase makes ".tkh" match as
            ' well.
            If UCase(Mid(FNAME, Len(FNAME) - 3)) = ".TKH" Then
                Call Open_TK_Data(FNAME)
            Else
                Call Open_TK_Data_TKD(FNAME)
            End If
            Blgdata.TK(TKN) = CTK
            Call Set_Data_TK()
            If Tab_C001.SelectedIndex = 0 Then
                Call Draw_TK_P(0, 0)
                Call Draw_TK_P(0, 1)
            Else
                Call Draw_TK_H(0)
            End If
        End If
    End Sub

    Private Sub Bt_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Save1.Click, Bt_Save0.Click
        Dim FNAME As String = ""
        With SaveFileDialog1
            .FileName = ""
            ' Only .TKH is offered for writing, although .TKD files can be read.
            .Filter = "荷重データ(*.TKH)|*.TKH"
            .InitialDirectory = PCJ_TKDT
        End With
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            FNAME = SaveFileDialog1.FileName
            ' The controls are stored into the entry first so the file holds what is on screen;
            ' then CTK is sized with Redim_TK_Data, takes the entry, and Save_TK_Data writes it to
            ' the chosen path.
            Call Get_Data_TK()
            Call Redim_TK_Data(CTK)
            CTK = Blgdata.TK(TKN)
            Call Save_TK_Data(FNAME)
        End If
    End Sub

    Private Sub Bt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_OK1.Click, Bt_OK0.Click
        '' Gridに入っているデータを取得する
        Call Get_Data_TK()
        '' Check Data
        If Blgdata.TK(TKN).Name = "" Then
            MsgBox("名称を入力して下さい", MsgBoxStyle.Exclamation, "注意") : Exit Sub
        End If
        ' The controls are already stored before these checks, so a failed check keeps the edits
        ' in the entry and leaves the form open. Loads on the support beam are required only while
        ' the check box is off (sw_CalB 0).
        If Blgdata.TK(TKN).sw_CalB = 0 Then
            If Blgdata.TK(TKN).TKh(0).Ns = 0 And Blgdata.TK(TKN).TKh(1).Ns = 0 Then
                MsgBox("受梁における作用荷重を入力して下さい", MsgBoxStyle.Exclamation, "注意") : Exit Sub
            End If
        End If
        ' At least one of the two part lists must have a row, whatever the check box says.
        If Blgdata.TK(TKN).TKp(0).Ns = 0 And Blgdata.TK(TKN).TKp(1).Ns = 0 Then
            MsgBox("主桁における作用荷重及び作用位置を入力して下さい", MsgBoxStyle.Exclamation, "注意") : Exit Sub
        End If
        ' After the checks pass, frmMain refreshes its grid, list and button state from the data
        ' before this form closes.
        frmMain.Set_Grid_TKList_Data(frmMain.GridofTKList)
        frmMain.Set_TKList_Data(frmMain.List_gm0600)
        frmMain.Set_Bt_gm0610_Enabled()
        Me.Close()
    End Sub

    Private Sub Bt_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Cancel1.Click, Bt_Cancel0.Click
        ' A TKN above TKNum is an entry added past the stored count: it is dropped by shrinking
        ' the array and moving TKN back by one. Otherwise the entry and TKD are handed to
        ' Copy_to_TK; the two remaining branches make the same call.
        If TKN > Blgdata.TKNum Then
            TKN = TKN - 1
            ReDim Preserve Blgdata.TK(TKN)
        ElseIf TKN = Blgdata.TKNum Then
            Call Copy_to_TK(Blgdata.TK(TKN), TKD)
        Else
            Call Copy_to_TK(Blgdata.TK(TKN), TKD)
        End If
        Me.Close()
    End Sub

    Private Sub Draw_TK_H(ByVal n As Integer)
        ' The scale routine must run first, because it sets xmin, xmax, zscl and Csy for
        ' Draw_TK_H_Dat. A nonzero n adds the highlight for the cell in qGyo and qRet.
        Draw_TK_H_Scl(Pic_gmh)
        '   荷重データ
        Draw_TK_H_Dat(Pic_bmh, GridofTKLst, n)
    End Sub

    Private Sub Draw_TK_H_Scl(ByVal Pic_gm As PictureBox)
        Dim dx, dy, zdx, zdy As Integer
        Dim dsx, dsy As Double

        zxmin = Pic_gm.ClientRectangle.Left
        zxmax = Pic_gm.ClientRectangle.Width
        zymin = Pic_gm.ClientRectangle.Top
        zymax = Pic_gm.ClientRectangle.Height
        '   座標軸の中心を求める
        Csx = Pic_gm.ClientRectangle.Width / 2
        Csy = Pic_gm.ClientRectangle.Height / 2
        '   座標値の範囲を決める
        Dim h, L, hl As Double
        ' Only the horizontal range is fitted: the span runs 2 m beyond both ends of the longer of
        ' the two lengths. Example: a 500-pixel box with lengths 3 and 8 gives xmin -2, xmax 10,
        ' dx 12 and zscl = 500 / 12.
        h = Val(Txt_gm001.Text)
        L = Val(Txt_gm002.Text)
        If h > L Then
            hl = h
        Else
            hl = L
        End If
        xmin = -2
        xmax = hl + 2
        '   1(m)あたりのピッチ数を求める
        zdx = zxmax - zxmin
        ' dx is an Integer, so a fractional span is rounded, and the recentring below then sets
        ' xmin and xmax to the width the box covers at that scale. Example: a longer length of 6.5
        ' gives a span of 10.5, rounded half-to-even to 10, and a final range of -1.75 to 8.25
        ' around the centre 3.25.
        dx = xmax - xmin
        zscl = zdx / dx
        '
        dsx = (xmin + xmax) / 2
        dsy = (ymin + ymax) / 2
        xmin = dsx - zdx / zscl / 2
        xmax = dsx + zdx / zscl / 2
    End Sub

    Private Sub Draw_TK_H_Dat(ByVal Pic_bm As Graphics, ByVal Grid As AEC_GRID, ByVal n As Integer)
        Dim xx, ii, zz As Integer
        Dim xxx(), ppp(), Xd(), Pd() As Double
        Dim Ttij As Double, ttij2 As Double, rr As Double, rl As Double
        Dim Rsmp As Double = 0, xs As Double, ys As Double
        Dim My_Font As New Font("ＭＳ Ｐゴシック", 14)
        Dim md_Font As New Font("ＭＳ Ｐゴシック", 12)
        Dim sm_Font As New Font("ＭＳ Ｐゴシック", 09)
        ' Each call starts from a black background, so nothing from an earlier draw remains.
        Pic_bm.Clear(Color.Black)
        Dim x1, x2, y1, y2, yz As Integer
        Dim lr As Double, rmax As Double, ll As Double, lmax As Double
        ' The lengths come from tab 1's boxes, not from the stored entry, so unsaved edits are
        ' shown; with both lengths 0 nothing is drawn beyond the cleared background.
        lr = Val(Txt_gm001.Text) : ll = Val(Txt_gm002.Text)
        If lr = 0 And ll = 0 Then My_Font.Dispose() : md_Font.Dispose() : sm_Font.Dispose() : Exit Sub
        If lr > ll Then lmax = lr Else lmax = ll
        ii = Cmb_gm001.SelectedIndex

        ' Direction 0 draws the 全幅 span with length Txt_gm001, and any other index the 全長 span
        ' with Txt_gm002.
        Select Case ii
            Case 0
                Moji = "移動荷重－前面" : Longes = Len(Moji)
                Pic_bm.DrawString(Moji, My_Font, Brushes.White, 10, 10)
                Moji = "全幅"
                xs = lr
            Case Else
                Moji = "移動荷重－側面" : Longes = Len(Moji)
                Pic_bm.DrawString(Moji, My_Font, Brushes.White, 10, 10)
                Moji = "全長"
                xs = ll
        End Select
        ' rmax shifts the shown span so it sits centred within the longer length. Example: 全幅 2.5
        ' and 全長 8 give rl 1.25, rr 4 and rmax 2.75, so the 全幅 span is drawn from 2.75 to 5.25
        ' around the middle at 4.
        rl = xs / 2
        rr = lmax / 2
        rmax = rr - rl

        ' Positions and loads come straight from the grid, and counting stops at the first blank
        ' position cell.
        zz = 0
        For xx = 0 To Grid.RowCount - 1
            If Grid.Rows(xx).Cells(0).Value = "" Then Exit For
            zz = zz + 1
        Next
        ReDim Xd(zz) : ReDim Pd(zz)
        For xx = 0 To zz - 1
            Xd(xx + 1) = Val(Grid.Rows(xx).Cells(0).Value) : Pd(xx + 1) = Val(Grid.Rows(xx).Cells(1).Value)
        Next
        '   荷重の位置を求める
        Rsmp = (0) + rmax : xs = xs + rmax
        ' Metres map to pixels as Int((value - xmin) * zscl); the dimension line sits 63 pixels
        ' above the vertical centre Csy.
        x1 = Int((Rsmp - xmin) * zscl) : x2 = Int((xs - xmin) * zscl)
        Pic_bm.DrawLine(Pens.White, x1, Csy - 63, x2, Csy - 63)
        yz = Csy - 63
        y1 = yz : y2 = yz
        Pic_bm.DrawLine(Pens.White, x1, y1 - 10, x1, y1 - 30)
        Pic_bm.DrawLine(Pens.White, x2, y2 - 10, x2, y2 - 30)
        Pic_bm.DrawLine(Pens.White, x1, y1 - 25, x2, y2 - 25)
        Pic_bm.DrawLine(Pens.White, x1, y1 - 25, x1 + ay, y1 - 25 + ax)
        Pic_bm.DrawLine(Pens.White, x1, y1 - 25, x1 + ay, y1 - 25 - ax)
        Pic_bm.DrawLine(Pens.White, x2, y2 - 25, x2 - ay, y2 - 25 + ax)
        Pic_bm.DrawLine(Pens.White, x2, y2 - 25, x2 - ay, y2 - 25 - ax)
        Longes = Len(Moji)
        ' The label is moved left from the span's midpoint by 9 pixels per character to sit
        ' roughly centred; 全幅 has 2 characters, so it moves 18 pixels.
        Pic_bm.DrawString(Moji, md_Font, Brushes.White, (x1 + x2) / 2 - Longes * 9, y1 - 25 - 18)

        ' Each load is a cyan line from the dimension line down to 117 pixels below the centre,
        ' with the arrowhead at its lower end.
        For xx = 1 To zz
            Rsmp = Xd(xx) + rmax
            x1 = Int((Rsmp - xmin) * zscl) : x2 = x1
            y1 = Csy - 63 : y2 = Csy + 117
            Pic_bm.DrawLine(Pens.Cyan, x1, y1, x2, y2)
            Pic_bm.DrawLine(Pens.Cyan, x2, y2, x2 + ax, y2 - ay)
            Pic_bm.DrawLine(Pens.Cyan, x2, y2, x2 - ax, y2 - ay)
        Next
        ' The highlight reads row qGyo straight from the grid: column 0 adds a green dimension
        ' from the span start to that row's position, and column 1 a green arrow at that row's
        ' position.
        If n Then
            Select Case qRet
                Case 0
                    Rsmp = (0) + rmax
                    xs = Val(Grid.Rows(qGyo).Cells(qRet).Value) + rmax
                    x1 = Int((Rsmp - xmin) * zscl) : x2 = Int((xs - xmin) * zscl)
                    y1 = Csy + 63
                    y2 = y1
                    Pic_bm.DrawLine(Pens.LightGreen, x1, y1 + 3, x1, y1 - 3)
                    Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x2, y2)
                    Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x1 + ay, y1 + ax)
                    Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x1 + ay, y1 - ax)
                    Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 - ay, y2 + ax)
                    Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 - ay, y2 - ax)
                    Moji = "作用位置" : Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, sm_Font, Brushes.LightGreen, (x1 + x2) / 2 - Longes * 9, y1 - 3 - 12)
                Case 1
                    Rsmp = Val(Grid.Rows(qGyo).Cells(0).Value) + rmax
                    x1 = Int((Rsmp - xmin) * zscl)
                    y1 = Csy - 63 : y2 = Csy + 117
                    x2 = x1
                    Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x2, y2)
                    Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 + ax, y2 - ay)
                    Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 - ax, y2 - ay)
                    Moji = "作用荷重"
                    Pic_bm.DrawString(Moji, sm_Font, Brushes.LightGreen, x1 + 3, (y1 + y2) / 2 - 6)
            End Select
        End If

        ' Invalidate makes the box repaint from its updated bitmap; the fonts are made on each
        ' call and released both here and on the early exit.
        Pic_gmh00.Invalidate()
        My_Font.Dispose() : md_Font.Dispose() : sm_Font.Dispose()
    End Sub

    ''' <summary>
    ''' Index picks the picture, its Graphics and its grid, and the scale is set before drawing; a
    ''' nonzero p adds the highlight for the cell in qGyo and qRet.
    ''' </summary>
    Private Sub Draw_TK_P(ByVal p As Integer, ByVal Index As Integer)
        '   荷重データ
        Draw_TK_P_Scl(Pic_gm(Index), Index)
        '   荷重データ
        Draw_TK_P_Dat(Pic_bm(Index), GridofTKp(Index), p, Index)
    End Sub

    Private Sub Draw_TK_P_Scl(ByVal Pic_gm As PictureBox, ByVal Index As Integer)
        Dim dx, dy As Integer
        Dim zdx, zdy As Integer
        Dim ax, ay As Double

        zxmin = Pic_gm.ClientRectangle.Left
        zxmax = Pic_gm.ClientRectangle.Width
        zymin = Pic_gm.ClientRectangle.Top
        zymax = Pic_gm.ClientRectangle.Height
        '   座標軸の中心を求める
        Csx = Pic_gm.ClientRectangle.Width / 2
        Csy = Pic_gm.ClientRectangle.Height / 2
        '   座標値の範囲を決める
        Dim L As Double
        ' Index 0 fits Txt_gm004 and index 1 Txt_gm005, both from tab 0's boxes, with 2 m on
        ' either side and a fixed vertical range of -1 to 1.
        If Index = 0 Then
            L = Val(Txt_gm004.Text)
        Else
            L = Val(Txt_gm005.Text)
        End If
        xmin = -2
        xmax = L + 2
        ymin = -1
        ymax = 1
        '   1(m)あたりのピッチ数を求める
        zdx = zxmax - zxmin
        dx = xmax - xmin
        zdy = zymax - zymin
        dy = ymax - ymin
        ax = zdx / dx
        ay = zdy / dy
        ' The smaller pixels-per-metre ratio is used so that both ranges fit. Example: a 400 by
        ' 200 box with length 6 gives ax 400 / 10 = 40 and ay 200 / 2 = 100, so zscl is 40, and
        ' recentring gives x from -2 to 8 and y from -2.5 to 2.5.
        If ax < ay Then
            zscl = ax
        Else
            zscl = ay
        End If
        '
        ax = (xmin + xmax) / 2
        ay = (ymin + ymax) / 2
        xmin = ax - zdx / zscl / 2
        xmax = ax + zdx / zscl / 2
        ymin = ay - zdy / zscl / 2
        ymax = ay + zdy / zscl / 2
    End Sub

    Private Sub Draw_TK_P_Dat(ByVal Pic_bm As Graphics, ByVal Grid As AEC_GRID, ByVal p As Integer, ByVal Index As Integer)
        Dim xx, ii, yy, zz As Integer
        Dim xxx(), ppp() As Double
        Dim Tkx As Double, Tky As Double, tkx1 As Double, tky1 As Double
        Dim Rsmp As Double = 0, xx1 As Double, xx2 As Double, lll As Double
        Dim My_Font As New Font("ＭＳ Ｐゴシック", 14)
        Dim md_Font As New Font("ＭＳ Ｐゴシック", 12)
        Dim sm_Font As New Font("ＭＳ Ｐゴシック", 09)
        Pic_bm.Clear(Color.Black)
        Dim x1, x2, y1, y2 As Integer
        Dim ll As Double
        ' Index 0 draws 全幅 with Txt_gm004 and index 1 draws 全長 with Txt_gm005; a length of 0 draws
        ' nothing beyond the cleared background.
        If Index = 0 Then
            Moji = "全幅"
            ll = Val(Txt_gm004.Text)
        Else
            Moji = "全長"
            ll = Val(Txt_gm005.Text)
        End If

        If ll = 0 Then My_Font.Dispose() : md_Font.Dispose() : sm_Font.Dispose() : Exit Sub

        '   支点ラインを描く
        xx1 = 0 : tky1 = 0
        xx2 = ll : Tky = 0
        x1 = Int((xx1 - xmin) * zscl) : y1 = Int((ymax - tky1) * zscl)
        x2 = Int((xx2 - xmin) * zscl) : y2 = Int((ymax - Tky) * zscl)
        Pic_bm.DrawLine(Pens.White, x1, y1, x2, y2)
        Pic_bm.DrawLine(Pens.White, x1, y1 - 10, x1, y1 - 30)
        Pic_bm.DrawLine(Pens.White, x2, y2 - 10, x2, y2 - 30)
        Pic_bm.DrawLine(Pens.White, x1, y1 - 25, x2, y2 - 25)
        Pic_bm.DrawLine(Pens.White, x1, y1 - 25, x1 + ay, y1 - 25 + ax)
        Pic_bm.DrawLine(Pens.White, x1, y1 - 25, x1 + ay, y1 - 25 - ax)
        Pic_bm.DrawLine(Pens.White, x2, y2 - 25, x2 - ay, y2 - 25 + ax)
        Pic_bm.DrawLine(Pens.White, x2, y2 - 25, x2 - ay, y2 - 25 - ax)
        Longes = Len(Moji)
        Pic_bm.DrawString(Moji, md_Font, Brushes.White, (x1 + x2) / 2 - Longes * 9, y1 - 25 - 18)

        Select Case Index
            Case 0
                Moji = "移動荷重－前面" : Longes = Len(Moji)
                Pic_bm.DrawString(Moji, My_Font, Brushes.White, 10, 10)
                ll = Val(Txt_gm004.Text)

                zz = 0
                For xx = 0 To Grid.RowCount - 1
                    If Grid.Rows(xx).Cells(0).Value = "" Then Exit For
                    zz = zz + 1
                Next
                ReDim xxx(zz) : ReDim ppp(zz)
                For xx = 0 To zz - 1
                    xxx(xx + 1) = Val(Grid.Rows(xx).Cells(0).Value)
                Next
                For xx = 1 To zz
                    Rsmp = xxx(xx)
                    x1 = Int((Rsmp - xmin) * zscl)
                    y2 = y1 + 100
                    Pic_bm.DrawLine(Pens.White, x1, y1, x1, y2)
                    Pic_bm.DrawLine(Pens.White, x1, y1, x1, y2)
                Next
            Case 1
                Moji = "移動荷重－側面" : Longes = Len(Moji)
                Pic_bm.DrawString(Moji, My_Font, Brushes.White, 10, 10)
                ll = Val(Txt_gm005.Text)

                zz = 0
                For xx = 0 To Grid.RowCount - 1
                    If Grid.Rows(xx).Cells(0).Value = "" Then Exit For
                    zz = zz + 1
                Next
                ReDim xxx(zz) : ReDim ppp(zz)
                For xx = 0 To zz - 1
                    xxx(xx + 1) = Val(Grid.Rows(xx).Cells(0).Value) : ppp(xx + 1) = Val(Grid.Rows(xx).Cells(1).Value)
                Next

                '   支点ラインを描く
                xx1 = 0 : tky1 = 0
                xx2 = 0 : Tky = 0
                Rsmp = 0 : xx2 = ll

                x1 = Int((Rsmp - xmin) * zscl) : y1 = Int((ymax - tky1) * zscl)
                x2 = Int((xx2 - xmin) * zscl) : y2 = Int((ymax - Tky) * zscl)
                y2 = y2 + 100
                For xx = 1 To zz
                    Rsmp = xxx(xx)
                    x1 = Int((Rsmp - xmin) * zscl)
                    Pic_bm.DrawLine(Pens.Cyan, x1, y1, x1, y2)
                    Pic_bm.DrawLine(Pens.Cyan, x1, y2, x1 + ax, y2 - ay)
                    Pic_bm.DrawLine(Pens.Cyan, x1, y2, x1 - ax, y2 - ay)
                Next
        End Select

        ' With p nonzero, a selected position cell adds a green dimension from 0 to that row's
        ' position, halfway down the arrows: for a base line at 100 and arrows to 200 it sits at
        ' 150. In grid 1 a selected load cell adds a green arrow at that row's position, and grid
        ' 0 has no highlight for column 1.
        If p Then
            Select Case Index
                Case 0
                    Select Case qRet
                        Case 0
                            Rsmp = (0)
                            xx2 = Val(Grid.Rows(qGyo).Cells(0).Value)
                            x1 = Int((Rsmp - xmin) * zscl) : x2 = Int((xx2 - xmin) * zscl)
                            y1 = (y1 + y2) / 2 : y2 = y1
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1 + 3, x1, y1 - 3)
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x2, y2)
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x1 + ay, y1 + ax)
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x1 + ay, y1 - ax)
                            Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 - ay, y2 + ax)
                            Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 - ay, y2 - ax)
                            Moji = "作用位置" : Longes = Len(Moji)
                            Pic_bm.DrawString(Moji, sm_Font, Brushes.LightGreen, (x1 + x2) / 2 - Longes * 9, y1 - 3 - 12)
                        Case 1

                    End Select

                Case 1
                    Select Case qRet
                        Case 0
                            Rsmp = (0)
                            xx2 = Val(Grid.Rows(qGyo).Cells(qRet).Value)
                            x1 = Int((Rsmp - xmin) * zscl) : x2 = Int((xx2 - xmin) * zscl)
                            y1 = (y1 + y2) / 2 : y2 = y1
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1 + 3, x1, y1 - 3)
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x2, y2)
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x1 + ay, y1 + ax)
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x1 + ay, y1 - ax)
                            Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 - ay, y2 + ax)
                            Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 - ay, y2 - ax)
                            Moji = "作用位置" : Longes = Len(Moji)
                            Pic_bm.DrawString(Moji, sm_Font, Brushes.LightGreen, (x1 + x2) / 2 - Longes * 9, y1 - 3 - 12)
                        Case 1
                            Rsmp = Val(Grid.Rows(qGyo).Cells(0).Value)
                            x1 = Int((Rsmp - xmin) * zscl) : x2 = x1
                            Pic_bm.DrawLine(Pens.LightGreen, x1, y1, x2, y2)
                            Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 + ax, y2 - ay)
                            Pic_bm.DrawLine(Pens.LightGreen, x2, y2, x2 - ax, y2 - ay)
                            Moji = "作用荷重"
                            Pic_bm.DrawString(Moji, sm_Font, Brushes.LightGreen, x1 + 3, (y1 + y2) / 2 - 6)
                    End Select

            End Select
        End If
        ' Repaints the picture box of this index from its bitmap and releases the fonts made for
        ' this call.
        Pic_gm(Index).Invalidate()
        My_Font.Dispose() : md_Font.Dispose() : sm_Font.Dispose()
    End Sub

    Private Sub Cmb_gm001_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm001.Enter
        Dim xx As Integer
        ' Entering the direction combo brings back the drawn diagram in place of the explanatory
        ' pictures.
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
    End Sub

    Private Sub Cmb_gm001_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_gm001.SelectedIndexChanged
        ' Moji holds the new item text, while TKMoji still holds the text shown before the change
        ' and is empty only before the first selection at load.
        Moji = Cmb_gm001.Text
        If TKMoji <> "" Then
            ' The grid is saved to the old direction's list before the new list is loaded into it;
            ' without this, edits made in the grid would be lost on switching.
            If Moji <> TKMoji Then
                Dim ii As Integer = Cmb_gm001.SelectedIndex
                Get_GridofTK_Data(GridofTKLst, -1)
            End If
        End If
        ' TKMoji is updated only after the grid is refilled, so the next change saves to the list
        ' now shown.
        Call Set_GridofTK_Data(GridofTKLst, -1) : TKMoji = Moji
        If Tab_C001.SelectedIndex = 0 Then
            Call Draw_TK_P(0, 0)
            Call Draw_TK_P(0, 1)
        Else
            Call Draw_TK_H(0)
        End If
    End Sub

    Private Sub Txt_gm001_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                    Txt_gm001.Enter, Txt_gm002.Enter
        Dim xx As Integer
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
    End Sub

    Private Sub Txt_gm001_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                    Txt_gm001.Leave, Txt_gm002.Leave, Txt_gm004.Leave, Txt_gm005.Leave
        ' A non-numeric entry is reported and replaced by 0 before formatting, and then the
        ' current tab is redrawn so the diagrams follow the new length. Txt_gm000_Leave also
        ' handles these boxes and formats them to three decimals too.
        If IsNumeric(sender.Text) = False Then
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意") : sender.Text = "0"
        End If
        sender.text = Format(Val(sender.text), "##0.000")
        If Tab_C001.SelectedIndex = 0 Then
            Call Draw_TK_P(0, 0)
            Call Draw_TK_P(0, 1)
        Else
            Call Draw_TK_H(0)
        End If
    End Sub

    Private Sub GridofTKLst_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofTKLst.CellContentClick
        ' CellContentClick and CellEnter both record the cell and redraw with its highlight.
        qGyo = GridofTKLst.CurrentCell.RowIndex : qRet = GridofTKLst.CurrentCell.ColumnIndex
        Call Draw_TK_H(1)
    End Sub

    Private Sub GridofTKLst_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofTKLst.CellEndEdit
        ' Checks the cell recorded in qGyo and qRet by CellEnter, not the indexes in the event; a
        ' non-numeric or negative value is reported and replaced by 0.000.
        If IsNumeric(GridofTKLst.Rows(qGyo).Cells(qRet).Value) = False Then
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意") : GridofTKLst.Rows(qGyo).Cells(qRet).Value = Format(0, "0.000")
            Exit Sub
        End If
        If Val(GridofTKLst.Rows(qGyo).Cells(qRet).Value) < 0 Then
            MsgBox("負の値は入力できません", MsgBoxStyle.Exclamation, "注意") : GridofTKLst.Rows(qGyo).Cells(qRet).Value = Format(0, "0.000")
            Exit Sub
        End If
    End Sub

    Private Sub GridofTKLst_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofTKLst.CellEnter
        qGyo = GridofTKLst.CurrentCell.RowIndex : qRet = GridofTKLst.CurrentCell.ColumnIndex
        Call Draw_TK_H(1)
    End Sub

    Private Sub GridofTKLst_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridofTKLst.Enter
        Dim xx As Integer
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
    End Sub

    Private Sub GridofTKLst_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofTKLst.Leave
        ' Leaving the grid redraws the diagram without the highlight.
        Call Draw_TK_H(0)
    End Sub

    Private Sub Tab_C001_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_C001.SelectedIndexChanged

        ' Copies the values from the text boxes of the tab just left into those of the tab now
        ' shown, so both sets agree before the new tab's diagrams are drawn from them.
        If Tab_C001.SelectedIndex = 0 Then
            Txt_gm003.Text = Txt_gm000.Text
            Txt_gm004.Text = Txt_gm001.Text
            Txt_gm005.Text = Txt_gm002.Text
            Txt_gm010.Text = Txt_gm006.Text
            Txt_gm011.Text = Txt_gm007.Text
            Txt_gm012.Text = Txt_gm008.Text
            Txt_gm013.Text = Txt_gm009.Text
            Call Draw_TK_P(0, 0)
            Call Draw_TK_P(0, 1)
        Else
            Txt_gm000.Text = Txt_gm003.Text
            Txt_gm001.Text = Txt_gm004.Text
            Txt_gm002.Text = Txt_gm005.Text
            Txt_gm006.Text = Txt_gm010.Text
            Txt_gm007.Text = Txt_gm011.Text
            Txt_gm008.Text = Txt_gm012.Text
            Txt_gm009.Text = Txt_gm013.Text
            Call Draw_TK_H(0)
        End If

    End Sub

    Private Sub GridofTKLpc00_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
                    GridofTKLpc00.CellContentClick, GridofTKLpc01.CellContentClick

        ' The grid index comes from the control name: characters 12 and 13 of GridofTKLpc00 or
        ' GridofTKLpc01 are "00" or "01", which gives 0 or 1.
        Dim ii As Integer = Val(Mid(sender.name, 12, 2))
        qGyo = GridofTKp(ii).CurrentCell.RowIndex : qRet = GridofTKp(ii).CurrentCell.ColumnIndex
        Call Draw_TK_P(1, ii)
    End Sub

    Private Sub GridofTKLpc00_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
                    GridofTKLpc00.CellEnter, GridofTKLpc01.CellEnter

        Dim ii As Integer = Val(Mid(sender.name, 12, 2))
        qGyo = GridofTKp(ii).CurrentCell.RowIndex : qRet = GridofTKp(ii).CurrentCell.ColumnIndex
        Call Draw_TK_P(1, ii)
    End Sub

    Private Sub GridofTKLpc00_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofTKLpc00.Leave, GridofTKLpc01.Leave
        Dim ii As Integer = Val(Mid(sender.name, 12, 2))
        ' Leaving a part grid redraws its picture without the highlight.
        Call Draw_TK_P(0, ii)
    End Sub

    Private Sub Bt_RvsPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_RvsPC.Click
        Dim xx, ii, zz As Integer
        Dim ddx(20), dpp(20) As Double      '' 支点間距離、荷重
        ' Uses the same reversal as Bt_Rvs, but only on the 全長 part list TKp(1), mirrored about
        ' TK_leng(1); TKp(0) is left unchanged.
        ii = 1
        '' Gridに入っているデータを取得する
        Call Get_Data_TK()
        '' データの左右反転
        For xx = 1 To Blgdata.TK(TKN).TKp(ii).Ns
            ddx(xx) = Blgdata.TK(TKN).TKp(ii).DDx(xx)
            dpp(xx) = Blgdata.TK(TKN).TKp(ii).Dpp(xx)
        Next
        zz = Blgdata.TK(TKN).TKp(ii).Ns
        For xx = 1 To Blgdata.TK(TKN).TKp(ii).Ns
            zz = zz - 1
            Blgdata.TK(TKN).TKp(ii).DDx(xx) = Blgdata.TK(TKN).TK_leng(ii) - ddx(zz + 1)
            Blgdata.TK(TKN).TKp(ii).Dpp(xx) = dpp(zz + 1)
        Next
        '' Gridにデータをセットする
        Set_Data_TK()
        If Tab_C001.SelectedIndex = 0 Then
            Call Draw_TK_P(0, 0)
            Call Draw_TK_P(0, 1)
        Else
            Call Draw_TK_H(0)
        End If
    End Sub

    ''' <summary>
    ''' The event handler and the overload without parameters share one body, so Load can apply the
    ''' state without an event.
    ''' </summary>
    Private Sub Chk_gm00_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_gm00.CheckedChanged
        '   主桁検討あり、なしの場合
        Call Chk_gm00_CheckedChanged()
    End Sub

    Private Sub Chk_gm00_CheckedChanged()
        '   主桁検討あり、なしの場合
        GroupBox5.Enabled = Chk_gm00.Checked
        GroupBox6.Enabled = Chk_gm00.Checked
    End Sub

    Private Sub GridofTKLst_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofTKLst.MouseEnter
        Dim xx As Integer
        ' Pointing at the grid or GroupBox1 brings back the drawn diagram.
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
    End Sub

    Private Sub GroupBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.MouseEnter
        Dim xx As Integer
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
    End Sub

    Private Sub GroupBox6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox6.MouseEnter
        Dim xx, zz As Integer
        ' Picks the explanatory picture for sw_TKptnB: Op_gm(0) gives picture 3 and Op_gm(1)
        ' picture 4, and the drawn diagram is hidden while it shows.
        If Op_gm(0).Checked Then
            zz = 3
        ElseIf Op_gm(1).Checked Then
            zz = 4
        End If
        Pic_gmE(zz).Visible = True
        For xx = 0 To 4
            If xx <> zz Then Pic_gmE(xx).Visible = False
        Next
        Pic_gmh.Visible = False
    End Sub

    Private Sub GroupBox5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox5.MouseEnter
        Dim xx, zz As Integer
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
        ' Picks the picture for sw_EKptnB: Op_gm(2), Op_gm(3) and Op_gm(4) give pictures 0, 1 and
        ' 2.
        If Op_gm(2).Checked Then
            zz = 0
        ElseIf Op_gm(3).Checked Then
            zz = 1
        ElseIf Op_gm(4).Checked Then
            zz = 2
        End If
        Pic_gmE(zz).Visible = True
        For xx = 0 To 4
            If xx <> zz Then Pic_gmE(xx).Visible = False
        Next
        Pic_gmh.Visible = False
    End Sub

    Private Sub Op_gm000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Op_gm000.CheckedChanged, Op_gm001.CheckedChanged
        Dim xx, ii As Integer
        ' The button index is the number after "Op_gm", so Op_gm001 gives 1. The unchecked half of
        ' each switch returns at once, and nothing is shown while GroupBox6 is disabled.
        ii = Val(Mid(sender.name, 6))
        If Op_gm(ii).Checked = False Then Exit Sub
        If GroupBox6.Enabled = False Then Exit Sub
        Dim zz As Integer
        If Op_gm(0).Checked Then
            zz = 3
        ElseIf Op_gm(1).Checked Then
            zz = 4
        End If
        Pic_gmE(zz).Visible = True
        For xx = 0 To 4
            If xx <> zz Then Pic_gmE(xx).Visible = False
        Next
        Pic_gmh.Visible = False
    End Sub

    Private Sub Op_gm002_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                    Op_gm002.CheckedChanged, Op_gm003.CheckedChanged, Op_gm004.CheckedChanged

        Dim xx, ii As Integer
        ' Same rule for the second group: only the newly checked button acts, and only while
        ' GroupBox5 is enabled.
        ii = Val(Mid(sender.name, 6))
        If Op_gm(ii).Checked = False Then Exit Sub
        If GroupBox5.Enabled = False Then Exit Sub
        Dim zz As Integer
        If Op_gm(2).Checked Then
            zz = 0
        ElseIf Op_gm(3).Checked Then
            zz = 1
        ElseIf Op_gm(4).Checked Then
            zz = 2
        End If
        Pic_gmE(zz).Visible = True
        For xx = 0 To 4
            If xx <> zz Then Pic_gmE(xx).Visible = False
        Next
        Pic_gmh.Visible = False
    End Sub

    Private Sub Bt_gm0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0.Enter
        Dim xx As Integer
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
    End Sub

    Private Sub Bt_gm1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm1.Enter
        Dim xx As Integer
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
    End Sub

    Private Sub Bt_Rvs_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Rvs.Enter
        Dim xx As Integer
        Pic_gmh.Visible = True
        For xx = 0 To 4
            Pic_gmE(xx).Visible = False
        Next
    End Sub

    Private Sub Op_gm000_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm000.Enter, Op_gm001.Enter
        Dim xx, ii As Integer
        ' When a button takes focus, shows the same picture as the CheckedChanged handler, unless
        ' its group is disabled.
        ii = Val(Mid(sender.name, 6))
        If GroupBox6.Enabled = False Then Exit Sub
        Dim zz As Integer
        If Op_gm(0).Checked Then
            zz = 3
        ElseIf Op_gm(1).Checked Then
            zz = 4
        End If
        Pic_gmE(zz).Visible = True
        For xx = 0 To 4
            If xx <> zz Then Pic_gmE(xx).Visible = False
        Next
        Pic_gmh.Visible = False
    End Sub

    Private Sub Op_gm002_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                    Op_gm002.Enter, Op_gm003.Enter, Op_gm004.Enter
        Dim xx, ii As Integer
        ii = Val(Mid(sender.name, 6))
        If GroupBox5.Enabled = False Then Exit Sub
        Dim zz As Integer
        If Op_gm(2).Checked Then
            zz = 0
        ElseIf Op_gm(3).Checked Then
            zz = 1
        ElseIf Op_gm(4).Checked Then
            zz = 2
        End If
        Pic_gmE(zz).Visible = True
        For xx = 0 To 4
            If xx <> zz Then Pic_gmE(xx).Visible = False
        Next
        Pic_gmh.Visible = False
    End Sub

    Private Sub Txt_gm000_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                    Txt_gm000.Enter, Txt_gm001.Enter, _
                    Txt_gm002.Enter, Txt_gm003.Enter, Txt_gm004.Enter, Txt_gm005.Enter, _
                    Txt_gm006.Enter, Txt_gm007.Enter, Txt_gm008.Enter, Txt_gm009.Enter, _
                    Txt_gm010.Enter, Txt_gm011.Enter, Txt_gm012.Enter, Txt_gm013.Enter
        ' Resetting the flag makes the next mouse click in the box select all of its text.
        MD_TXT_SEL_FLG = False
    End Sub

    Private Sub Txt_gm000_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                    Txt_gm000.Leave, Txt_gm001.Leave, _
                    Txt_gm002.Leave, Txt_gm003.Leave, Txt_gm004.Leave, Txt_gm005.Leave, _
                    Txt_gm006.Leave, Txt_gm007.Leave, Txt_gm008.Leave, Txt_gm009.Leave, _
                    Txt_gm010.Leave, Txt_gm011.Leave, Txt_gm012.Leave, Txt_gm013.Leave
        Dim xx As Integer
        Dim textBox As System.Windows.Forms.TextBox = sender
        ' The box number is the three digits after "Txt_gm", so Txt_gm013 gives 13. Lengths (1, 2,
        ' 4, 5) get three decimals and the Sk_Ds fields (6 to 13) whole numbers, while names (0,
        ' 3) stay as typed.
        xx = Val(Mid(textBox.Name, 7, 3))
        Select Case xx
            Case 1, 2, 4, 5
                textBox.Text = Format(Val(textBox.Text), "#0.000")
            Case 6, 7, 8, 9, 10, 11, 12, 13
                textBox.Text = Format(Val(textBox.Text), "##0")
        End Select

    End Sub

    Private Sub Txt_gm000_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
                    Txt_gm000.MouseDown, Txt_gm001.MouseDown, _
                    Txt_gm002.MouseDown, Txt_gm003.MouseDown, Txt_gm004.MouseDown, Txt_gm005.MouseDown, _
                    Txt_gm006.MouseDown, Txt_gm007.MouseDown, Txt_gm008.MouseDown, Txt_gm009.MouseDown, _
                    Txt_gm010.MouseDown, Txt_gm011.MouseDown, Txt_gm012.MouseDown, Txt_gm013.MouseDown
        ' The flag toggles on each click: the first click after entering selects all the text, the
        ' second places the caret normally, and the third selects all again.
        If MD_TXT_SEL_FLG = False Then
            MD_TXT_SEL_FLG = True
        Else
            MD_TXT_SEL_FLG = False
        End If
        If MD_TXT_SEL_FLG Then
            sender.SelectAll()
        End If
    End Sub

End Class
End Namespace
