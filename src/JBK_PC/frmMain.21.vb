Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''データをタブの入力内容に表示する
    Private Sub SetTabData(ByVal Index As Integer)

        ' The mirror of GetTabData: shows Blgdata (and the pile, soil and load data it reads back)
        ' in the controls of tab page Index, in the formats the Leave handlers give each box, and
        ' redraws what the page draws. Index 7 only redraws the model, and Index 9 also loads the
        ' influence-line results. Values outside 0 to 10 match no case and change nothing.
        Dim i, ii As Integer

        Select Case Index
            Case 0

                Txt_gm01(0).Text = Blgdata.G_Name
                ' The radio buttons are set before the boxes and the pile layout, because
                ' Set_KuiCount_Data and Set_Knt_Pos read Op_gm1(2).
                If Blgdata.Kihon.S_Hoko = 0 Then ''配置方向
                    Op_gm0(1).Checked = True
                Else
                    Op_gm0(0).Checked = True
                End If

                If Blgdata.Kihon.UkehariPos = 0 Then ''庇拾い
                    Op_gm1(2).Checked = True
                Else
                    Op_gm1(3).Checked = True
                End If

                Txt_gm01(1).Text = Format(Blgdata.Kihon.B_Length, "#0.000") '全長
                Txt_gm01(2).Text = Format(Blgdata.Kihon.B_Width, "#0.000") '全巾

                Txt_gm01(3).Text = Format(Blgdata.Kihon.Jobu_Up, "#0.000") '上部工上端
                Txt_gm01(4).Text = Format(Blgdata.Kihon.Jobu_Dw, "#0.000") '上部工下端
                Txt_gm01(5).Text = Format(Blgdata.Kihon.W_Width, "#0.000") '施工巾

                Txt_gm01(6).Text = Format(Blgdata.Kihon.F_Suishin, "#0.000") '施工巾内推進量
                Txt_gm01(7).Text = Format(Blgdata.Kihon.B_Suishin, "#0.000") '施工巾外推進量

                Txt_gm01(8).Text = Format(Blgdata.Kihon.KobaiPos(0), "#0.000") '勾配位置
                Txt_gm01(9).Text = Format(Blgdata.Kihon.KobaiPos(1), "#0.000") '勾配位置

                Txt_gm02(0).Text = Format(Blgdata.Kihon.KuiCount(0), "#0") '桁本数
                Txt_gm02(1).Text = Format(Blgdata.Kihon.KuiCount(1), "#0") '列本数

                '杭配置の表示（Txt_gm0001_Leave と同じ手順）
                cLength = Val(Me.Txt_gm0001.Text)
                cWidth = Val(Me.Txt_gm0002.Text)
                W_Wide = Val(Me.Txt_gm0005.Text)
                ' After a file is read SAVEDATA is True, so Set_KuiCount_Data takes the counts and
                ' the positions T_Kui/Y_Kui from Blgdata and rebuilds the pile grids, the pile
                ' combos and the drawing. The X call runs first, as in Chk_PC_Data. It also empties
                ' the 杭寸法 grid, so on any other visit the layout on the screen is kept as it is.
                If Val(Me.Txt_gm0001.Text) > 0 And Val(Me.Txt_gm0002.Text) > 0 Then
                    If SAVEDATA = True Then
                        Set_KuiCount_Data(0)
                        Set_KuiCount_Data(1)
                    End If
                Else
                    Pic_bm(1).Clear(Color.Black)
                    Pic_gm(1).Refresh()
                End If
                Chk_Sanbashi_Tab_Data()
                ' The loaded layout is now on the screen. From here a typed count or size is
                ' laid out anew, and only a changed 受梁の設置方向 makes Chk_PC_Data rebuild it.
                SAVEDATA = False
                UkeP_Flg = Blgdata.Kihon.UkehariPos

                ' Set_Knt_Pos has refilled both lists. They are empty while there are no piles.
                If Blgdata.Kihon.HoH < Cmb_gm010(0).Items.Count Then Cmb_gm010(0).SelectedIndex = Blgdata.Kihon.HoH
                If Blgdata.Kihon.HoT < Cmb_gm010(1).Items.Count Then Cmb_gm010(1).SelectedIndex = Blgdata.Kihon.HoT

                Cmb_gm001(0).SelectedIndex = Blgdata.Kihon.W_JA(0) '共通側文字位置
                If Blgdata.Kihon.W_Cnd = 0 Then '共通側文字方向
                    Op_gm1(0).Checked = True
                Else
                    Op_gm1(1).Checked = True
                End If
                Cmb_gm001(1).SelectedIndex = Blgdata.Kihon.W_JA(1) '共通側文字位置

                ''Fck_u,Fck_s,Eck,Ess,Fyk,Fuk,Jishin,Ddmax
                Txt_gm03(4).Text = Format(Blgdata.Kihon.Fck_u, "#0.0") '上部工コンクリート強度
                Txt_gm03(12).Text = Format(Blgdata.Kihon.Fck_s, "#0.0") '支承強度
                Txt_gm03(5).Text = Format(Blgdata.Kihon.Eck, "#0.000") 'コンクリート弾性
                Txt_gm03(6).Text = Format(Blgdata.Kihon.Ess, "#0.000") '鋼材弾性
                Txt_gm03(7).Text = Format(Blgdata.Kihon.Fyk, "#0.0") '降伏点強度
                Txt_gm03(8).Text = Format(Blgdata.Kihon.Fuk, "#0.0") '破断点強度
                Txt_gm03(9).Text = Format(Blgdata.Kihon.Jishin, "#0.000") '弾性限界内(地震時)断面力割増率
                Txt_gm0025.Text = Format(Blgdata.Kihon.Ddmax, "#0")

            Case 1
                If Blgdata.KuiSun.KuiUme = 0 Then
                    Op_gm40(7).Checked = True
                Else
                    Op_gm40(8).Checked = True
                End If

                ' The row (KuHNum(1)) and the pile (kuiNum(0)) are those chosen in Cmb_gm0400 and
                ' Cmb_gm0012, which Set_KuiCount_Data filled.
                Set_Grid_KuiSun_Data(GridofKuiSun)

                Txt_gm03(0).Text = Format(Blgdata.Kihon.Denki_Ritsu, "#0.00") 'アルファの乗数
                Txt_gm03(1).Text = Format(Blgdata.Kihon.Denki_Nensu, "#0") '電気定数年数
                Txt_gm03(2).Text = Format(Blgdata.Kihon.Taiyo_Nensu, "#0") '耐用年数

                Set_Grid_Fsk_Data(GridofFsk)

            Case 2
                ''上部工データ 架設時諸量
                For i = 0 To 6
                    Txt_gm10(i).Text = Format(Blgdata.Jobuko.PC.Ukehari.a(i), "#0.000") '庇拾い
                Next i
                Txt_gm10(7).Text = Format(Blgdata.Jobuko.PC.U_Gnma, "#0.0") '受け梁片数
                If Blgdata.Jobuko.PC.UkeDan = 0 Then '受け梁単位
                    Op_gm10(0).Checked = True 'ブロック
                ElseIf Blgdata.Jobuko.PC.UkeDan = 1 Then
                    Op_gm10(1).Checked = True '袖桁
                Else
                    Op_gm10(2).Checked = True '中桁
                End If
                Txt_gm10(8).Text = Format(Blgdata.Jobuko.PC.Bm(0).ykTK(0), "#0") '横桁鋼板ガーダーまたは主梁フランジ長
                Txt_gm10(9).Text = Format(Blgdata.Jobuko.PC.Bm(0).ykTK(1), "#0") '横桁鋼板ガーダーフランジ長
                Txt_gm10(10).Text = Format(Blgdata.Jobuko.PC.Bm(0).ykBh(0), "#0") '横桁鋼板ガーダーまたは主梁フランジ幅
                Txt_gm10(11).Text = Format(Blgdata.Jobuko.PC.Bm(0).ykBh(1), "#0") '横桁鋼板ガーダーフランジ幅
                Txt_gm10(12).Text = Format(Blgdata.Jobuko.PC.Bm(0).jkBh(0), "#0") '横桁鉛直補剛主部材長
                Txt_gm10(13).Text = Format(Blgdata.Jobuko.PC.Bm(0).jkBh(1), "#0") '横桁保剛下弦材長
                For i = 0 To 1 '桁下タイプ(図形)
                    Txt_gm10(i * 2 + 14).Text = Format(Blgdata.Jobuko.PC.HTK(i).Cple, "#0") '桁下タイプ(角度)
                    Txt_gm10(i * 2 + 15).Text = Format(Blgdata.Jobuko.PC.HTK(i).Pich, "#0") '桁下タイプ(ピッチ)
                    Cmb_gm10(i).SelectedIndex = Blgdata.Jobuko.PC.HTK(i).TKei '桁下タイプ
                Next i
                Set_Grid_UkeDan_Data(GridofGLength)
                Set_Grid_UkeGPow_Data(GridofUkSKj)
                Set_GridofTKNum_Data(0, 0, GridofTKN_uk(0))
                Set_GridofTKNum_Data(1, 0, GridofTKN_uk(1))
                For i = 0 To 1
                    Txt_gm10(i + 18).Text = Format(Blgdata.Jobuko.PC.Tifuku(i).Haba, "#0.000") '外側TIF幅
                    If Blgdata.Jobuko.PC.Tifuku(i).Pattern = 0 Then '外側TIFパターン
                        Op_gm10(i * 2 + 3).Checked = True 'パターン＃１
                    Else
                        Op_gm10(i * 2 + 4).Checked = True 'パターン＃２
                    End If
                Next i
                Txt_gm10(20).Text = Format(Blgdata.Jobuko.PC.HosoAtsu, "#0.000") '主桁・主梁鋼板厚さ
                Txt_gm10(21).Text = Format(Blgdata.Jobuko.PC.T_Gnma, "#0.0") '縦桁片数
                Txt_gm10(22).Text = Format(Blgdata.Jobuko.PC.Hoso_Gnma, "#0.0") '補剛片数

                ' What Txt_gm0100_Leave does after boxes 1 to 6 and 20 change.
                Call Chk_Ukehari_Length()
                Gpb_gm222.Enabled = (Blgdata.Jobuko.PC.HosoAtsu <> 0)
                Gpb_gm223.Enabled = (Blgdata.Jobuko.PC.HosoAtsu <> 0)
                '作図
                Call DrawUkehari_T(Pic_bm(2), Pic_gm(2))
                Call Set_Draw_GridofTKN(0)
                Call Set_Draw_GridofTKN(1)
                Call DrawTifuku(-1, cNum, Pic_bm(8), Pic_gm(8))

            Case 3
                ''上部工データ                 使用時諸量
                Txt_gm20(0).Text = Format(Blgdata.Jobuko.PC.HoroCnt, "##0") 'ラーメンの数

                Txt_gm20(1).Text = Format(Blgdata.Jobuko.PC.H_Gnma, "##0.0") '本体・横構・対傾構片数
                Txt_gm20(2).Text = Format(Blgdata.Jobuko.PC.K_Gnma, "##0.0") '対傾構片数
                Txt_gm20(3).Text = Format(Blgdata.Jobuko.PC.HDanse, "##0.000") '本体吊点数
                Txt_gm20(4).Text = Format(Blgdata.Jobuko.PC.KDanse, "##0.000") '対傾構片数
                Txt_gm20(5).Text = Format(Blgdata.Jobuko.PC.WM_Hba, "##0.000") 'V字ガーダー腹板幅
                Txt_gm20(59).Text = Format(Blgdata.Jobuko.PC.dw_yk(0), "##0") '横構水平材長
                Txt_gm20(60).Text = Format(Blgdata.Jobuko.PC.dw_yk(1), "##0") '対傾構水平材長
                Txt_gm20(61).Text = Format(Blgdata.Jobuko.PC.Alph_p, "##0.00") '主桁1本当たりの分担係数ζ
                Txt_gm20(62).Text = Format(Blgdata.Jobuko.PC.Beta_p, "##0.00") '主桁1本当たりの分担係数ξ

                If Blgdata.Jobuko.PC.C_KTKn = 0 Then
                    Op_gm20(0).Checked = True '文字の向き（老犬用）＃左＃右
                Else
                    Op_gm20(1).Checked = True '文字の向き（老犬用）山なり
                End If

                Txt_gm20(6).Text = Format(Blgdata.Jobuko.PC.Bm(1).ykTK(0), "##0") '床組主桁フランジ位置
                Txt_gm20(7).Text = Format(Blgdata.Jobuko.PC.Bm(1).ykTK(1), "##0") '縦桁フランジ位置
                Txt_gm20(8).Text = Format(Blgdata.Jobuko.PC.Bm(1).ykBh(0), "##0") '床組主桁フランジ幅
                Txt_gm20(9).Text = Format(Blgdata.Jobuko.PC.Bm(1).ykBh(1), "##0") '縦桁フランジ幅
                Txt_gm20(10).Text = Format(Blgdata.Jobuko.PC.Bm(1).jkBh(0), "##0") '床組主桁フランジ幅
                Txt_gm20(11).Text = Format(Blgdata.Jobuko.PC.Bm(1).jkBh(1), "##0") '縦桁フランジ幅
                ' Set_Cmb_gm2_Horo refills the girder list from Blgdata and selects HoroNum.
                ' Cmb_gm0200_SelectedIndexChanged then fills GridofHoro, draws the section and
                ' writes boxes 16 and 17 from the chosen girder, so it runs before the saved H0
                ' is shown in them below.
                Call Set_Cmb_gm2_Horo(Blgdata.HoroNum) '上部工ラーメン数
                For i = 0 To 1
                    Txt_gm20(i + 12).Text = Format(Blgdata.Jobuko.PC.YkoKeta.B0(i), "##0.000") 'B0(1),B0(2)
                    Txt_gm20(i + 14).Text = Format(Blgdata.Jobuko.PC.YkoKeta.B1(i), "##0.000") 'B1(1),B1(2)
                    Txt_gm20(i + 16).Text = Format(Blgdata.Jobuko.PC.YkoKeta.H0(i), "##0.000") 'H0(1),H0(2)
                    Txt_gm20(i + 18).Text = Format(Blgdata.Jobuko.PC.YkoKeta.H1(i), "##0.000") 'H1(1),H1(2)
                    Txt_gm20(i + 20).Text = Format(Blgdata.Jobuko.PC.YkoKeta.H2(i), "##0.000") 'H2(1),H2(2)
                    Txt_gm20(i + 22).Text = Format(Blgdata.Jobuko.PC.YkoKeta.H3(i), "##0.000") 'H3(1),H3(2)
                    Txt_gm20(i * 2 + 24).Text = Format(Blgdata.Jobuko.PC.HTK(i + 2).Cple, "##0") '桁下タイプ(角度)
                    Txt_gm20(i * 2 + 25).Text = Format(Blgdata.Jobuko.PC.HTK(i + 2).Pich, "##0") '桁下タイプ(ピッチ)
                    Cmb_gm20(i).SelectedIndex = Blgdata.Jobuko.PC.HTK(i + 2).TKei '桁下タイプ
                Next i

                ' The 桁長 grid in the mode of the 受梁 direction, its length check, its width and
                ' its drawing.
                Call Chk_Grid_UkeDan_Data(GridofGLength, GridofHoroLen)
                Set_GridofTKNum_Data(0, 1, GridofTKN_hr(0))
                Set_GridofTKNum_Data(1, 1, GridofTKN_hr(1))
                Call Set_Draw_GridofTKN(2)
                Call Set_Draw_GridofTKN(3)

                For i = 0 To 1
                    ' Choosing the kind refills the diameter list (Set_Cmb_gm2_PCkei), so the
                    ' diameter is chosen after it.
                    Cmb_gm21(i).SelectedIndex = Blgdata.Jobuko.PC.PStress.T_Kei(i) 'PCの形状(上)
                    Cmb_gm22(i).SelectedIndex = Blgdata.Jobuko.PC.PStress.K_Kei(i) 'PCの形状(下)
                    Txt_gm20(i + 28).Text = Format(Blgdata.Jobuko.PC.PStress.HHons(i), "##0") 'PCの本数
                    Txt_gm20(i + 30).Text = Format(Blgdata.Jobuko.PC.PStress.KOryk(i), "##0.0") '偏向力
                    Txt_gm20(i + 32).Text = Format(Blgdata.Jobuko.PC.PStress.InKyd(i), "##0.0") 'インデント距離
                    Txt_gm20(i + 34).Text = Format(Blgdata.Jobuko.PC.PStress.SKOyk(i), "##0.0") '横軸からの距離
                    Txt_gm20(i + 36).Text = Format(Blgdata.Jobuko.PC.PStress.S_Oyk(i), "##0.00") '横軸からの距離
                    Txt_gm20(i + 38).Text = Format(Blgdata.Jobuko.PC.PStress.S_Kyd(i), "##0.00") '短軸に沿った目の中心間隔
                    Txt_gm20(i + 48).Text = Format(Blgdata.Jobuko.PC.PStress.R_Rls(i), "##0.000") 'コンクリートのリラクゼーション係数
                    Txt_gm20(i + 50).Text = Format(Blgdata.Jobuko.PC.PStress.R_KEc(i), "##0.000") 'コンクリート弾性係数
                    Txt_gm20(i + 52).Text = Format(Blgdata.Jobuko.PC.PStress.R_Crp(i), "##0.0") 'コンクリートのクリープ係数
                    Txt_gm20(i + 54).Text = Format(Blgdata.Jobuko.PC.PStress.R_Eps(i), "##0.00000") '鋼材の真収縮度
                Next i
                Txt_gm20(40).Text = Format(Blgdata.Jobuko.PC.PStress.Hensn, "##0") '偏心量
                Txt_gm20(41).Text = Format(Blgdata.Jobuko.PC.PStress.D_Nsu, "##0") '種類数
                Txt_gm20(42).Text = Format(Blgdata.Jobuko.PC.PStress.P_Rls, "##0.000") 'PCのリラクゼーション係数
                Txt_gm20(43).Text = Format(Blgdata.Jobuko.PC.PStress.P_KEc, "##0.000") 'PC弾性係数
                Txt_gm20(44).Text = Format(Blgdata.Jobuko.PC.PStress.T_Mss, "##0.000") '引抜き時の脱型コンクリート強度
                Txt_gm20(45).Text = Format(Blgdata.Jobuko.PC.PStress.PC_Mk, "##0.000") 'マイナスモーメントによるプレストレス力
                Txt_gm20(46).Text = Format(Blgdata.Jobuko.PC.PStress.PC_IK, "##0.000") '設計コンクリート強度・引抜時
                Txt_gm20(47).Text = Format(Blgdata.Jobuko.PC.PStress.T_SET, "##0") '側圧に対する横構あるいは主桁の鋼材応力度
                Txt_gm20(56).Text = Format(Blgdata.Jobuko.PC.PStress.Z_Crp, "##0.0") 'クリープ
                Txt_gm20(57).Text = Format(Blgdata.Jobuko.PC.PStress.Z_Eps, "##0.00000") '乾燥収縮
                Txt_gm20(58).Text = Format(Blgdata.Jobuko.PC.YDanse, "##0.000") '前面配置計画用 腹板間隔（外側）

            Case 4
                ' The section shown is DmnNum, the one chosen in Cmb_gm0300.
                Set_GridofT_Horo_Data(DmnNum, 0, 0, GridofTHoro(0))
                Set_GridofT_Horo_Data(DmnNum, 0, 1, GridofTHoro(1))
                Set_GridofT_Horo_Data(DmnNum, 1, 0, GridofTHoro(2))
                Set_GridofT_Horo_Data(DmnNum, 1, 1, GridofTHoro(3))
                Call DrawHoro_D(DmnNum, Pic_bm(9), Pic_gm(9))

            Case 5
                Txt_gm03(3).Text = Format(Blgdata.Kihon.Bunbo, "#0.0")
                Txt_gm03(10).Text = Format(Blgdata.alf(0), "#0.0") '格点振れ角度(rad)
                Txt_gm03(11).Text = Format(Blgdata.alf(1), "#0.0") 'が支振れ角度(rad)
                ' The row and pile are those chosen in Cmb_gm0500 and Cmb_gm0501.
                Set_Grid_Doso_Data(GridofDoso)

            Case 6
                Txt_gm60(0).Text = Format(Blgdata.GPow.Jo_Kju(0), "##0.000") '上弦材中間座屈長
                Txt_gm60(1).Text = Format(Blgdata.GPow.Jo_Kju(1), "##0.000") '下弦材中間座屈長
                Txt_gm60(2).Text = Format(Blgdata.GPow.Wm, "##0.0") '有効座屈長
                Txt_gm60(3).Text = Format(Blgdata.GPow.Hm, "##0.000") '側弦材高さ
                Txt_gm60(4).Text = Format(Blgdata.GPow.Setgn, "##0.000") '格点間隔
                Txt_gm60(5).Text = Format(Blgdata.GPow.Kenin, "##0.000") '検印幅
                Txt_gm60(6).Text = Format(Blgdata.GPow.FKaju, "##0.000") '各係数

                For i = 0 To 3
                    Txt_gm60(i + 7).Text = Blgdata.GPow.KT_Name(i) 'タイトル
                Next i

                ' Reversed as in GetTabData: 1 is Op_gm60(0).
                If Blgdata.GPow.sw_yat = 1 Then
                    Op_gm60(0).Checked = True 'ブロックの有無
                Else
                    Op_gm60(1).Checked = True
                End If
                If Blgdata.GPow.sw_ycl = 0 Then
                    Op_gm60(2).Checked = True '側弦材の断面形
                ElseIf Blgdata.GPow.sw_ycl = 1 Then
                    Op_gm60(3).Checked = True
                Else
                    Op_gm60(4).Checked = True
                End If

                ' As after a deletion (Menu_TK_Del_Click): TKN is brought to the count, so that
                ' Set_Grid_TKList_Data does not take a number left from the last edited load.
                TKN = Blgdata.TKNum
                Call Set_Grid_TKList_Data(GridofTKList)
                Call Set_TKList_Data(List_gm0600) '検討する主桁
                Set_Bt_gm0610_Enabled()
                Set_Grid_DMN_Data(Cmb_gm0600.SelectedIndex, GridofDMN)

            Case 7
                ' 模式図: nothing is typed here; the model is rebuilt from the data and drawn, as
                ' when the row is chosen (Cmb_gm0700_SelectedValueChanged).
                Call Dan_Draw.Draw_Moshiki(Pic_bm(10), Pic_gm(10))
                Pic_gm(10).Refresh()

            Case 8
                If Blgdata.KuiSun.KuiBne = 0 Then
                    Op_gm40(0).Checked = True '格点構造
                Else
                    Op_gm40(1).Checked = True
                End If

                If Blgdata.SekoHoHo = 0 Then
                    Op_gm40(2).Checked = True
                ElseIf Blgdata.SekoHoHo = 3 Then
                    Op_gm40(3).Checked = True
                Else
                    Op_gm40(4).Checked = True
                End If

                If Blgdata.KuiSun.Jiju = 0 Then
                    Op_gm40(5).Checked = True '主桁寸法
                Else
                    Op_gm40(6).Checked = True
                End If

                If Blgdata.KuiSun.KuiTop = 0 Then
                    Op_gm40(9).Checked = True
                ElseIf Blgdata.KuiSun.KuiTop = 1 Then
                    Op_gm40(10).Checked = True
                Else
                    Op_gm40(11).Checked = True
                End If

                If Blgdata.Kihon.sw_jKptn = 0 Then
                    Op_gm0(9).Checked = True '上部工断面検討パターン
                Else
                    Op_gm0(10).Checked = True
                End If

                If Blgdata.Kihon.sw_GShgn = 0 Then
                    Op_gm0(11).Checked = True '地震時の許容応力度割増
                Else
                    Op_gm0(12).Checked = True
                End If

                If Blgdata.Kihon.sw_GRptn = 0 Then
                    Op_gm0(13).Checked = True '現在稼働荷重
                Else
                    Op_gm0(14).Checked = True
                End If

                If Blgdata.Kihon.sw_CAL_TKK = 0 Then '基礎工TK計算
                    Op_gm0800.Checked = True '計算しない
                Else
                    Op_gm0801.Checked = True
                End If

                If Blgdata.Kihon.sw_EDIT_HR = 0 Then
                    Op_gm0802.Checked = True
                ElseIf Blgdata.Kihon.sw_EDIT_HR = 1 Then
                    Op_gm0803.Checked = True
                Else
                    Op_gm0804.Checked = True
                End If

                Cmb_gm0800.SelectedIndex = Blgdata.Kihon.sw_min_TKK
                Set_Grid_PileMode_Data(GridofPil_Mode)
                Set_Grid_Combi_Data(GridofCombi(0), 0)
                Set_Grid_Combi_Data(GridofCombi(1), 1)
                ' The header panels over the two combination grids follow the columns that
                ' Set_Grid_Combi_Data shows for S_Hoko and UkehariPos. The first header panel
                ' sits 19 pixels above the grid's top left corner.
                Call Set_KWAS_Point_Data(Pnt_Grid(0).X, Pnt_Grid(0).Y, Pnt_Grid(1).X, Pnt_Grid(1).Y)
                Call Set_KWAS_Hoko()

                Set_Grid_CmbYK_Data(GridofCmbYK(0), 0)
                Set_Grid_CmbYK_Data(GridofCmbYK(1), 1)
                For i = 0 To 3
                    Txt_gm80(i).Text = Blgdata.GPow.KT_Name(i) '断面力名称
                Next i

                If Blgdata.Kihon.Keta = 0 Then
                    Op_gm0(3).Checked = True '出力有効桁
                Else
                    Op_gm0(2).Checked = True
                End If

            Case 9
                If Blgdata.Kihon.sw_EKptn = 0 Then
                    Op_gm0(6).Checked = True '下部工検討パターン
                ElseIf Blgdata.Kihon.sw_EKptn = 1 Then
                    Op_gm0(7).Checked = True
                Else
                    Op_gm0(8).Checked = True
                End If

                If Blgdata.Kihon.sw_TKptn = 0 Then
                    Op_gm0(4).Checked = True '標準横桁パターン
                Else
                    Op_gm0(5).Checked = True
                End If

                '影響線の計算結果
                Call Set_EK_Data()

            Case 10 '安全率
                ' The same box numbers as GetTabData: 0-14 GanmaF rows 0-4, 15-20 GanmaB rows
                ' 0-1, 21-24 GanmaM, 25-29 GanmaI, 30-33 Wlim, 34-35 EpF, 36 TKsg, 37-51 GanmaF
                ' rows 5-9, 52-54 GanmaB row 2 and 55-57 Ks, in the formats of Txt_gm0030_Leave.
                For i = 0 To 4
                    For ii = 0 To 2
                        Txt_gm04(i * 3 + ii).Text = Format(Blgdata.Kihon.GanmaF(i, ii), "0.00") ',静的抵抗に関する係数γRi 1
                    Next ii
                Next i
                For i = 5 To 9
                    For ii = 0 To 2
                        Txt_gm04(i * 3 + ii + 22).Text = Format(Blgdata.Kihon.GanmaF(i, ii), "0.00") ',静的抵抗に関する係数γRi 2
                    Next ii
                Next i
                For i = 0 To 1
                    For ii = 0 To 2
                        Txt_gm04(i * 3 + ii + 15).Text = Format(Blgdata.Kihon.GanmaB(i, ii), "0.00") ',許容支圧応力度に関する係数γbi 1
                    Next ii
                Next i
                For i = 2 To 2
                    For ii = 0 To 2
                        Txt_gm04(i * 3 + ii + 46).Text = Format(Blgdata.Kihon.GanmaB(i, ii), "0.00") ',許容支圧応力度に関する係数γbi 2
                    Next ii
                Next i
                For i = 0 To 1
                    For ii = 0 To 1
                        Txt_gm04(i * 2 + ii + 21).Text = Format(Blgdata.Kihon.GanmaM(i, ii), "0.00") ',材料強度のバラつきに関する 限界状態1
                    Next ii
                Next i
                For i = 0 To 4
                    Txt_gm04(i + 25).Text = Format(Blgdata.Kihon.GanmaI(i), "0.00") ',上下部工の安全度    限界状態1
                Next i
                If Blgdata.Kihon.sw_Wlim = 0 Then
                    Op_gm4(0).Checked = True '幅に対する制限値    一般の場合
                Else
                    Op_gm4(1).Checked = True '幅に対する制限値    特に厳しい場合
                End If

                For i = 0 To 1
                    For ii = 0 To 1
                        Txt_gm04(i * 2 + ii + 30).Text = Format(Blgdata.Kihon.Wlim(i, ii), "0.0000") ',鋼材の最大応力に対する制限値
                    Next ii
                    Txt_gm04(i + 34).Text = Format(Blgdata.Kihon.EpF(i), "0.0000000") ',鋼材の最大応力に対する制限値
                Next i

                Txt_gm04(36).Text = Format(Blgdata.Kihon.TKsg, "##0.0") '組抗係数運転作区分
                Txt_gm04(55).Text = Format(Blgdata.Kihon.Ks_PC, "0.00") '側圧係数の注入なし
                Txt_gm04(56).Text = Format(Blgdata.Kihon.Ks_NC, "0.00") '側圧係数の注入あり
                Txt_gm04(57).Text = Format(Blgdata.Kihon.Ks_MC, "0.00") '側圧係数の注入なし
        End Select

    End Sub

    ''影響線の計算結果を読み込み、影響線画面（Tab_P091）に表示する
    Private Sub Set_EK_Data()

        ' PCEffect leaves the influence lines in cj_mmm.csv (moment) and cj_sss.csv (shear), the
        ' product mode in PC_SW and ek_Ps in CEK_FLG. Read_CEK_Flg runs before Read_EL_Data,
        ' which orders CmbNz by ek_Ps. Like the readers, a missing file raises no error: the
        ' viewer is then cleared and disabled until an influence-line calculation has run.
        Call Read_PC_SW()
        Call Read_CEK_Flg()

        ' No load position is picked, and nothing is drawn while the lists are filled: filling
        ' them raises Cmb_gm0900_SelectedValueChanged, which repaints Pic_gm(11).
        TKGyo = -1
        EK_FLG = False

        If Read_EL_Data() <> 0 Then
            Call Set_gm9_Enabled(False)
            Call EK_Clear(Pic_bm(11), Pic_gm(11))
            Pic_gm(11).Refresh()
            Exit Sub
        End If

        ' Every list is filled from its first item, so the stored choices start from 0 as after
        ' a calculation (Bt_gm0900_Click). They index eTK and CmbNz, which have just changed.
        Cmb90(0) = 0 : Cmb90(1) = 0 : Cmb90(2) = 0 : Cmb90(3) = 0 : Cmb90(4) = 0 : Cmb90(5) = 0
        Call Set_eTK_Data()

        Call Set_gm9_Enabled(True)
        ' Each list's first item raises Cmb_gm0900_SelectedValueChanged: 種類, then 断面力 (MS,
        ' Draw_EK and the 着目位置 list), 正/負, and 荷重, whose handler fills 全幅/全長. Each of
        ' those refills GridofTKPos (Set_Grid_TKPos_Data).
        Call Set_Cmb_gm9_KSyu()
        Call Set_Cmb_gm9_Dmn()
        Call Set_Cmb_gm9_Fgo()
        Call Set_Cmb_gm9_TKj()

        EK_FLG = True
        ' As in Cmb_gm0900_SelectedValueChanged: the paint draws into the picture's image, so a
        ' second paint is queued to show what the first one drew.
        Pic_gm(11).Refresh()
        Pic_gm(11).Invalidate()

    End Sub

    ''影響線画面の移動荷重データ eTK を作成する
    Private Sub Set_eTK_Data()

        ' eTK(k) is one moving load of the viewer (Cmb_gm0905). Its name, kind, lengths and
        ' wheel loads are those of Blgdata.TK: the load lengths Leng(0)/(1) (全幅/全長, HkNm) are
        ' TK_leng(0)/(1), and the wheel sets Th(0)/(1) the 受梁 loads TKh(0)/(1), which
        ' frmTKList pairs with the same two directions; Th(2)/(3) are their mirror images
        ' (Trans_Th, read where a placement is reversed). Only the loads checked in List_gm0600
        ' (検討する) that have 受梁 loads are listed. The placements on each influence line
        ' (Tkm/Tks, one list per 全幅/全長, 正/負, 着目位置 CmbNz and M/S) come in no file any
        ' reader parses; they are worked out below from the wheels and the lines read from
        ' cj_mmm.csv (M) and cj_sss.csv (S). eTK(etkNm) is one spare empty load, so
        ' eTK(Cmb90(5)) always exists.
        Dim i, k As Integer
        Dim j, h, f, sw, n, Nz, m, r, w, p As Short
        Dim L As Pir_zahyo
        Dim xe, ye As Double

        etkNm = 0
        For i = 1 To Blgdata.TKNum
            If Blgdata.TK(i).sww <> 0 And (Blgdata.TK(i).TKh(0).Ns > 0 Or Blgdata.TK(i).TKh(1).Ns > 0) Then
                etkNm = etkNm + 1
            End If
        Next i

        ' CmbNz has one slot per point of the combined list, 0 to Nzp + Nzi.
        Nz = UBound(CmbNz)
        ReDim eTK(etkNm)
        k = 0
        For i = 1 To Blgdata.TKNum
            If Blgdata.TK(i).sww <> 0 And (Blgdata.TK(i).TKh(0).Ns > 0 Or Blgdata.TK(i).TKh(1).Ns > 0) Then
                eTK(k) = New CTKed
                eTK(k).tkpNm = Blgdata.TK(i).Name
                eTK(k).tkpSrs = Blgdata.TK(i).Sers
                For j = 0 To 1
                    eTK(k).tkpLng(j) = Blgdata.TK(i).TK_leng(j)
                    ' The wheels run from 1 to Ns, as in TKh.
                    eTK(k).thNs(j) = Blgdata.TK(i).TKh(j).Ns
                    For n = 1 To Blgdata.TK(i).TKh(j).Ns
                        eTK(k).thDdx(j, n) = Blgdata.TK(i).TKh(j).DDx(n)
                        eTK(k).thDpp(j, n) = Blgdata.TK(i).TKh(j).Dpp(n)
                    Next n
                    eTK(k).Trans_Th(j)
                Next j
                k = k + 1
            End If
        Next i
        eTK(etkNm) = New CTKed

        For k = 0 To etkNm
            For h = 0 To 1
                For f = 0 To 1
                    For sw = 0 To 1
                        eTK(k).RedimAg2(h, f, Nz, sw)
                    Next sw
                Next f
            Next h
        Next k

        ' 載荷位置: with the wheels as given (Rp 0, Th(h)) and reversed (Rp 1, Th(h + 2)), each
        ' wheel in turn stands at the largest (正) or smallest (負) ordinate of line m. Qp is
        ' where the load begins, Dxx = Qp + DDx where each wheel stands, Ddx the ordinate E there
        ' (0 off the line) and Dpp = E × P, the values frmTKPosList lists.
        For k = 0 To etkNm - 1
            For h = 0 To 1
                n = eTK(k).get_thNs(h)
                For sw = 0 To 1
                    For m = 0 To Nz - 1
                        If m < Jzh(sw).Nzp Then L = Jzh(sw).zp(m) Else L = Jzh(sw).zi(m - Jzh(sw).Nzp)
                        For f = 0 To 1
                            xe = 0 : ye = 0
                            For i = 0 To L.np - 1
                                If (f = 0 And L.Y(i) > ye) Or (f = 1 And L.Y(i) < ye) Then xe = L.X(i) : ye = L.Y(i)
                            Next i
                            eTK(k).RedimTkp(h, f, m, 2 * n, sw)
                            For r = 0 To 1
                                For w = 1 To n
                                    j = r * n + w - 1
                                    eTK(k).TkpQp(h, f, m, j, sw) = xe - eTK(k).thDdx(h + 2 * r, w)
                                    eTK(k).TkpRp(h, f, m, j, sw) = r
                                    eTK(k).TkpNt(h, f, m, j, sw) = n
                                    For p = 0 To n - 1
                                        eTK(k).TkpDxx(h, f, m, j, p, sw) = eTK(k).TkpQp(h, f, m, j, sw) + eTK(k).thDdx(h + 2 * r, p + 1)
                                        eTK(k).TkpDdx(h, f, m, j, p, sw) = EK_Val(L, eTK(k).TkpDxx(h, f, m, j, p, sw))
                                        eTK(k).TkpDpp(h, f, m, j, p, sw) = eTK(k).TkpDdx(h, f, m, j, p, sw) * eTK(k).thDpp(h + 2 * r, p + 1)
                                    Next p
                                Next w
                            Next r
                        Next f
                    Next m
                Next sw
            Next h
        Next k

    End Sub

    ''影響線 L の位置 x の縦距（線の外は 0）
    Private Function EK_Val(ByVal L As Pir_zahyo, ByVal x As Double) As Double
        Dim i As Integer
        For i = 0 To L.np - 2
            If x >= L.X(i) And x <= L.X(i + 1) And L.X(i + 1) > L.X(i) Then
                Return L.Y(i) + (L.Y(i + 1) - L.Y(i)) * (x - L.X(i)) / (L.X(i + 1) - L.X(i))
            End If
        Next i
        Return 0
    End Function

End Class
End Namespace
