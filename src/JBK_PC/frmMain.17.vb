' Event handlers behind the main form's input tabs, sharing form-level state such as the selected
' combo indexes, the mouse-drag fields and the Blgdata model. Many handlers serve several controls
' at once and get their row or button number by cutting digits out of the sender's Name with Mid,
' so renaming a control changes which row or action it maps to. First/previous/next/last button
' groups only move a stored index and assign SelectedIndex, so the combo's SelectedIndexChanged
' handler does the real reload and redraw. Grid handlers keep editing rules and redraw a drawing,
' passing a Graphics from Pic_bm and a PictureBox from Pic_gm with the same index.
Imports JBK_PC.Include
Imports JBK_PC.AEC_GRID
Imports JBK_PC.Yuka
Imports JBK_PC.FILE_IO
Imports JBK_PC.FILE_IO_SENBIKI

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub Txt_gm0030_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_gm0030.Leave, Txt_gm0031.Leave, Txt_gm0032.Leave, Txt_gm0033.Leave, Txt_gm0034.Leave, Txt_gm0035.Leave, Txt_gm0036.Leave, Txt_gm0037.Leave, Txt_gm0038.Leave, Txt_gm0039.Leave, Txt_gm0040.Leave, Txt_gm0041.Leave, Txt_gm0042.Leave, Txt_gm0043.Leave, Txt_gm0044.Leave, Txt_gm0045.Leave, Txt_gm0046.Leave, Txt_gm0047.Leave, Txt_gm0048.Leave, Txt_gm0049.Leave, Txt_gm0050.Leave, Txt_gm0051.Leave, Txt_gm0052.Leave, Txt_gm0053.Leave, Txt_gm0054.Leave, Txt_gm0055.Leave, Txt_gm0056.Leave, Txt_gm0057.Leave, Txt_gm0058.Leave, Txt_gm0059.Leave, Txt_gm0060.Leave, Txt_gm0061.Leave, Txt_gm0062.Leave, Txt_gm0063.Leave, Txt_gm0064.Leave, Txt_gm0065.Leave, Txt_gm0066.Leave, Txt_gm0067.Leave, Txt_gm0068.Leave, Txt_gm0069.Leave, Txt_gm0070.Leave, Txt_gm0071.Leave, Txt_gm0072.Leave, Txt_gm0073.Leave, Txt_gm0074.Leave, Txt_gm0075.Leave, Txt_gm0076.Leave, Txt_gm0077.Leave, Txt_gm0078.Leave, Txt_gm0079.Leave, Txt_gm0080.Leave, Txt_gm0081.Leave, Txt_gm0082.Leave, Txt_gm0083.Leave, Txt_gm0084.Leave, Txt_gm0085.Leave, Txt_gm0086.Leave, Txt_gm0087.Leave
        '基本データ入力チェック
        sender.SelectAll()
        ' Mid from character 7 skips the six-character prefix, so Txt_gm0030 gives 30 and row 0,
        ' and Txt_gm0087 gives row 57; the row indexes Txt_gm04, not the sender.
        Dim Gyo As Integer = CInt(Mid(sender.name, 7)) - 30
        ' Non-numeric or negative text is reset to "0" after a warning, so the Format step below
        ' always gets a number.
        If Not IsNumeric(Txt_gm04(Gyo).Text) Or Val(Txt_gm04(Gyo).Text) < 0 Then
            MsgBox("適切な値を入力して下さい", 48, "注意")
            Txt_gm04(Gyo).Text = "0"
        End If
        ' Decimal places depend on the row: 36 gets one, 30 to 33 four, 34 and 35 seven, all
        ' others two; for example "1.5" in row 31 (Txt_gm0061) becomes "1.5000".
        Select Case Gyo
            Case 36
                Txt_gm04(Gyo).Text = Format(Val(Txt_gm04(Gyo).Text), "##0.0")
            Case 0 To 29, 37 To 57
                Txt_gm04(Gyo).Text = Format(Val(Txt_gm04(Gyo).Text), "0.00")
            Case 30 To 33
                Txt_gm04(Gyo).Text = Format(Val(Txt_gm04(Gyo).Text), "0.0000")
            Case 34 To 35
                Txt_gm04(Gyo).Text = Format(Val(Txt_gm04(Gyo).Text), "0.0000000")
        End Select
    End Sub


#Region "[印刷画面]タブ"

