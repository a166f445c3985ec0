Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "コントロールの設定"

    ''' <summary>
    ''' Called once from frmMain_Load, before the first file is opened. Fills every control array
    ''' the form's code indexes, stacks the eleven input screens under the tool bars, gives the
    ''' drawing pictures their bitmaps, builds the grid columns and fills the fixed combo lists.
    ''' The order matters: the combo lists come last, because setting their first item raises
    ''' handlers that use the arrays, pictures and grids set up before them.
    ''' </summary>
    Private Sub Set_Control()

        Dim i As Integer
        Dim l_ptW As System.Drawing.Point

        '***** 入力画面（TabControl）・ツールボタン・データ入力メニュー *****
        ' Index i is Tool_Bt(i + 1), MenuItem_Input(i + 1) and Tab_C(i): the handlers take the
        ' index from the names (Tool_Bt1 gives 0, MenuItem_Input004 gives 3).
        Tab_gm = New TabControl() {Tab_C000, Tab_C001, Tab_C002, Tab_C003, Tab_C004, Tab_C005, _
            Tab_C006, Tab_C007, Tab_C008, Tab_C009, Tab_C010}
        ToolBt = New ToolStripButton() {Tool_Bt1, Tool_Bt2, Tool_Bt3, Tool_Bt4, Tool_Bt5, Tool_Bt6, _
            Tool_Bt7, Tool_Bt8, Tool_Bt9, Tool_Bt10, Tool_Bt11}
        ToolSt = New ToolStripMenuItem() {MenuItem_Input001, MenuItem_Input002, MenuItem_Input003, MenuItem_Input004, _
            MenuItem_Input005, MenuItem_Input006, MenuItem_Input007, MenuItem_Input008, _
            MenuItem_Input009, MenuItem_Input010, MenuItem_Input011}
        ReDim ToolBL(10)

        ' All eleven screens share one place below the tool bars; Set_Tool_Bt_Click shows one.
        l_ptW = New Point(4, ToolStrip2.Bottom)     '入力画面の表示位置
        For i = 0 To 10
            Tab_gm(i).Location = l_ptW
            Tab_gm(i).Enabled = False                   'Form初期表示はタブ使用不可
            Tab_gm(i).Visible = False
            ' Each click toggles Checked and raises Tool_Bt1_CheckedChanged.
            ToolBt(i).CheckOnClick = True
            ToolBL(i) = False
        Next
        Me.ClientSize = New Size(Tab_C000.Width + 8, ToolStrip2.Bottom + Tab_C000.Height + StatusStrip1.Height + 4)

        '***** 最近使ったファイル *****
        ' MenuItem_RecentFile0n is RecentFile(n - 1) (MenuItem_RecentFile01_Click). GetRecentFile
        ' fills and shows 1 to 4 from the registry, so all start hidden.
        RecentFile = New ToolStripMenuItem() {MenuItem_RecentFile01, MenuItem_RecentFile02, MenuItem_RecentFile03, _
            MenuItem_RecentFile04, MenuItem_RecentFile05}
        For i = 0 To 4
            RecentFile(i).Visible = False
        Next

        '***** 作図用PictureBox *****
        ReDim Pic_gm(11)
        ReDim Pic_bm(11)
        Pic_gm(1) = Pic_gm0002          '杭配置図（条件その２）
        Pic_gm(2) = Pic_gm0010          '受梁形状
        Pic_gm(3) = Pic_gm0011          '受梁部の鉄筋
        Pic_gm(4) = Pic_gm0020          'ホロー桁断面
        Pic_gm(5) = Pic_gm0021          '桁長
        Pic_gm(6) = Pic_gm0022          '横桁・連結部（説明図）
        Pic_gm(7) = Pic_gm0023          '連結部の鉄筋
        Pic_gm(8) = Pic_gm0012          '地覆
        Pic_gm(9) = Pic_gm0030          '主桁断面（耐震照査）
        Pic_gm(10) = Pic_gm0070         '検討模式図
        Pic_gm(11) = Pic_gm0100         '影響線
        ' The drawing routines draw into Pic_bm(i) and then refresh Pic_gm(i), so each drawn
        ' picture shows a bitmap of its own size. Picture 6 keeps its drawing and is never drawn on.
        For i = 1 To 11
            If i <> 6 Then
                Pic_gm(i).Image = New Bitmap(Pic_gm(i).ClientRectangle.Width, Pic_gm(i).ClientRectangle.Height)
                Pic_bm(i) = Graphics.FromImage(Pic_gm(i).Image)
            End If
        Next
        ' Pic_gm1(n) is the drawing for item n of Cmb_gm0001 (固定, ピン, 水平ローラー, 剛結(自由),
        ' 鉛直ローラー).
        Pic_gm1 = New PictureBox() {Pic_gm0003, Pic_gm0004, Pic_gm0005, Pic_gm0006, Pic_gm0007}
        ' Pic_gm90 follows Op_gm0014..0016 (影響線の使用方法), Pic_gm91 Op_gm0005..0006.
        Pic_gm90 = New PictureBox() {Pic_gm0900, Pic_gm0901, Pic_gm0902}
        Pic_gm91 = New PictureBox() {Pic_gm0910, Pic_gm0911}

        '***** 基本条件（Tab_C000） *****
        ' Txt_gm01(i) is Txt_gm000i, Txt_gm02(i) Txt_gm0010 + i and Txt_gm03(i) Txt_gm0012 + i
        ' (the Leave handlers take the index from the names).
        Txt_gm01 = New TextBox() {Txt_gm0000, Txt_gm0001, Txt_gm0002, Txt_gm0003, Txt_gm0004, Txt_gm0005, _
            Txt_gm0006, Txt_gm0007, Txt_gm0008, Txt_gm0009}
        Txt_gm02 = New TextBox() {Txt_gm0010, Txt_gm0011}
        Txt_gm03 = New TextBox() {Txt_gm0012, Txt_gm0013, Txt_gm0014, Txt_gm0015, Txt_gm0016, Txt_gm0017, _
            Txt_gm0018, Txt_gm0019, Txt_gm0020, Txt_gm0021, Txt_gm0022, Txt_gm0023, _
            Txt_gm0024, Txt_gm0025}
        ' Op_gm0 pairs: 0-1 検討方向, 2-3 桁丸め, 4-5 移動荷重の載荷方法, 6-8 影響線の使用方法
        ' (Op_gm0014..0016), 9-10 梁－上載荷重の計算, 11-12 断面諸元, 13-14 連結桁の結合条件.
        Op_gm0 = New RadioButton() {Op_gm0001, Op_gm0002, Op_gm0003, Op_gm0004, Op_gm0005, Op_gm0006, _
            Op_gm0014, Op_gm0015, Op_gm0016, Op_gm0017, Op_gm0018, Op_gm0019, _
            Op_gm0020, Op_gm0021, Op_gm0022}
        ' Op_gm1: 0-1 渡版の考え方, 2-3 受梁の設置方向. Op_gm4: かぶり.
        Op_gm1 = New RadioButton() {Op_gm0008, Op_gm0009, Op_gm0010, Op_gm0011}
        Op_gm4 = New RadioButton() {Op_gm0012, Op_gm0013}
        ' 0 is 上部工と陸地部との結合条件, 1 the 渡版 joint (W_JA(0), W_JA(1)).
        Cmb_gm001 = New ComboBox() {Cmb_gm0001, Cmb_gm0002}
        ' 0 is 法線平行方向の検討位置 (HoH), 1 法線直角方向の検討位置 (HoT).
        Cmb_gm010 = New ComboBox() {Cmb_gm0010, Cmb_gm0011}
        GridofPile = New AEC_GRID() {GridofPile0, GridofPile1}

        '***** 杭寸法・腐食（Tab_C001） *****
        Cmb_gm40 = New ComboBox() {Cmb_gm0400}
        ' Each step-button array holds <<, <, >, >> of one combo, in that order.
        Bt_gm11 = New Button() {Bt_gm0011, Bt_gm0012, Bt_gm0013, Bt_gm0014}     'Cmb_gm0012
        Bt_gm40 = New Button() {Bt_gm0401, Bt_gm0402, Bt_gm0403, Bt_gm0404}     'Cmb_gm0400
        Op_gm40 = New RadioButton() {Op_gm0400, Op_gm0401, Op_gm0402, Op_gm0403, Op_gm0404, Op_gm0405, _
            Op_gm0406, Op_gm0407, Op_gm0408, Op_gm0409, Op_gm0410, Op_gm0411}

        '***** 受梁（Tab_C002） *****
        Txt_gm10 = New TextBox() {Txt_gm0100, Txt_gm0101, Txt_gm0102, Txt_gm0103, Txt_gm0104, Txt_gm0105, _
            Txt_gm0106, Txt_gm0107, Txt_gm0108, Txt_gm0109, Txt_gm0110, Txt_gm0111, _
            Txt_gm0112, Txt_gm0113, Txt_gm0114, Txt_gm0115, Txt_gm0116, Txt_gm0117, _
            Txt_gm0118, Txt_gm0119, Txt_gm0120, Txt_gm0121, Txt_gm0122, Txt_gm0123, _
            Txt_gm0124}
        Op_gm10 = New RadioButton() {Op_gm0100, Op_gm0101, Op_gm0102, Op_gm0103, Op_gm0104, Op_gm0105, Op_gm0106}
        Cmb_gm10 = New ComboBox() {Cmb_gm0100, Cmb_gm0101}                    'HTK(0), HTK(1)
        ' GridofTKNum0..3 are Index 0..3 of Set_Draw_GridofTKN: 0-1 受梁部, 2-3 連結部.
        GridofTKN_uk = New AEC_GRID() {GridofTKNum0, GridofTKNum1}

        '***** 桁（Tab_C003） *****
        Txt_gm20 = New TextBox() {Txt_gm0200, Txt_gm0201, Txt_gm0202, Txt_gm0203, Txt_gm0204, Txt_gm0205, _
            Txt_gm0206, Txt_gm0207, Txt_gm0208, Txt_gm0209, Txt_gm0210, Txt_gm0211, _
            Txt_gm0212, Txt_gm0213, Txt_gm0214, Txt_gm0215, Txt_gm0216, Txt_gm0217, _
            Txt_gm0218, Txt_gm0219, Txt_gm0220, Txt_gm0221, Txt_gm0222, Txt_gm0223, _
            Txt_gm0224, Txt_gm0225, Txt_gm0226, Txt_gm0227, Txt_gm0228, Txt_gm0229, _
            Txt_gm0230, Txt_gm0231, Txt_gm0232, Txt_gm0233, Txt_gm0234, Txt_gm0235, _
            Txt_gm0236, Txt_gm0237, Txt_gm0238, Txt_gm0239, Txt_gm0240, Txt_gm0241, _
            Txt_gm0242, Txt_gm0243, Txt_gm0244, Txt_gm0245, Txt_gm0246, Txt_gm0247, _
            Txt_gm0248, Txt_gm0249, Txt_gm0250, Txt_gm0251, Txt_gm0252, Txt_gm0253, _
            Txt_gm0254, Txt_gm0255, Txt_gm0256, Txt_gm0257, Txt_gm0258, Txt_gm0259, _
            Txt_gm0260, Txt_gm0261, Txt_gm0262}
        Op_gm20 = New RadioButton() {Op_gm0200, Op_gm0201}
        Cmb_gm20 = New ComboBox() {Cmb_gm0201, Cmb_gm0202}                    'HTK(2), HTK(3)
        Cmb_gm21 = New ComboBox() {Cmb_gm0203, Cmb_gm0204}                    'PC鋼材種類（Set_Cmb_gm2_PCkei の Index）
        Cmb_gm22 = New ComboBox() {Cmb_gm0205, Cmb_gm0206}                    'PC鋼材径
        Bt_gm21 = New Button() {Bt_gm0200, Bt_gm0201, Bt_gm0202, Bt_gm0203}     'Cmb_gm0200
        GridofHoro = New AEC_GRID() {GridofHoro0, GridofHoro1}
        GridofTKN_hr = New AEC_GRID() {GridofTKNum2, GridofTKNum3}

        '***** 耐震照査（Tab_C004） *****
        ' The index is first flag * 2 + second flag of Set/Get_GridofT_Horo_Data.
        GridofTHoro = New AEC_GRID() {GridofT_Horo0, GridofT_Horo1, GridofT_Horo2, GridofT_Horo3}

        '***** 土質条件（Tab_C005） *****
        ' 0 is the 法線平行方向 row (KuHNum(0)), 1 the 法線直角方向 pile (kuiNum(3)).
        Cmb_gm50 = New ComboBox() {Cmb_gm0500, Cmb_gm0501}
        Bt_gm50 = New Button() {Bt_gm0500, Bt_gm0501, Bt_gm0502, Bt_gm0503}     'Cmb_gm0500
        Bt_gm51 = New Button() {Bt_gm0504, Bt_gm0505, Bt_gm0506, Bt_gm0507}     'Cmb_gm0501

        '***** 他外力（Tab_C006） *****
        Txt_gm60 = New TextBox() {Txt_gm0600, Txt_gm0601, Txt_gm0602, Txt_gm0603, Txt_gm0604, Txt_gm0605, _
            Txt_gm0606, Txt_gm0607, Txt_gm0608, Txt_gm0609, Txt_gm0610}
        Op_gm60 = New RadioButton() {Op_gm0600, Op_gm0601, Op_gm0602, Op_gm0603, Op_gm0604}

        '***** 模式図（Tab_C007） *****
        Op_gm70 = New RadioButton() {Op_gm0700, Op_gm0701}                    '法線直角方向, 法線平行方向
        Op_gm71 = New RadioButton() {Op_gm0702, Op_gm0703}                    '拡大, 縮小
        Bt_gm70 = New Button() {Bt_gm0700, Bt_gm0701, Bt_gm0702, Bt_gm0703}     'Cmb_gm0700

        '***** 計算条件（Tab_C008） *****
        Txt_gm80 = New TextBox() {Txt_gm0800, Txt_gm0801, Txt_gm0802, Txt_gm0803}
        ' The header panels laid over the two load-combination grids: 80 over GridofCombi0,
        ' 81 over GridofCombi1 (Set_KWAS_Hoko moves them to Pnt_Dmy8n_HT or _HH).
        Pnl_Dmy80 = New Panel() {Pnl_Dmy0800, Pnl_Dmy0801, Pnl_Dmy0802, Pnl_Dmy0803, Pnl_Dmy0804, Pnl_Dmy0805, _
            Pnl_Dmy0806, Pnl_Dmy0807, Pnl_Dmy0808, Pnl_Dmy0809, Pnl_Dmy0810, Pnl_Dmy0811, _
            Pnl_Dmy0812, Pnl_Dmy0813, Pnl_Dmy0814, Pnl_Dmy0815, Pnl_Dmy0816, Pnl_Dmy0817, _
            Pnl_Dmy0818}
        Pnl_Dmy81 = New Panel() {Pnl_Dmy0850, Pnl_Dmy0851, Pnl_Dmy0852, Pnl_Dmy0853, Pnl_Dmy0854, Pnl_Dmy0855, _
            Pnl_Dmy0856, Pnl_Dmy0857, Pnl_Dmy0858, Pnl_Dmy0859, Pnl_Dmy0860, Pnl_Dmy0861, _
            Pnl_Dmy0862, Pnl_Dmy0863, Pnl_Dmy0864, Pnl_Dmy0865, Pnl_Dmy0866, Pnl_Dmy0867}
        Lbl_Dmy80 = New Label() {Lbl_Dmy0800, Lbl_Dmy0801, Lbl_Dmy0802, Lbl_Dmy0803, Lbl_Dmy0804, Lbl_Dmy0805, _
            Lbl_Dmy0806, Lbl_Dmy0807, Lbl_Dmy0808, Lbl_Dmy0809, Lbl_Dmy0810, Lbl_Dmy0811, _
            Lbl_Dmy0812, Lbl_Dmy0813, Lbl_Dmy0814, Lbl_Dmy0815, Lbl_Dmy0816, Lbl_Dmy0817, _
            Lbl_Dmy0818}
        Lbl_Dmy81 = New Label() {Lbl_Dmy0850, Lbl_Dmy0851, Lbl_Dmy0852, Lbl_Dmy0853, Lbl_Dmy0854, Lbl_Dmy0855, _
            Lbl_Dmy0856, Lbl_Dmy0857, Lbl_Dmy0858, Lbl_Dmy0859, Lbl_Dmy0860, Lbl_Dmy0861, _
            Lbl_Dmy0862, Lbl_Dmy0863, Lbl_Dmy0864, Lbl_Dmy0865, Lbl_Dmy0866, Lbl_Dmy0867}
        ' The row labels Case-1.. beside the same grids.
        Pnl_DmyL80 = New Panel() {Pnl_DmyL0800, Pnl_DmyL0801, Pnl_DmyL0802, Pnl_DmyL0803, Pnl_DmyL0804, Pnl_DmyL0805, _
            Pnl_DmyL0806}
        Pnl_DmyL81 = New Panel() {Pnl_DmyL0850, Pnl_DmyL0851, Pnl_DmyL0852, Pnl_DmyL0853}
        Lbl_DmyL80 = New Label() {Lbl_DmyL0800, Lbl_DmyL0801, Lbl_DmyL0802, Lbl_DmyL0803, Lbl_DmyL0804, Lbl_DmyL0805, _
            Lbl_DmyL0806}
        Lbl_DmyL81 = New Label() {Lbl_DmyL0850, Lbl_DmyL0851, Lbl_DmyL0852, Lbl_DmyL0853}
        ' Set_KWAS_Point_Data fills these positions (0 to 18 and 0 to 17).
        ReDim Pnt_Dmy80_HH(18)
        ReDim Pnt_Dmy80_HT(18)
        ReDim Pnt_Dmy81_HH(17)
        ReDim Pnt_Dmy81_HT(17)
        GridofCombi = New AEC_GRID() {GridofCombi0, GridofCombi1}
        GridofCmbYK = New AEC_GRID() {GridofCmby0, GridofCmby1}
        ' Set_KWAS_Hoko puts the combination grids back at their designed places.
        Pnt_Grid = New Point() {GridofCombi0.Location, GridofCombi1.Location}

        '***** 影響線（Tab_C009）・限界状態（Tab_C010） *****
        ' Cmb_gm90(J) is Cmb_gm0900 + J (Cmb_gm0900_SelectedValueChanged). Its lists come from the
        ' influence-line data, so they are not filled here.
        Cmb_gm90 = New ComboBox() {Cmb_gm0900, Cmb_gm0901, Cmb_gm0902, Cmb_gm0903, Cmb_gm0904, Cmb_gm0905}
        ' Txt_gm04(0..57) is Txt_gm0030..0087 (Txt_gm0030_Leave).
        Txt_gm04 = New TextBox() {Txt_gm0030, Txt_gm0031, Txt_gm0032, Txt_gm0033, Txt_gm0034, Txt_gm0035, _
            Txt_gm0036, Txt_gm0037, Txt_gm0038, Txt_gm0039, Txt_gm0040, Txt_gm0041, _
            Txt_gm0042, Txt_gm0043, Txt_gm0044, Txt_gm0045, Txt_gm0046, Txt_gm0047, _
            Txt_gm0048, Txt_gm0049, Txt_gm0050, Txt_gm0051, Txt_gm0052, Txt_gm0053, _
            Txt_gm0054, Txt_gm0055, Txt_gm0056, Txt_gm0057, Txt_gm0058, Txt_gm0059, _
            Txt_gm0060, Txt_gm0061, Txt_gm0062, Txt_gm0063, Txt_gm0064, Txt_gm0065, _
            Txt_gm0066, Txt_gm0067, Txt_gm0068, Txt_gm0069, Txt_gm0070, Txt_gm0071, _
            Txt_gm0072, Txt_gm0073, Txt_gm0074, Txt_gm0075, Txt_gm0076, Txt_gm0077, _
            Txt_gm0078, Txt_gm0079, Txt_gm0080, Txt_gm0081, Txt_gm0082, Txt_gm0083, _
            Txt_gm0084, Txt_gm0085, Txt_gm0086, Txt_gm0087}

        '***** グリッドの属性設定 *****
        For i = 0 To 1
            Call Set_Grid_Pile(GridofPile(i), i)            '杭間隔
            Call Set_Grid_Horo(GridofHoro(i), i)            'ホロー桁の断面性能
            Call Set_GridofTKNum(GridofTKN_uk(i))           '受梁部の鉄筋本数
            Call Set_GridofTKNum(GridofTKN_hr(i))           '連結部の鉄筋本数
            Call Set_Grid_Combi(GridofCombi(i), i)          '荷重の組合せ－梁・桁
            Call Set_Grid_CmbYK(GridofCmbYK(i))             '荷重の組合せ－横桁
        Next
        For i = 0 To 3
            Call Set_GridofT_Horo(GridofTHoro(i))           '主桁断面の鉄筋
        Next
        Call Set_Grid_Fsk(GridofFsk)                        '腐食
        Call Set_Grid_UkeDan(GridofGLength)                 '受梁 h,i の寸法
        Call Set_Grid_UkeGPow(GridofUkSKj)                  '受梁作用荷重
        Call Set_Grid_HoroLen(GridofHoroLen)                '桁長
        Call Set_Grid_Doso(GridofDoso)                      '土質条件
        Call Set_Grid_TKList(GridofTKList)                  '移動荷重
        Call Set_Grid_DMN(GridofDMN)                        '断面力
        Call Set_Grid_PileMode(GridofPil_Mode)              '杭の考え方
        Call Set_Grid_TKPos(GridofTKPos)                    '載荷位置

        '***** 固定の選択肢 *****
        Call Set_WKetsugo()         '結合条件（Cmb_gm001）
        Call Set_Cmb_gm12_HTK()     '鉄筋径（Cmb_gm10, Cmb_gm20）
        Call Set_Cmb_gm2_PCkzi()    'PC鋼材（Cmb_gm21、続いて Cmb_gm22）
        Call Set_Cmb_gm3()          '検討箇所 断面1～6（Cmb_gm0300）
        Call Set_Cmb_gm6()          '支点部・支間部（Cmb_gm0600）
        Call Set_Cmb_gm8()          '鉄筋の下限値（Cmb_gm0800）

    End Sub

#End Region

#Region "グリッドの属性設定"

    ''' <summary>
    ''' 腐食: five levels of four columns. Columns 0 and 3 hold the words Get_Grid_Fsk_Data reads;
    ''' Set_Grid_Fsk_Data blanks unused rows, so "" is one of the choices.
    ''' </summary>
    Private Sub Set_Grid_Fsk(ByVal Grid As AEC_GRID)
        Dim i As Integer
        Dim Cmb As DataGridViewComboBoxColumn

        Grid.Columns.Clear()
        Cmb = New DataGridViewComboBoxColumn
        Cmb.Items.AddRange(New Object() {"", "上部工下端", "仮想地表面", "直接入力"})
        Cmb.HeaderText = "腐食位置"
        Cmb.Width = 80
        Grid.Columns.Add(Cmb)
        Grid.Columns.Add(New DataGridViewTextBoxColumn)
        Grid.Columns(1).HeaderText = "標高(m)"
        Grid.Columns.Add(New DataGridViewTextBoxColumn)
        Grid.Columns(2).HeaderText = "腐食速度"
        Cmb = New DataGridViewComboBoxColumn
        Cmb.Items.AddRange(New Object() {"", "防食なし", "電気防食"})
        Cmb.HeaderText = "防食"
        Cmb.Width = 70
        Grid.Columns.Add(Cmb)
        Grid.Columns(1).Width = 56
        Grid.Columns(2).Width = 56
        For i = 0 To 3
            Grid.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Grid.Set_KetaMoji(1, "#0.000", True)
        Grid.Set_KetaMoji(2, "#0.000", True)
        Grid.RowHeadersWidth = 25
        Grid.RowCount = 5
    End Sub

    ''' <summary>
    ''' 土質条件: up to 20 layers of the eight values Set_Grid_Doso_Data writes, in its order.
    ''' </summary>
    Private Sub Set_Grid_Doso(ByVal Grid As AEC_GRID)
        Dim i As Integer

        Grid.Set_GridofRowCount_TxtAll(8)
        Grid.Columns(0).HeaderText = "土層標高(m)"
        Grid.Columns(1).HeaderText = "粘着力"
        Grid.Columns(2).HeaderText = "粘着勾配"
        Grid.Columns(3).HeaderText = "粘着力基準高"
        Grid.Columns(4).HeaderText = "Kh値の計算方法"
        Grid.Columns(5).HeaderText = "N値"
        Grid.Columns(6).HeaderText = "地盤反力係数"
        Grid.Columns(7).HeaderText = "弾性係数"
        For i = 0 To 7
            Grid.Columns(i).Width = 58
            If i <= 3 Then Grid.Set_KetaMoji(i, "#0.000", True)
            If i >= 5 Then Grid.Set_KetaMoji(i, "#0.0", True)
        Next
        Grid.Set_KetaMoji(4, "0", True)
        Grid.RowHeadersWidth = 40
        Grid.RowCount = 20
    End Sub

    ''' <summary>
    ''' 断面力: M and S of the four named section forces (No.01 to No.04). Set_Grid_DMN_Data sets
    ''' the rows and the sizes.
    ''' </summary>
    Private Sub Set_Grid_DMN(ByVal Grid As AEC_GRID)
        Dim k As Integer

        Grid.Set_GridofRowCount_TxtAll(8)
        For k = 0 To 3
            Grid.Columns(2 * k + 0).HeaderText = "M(No." & Format(k + 1, "00") & ")"
            Grid.Columns(2 * k + 1).HeaderText = "S(No." & Format(k + 1, "00") & ")"
        Next k
        Grid.RowHeadersWidth = 40
    End Sub

    ''' <summary>
    ''' 荷重の組合せ－梁・桁: check boxes, 16 load columns by 7 cases (終局限界) or 15 by 4 (使用限界),
    ''' the numbers Set_Grid_Combi_Data fills. The panels Pnl_Dmy80/81 lie over the column headers
    ''' and Pnl_DmyL80/81 beside the rows, 44 pixels a column.
    ''' </summary>
    Private Sub Set_Grid_Combi(ByVal Grid As AEC_GRID, ByVal Index As Integer)
        If Index = 0 Then
            Call Set_Grid_Check(Grid, 16, 7)
        Else
            Call Set_Grid_Check(Grid, 15, 4)
        End If
    End Sub

    ''' <summary>
    ''' 荷重の組合せ－横桁: 3 by 3 check boxes (Set_Grid_CmbYK_Data).
    ''' </summary>
    Private Sub Set_Grid_CmbYK(ByVal Grid As AEC_GRID)
        Call Set_Grid_Check(Grid, 3, 3)
        Grid.Width = Grid.Columns(0).Width * 3 + 1
        Grid.Height = Grid.ColumnHeadersHeight + 19 * 3
    End Sub

    Private Sub Set_Grid_Check(ByVal Grid As AEC_GRID, ByVal nCol As Integer, ByVal nRow As Integer)
        Dim i As Integer
        Dim Chk As DataGridViewCheckBoxColumn

        Grid.Columns.Clear()
        For i = 0 To nCol - 1
            Chk = New DataGridViewCheckBoxColumn
            Chk.Width = 44
            Chk.SortMode = DataGridViewColumnSortMode.NotSortable
            Grid.Columns.Add(Chk)
        Next i
        Grid.RowHeadersVisible = False
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.ColumnHeadersHeight = 20
        Grid.RowCount = nRow
        For i = 0 To nRow - 1
            Grid.Rows(i).Height = 19
        Next i
    End Sub

    ''' <summary>
    ''' 桁長: the 14 columns of Set_Grid_HoroLen_Data and Set_Grid_HoroLen_Chk_Data, all one width
    ''' (Set_Grid_HoroLen_Width counts column 0's width). Columns 12 and 13 (the length check) show
    ''' only while Chk_gm0200 is checked.
    ''' </summary>
    Private Sub Set_Grid_HoroLen(ByVal Grid As AEC_GRID)
        Dim i As Integer
        Dim Cmb As DataGridViewComboBoxColumn
        Dim Ttl() As String = {"支間長", "桁長", "計算支間長", "結合条件1", "結合条件2", "横桁数", _
            "L1", "L2", "P1", "P2", "Q1", "Q2", "入力桁長", "判定"}

        Grid.Columns.Clear()
        For i = 0 To 13
            If i = 3 Or i = 4 Then
                Cmb = New DataGridViewComboBoxColumn
                Cmb.Items.AddRange(New Object() {"剛結", "ピン"})
                Grid.Columns.Add(Cmb)
            Else
                Grid.Columns.Add(New DataGridViewTextBoxColumn)
            End If
            Grid.Columns(i).HeaderText = Ttl(i)
            Grid.Columns(i).Width = 52
            Grid.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Select Case i
                Case 0 To 2, 6 To 12
                    Grid.Set_KetaMoji(i, "##0.000", True)
                Case 5
                    Grid.Set_KetaMoji(i, "0", True)
            End Select
        Next i
        ' The spans and the check are computed, not typed.
        For i = 0 To 2
            Grid.Columns(i).ReadOnly = True
        Next i
        Grid.Columns(12).ReadOnly = True
        Grid.Columns(13).ReadOnly = True
        Grid.Columns(12).Visible = Chk_gm0200.Checked
        Grid.Columns(13).Visible = Chk_gm0200.Checked
        Grid.RowHeadersWidth = 60
    End Sub

    ''' <summary>
    ''' 受梁 h,i の寸法: Dn(i).a and Dn(i).b per row (Set_Grid_UkeDan_Data sets the rows).
    ''' </summary>
    Private Sub Set_Grid_UkeDan(ByVal Grid As AEC_GRID)
        Grid.Set_GridofRowCount_TxtAll(2)
        Grid.Columns(0).HeaderText = "h(m)"
        Grid.Columns(1).HeaderText = "i(m)"
        Grid.Columns(0).Width = 58
        Grid.Columns(1).Width = 58
        Grid.Set_KetaMoji(0, "0.000", True)
        Grid.Set_KetaMoji(1, "0.000", True)
        Grid.RowHeadersWidth = 60
    End Sub

    ''' <summary>
    ''' 杭の考え方: one choice per pile row, the two words Get_Grid_PileMode_Data reads.
    ''' </summary>
    Private Sub Set_Grid_PileMode(ByVal Grid As AEC_GRID)
        Dim Cmb As New DataGridViewComboBoxColumn

        Grid.Columns.Clear()
        Cmb.Items.AddRange(New Object() {"杭部材", "バネ(水平ローラー)"})
        Cmb.HeaderText = "杭の状態"
        Cmb.SortMode = DataGridViewColumnSortMode.NotSortable
        Grid.Columns.Add(Cmb)
    End Sub

    ''' <summary>
    ''' 移動荷重: the names of the up to 20 moving loads, one a row (Set_Grid_TKList_Data).
    ''' </summary>
    Private Sub Set_Grid_TKList(ByVal Grid As AEC_GRID)
        Dim i As Integer

        Grid.Set_GridofRowCount_TxtAll(1)
        Grid.Columns(0).HeaderText = "移動荷重"
        Grid.Columns(0).Width = 143
        Grid.RowHeadersWidth = 30
        Grid.RowCount = 20
        For i = 0 To 19
            Grid.Rows(i).Height = 16
            Grid.Rows(i).HeaderCell.Value = CStr(i + 1)
        Next i
    End Sub

#End Region

End Class
End Namespace
