' Handles the pile counts for the two pile directions on the main form, along with the file and
' print commands. Set_KuiCount_Data checks a count typed into Txt_gm02(Index) and builds pile
' positions. For Index 0 it fills T_Pos over length, and for Index 1 it fills Y_Pos over BWidth;
' the positions are either spaced evenly or, while SAVEDATA is set, taken from Blgdata. It then
' fills GridofPile(Index) and resizes KuiData2, and once both counts are positive it sets the
' girder count, refreshes the combos and redraws. New, Open and the recent-file items switch to
' PCJ_PATH before deleting its work files, reset the shared selection state and end with tool
' button 0 selected. Print stops when there are no results, asks before going on when
' OpenFileAs_CHK reports a mismatch, and keeps the form disabled while the external programs run.
Option Strict Off
Option Explicit On

Namespace JBK_PC
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	'基礎横桟　関連

	Public Sub Set_KuiCount_Data(ByVal Index As Integer)
		
		' DelFlg is 10 when the existing positions are kept and -10 when they must be laid out
		' again at equal spacing; only its sign is tested below.
		Dim DelFlg As Integer
		
		' The equal gap between neighbouring piles in the direction being edited.
		Dim Knt_PosWari As Double
		
		Dim jj As Integer
        ' kurikaeshi7, j7 and kk7 walk the KuiData2 pile grid.
        Dim kurikaeshi7 As Integer
        Dim j7, kk7 As Integer
		
		' Val reads only a leading number, so text such as "25abc" is capped to "20" here and then
		' passes the numeric check below.
		If Val(Txt_gm02(Index).Text) > 20 Then
			Txt_gm02(Index).Text = "20"
			MsgBox("杭の最大本数は２０本までです",MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation ,"注意")
		End If 
		
		' Non-numeric or negative input becomes 0, which the next check treats as clearing this
		' direction.
		If Not IsNumeric(Txt_gm02(Index).Text) _
		    Or Val(Txt_gm02(Index).Text) < 0 Then 
			Txt_gm02(Index).Text = "0"
			MsgBox("適切な値を入力して下さい",MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation ,"注意")
		End If 
        ' Zero piles empties this direction's grid and counts and clears the drawing, then leaves
        ' before any position or girder data is touched.
        If Val(Txt_gm02(Index).Text) = 0 Then
            GridofPile(Index).RowCount = 0
            Kui_P(Index) = 0
            Blgdata.Kihon.KuiCount(Index) = 0
            Pic_bm(1).Clear(Color.Black)
            Pic_gm(1).Refresh()
            Chk_Sanbashi_Tab_Data()
            Exit Sub
        End If
        ' A single pile leaves no span, so the box reverts to the previous Kui_P. If that count
        ' was 0, the box shows "0" but the grid is not cleared.
        If Val(Txt_gm02(Index).Text) = 1 Then
            MsgBox("杭本数は２本以上設定して下さい", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "注意")
            Txt_gm02(Index).Text = Format(Kui_P(Index), "0")
            Exit Sub
        End If

        ' Format "#0" rounds a fractional entry before Kui_P reads it; for example, 3.6 becomes
        ' "4".
        Txt_gm02(Index).Text = Format(Val(Txt_gm02(Index).Text), "#0")

        ' Positions are kept only when the count is unchanged and UKEPOS is not set.
        If Kui_P(Index) = Val(Txt_gm02(Index).Text) And (UKEPOS = False) Then
            DelFlg = 10
        Else
            DelFlg = -10
        End If


        ' A changed overall length or width always forces a fresh equal layout, even in a
        ' direction whose count did not change.
        If (cLength <> length) Or (cWidth <> BWidth) Then
            DelFlg = -10
        End If

        ' While SAVEDATA is set, the count comes from the loaded Blgdata instead of the text box.
        If SAVEDATA = True Then
            Kui_P(Index) = Blgdata.Kihon.KuiCount(Index)
        Else
            Kui_P(Index) = CInt(Val(Txt_gm02(Index).Text))
        End If

        ' Zeroing the stored count makes the comparison below see a change, so the layout is
        ' rebuilt; UKEPOS is cleared by this call.
        If UKEPOS = True Then Blgdata.Kihon.KuiCount(Index) = 0
        UKEPOS = False

		' Both pile grids become editable only once both count boxes hold text.
		If Txt_gm02(0).Text <> "" And Txt_gm02(1).Text <> "" Then 
			GridofPile(0).Enabled = True 
			GridofPile(1).Enabled = True 
		End If 
        If Index = 0 Then
            ' The X layout is rebuilt only when the stored count differs, when loading, or when
            ' length differs from cLength.
            If Blgdata.Kihon.KuiCount(Index) <> Kui_P(Index) Or SAVEDATA = True Or cLength <> length Then
                If SAVEDATA = False Then
                    Blgdata.Kihon.KuiCount(Index) = Kui_P(Index)
                End If

                If SAVEDATA = True Then
                    length = Blgdata.Kihon.B_Length
                End If

                ' cLength takes precedence over a loaded B_Length when the two differ.
                If cLength <> length Then
                    length = cLength
                End If

                ' Indexes 1 to Kui_P hold the piles and Kui_P+1 holds the far end; index 0 is not
                ' used here.
                ReDim Preserve T_Pos(Kui_P(Index) + 1)

                ' With Op_gm1(2) checked, the first X pile sits at 0. Otherwise it moves to 0.5
                ' only on a fresh layout, so kept positions stay as they were.
                If Op_gm1(2).Checked = True Then
                    T_Pos(1) = 0
                Else
                    If DelFlg < 0 Then
                        T_Pos(1) = 0.5
                    End If
                End If

                If SAVEDATA = True Then
                    T_Pos(1) = Blgdata.Kihon.T_Kui(1)
                End If
                ' Seven or more rows get 17 pixels more width than a shorter list.
                If Kui_P(Index) >= 7 Then
                    GridofPile(Index).Width = GridofPile(Index).RowHeadersWidth + GridofPile(Index).Columns(0).Width + 19
                Else
                    GridofPile(Index).Width = GridofPile(Index).RowHeadersWidth + GridofPile(Index).Columns(0).Width + 2
                End If
                GridofPile(Index).RowCount = Kui_P(Index)

                For jj = 0 To GridofPile(Index).Rows.Count - 1
                    GridofPile(Index).Rows(jj).Height = 15
                Next jj

                ' A loaded count of 0 leaves here with an empty grid, which skips the girder
                ' update and Chk_Sanbashi_Tab_Data.
                If GridofPile(Index).RowCount = 0 Then
                    Exit Sub
                End If

                ' Row 1 shows the first pile's offset from the start, and each later row shows the
                ' gap to the previous pile.
                GridofPile(Index).Rows(0).HeaderCell.Value = "1列目"
                GridofPile(Index).Rows(0).Cells(0).Value = Format(T_Pos(1), "#0.000")


                ' The span between the first and last pile, with margin T_Pos(1) at both ends, is
                ' split into Kui_P-1 gaps and passed through KetaMarume with 3. For example,
                ' length 20, margin 0.5 and 5 piles give 19/4 = 4.75, so the piles sit at 0.5,
                ' 5.25, 10, 14.75 and 19.5.
                Knt_PosWari = KetaMarume((length - (2 * T_Pos(1))) / (Kui_P(Index) - 1), 3)

                For jj = 2 To Kui_P(Index)
                    If DelFlg < 0 Then
                        T_Pos(jj) = T_Pos(jj - 1) + Knt_PosWari
                    End If
                    ' A pile beyond the end is pulled back to length, which can make neighbours
                    ' coincide; such pairs are counted as duplicates further down.
                    If T_Pos(jj) > length Then
                        T_Pos(jj) = length
                    End If
                    ' Loaded positions overwrite the computed ones, so the grid shows the saved
                    ' gaps.
                    If SAVEDATA = True Then
                        T_Pos(jj) = Blgdata.Kihon.T_Kui(jj)
                    End If
                    GridofPile(Index).Rows(jj - 1).HeaderCell.Value = jj & "列目"
                    GridofPile(Index).Rows(jj - 1).Cells(0).Value = _
                    Format(T_Pos(jj) - T_Pos(jj - 1), "#0.000")
                Next jj

                ' The end marker equals the total length, so the last span runs from the final
                ' pile to the end.
                T_Pos(Kui_P(Index) + 1) = length

                ' KuiData2 becomes a (Kui_P(0)+1) by (Kui_P(1)+1) grid. Set_Pile_Array is applied
                ' to every cell, existing ones included, whenever the X layout is rebuilt.
                If SAVEDATA = False Then
                    ReDim Preserve KuiData2(Kui_P(Index))

                    For kurikaeshi7 = 0 To Kui_P(Index)
                        ReDim Preserve KuiData2(kurikaeshi7).KRow(Kui_P(1))
                        For j7 = 0 To Kui_P(1)
                            Set_Pile_Array(KuiData2(kurikaeshi7).KRow(j7))
                        Next j7
                    Next kurikaeshi7
                End If
            End If

        Else

            ' This mirrors the X block above, using Y_Pos, BWidth, cWidth and B_Width in place of
            ' T_Pos, length, cLength and B_Length.
            If Blgdata.Kihon.KuiCount(Index) <> Kui_P(Index) Or SAVEDATA = True Or cWidth <> BWidth Then
                If SAVEDATA = False Then
                    Blgdata.Kihon.KuiCount(Index) = Kui_P(Index)
                End If

                If SAVEDATA = True Then
                    ' PreKuiNum is taken from the Y count only while loading.
                    PreKuiNum = Kui_P(Index)
                    BWidth = Blgdata.Kihon.B_Width
                End If

                If cWidth <> BWidth Then
                    BWidth = cWidth
                End If

                ReDim Preserve Y_Pos(Kui_P(Index) + 1)

                ' The margin is the reverse of X. With Op_gm1(2) checked, the first Y pile goes to
                ' 0.5 on a fresh layout; otherwise it is fixed at 0.
                If DelFlg < 0 Then
                    Y_Pos(1) = 0.5
                End If

                If Op_gm1(2).Checked = True Then
                    If DelFlg < 0 Then
                        Y_Pos(1) = 0.5
                    End If
                Else
                    Y_Pos(1) = 0
                End If

                If SAVEDATA = True Then
                    Y_Pos(1) = Blgdata.Kihon.Y_Kui(1)
                End If
                If Kui_P(Index) >= 7 Then
                    GridofPile(Index).Width = GridofPile(Index).RowHeadersWidth + GridofPile(Index).Columns(0).Width + 19
                Else
                    GridofPile(Index).Width = GridofPile(Index).RowHeadersWidth + GridofPile(Index).Columns(0).Width + 2
                End If
                GridofPile(Index).RowCount = Kui_P(Index)
                For jj = 0 To GridofPile(Index).Rows.Count - 1
                    GridofPile(Index).Rows(jj).Height = 15
                Next jj
                If GridofPile(Index).RowCount = 0 Then Exit Sub
                GridofPile(Index).Rows(0).HeaderCell.Value = "1列目"
                GridofPile(Index).Rows(0).Cells(0).Value = Format(Y_Pos(1), "#0.000")


                ' The same equal division as for X, this time across BWidth.
                Knt_PosWari = KetaMarume((BWidth - (2 * Y_Pos(1))) / (Kui_P(Index) - 1), 3)

                For jj = 2 To Kui_P(Index)
                    If DelFlg < 0 Then Y_Pos(jj) = Y_Pos(jj - 1) + Knt_PosWari
                    If Y_Pos(jj) > BWidth Then Y_Pos(jj) = BWidth
                    If SAVEDATA = True Then
                        Y_Pos(jj) = Blgdata.Kihon.Y_Kui(jj)
                    End If
                    GridofPile(Index).Rows(jj - 1).HeaderCell.Value = jj & "列目"
                    GridofPile(Index).Rows(jj - 1).Cells(0).Value = Format(Y_Pos(jj) - Y_Pos(jj - 1), "#0.000")
                Next jj
                ' The Y end marker is the full width.
                Y_Pos(Kui_P(Index) + 1) = BWidth

                ' Only the KRow arrays of the existing KuiData2 rows are resized; while the X
                ' count is 0 nothing is resized.
                If SAVEDATA = False AndAlso Kui_P(0) > 0 Then
                    For j7 = 0 To Kui_P(0)
                        ReDim Preserve KuiData2(j7).KRow(Kui_P(Index))
                        For kk7 = 0 To Kui_P(1)
                            Set_Pile_Array(KuiData2(j7).KRow(kk7))
                        Next kk7
                    Next j7
                End If
            End If
        End If

        ' Girder data and the drawing are updated only once both directions have piles.
        If Kui_P(0) > 0 And Kui_P(1) > 0 Then

            Dim Kui0RepeatNum As Integer    'X方向　重複杭数
            Dim Kui1RepeatNum As Integer    'Y方向　重複杭数

            Kui0RepeatNum = 0
            Kui1RepeatNum = 0

            Jufuku(0) = 0
            Jufuku(1) = 0
            ' Each adjacent pair at the same position counts as one duplicate, and Jufuku records
            ' whether any exist in each direction.
            For jj = 1 To Kui_P(0) - 1
                If T_Pos(jj) = T_Pos(jj + 1) Then
                    Jufuku(0) = 1
                    Kui0RepeatNum = Kui0RepeatNum + 1
                End If
            Next jj

            For jj = 1 To Kui_P(1) - 1

                If Y_Pos(jj) = Y_Pos(jj + 1) Then
                    Jufuku(1) = 1
                    Kui1RepeatNum = Kui1RepeatNum + 1
                End If
            Next jj

            ' Op_gm1(2) selects which piles define the girders: checked uses the X piles,
            ' unchecked the Y piles. Horo gets one element per pile, and HNum counts the
            ' non-duplicate gaps; for example, 5 piles with one coincident pair give 5 - 1 - 1 =
            ' 3.
            If Op_gm1(2).Checked = True Then
                ' XY方向を逆転　縦梁位置をY方向に取る場合
                ReDim Preserve Blgdata.Horo(Kui_P(0) - 1)
                Blgdata.HNum = Kui_P(0) - 1 - Kui0RepeatNum
            Else
                ' XY方向標準　縦梁位置をX方向に取る場合
                ReDim Preserve Blgdata.Horo(Kui_P(1) - 1)
                Blgdata.HNum = Kui_P(1) - 1 - Kui1RepeatNum

            End If

            ' The combos are refreshed after HNum is set. Tab_gm(1) is enabled only while
            ' Set_Cmb_gm4 runs and is left disabled afterwards.
            Set_Cmb_gm1()  '縦梁位置
            Tab_gm(1).Enabled = True
            Set_Cmb_gm4()  '縦梁座標チェック
            Tab_gm(1).Enabled = False
            Set_Cmb_gm5()  '縦梁長さチェック
            Set_Knt_Pos()
            DrawBlock(Pic_bm(1), Pic_gm(1))    ' 初期描画
            DrawGR_KuiPos(Pic_bm(1), Pic_gm(1))
        End If
        ' This runs on every path that reaches the end, including when one direction still has no
        ' piles.
        Chk_Sanbashi_Tab_Data()
    End Sub

    ''' <summary>
    ''' Leaving either pile grid redraws, so edited gaps appear on the drawing.
    ''' </summary>
    Private Sub GridofPile0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofPile0.Leave, GridofPile1.Leave
        DrawBlock(Pic_bm(1), Pic_gm(1))
        DrawGR_KuiPos(Pic_bm(1), Pic_gm(1))
    End Sub

    Private Sub MenuItem_New_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MenuItem_New.Click, ToolStripButton1.Click
        Dim ii As Integer           'カウンタ用 
        Dim rtn As Integer          '関数戻り値格納

        ChkPCJData()
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)

        ' Work files are deleted from PCJ_PATH, as in Open.
        If Dir("*.csv") <> "" Then 'ワーク用CSVファイルの削除
            Kill("*.csv")
        End If
        If Dir("CEK_FLG") <> "" Then
            Kill("CEK_FLG")
        End If
        If Dir("CAL_FLG") <> "" Then
            Kill("CAL_FLG")
        End If

        ' A return of 2 abandons New after the work files are already deleted; none of the resets
        ' below happen.
        rtn = File_Open_New()
        If rtn = 2 Then Exit Sub

        ' The same selection state is reset by Open and by the recent-file items.
        PO = 0
        dp = 0
        Cmb90(0) = 0
        Cmb90(1) = 0
        Cmb90(2) = 0
        Cmb90(3) = 0
        Cmb90(4) = 0
        Cmb90(5) = 0

        FState.Dirty = 0        ' ダーティフラグを初期化
        FState.CAL = 0
        Dirty_state = 0

        '入力ツール選択フラグの初期化
        For ii = 0 To 10
            ToolBL(ii) = False
        Next ii

        Kui_P(0) = 0                       '杭本数の初期化
        Kui_P(1) = 0
        kuiNum(0) = 0                      ' 杭本数
        kuiNum(1) = 0                      ' 杭本数
        kuiNum(2) = 0                      '支承本数
        kuiNum(3) = 0
        kuiNum(4) = 0
        KuHNum(0) = 0                      ' 杭本数
        KuHNum(1) = 0

        SelPtnB = -1                        '選択中の構造形式を白紙状態にする

        length = 0                          ' 桟橋全長
        BWidth = 0                          '桟橋幅員
        T_RealP = 1                    '構造配置計算入力用変数
        Y_RealP = 1
        T_PrevP = 1
        Y_PrevP = 1
        PreKuiNum = 0                       '計算用杭本数比較用変数

        ' A new project has no girders of its own; the previous project's count would run past the
        ' standard table reread below.
        HoroCstmNm = 0
        Read_Horo_Data_PCK(PCJ_PATH & "\HoroData.hro3")    '横梁データの読込

        'ユーザー定義横梁コンボの選択肢描画
        Set_frmMain_Cmb_gm2_Horo()

        'ツールバーのボタンの変更
        For ii = 1 To 10
            ' Tools 1 to 10 in both ToolBt and ToolSt are disabled; index 0 is left as it is.
            ToolBt(ii).Enabled = False
            ToolSt(ii).Enabled = False
        Next ii
        Tab_gm(0).TabPages(1).Enabled = False

        Cmb_gm010(0).Items.Clear()         '縦の杭ピッチコンボボックスの初期化
        Cmb_gm010(1).Items.Clear()         '横の杭ピッチコンボボックスの初期化

        GridofPile(0).RowCount = 0
        GridofPile(1).RowCount = 0

        Text = "PC横桟橋上部工 - 無題"

        ' Both branches leave tool 0 selected. When it is already checked, Set_Tool_Bt_Click(0) is
        ' called directly, because assigning the same Checked value is not a change.
        If ToolBt(0).Checked = True Then
            Set_Tool_Bt_Click(0)
        Else
            ToolBt(0).Checked = True    '構造配置ツールボタンを選択状態にする

        End If
    End Sub


    Private Sub MenuItem_Open_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MenuItem_Open.Click, ToolStripButton2.Click

        Dim ii As Integer           'カウンタ用 
        Dim rtn As Integer          '関数戻り値格納
        Dim App As Process     '実行プロセス格納変数

        ' Tool selection flags are cleared before the file is opened.
        For ii = 0 To 10
            ToolBL(ii) = False
        Next ii

        ' データディレクトリへ移動
        ChkPCJData()
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)

        ' These relative Dir and Kill calls depend on the ChDir just above.
        If Dir("*.csv") <> "" Then 'ワーク用CSVファイルの削除
            Kill("*.csv")
        End If
        If Dir("CEK_FLG") <> "" Then
            Kill("CEK_FLG")
        End If
        If Dir("CAL_FLG") <> "" Then
            Kill("CAL_FLG")
        End If
        ' The steps below run for every return value; only 0 also empties the pile grids.
        rtn = File_Open(0, "")

        PO = 0
        dp = 0
        Cmb90(0) = 0
        Cmb90(1) = 0
        Cmb90(2) = 0
        Cmb90(3) = 0
        Cmb90(4) = 0
        Cmb90(5) = 0

        ' The calculation file is written before PCFileCreate.exe starts. The handler waits for
        ' that program to exit, so the form does not respond until it finishes.
        Save_CAL_FILE(1)

        App = Process.Start("PCFileCreate.exe")
        App.WaitForExit()
        App.Close()
        App.Dispose()

        If rtn = 0 Then
            GridofPile(0).RowCount = 0
            GridofPile(1).RowCount = 0
        End If

        SelPtnB = -1                        '選択中の構造形式を白紙状態にする

        'ツールバーの変更
        If ToolBt(0).Checked = True Then
            Set_Tool_Bt_Click(0)
        Else
            ToolBt(0).Checked = True  '構造配置ツールボタンを選択状態にする
        End If
    End Sub

    ''' <summary>
    ''' Unlike Open, Import changes no directory, deletes no work files, resets no Cmb90 values and
    ''' runs no PCFileCreate.exe.
    ''' </summary>
    Private Sub MenuItem_Inport_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MenuItem_Inport.Click

        Dim ii As Integer           'カウンタ用 
        Dim rtn As Integer          '関数戻り値格納

        For ii = 0 To 10
            ToolBL(ii) = False
        Next ii

        ' データディレクトリへ移動
        ChkPCJData()

        rtn = File_OpenInport(0, "")
        If rtn = 0 Then
            GridofPile(0).RowCount = 0
            GridofPile(1).RowCount = 0
        End If

        SelPtnB = -1                        '選択中の構造形式を白紙状態にする

        'ツールバーの変更
        If ToolBt(0).Checked = True Then
            Set_Tool_Bt_Click(0)
        Else
            ToolBt(0).Checked = True  '構造配置ツールボタンを選択状態にする
        End If
    End Sub

    Private Sub MenuItem_Save_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MenuItem_Save.Click, ToolStripButton3.Click
        ChkPCJData()
        File_Save()
    End Sub

    Private Sub MenuItem_SaveAs_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MenuItem_SaveAs.Click

        ChkPCJData()
        File_SaveAs()

    End Sub

    Private Sub MenuItem_Print_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuItem_Print.Click, ToolStripButton5.Click

        Dim APP As Process
        Dim DoRIZE As Process

        ChkPCJData()
        'データディレクトリへ移動
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)

        ' プロテクトチェック
        Chk_Protect_Attest()
        ' Printing stops silently when the protection check leaves SP_MODE negative.
        If SP_MODE < 0 Then Exit Sub

        ' Display data is created first, and the print work files left from an earlier run are
        ' deleted afterwards.
        Run_PCFileCreate() '表示用データーを作成する

        ' Kill raises an error when nothing matches, so each pattern is checked with Dir first.
        If Dir("*.pfm") <> "" Then 'ワーク用PFMファイルの削除
            Kill("*.pfm")
        End If
        If Dir("*.pdt") <> "" Then 'ワーク用PDTファイルの削除
            Kill("*.pdt")
        End If
        If Dir("Z*.pzk") <> "" Then
            Kill("Z*.pzk")
        End If

        Save_Pnt_FLG(0)

        ' Any nonzero result from Chk_Rslt_FILE stops printing with a warning.
        If Chk_Rslt_FILE() <> 0 Then
            MsgBox("計算が実行されていません" & ControlChars.Cr & _
                   "計算を行ってから帳票印刷を行って下さい", _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If

        'モデルオリジナルのバックアップを取る
        SaveFileAs("PCJ_WIN.CAL", 1)
		
		'バージョンチェック
        Dim rtn As Integer

        ' A return of 1 or 2 leads to the version-mismatch question and 3 to the data-mismatch
        ' question, both with No as the default; any other value goes straight on to printing.
        rtn = OpenFileAs_CHK("PCJ_WIN.CAL", "PCJ_WIN_SI.CAL")

        Dim st1 As String
        Dim ret1 As MsgBoxStyle
        Dim ret2 As MsgBoxResult
        Dim rtns As String

        If rtn = 1 Or rtn = 2 Then
            st1 = "計算を行ったバージョンと現在使用しているバージョンが異なります" + ControlChars.Cr + _
                  ControlChars.Cr + _
                  "計算結果を表示しますか？"
            ret1 = MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2
            rtns = "確認"
            ret2 = MsgBox(st1, ret1, rtns)
            If ret2 = MsgBoxResult.No Then
                Exit Sub
            End If
        ElseIf rtn = 3 Then
            st1 = "計算を行ったデータと現在のデータが異なります" + ControlChars.Cr + _
                  ControlChars.Cr + _
                  "計算結果を表示しますか？"
            ret1 = MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2
            rtns = "確認"
            ret2 = MsgBox(st1, ret1, rtns)

            If ret2 = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The form stays disabled while the print program and then the viewer run, each awaited in
        ' turn.
        Me.Enabled = False

        APP = Process.Start("PCPrint_pcj.exe") '帳票印刷プログラムの起動
        APP.WaitForExit()
        APP.Close()
        APP.Dispose()

        ' The viewer starts only after the print program has exited.
        DoRIZE = Process.Start("VIEWAEC2.EXE", "/NotEdit /PDTOPEN")
        DoRIZE.WaitForExit()
        DoRIZE.Close()
        DoRIZE.Dispose()

        Me.Enabled = True
        Me.Enabled = True

    End Sub

    Private Sub MenuItem_RecentFile01_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MenuItem_RecentFile01.Click, MenuItem_RecentFile02.Click, MenuItem_RecentFile03.Click, MenuItem_RecentFile04.Click, MenuItem_RecentFile05.Click
        '最近使ったファイル

        Dim ii As Integer           'カウンタ用 
        Dim NUM As Integer
        Dim App As Process       '実行プロセス格納変数

        For ii = 0 To 10
            ToolBL(ii) = False
        Next ii
        ' For "MenuItem_RecentFile03" the text from position 20 is "03", so NUM is 2 and
        ' RecentFile(2) supplies the path; sender.name is late-bound under Option Strict Off.
        NUM = Val(Mid(sender.name, 20)) - 1

        ChkPCJData()
        ' データディレクトリへ移動
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)

        If Dir("*.csv") <> "" Then 'ワーク用CSVファイルの削除
            Kill("*.csv")
        End If
        If Dir("CEK_FLG") <> "" Then
            Kill("CEK_FLG")
        End If
        If Dir("CAL_FLG") <> "" Then
            Kill("CAL_FLG")
        End If

        ' The return value is ignored here, so unlike Open the pile grids are never cleared.
        File_Open(1, RecentFile(NUM).Text)

        PO = 0
        dp = 0
        Cmb90(0) = 0
        Cmb90(1) = 0
        Cmb90(2) = 0
        Cmb90(3) = 0
        Cmb90(4) = 0
        Cmb90(5) = 0

        SelPtnB = -1                        '選択中の構造形式を白紙状態にする

        ' This is the same post-open sequence as Open: write the calculation file, then wait for
        ' PCFileCreate.exe.
        Save_CAL_FILE(1)

        App = Process.Start("PCFileCreate.exe")
        App.WaitForExit()
        App.Close()
        App.Dispose()

        'ツールバーの変更
        If ToolBt(0).Checked = True Then
            Set_Tool_Bt_Click(0)
        Else
            ToolBt(0).Checked = True  '構造配置ツールボタンを選択状態にする
        End If
    End Sub

    ''' <summary>
    ''' Cmb_gm0203 refreshes PCkei slot 0 and Cmb_gm0204 refreshes slot 1.
    ''' </summary>
    Private Sub Cmb_gm0203_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_gm0203.SelectedIndexChanged
        Set_Cmb_gm2_PCkei(0)
    End Sub

    Private Sub Cmb_gm0204_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_gm0204.SelectedIndexChanged
        Set_Cmb_gm2_PCkei(1)
    End Sub

    Private Sub MenuItem_Input001_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MenuItem_Input001.Click, _
                                      MenuItem_Input002.Click, _
                                      MenuItem_Input003.Click, _
                                      MenuItem_Input004.Click, _
                                      MenuItem_Input005.Click, _
                                      MenuItem_Input006.Click, _
                                      MenuItem_Input007.Click, _
                                      MenuItem_Input008.Click, _
                                      MenuItem_Input009.Click, _
                                      MenuItem_Input010.Click, _
                                      MenuItem_Input011.Click
        Dim ii As Integer

        ' From position 16, "MenuItem_Input001" yields "01", so items 001 to 011 check ToolBt(0)
        ' to ToolBt(10).
        ii = Val(Mid(sender.name, 16)) - 1
        '入力ツールバーから入力画面に飛ぶ
        ToolBt(ii).Checked = True

    End Sub

    Private Sub Txt_gm0012_Leave(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles Txt_gm0012.Leave, Txt_gm0013.Leave, _
                                      Txt_gm0014.Leave, Txt_gm0015.Leave, _
                                      Txt_gm0016.Leave, Txt_gm0017.Leave, _
                                      Txt_gm0018.Leave, Txt_gm0019.Leave, _
                                      Txt_gm0020.Leave, Txt_gm0021.Leave, _
                                      Txt_gm0022.Leave, Txt_gm0023.Leave, _
                                      Txt_gm0024.Leave, Txt_gm0025.Leave
        Dim ii As Integer

        ' From position 7, "Txt_gm0012" yields "0012", so boxes 0012 to 0025 map to Txt_gm03(0) to
        ' Txt_gm03(13).
        ii = CInt(Mid(sender.name, 7)) - 12

        ' A non-numeric or negative entry is reset to 0 with a warning before it is formatted.
        If Not IsNumeric(Txt_gm03(ii).Text) _
           Or Val(Txt_gm03(ii).Text) < 0 Then

            Txt_gm03(ii).Text = "0"
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "注意")
        End If

        '小数点チェック
        Select Case ii
            ' The decimal places depend on the box: none for 1, 2 and 13; one for 3, 4, 7, 8, 10,
            ' 11 and 12; two for 0; three for 5, 6 and 9. Format rounds, so "1.23456" in box 5
            ' becomes "1.235".
            Case 1, 2, 13
                Txt_gm03(ii).Text = Format(Val(Txt_gm03(ii).Text), "#0")
            Case 3, 4, 7, 8, 10, 11, 12
                Txt_gm03(ii).Text = Format(Val(Txt_gm03(ii).Text), "#0.0")
            Case 0
                Txt_gm03(ii).Text = Format(Val(Txt_gm03(ii).Text), "#0.00")
            Case 5, 6, 9
                Txt_gm03(ii).Text = Format(Val(Txt_gm03(ii).Text), "#0.000")
        End Select

    End Sub
	
End Class
End Namespace