#Region "概要Picクリック処理ルーチン"

    Private Sub Cmb_gm0001_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmb_gm0001.SelectedIndexChanged
        ' Hides and disables all five panels first, so only the panel matching the selected index
        ' stays visible and active.
        Dim i, Num As Integer
        '-------Picture Hide---------------------------------------------
        For i = 0 To 4
            Pic_gm1(i).Visible = False
            Pic_gm1(i).Enabled = False
        Next
        '-------開く---------------------------------------------
        Num = Cmb_gm0001.SelectedIndex
        Pic_gm1(Num).Visible = True
        Pic_gm1(Num).Enabled = True
    End Sub

#End Region

#End Region

#Region "[スパン毎物件概要]タブ"

    Private Sub Gpb_gm200_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Gpb_gm200.MouseMove
        ' Hovering over either group box draws into the same picture slot 2, one group with
        ' DrawUkehari_T and the other with DrawUkehari_D.
        DrawUkehari_T(Pic_bm(2), Pic_gm(2))
    End Sub

    Private Sub Gpb_gm201_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Gpb_gm201.MouseMove
        DrawUkehari_D(Pic_bm(2), Pic_gm(2))
    End Sub

#End Region

#Region "[断面計算]タブ"

    ' *** 追加 20120206 断面計算グリッドセル更新時の処理を追加
    Private Sub GridofTKNum0_CellEndEdit(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofTKNum0.CellEndEdit, GridofTKNum1.CellEndEdit, GridofTKNum3.CellEndEdit, GridofTKNum2.CellEndEdit
        ' Character 12 onward of GridofTKNum0..3 is the trailing digit, giving Index 0 to 3 for
        ' Set_Draw_GridofTKN.
        Dim Index As Integer = Val(Mid(eventSender.name, 12))
        Call Set_Draw_GridofTKN(Index)
    End Sub

    Private Sub GridofTKNum0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GridofTKNum0.Leave, GridofTKNum1.Leave, GridofTKNum3.Leave, GridofTKNum2.Leave
        Dim Index As Integer = Val(Mid(eventSender.name, 12))
        Call Set_Draw_GridofTKN(Index)
    End Sub

    ''' <summary>
    ''' Index 0 and 1 choose the two GridofTKN_uk grids drawn in slot 3; Index 2 and 3 choose the
    ''' two GridofTKN_hr grids drawn in slot 7, with Tyo as the 0/1 position inside the pair. The
    ''' method blanks invalid counts, closes the first gap in column 0, renumbers the row headers,
    ''' stores the count of filled rows and redraws using both grids of the pair.
    ''' </summary>
    Private Sub Set_Draw_GridofTKN(ByVal Index As Integer)

        Dim g As Graphics
        Dim p As PictureBox
        Dim ixx, Tyo, Tno As Integer
        ' qTK has room for seven rows, so the grid must not have more than seven rows.
        Dim pTK(1), qTK(6) As Integer
        Dim TKN As AEC_GRID
        If Index < 2 Then
            g = Pic_bm(3)
            p = Pic_gm(3)
            Tyo = Index
            TKN = GridofTKN_uk(Index)
        Else
            g = Pic_bm(7)
            p = Pic_gm(7)
            Tyo = Index - 2
            TKN = GridofTKN_hr(Index - 2)
        End If
        For ilp As Integer = 0 To TKN.RowCount - 1
            ' Zero, negative or non-numeric counts are cleared, and their row header is cleared
            ' too.
            If Val(TKN.Rows(ilp).Cells(0).Value) <= 0 Or Not IsNumeric(TKN.Rows(ilp).Cells(0).Value) Then ' cell is Blank
                TKN.Rows(ilp).Cells(0).Value = ""
                TKN.Rows(ilp).HeaderCell.Value = "" '行番号の初期化
            End If
        Next
        ixx = 0
        ' ixx counts the unbroken run of filled rows from the top, so it is the index of the first
        ' blank row.
        For ilp As Integer = 0 To TKN.RowCount - 1
            If TKN.Rows(ilp).Cells(0).Value <> "" Then
                ixx = ixx + 1
            ElseIf TKN.Rows(ilp).Cells(0).Value = "" Then
                Exit For
            End If
        Next

        For ilp As Integer = 0 To TKN.RowCount - 1
            ' Val returns a Double that is stored in an Integer, so a fractional count is rounded
            ' to a whole number here and then written back with "#0".
            qTK(ilp) = Val(TKN.Rows(ilp).Cells(0).Value) '[Col.0]桁部材数 =1から格納する
        Next

        Tno = -1
        ' Tno is the first filled row below the gap; if it stays -1, nothing below the gap is
        ' filled and no shifting is needed.
        For ilp As Integer = ixx To TKN.RowCount - 1
            If qTK(ilp) > 0 Then
                Tno = ilp
                Exit For
            End If
        Next
        If Tno >= 0 Then
            ' Every row from the gap down takes the value found (Tno - ixx) rows further down, and
            ' rows past the end become blank. For example [5, "", 3, "", 2] becomes [5, 3, "", 2,
            ' ""], so one call closes only the first gap.
            For ilp As Integer = ixx To TKN.RowCount - 1
                If Tno < TKN.RowCount AndAlso qTK(Tno) > 0 Then
                    TKN.Rows(ilp).Cells(0).Value = Format(qTK(Tno), "#0")
                ElseIf Tno < TKN.RowCount AndAlso qTK(Tno) = 0 Then
                    TKN.Rows(ilp).Cells(0).Value = ""
                ElseIf Tno >= TKN.RowCount Then
                    TKN.Rows(ilp).Cells(0).Value = ""
                End If
                Tno += 1
            Next

            ' Headers are renumbered only after a shift; filled rows show their 1-based position.
            For ilp As Integer = 0 To TKN.RowCount - 1
                If Val(TKN.Rows(ilp).Cells(0).Value) <= 0 Or Not IsNumeric(TKN.Rows(ilp).Cells(0).Value) Then ' cell is Blank
                    TKN.Rows(ilp).Cells(0).Value = ""
                    TKN.Rows(ilp).HeaderCell.Value = "" '行番号の初期化
                ElseIf Val(TKN.Rows(ilp).Cells(0).Value) > 0 Then
                    TKN.Rows(ilp).HeaderCell.Value = CStr(ilp + 1) '行番号の追加
                End If
            Next
        End If
        '*** 追加 20110315
        pTK(0) = 0
        pTK(1) = 0
        ' This count includes every filled row, not just the leading run, and is stored under Tyo
        ' for the active grid of the pair.
        For ilp As Integer = 0 To TKN.RowCount - 1
            If TKN.Rows(ilp).Cells(0).Value <> "" Then
                pTK(Tyo) = pTK(Tyo) + 1
            End If
        Next
        ' The stored count for the other grid of the pair is reused as is, so DrawHari always gets
        ' both counts plus 0 for the uk pair or 1 for the hr pair.
        If Index < 2 Then
            Include.pTkDan(Tyo) = pTK(Tyo)
            Call DrawHari(Include.pTkDan(0), Include.pTkDan(1), 0, GridofTKN_uk(0), GridofTKN_uk(1), g, p)
        Else
            Include.qTkDan(Tyo) = pTK(Tyo)
            Call DrawHari(Include.qTkDan(0), Include.qTkDan(1), 1, GridofTKN_hr(0), GridofTKN_hr(1), g, p)
        End If
    End Sub
#End Region

#Region "[断面構造]タブ"

#Region "概要Picクリック処理ルーチン"

    ''' <summary>
    ''' Hovering over one of the two group boxes switches which of slots 6 and 7 is shown; slot 7 is
    ''' also where the hr grids are drawn.
    ''' </summary>
    Private Sub Gpb_gm300_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Gpb_gm300.MouseEnter
        Pic_gm(6).Visible = False
        Pic_gm(6).Enabled = False
        Pic_gm(7).Visible = True
        Pic_gm(7).Enabled = True
    End Sub

    Private Sub Gpb_gm301_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Gpb_gm301.MouseEnter
        Pic_gm(6).Visible = True
        Pic_gm(6).Enabled = True
        Pic_gm(7).Visible = False
        Pic_gm(7).Enabled = False
    End Sub

#End Region

#End Region

#Region "[廻り縁]タブ"

    '' *** 追加 20120203 廻り縁長さグリッドセル選択時・編集時処理を追加

    Private Sub GridofHoroLen_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofHoroLen.CellClick
        ' HGyo and HRet hold the current cell as 1-based row and column and are shared with
        ' DrawHoroLength; click, enter and current-cell change all refresh them the same way.
        HGyo = Me.GridofHoroLen.CurrentCell.RowIndex + 1
        HRet = Me.GridofHoroLen.CurrentCell.ColumnIndex + 1
        Call DrawHoroLength(HGyo, HRet, GridofHoroLen, Pic_bm(5), Pic_gm(5))
    End Sub
    Private Sub GridofHoroLen_CellEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofHoroLen.CellEnter
        HGyo = Me.GridofHoroLen.CurrentCell.RowIndex + 1
        HRet = Me.GridofHoroLen.CurrentCell.ColumnIndex + 1
        DrawHoroLength(HGyo, HRet, GridofHoroLen, Pic_bm(5), Pic_gm(5))
    End Sub

    Private Sub GridofHoroLen_CellEndEdit(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofHoroLen.CellEndEdit
        ' Only edits in 0-based columns 6 to 9 run the data check over the whole grid.
        If GridofHoroLen.CurrentCell.ColumnIndex >= 6 And GridofHoroLen.CurrentCell.ColumnIndex <= 9 Then
            Set_Grid_HoroLen_Chk_Data(Me.GridofHoroLen)
        End If
    End Sub
    Private Sub GridofHoroLen_CurrentCellChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GridofHoroLen.CurrentCellChanged
        ' The grid also reports a change to no current cell (e.g. when its window is created).
        If GridofHoroLen.CurrentCell Is Nothing Then Exit Sub
        HGyo = Me.GridofHoroLen.CurrentCell.RowIndex + 1
        HRet = Me.GridofHoroLen.CurrentCell.ColumnIndex + 1
        DrawHoroLength(HGyo, HRet, GridofHoroLen, Pic_bm(5), Pic_gm(5))
    End Sub

    Private Sub GridofHoroLen_CellLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofHoroLen.CellLeave
        ' Leaving a cell in columns 6 to 9 runs the same check, so values are checked even when an
        ' edit ends without CellEndEdit.
        If GridofHoroLen.CurrentCell.ColumnIndex >= 6 And GridofHoroLen.CurrentCell.ColumnIndex <= 9 Then
            Set_Grid_HoroLen_Chk_Data(Me.GridofHoroLen)
        End If

    End Sub

#Region "[基本廻り縁]タブ"

    Private Sub Cmb_gm0200_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmb_gm0200.SelectedIndexChanged
        Dim i, Num As Integer

        ' cmbNum2 keeps the selection so the navigation buttons can step from it.
        Moji = Cmb_gm0200.Text
        Num = Cmb_gm0200.SelectedIndex : cmbNum2 = Num
        For i = 0 To 1 '> 均等上下左右
            ' Loads both GridofHoro grids, 0 and 1, from the same selected record, then redraws
            ' slot 4.
            Call Set_Grid_Horo_Data(GridofHoro(i), Num, i)
        Next
        Call DrawHoro(Num, Pic_bm(4), Pic_gm(4))

        ' *** 追加 20120214 編集できない場合はボタン無効にする
        If Blgdata.Jobuko.PC.Horo(Num).sw_Edt = 0 Then
            Me.Bt_gm0221.Enabled = False
            Me.Bt_gm0222.Enabled = False
        Else
            Me.Bt_gm0221.Enabled = True
            Me.Bt_gm0222.Enabled = True
        End If
        '*** 追加 20120213 廻り縁曲り中心距離=首長データを表示
        Me.Txt_gm0216.Text = Format(Blgdata.Jobuko.PC.Horo(cmbNum2).PC(7) / 1000, "##0.000")
        Me.Txt_gm0217.Text = Format((Blgdata.Jobuko.PC.Horo(cmbNum2).PC(7) - Blgdata.Jobuko.PC.Horo(Num).PC(5)) / 1000, "##0.000")

    End Sub
    Private Sub Bt_gm0200_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bt_gm0200.Click, Bt_gm0201.Click, Bt_gm0202.Click, Bt_gm0203.Click
        ' Character 7 onward of Bt_gm0200..0203 is 200 to 203, so the case is 0 for first, 1 for
        ' previous, 2 for next and 3 for last.
        Select Case CInt(Val(Mid(eventSender.name, 7)) - 200)
            Case 0 '<<
                cmbNum2 = 0
            Case 1 '<
                cmbNum2 = cmbNum2 - 1
                ' Previous and next are clamped to the item range, so repeated clicks at either
                ' end stay on the end item.
                If cmbNum2 <= 0 Then cmbNum2 = 0
            Case 2 '>
                cmbNum2 = cmbNum2 + 1
                If cmbNum2 >= Cmb_gm0200.Items.Count - 1 Then cmbNum2 = Cmb_gm0200.Items.Count - 1
            Case 3 '>>
                cmbNum2 = Cmb_gm0200.Items.Count - 1
        End Select
        ' Assigning SelectedIndex raises SelectedIndexChanged when the index changes, which
        ' reloads the grids and drawing.
        Cmb_gm0200.SelectedIndex = cmbNum2
    End Sub

#End Region

#End Region

#Region "[土台]タブ"

#Region "土台投影図柄クリック処理ルーチン"

    ''' <summary>
    ''' DmnNum holds the index currently shown in the four GridofTHoro grids.
    ''' </summary>
    Private Sub Cmb_gm0300_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmb_gm0300.SelectedIndexChanged
        Dim Num As Integer

        Num = Cmb_gm0300.SelectedIndex
        CmbNum3 = Num
        ' When the selection changes, the Get_ calls run against the index being left, and only
        ' then does DmnNum move; reversing this order would apply them to the new index instead.
        If CmbNum3 <> DmnNum Then
            Call Get_GridofT_Horo_Data(DmnNum, 0, 0, GridofTHoro(0))
            Call Get_GridofT_Horo_Data(DmnNum, 0, 1, GridofTHoro(1))
            Call Get_GridofT_Horo_Data(DmnNum, 1, 0, GridofTHoro(2))
            Call Get_GridofT_Horo_Data(DmnNum, 1, 1, GridofTHoro(3))
            DmnNum = Num
        End If
        ' The four grids are the combinations of two 0/1 flags, always filled for the index now in
        ' DmnNum.
        Call Set_GridofT_Horo_Data(DmnNum, 0, 0, GridofTHoro(0))
        Call Set_GridofT_Horo_Data(DmnNum, 0, 1, GridofTHoro(1))
        Call Set_GridofT_Horo_Data(DmnNum, 1, 0, GridofTHoro(2))
        Call Set_GridofT_Horo_Data(DmnNum, 1, 1, GridofTHoro(3))
        Call DrawHoro_D(Num, Pic_bm(9), Pic_gm(9))

    End Sub

#End Region

#Region "土台の構成"
    Private Sub Bt_gm0300_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bt_gm0300.Click, Bt_gm0301.Click, Bt_gm0302.Click, Bt_gm0303.Click
        ' Same first/previous/next/last scheme as the other button groups, with 300 subtracted
        ' from the digits after character 6.
        Select Case CInt(Val(Mid(eventSender.name, 7)) - 300)
            Case 0 '<<
                CmbNum3 = 0
            Case 1 '<
                CmbNum3 = CmbNum3 - 1
                If CmbNum3 <= 0 Then CmbNum3 = 0
            Case 2 '>
                CmbNum3 = CmbNum3 + 1
                If CmbNum3 >= Cmb_gm0300.Items.Count - 1 Then CmbNum3 = Cmb_gm0300.Items.Count - 1
            Case 3 '>>
                CmbNum3 = Cmb_gm0300.Items.Count - 1
        End Select
        Cmb_gm0300.SelectedIndex = CmbNum3
    End Sub

#End Region

#End Region

#Region "[点検口・調整室]タブ"

    Private Sub Cmb_gm0600_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmb_gm0600.SelectedIndexChanged
        Moji = Cmb_gm0600.Text
        ' P_Moji is the previously shown item text; it is empty on the first selection, so no Get_
        ' call runs then.
        If Moji <> P_Moji Then
            If P_Moji <> "" Then
                ' Only two cases exist: the first item uses data slot 0 and every other item uses
                ' slot 1.
                If P_Moji = Cmb_gm0600.Items(0) Then
                    Call Get_Grid_DMN_Data(0, GridofDMN)
                Else
                    Call Get_Grid_DMN_Data(1, GridofDMN)
                End If
            End If
            ' The grid is loaded for the new SelectedIndex, and P_Moji is updated so the next
            ' change knows what was shown.
            Call Set_Grid_DMN_Data(Cmb_gm0600.SelectedIndex, GridofDMN)
            P_Moji = Cmb_gm0600.Text
        End If
    End Sub

#End Region

#Region "[模式]タブ"

#Region "模式表示用コンボボックス切替時処理"

    Private Sub Cmb_gm0700_SelectedValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmb_gm0700.SelectedValueChanged
        Dim x As Integer
        '----- Three sections are disp -----------
        x = Cmb_gm0700.SelectedIndex
        ' CmbNum7 is shared with the navigation buttons below and is set before Draw_Moshiki runs.
        CmbNum7 = x
        Call Dan_Draw.Draw_Moshiki(Pic_bm(10), Pic_gm(10))
        Pic_gm(10).Refresh()
        Pic_gm(10).Refresh() 'Copy to consle(Buffer->Screen)
    End Sub

#End Region

#Region "[326]-[329]模式ボタン関連"

    Private Sub Bt_gm0700_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bt_gm0700.Click, Bt_gm0701.Click, Bt_gm0702.Click, Bt_gm0703.Click
        Dim G_no As Integer

        ' Mid from character 6 keeps the digits 0700 to 0703, so G_no is 0 to 3 and Mod 4 picks
        ' first, previous, next or last.
        G_no = Val(Mid(eventSender.name, 6)) - 700
        If G_no Mod 4 = 0 Then
            CmbNum7 = 0
        ElseIf G_no Mod 4 = 1 Then
            CmbNum7 = CmbNum7 - 1
            If CmbNum7 <= 0 Then CmbNum7 = 0
        ElseIf G_no Mod 4 = 2 Then
            CmbNum7 = CmbNum7 + 1
            If CmbNum7 >= Cmb_gm0700.Items.Count - 1 Then CmbNum7 = Cmb_gm0700.Items.Count - 1
        ElseIf G_no Mod 4 = 3 Then
            CmbNum7 = Cmb_gm0700.Items.Count - 1
        End If
        Cmb_gm0700.SelectedIndex = CmbNum7
    End Sub

#End Region

#Region "[模式リスト]タブ"


#Region "[404]-[421]模式リストボタン関連"

    ' *** 追加 20120301 模数リストに設定する処理を追加
    Public Sub Set_Bt_gm0610_Enabled()
        ' Bt_gm0610 is enabled only while fewer than 20 records exist, the same limit used by the
        ' list's add and paste.
        If Blgdata.TKNum < 20 Then
            Bt_gm0610.Enabled = True
        Else
            Bt_gm0610.Enabled = False
        End If
    End Sub

    Private Sub GridofTKList_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofTKList.CellDoubleClick
        Moji = GridofTKList.CurrentCell.Value
        If Moji <> "" Then
            TK_FLG = 1 '.. Double click 
            ' List rows are 0-based but Blgdata.TK is used from index 1, hence the +1.
            TKN = GridofTKList.CurrentCell.RowIndex + 1  '-- 模数リストの行番号
            ' The first argument of Copy_to_TK is the target, as the copy/paste pair shows, so the
            ' dialog works on TKD rather than the stored record.
            FILE_IO_TK.Copy_to_TK(TKD, Blgdata.TK(TKN))
            If TK_FLG = 1 Then frmTKList.ShowDialog()
        End If
    End Sub

    Private Sub GridofTKList_CellMouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridofTKList.CellMouseDown
        Moji = GridofTKList.CurrentCell.Value
        ' Only a right button opens the menu. Edit, delete and copy need a non-empty cell; add and
        ' paste need fewer than 20 records, and paste also needs a prior copy (CP_FLG).
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            If Moji = "" Then
                Menu_TK_Edt.Enabled = False : Menu_TK_Del.Enabled = False : Menu_TK_Cpy.Enabled = False
            Else
                Menu_TK_Edt.Enabled = True : Menu_TK_Del.Enabled = True : Menu_TK_Cpy.Enabled = True
            End If
            If Blgdata.TKNum < 20 Then
                Menu_TK_Add.Enabled = True : Bt_gm0610.Enabled = True
                If CP_FLG = 0 Then
                    Menu_TK_Pst.Enabled = False
                Else
                    Menu_TK_Pst.Enabled = True
                End If
            Else
                Menu_TK_Add.Enabled = False : Menu_TK_Pst.Enabled = False : Bt_gm0610.Enabled = False
            End If
            TK_FLG = 0
            Longes = GridofTKList.ContextMenuStrip.Left
            Longes = eventArgs.X
            ContextMenuStrip1.Show(Cursor.Position)
        End If

    End Sub


    ''' <summary>
    ''' The menu item and Bt_gm0610 share this handler. TKN points one past the current count and
    ''' the array is grown with Preserve to hold it, while TKNum itself is left unchanged here.
    ''' </summary>
    Private Sub Menu_TK_Add_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Menu_TK_Add.Click, Bt_gm0610.Click
        TK_FLG = 1
        ' Get_TKList_Data(List_gm0600) runs before any change to Blgdata.TK, as in delete and
        ' paste.
        Call Get_TKList_Data(List_gm0600)
        TKN = Blgdata.TKNum
        TKN += 1 '新規追加の処理
        ReDim Preserve Blgdata.TK(TKN)
        Call Redim_TK_Data(Blgdata.TK(TKN))
        Blgdata.TK(TKN).sww = 1 'add 00/08/02

        frmTKList.ShowDialog()

    End Sub

    Private Sub Menu_TK_Cpy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Menu_TK_Cpy.Click
        ' CP_FLG=1 marks that TKC now holds a copied record, which enables paste from the menu.
        TK_FLG = 0 : CP_FLG = 1
        Dim TKNo As Integer

        TKNo = GridofTKList.CurrentCell.RowIndex + 1  '-- 模数リストの行番号
        Call Copy_to_TK(TKC, Blgdata.TK(TKNo))
        Menu_TK_Pst.Enabled = True
    End Sub

    Private Sub Menu_TK_Del_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Menu_TK_Del.Click
        Dim sno, syu As Integer

        TK_FLG = 0
        TKN = GridofTKList.CurrentCell.RowIndex + 1  '-- 模数リストの行番号
        Moji = "荷重データを削除します" & vbCr & "よろしいですか"
        syu = MsgBox(Moji, MsgBoxStyle.OkCancel, "データの削除")
        ' MsgBox returns 1 for OK, so Cancel leaves the data unchanged.
        If syu = 1 Then
            Call Get_TKList_Data(List_gm0600)
            If TKN < 20 Then
                ' Later records shift down one place; with five records, deleting 2 gives
                ' TK(2)=TK(3), TK(3)=TK(4), TK(4)=TK(5), and the ReDim then drops index 5.
                For sno = TKN To Blgdata.TKNum - 1
                    Blgdata.TK(sno) = Blgdata.TK(sno + 1)
                Next
            End If
            Blgdata.TKNum -= 1
            TKN = Blgdata.TKNum  '-- 模数リストの行番号
            ReDim Preserve Blgdata.TK(Blgdata.TKNum)
            ' The grid, the list and the add button are refreshed from the reduced data.
            Call Set_Grid_TKList_Data(GridofTKList)
            Call Set_TKList_Data(List_gm0600)
            Set_Bt_gm0610_Enabled()
        End If
    End Sub

    Private Sub Menu_TK_Edt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Menu_TK_Edt.Click
        TK_FLG = 1
        '---------------------
        TKN = GridofTKList.CurrentCell.RowIndex + 1  '-- 模数リストの行番号
        ' Same as a double click but without the empty-cell check, since the menu item is enabled
        ' only for a filled row.
        Call Copy_to_TK(TKD, Blgdata.TK(TKN))
        frmTKList.ShowDialog()
    End Sub

    Private Sub Menu_TK_Pst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Menu_TK_Pst.Click
        TK_FLG = 0
        Call Get_TKList_Data(List_gm0600)
        Blgdata.TKNum += 1
        ' The count is raised before the limit check; at 20 records it reaches 21, is set back to
        ' 20 and nothing is pasted.
        If Blgdata.TKNum >= 21 Then Blgdata.TKNum = 20 : Exit Sub
        '**One line add
        Dim i As Integer = Blgdata.TKNum
        ReDim Preserve Blgdata.TK(i)
        ' The new slot is initialized before TKC is copied into it.
        Call Redim_TK_Data(Blgdata.TK(i)) '- Initial
        Call Copy_to_TK(Blgdata.TK(i), TKC)
        '-
        Call Set_Grid_TKList_Data(GridofTKList)
        Call Set_TKList_Data(List_gm0600)
        Set_Bt_gm0610_Enabled()
    End Sub
#End Region

#End Region

#End Region

#Region "[600]束石の設定"

    Private Sub Op_gm0600_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Op_gm0600.CheckedChanged, Op_gm0601.CheckedChanged
        ' Op_gm0600 and Op_gm0601 share this handler; every dependent control follows Op_gm0600,
        ' and Bt_gm0600 also needs Op_gm0604.
        GroupBox54.Enabled = Op_gm0600.Checked
        GroupBox55.Enabled = Op_gm0600.Checked
        Op_gm0602.Enabled = Op_gm0600.Checked
        Op_gm0603.Enabled = Op_gm0600.Checked
        Op_gm0604.Enabled = Op_gm0600.Checked
        Txt_gm0602.Enabled = Op_gm0600.Checked
        Txt_gm0603.Enabled = Op_gm0600.Checked
        Label233.Enabled = Op_gm0600.Checked
        Label234.Enabled = Op_gm0600.Checked
        Label235.Enabled = Op_gm0600.Checked
        Label236.Enabled = Op_gm0600.Checked
        Label237.Enabled = Op_gm0600.Checked
        Bt_gm0600.Enabled = Op_gm0600.Checked And Op_gm0604.Checked


    End Sub

    Private Sub Op_gm0602_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Op_gm0602.CheckedChanged, Op_gm0603.CheckedChanged, Op_gm0604.CheckedChanged
        Bt_gm0600.Enabled = Op_gm0600.Checked And Op_gm0604.Checked
        If Op_gm0604.Checked Then
            '** Array add
            Blgdata.GPow.yHH = Cmb_gm010(1).Items.Count - 1
            If T_Pos(0) <> T_Pos(1) Then Blgdata.GPow.yHH += 1
            If T_Pos(Blgdata.Kihon.KuiCount(0)) <> T_Pos(Blgdata.Kihon.KuiCount(0) + 1) Then Blgdata.GPow.yHH += 1
            ' yHT follows the same rule using Cmb_gm010(0), Y_Pos and KuiCount(1).
            Blgdata.GPow.yHT = Cmb_gm010(0).Items.Count - 1
            If Y_Pos(0) <> Y_Pos(1) Then Blgdata.GPow.yHT += 1
            If Y_Pos(Blgdata.Kihon.KuiCount(1)) <> Y_Pos(Blgdata.Kihon.KuiCount(1) + 1) Then Blgdata.GPow.yHT += 1
            '** Array Redim (新規・既存の場合)
            ReDim Preserve Blgdata.GPow.PYhh(Blgdata.GPow.yHH)
            ReDim Preserve Blgdata.GPow.PYht(Blgdata.GPow.yHT)
        End If

    End Sub

    Private Sub Bt_gm0600_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bt_gm0600.Click
        frmPYat.ShowDialog()
    End Sub

#End Region

#Region "[700]模式の設定"
    Private Sub Pic_gm0070_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pic_gm0070.MouseDown
        '----- Right Click mouse operation -------------------------
        If Mouse_sw = 0 And eventArgs.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub
        If Mouse_sw < 0 Then
            If Disp_mode < 0 Then Exit Sub
            Mouse_sw = 0
        End If
        If Mouse_sw = 0 Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Left Then
                ' The first left click sets both corners to the same point and turns on the
                ' rubber-band rectangle.
                Mouse_xa = eventArgs.X : Mouse_ya = eventArgs.Y
                Mouse_xb = eventArgs.X : Mouse_yb = eventArgs.Y
                Mouse_sw = 1 : Raver_DispSW = True
            End If
        Else
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Left Then
                ' The second left click fixes the opposite corner and zooms with Big_Disp when
                ' Disp_mode is 0, otherwise Small_Disp, with the rectangle from corner a to corner
                ' b.
                Mouse_xb = eventArgs.X : Mouse_yb = eventArgs.Y
                Mouse_sw = 0
                If Disp_mode = 0 Then
                    Raver_DispSW = False
                    Call Dan_Draw.Big_Disp(Mouse_xa, Mouse_ya, Mouse_xb, Mouse_yb, Pic_gm(10)) '- Big disp
                    Pic_gm(10).Invalidate()
                Else
                    Raver_DispSW = False
                    Call Dan_Draw.Small_Disp(Mouse_xa, Mouse_ya, Mouse_xb, Mouse_yb, Pic_gm(10)) '- Small disp
                    Pic_gm(10).Invalidate()
                End If
            ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                ' A right click during a drag cancels it without zooming.
                Mouse_sw = 0 : Raver_DispSW = False
            End If
        End If
    End Sub
    Private Sub Pic_gm0070_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pic_gm0070.MouseMove
        '----- Right Click mouse operation -------------------------
        If Mouse_sw <> 1 Then Exit Sub
        ' Repaints only when the pointer has actually moved, and only during a drag.
        If Mouse_xb = eventArgs.X And Mouse_yb = eventArgs.Y Then Exit Sub
        Mouse_xb = eventArgs.X : Mouse_yb = eventArgs.Y
        Pic_gm(10).Invalidate()
    End Sub
    Private Sub Pic_gm0070_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Pic_gm0070.Paint
        '-------------------------
        If File_Moshiki_Flg = False Then Exit Sub
        Call Dan_Draw.Mk_Pir_Disp(0, Pic_bm(10), Pic_gm(10)) '- Pir Disp
        If Raver_DispSW = True Then
            ' Four yellow lines join corners a and b into a rectangle drawn on the Pic_bm(10)
            ' Graphics; with a=(10,20) and b=(110,80) they trace x 10 to 110 and y 20 to 80.
            Pic_bm(10).DrawLine(Pens.Yellow, Mouse_xa, Mouse_ya, Mouse_xa, Mouse_yb)
            Pic_bm(10).DrawLine(Pens.Yellow, Mouse_xa, Mouse_yb, Mouse_xb, Mouse_yb)
            Pic_bm(10).DrawLine(Pens.Yellow, Mouse_xb, Mouse_yb, Mouse_xb, Mouse_ya)
            Pic_bm(10).DrawLine(Pens.Yellow, Mouse_xb, Mouse_ya, Mouse_xa, Mouse_ya)
        End If
    End Sub

#End Region

End Class
End Namespace
