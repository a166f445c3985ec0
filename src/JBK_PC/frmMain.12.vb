' Copies what the user typed or selected on one tab of the main form into the shared Blgdata
' structure, with the tab chosen by the index passed to GetTabData. Text boxes are read with Val,
' so a blank or non-numeric box becomes 0 and only a leading number is kept. Radio-button groups
' are turned into small integer codes. Grid inputs are handed to the Get_Grid_* helpers. Several
' tabs also copy the values they have just stored into Chk* fields, which the form keeps as a
' second set for checking. Option Strict Off lets Val's Double results go into the numeric fields
' without explicit conversion.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''タブの入力内容をデータに取得する
    Private Sub GetTabData(ByVal Index As Integer)

        ' i and ii are loop counters shared by all cases; ii is used only for the two-dimensional
        ' tables on the safety-factor tab.
        Dim i, ii As Integer

        ' Values 0 to 6 and 8 to 10 have cases; any other index, including 7, reads nothing and
        ' leaves Blgdata unchanged.
        Select Case Index
            Case 0

                Blgdata.G_Name = Txt_gm01(0).Text
                ' Two-way groups here follow one pattern: the named button gives one code, and any
                ' other state of the group, including no button checked, gives the other.
                If Op_gm0(1).Checked Then ''配置方向
                    Blgdata.Kihon.S_Hoko = 0
                Else
                    Blgdata.Kihon.S_Hoko = 1
                End If

                ' Op_gm1(2) also picks the mode passed to Get_Grid_HoroLen_Data on tab 3, so one
                ' button drives both settings.
                If Op_gm1(2).Checked Then ''庇拾い
                    Blgdata.Kihon.UkehariPos = 0
                Else
                    Blgdata.Kihon.UkehariPos = 1
                End If

                ' Val stops at the first character it cannot read, so "12.5m" gives 12.5 and an
                ' empty box gives 0.
                Blgdata.Kihon.B_Length = Val(Txt_gm01(1).Text) '全長
                Blgdata.Kihon.B_Width = Val(Txt_gm01(2).Text) '全巾

                Blgdata.Kihon.Jobu_Up = Val(Txt_gm01(3).Text) '上部工上端
                Blgdata.Kihon.Jobu_Dw = Val(Txt_gm01(4).Text) '上部工下端
                Blgdata.Kihon.W_Width = Val(Txt_gm01(5).Text) '施工巾

                Blgdata.Kihon.F_Suishin = Val(Txt_gm01(6).Text) '施工巾内推進量
                Blgdata.Kihon.B_Suishin = Val(Txt_gm01(7).Text) '施工巾外推進量

                Blgdata.Kihon.KobaiPos(0) = Val(Txt_gm01(8).Text) '勾配位置
                Blgdata.Kihon.KobaiPos(1) = Val(Txt_gm01(9).Text) '勾配位置

                ' The girder and row counts are stored twice: the Kihon copy sizes the position
                ' arrays below, and ChkKuiCount keeps the same numbers outside Blgdata.
                Blgdata.Kihon.KuiCount(0) = Val(Txt_gm02(0).Text) '桁本数 (I/F用に取得しておく)
                Blgdata.Kihon.KuiCount(1) = Val(Txt_gm02(1).Text) '列本数
                ChkKuiCount(0) = Val(Txt_gm02(0).Text) '桁本数(検査用にセットしておく)
                ChkKuiCount(1) = Val(Txt_gm02(1).Text) '列本数
                Blgdata.Kihon.HoH_Moji = Cmb_gm010(0).Text
                ' SelectedIndex is -1 when no item is chosen; the next line turns that into 0,
                ' while HoH_Moji keeps the raw combo text.
                Blgdata.Kihon.HoH = Cmb_gm010(0).SelectedIndex
                If Blgdata.Kihon.HoH < 0 Then Blgdata.Kihon.HoH = 0

                Blgdata.Kihon.HoT_Moji = Cmb_gm010(1).Text
                ' Same clamp as HoH: an unselected combo stores 0, not -1.
                Blgdata.Kihon.HoT = Cmb_gm010(1).SelectedIndex
                If Blgdata.Kihon.HoT < 0 Then Blgdata.Kihon.HoT = 0

                'I/F用
                ReDim Preserve Blgdata.Kihon.T_Kui(Blgdata.Kihon.KuiCount(0) + 1)
                ' Example: KuiCount(0)=3 resizes T_Kui to bounds 0..4 and copies T_Pos(1) through
                ' T_Pos(4), leaving slot 0 untouched. T_Pos needs an upper bound of at least
                ' KuiCount(0)+1, or the copy throws IndexOutOfRangeException.
                For i = 1 To Blgdata.Kihon.KuiCount(0) + 1
                    Blgdata.Kihon.T_Kui(i) = T_Pos(i)
                Next
                ' Rows follow the same pattern: KuiCount(1)+1 positions taken from Y_Pos, starting
                ' at index 1.
                ReDim Preserve Blgdata.Kihon.Y_Kui(Blgdata.Kihon.KuiCount(1) + 1)
                For i = 1 To Blgdata.Kihon.KuiCount(1) + 1
                    Blgdata.Kihon.Y_Kui(i) = Y_Pos(i)
                Next
                ' Runs after the pile positions are stored; tab 1 calls it again after its
                ' pile-size grid is read.
                Get_UkeDan_Dn_AB()
                ' W_JA(0) and W_JA(1) take SelectedIndex without the clamp used for HoH and HoT,
                ' so an unselected combo stores -1.
                Blgdata.Kihon.W_JA(0) = Cmb_gm001(0).SelectedIndex '共通側文字位置
                If Op_gm1(0).Checked Then '共通側文字方向
                    Blgdata.Kihon.W_Cnd = 0
                Else
                    Blgdata.Kihon.W_Cnd = 1
                End If
                Blgdata.Kihon.W_JA(1) = Cmb_gm001(1).SelectedIndex '共通側文字位置

                ''Fck_u,Fck_s,Eck,Ess,Fyk,Fuk,Jishin,Ddmax
                Blgdata.Kihon.Fck_u = Val(Txt_gm03(4).Text) '上部工コンクリート強度
                Blgdata.Kihon.Fck_s = Val(Txt_gm03(12).Text) '支承強度
                Blgdata.Kihon.Eck = Val(Txt_gm03(5).Text) 'コンクリート弾性
                Blgdata.Kihon.Ess = Val(Txt_gm03(6).Text) '鋼材弾性
                Blgdata.Kihon.Fyk = Val(Txt_gm03(7).Text) '降伏点強度
                Blgdata.Kihon.Fuk = Val(Txt_gm03(8).Text) '破断点強度
                Blgdata.Kihon.Jishin = Val(Txt_gm03(9).Text) '弾性限界内(地震時)断面力割増率
                Blgdata.Kihon.Ddmax = Val(Txt_gm0025.Text)

            Case 1
                ' The Op_gm40 buttons are split between tabs: index 7 is read here, and indices 0,
                ' 2, 3, 5, 9 and 10 are read on tab 8.
                If Op_gm40(7).Checked Then
                    Blgdata.KuiSun.KuiUme = 0
                Else
                    Blgdata.KuiSun.KuiUme = 1
                End If

                ' The pile-size grid is read first, then Get_UkeDan_Dn_AB runs, as it also does on
                ' tab 0.
                Get_Grid_KuiSun_Data(GridofKuiSun)
                Get_UkeDan_Dn_AB()

                ' Txt_gm03 is shared across tabs: this tab reads boxes 0 to 2, tab 0 reads 4 to 9
                ' and 12, and tab 5 reads 3, 10 and 11.
                Blgdata.Kihon.Denki_Ritsu = Val(Txt_gm03(0).Text) 'アルファの乗数
                Blgdata.Kihon.Denki_Nensu = Val(Txt_gm03(1).Text) '電気定数年数
                Blgdata.Kihon.Taiyo_Nensu = Val(Txt_gm03(2).Text) '耐用年数

                Get_Grid_Fsk_Data(GridofFsk)

            Case 2
                ''上部工データ 架設時諸量
                For i = 0 To 6
                    ' Boxes 0 to 6 fill Ukehari.a(0..6) one to one.
                    Blgdata.Jobuko.PC.Ukehari.a(i) = Val(Txt_gm10(i).Text) '庇拾い
                Next i
                Blgdata.Jobuko.PC.U_Gnma = Val(Txt_gm10(7).Text) '受け梁片数
                ' Three-way group: button 0 gives 0, button 1 gives 1, and anything else,
                ' including button 2 or none checked, gives 2.
                If Op_gm10(0).Checked Then '受け梁単位
                    Blgdata.Jobuko.PC.UkeDan = 0 'ブロック
                ElseIf Op_gm10(1).Checked Then
                    Blgdata.Jobuko.PC.UkeDan = 1 '袖桁
                Else
                    Blgdata.Jobuko.PC.UkeDan = 2 '中桁
                End If
                ' Bm(0) takes its sizes from Txt_gm10 boxes 8 to 13 on this tab; Bm(1) is filled
                ' from Txt_gm20 on tab 3.
                Blgdata.Jobuko.PC.Bm(0).ykTK(0) = Val(Txt_gm10(8).Text) '横桁鋼板ガーダーまたは主梁フランジ長
                Blgdata.Jobuko.PC.Bm(0).ykTK(1) = Val(Txt_gm10(9).Text) '横桁鋼板ガーダーフランジ長
                Blgdata.Jobuko.PC.Bm(0).ykBh(0) = Val(Txt_gm10(10).Text) '横桁鋼板ガーダーまたは主梁フランジ幅
                Blgdata.Jobuko.PC.Bm(0).ykBh(1) = Val(Txt_gm10(11).Text) '横桁鋼板ガーダーフランジ幅
                Blgdata.Jobuko.PC.Bm(0).jkBh(0) = Val(Txt_gm10(12).Text) '横桁鉛直補剛主部材長(あらかじめ指定: Fsk算定用)
                Blgdata.Jobuko.PC.Bm(0).jkBh(1) = Val(Txt_gm10(13).Text) '横桁保剛下弦材長
                For i = 0 To 1 '桁下タイプ(図形)
                    ' Index arithmetic: i=0 reads boxes 14 and 15, and i=1 reads 16 and 17. HTK(0)
                    ' and HTK(1) come from this tab, and HTK(2) and HTK(3) from tab 3.
                    Blgdata.Jobuko.PC.HTK(i).Cple = Val(Txt_gm10(i * 2 + 14).Text) '桁下タイプ(角度)
                    Blgdata.Jobuko.PC.HTK(i).Pich = Val(Txt_gm10(i * 2 + 15).Text) '桁下タイプ(ピッチ)
                    Blgdata.Jobuko.PC.HTK(i).TKei = Cmb_gm10(i).SelectedIndex '桁下タイプ
                Next i
                Get_Grid_UkeDan_Data(GridofGLength)
                Get_Grid_UkeGPow_Data(GridofUkSKj)
                ' The first argument selects entry 0 or 1. The second is 0 here, while tab 3
                ' passes 1 together with the GridofTKN_hr grids.
                Get_GridofTKNum_Data(0, 0, GridofTKN_uk(0))
                Get_GridofTKNum_Data(1, 0, GridofTKN_uk(1))
                For i = 0 To 1
                    ' i=0 uses box 18 and button 3, and i=1 uses box 19 and button 5; if that
                    ' button is not checked, the pattern code is 1.
                    Blgdata.Jobuko.PC.Tifuku(i).Haba = Val(Txt_gm10(i + 18).Text) '外側TIF幅
                    If Op_gm10(i * 2 + 3).Checked Then '外側TIFパターン
                        Blgdata.Jobuko.PC.Tifuku(i).Pattern = 0 'パターン＃１
                    Else
                        Blgdata.Jobuko.PC.Tifuku(i).Pattern = 1 'パターン＃２
                    End If
                Next i
                Blgdata.Jobuko.PC.HosoAtsu = Val(Txt_gm10(20).Text) '主桁・主梁鋼板厚さ
                Blgdata.Jobuko.PC.T_Gnma = Val(Txt_gm10(21).Text) '縦桁片数
                Blgdata.Jobuko.PC.Hoso_Gnma = Val(Txt_gm10(22).Text) '補剛片数

            Case 3
                ''上部工データ                 使用時諸量
                Blgdata.HoroNum = Cmb_gm0200.SelectedIndex '上部工ラーメン数
                Blgdata.Jobuko.PC.HoroCnt = Val(Txt_gm20(0).Text) 'ラーメンの数

                Blgdata.Jobuko.PC.H_Gnma = Val(Txt_gm20(1).Text) '本体・横構・対傾構片数
                Blgdata.Jobuko.PC.K_Gnma = Val(Txt_gm20(2).Text) '対傾構片数
                Blgdata.Jobuko.PC.HDanse = Val(Txt_gm20(3).Text) '本体吊点数
                Blgdata.Jobuko.PC.KDanse = Val(Txt_gm20(4).Text) '対傾構片数
                Blgdata.Jobuko.PC.WM_Hba = Val(Txt_gm20(5).Text) 'V字ガーダー腹板幅
                Blgdata.Jobuko.PC.dw_yk(0) = Val(Txt_gm20(59).Text) '横構水平材長
                Blgdata.Jobuko.PC.dw_yk(1) = Val(Txt_gm20(60).Text) '対傾構水平材長
                Blgdata.Jobuko.PC.Alph_p = Val(Txt_gm20(61).Text) '主桁1本当たりの分担係数ζ
                Blgdata.Jobuko.PC.Beta_p = Val(Txt_gm20(62).Text) '主桁1本当たりの分担係数ξ

                If Op_gm20(0).Checked Then
                    Blgdata.Jobuko.PC.C_KTKn = 0 '文字の向き（老犬用）＃左＃右
                Else
                    Blgdata.Jobuko.PC.C_KTKn = 1 '文字の向き（老犬用）山なり
                End If

                ''ChkHoroにも値を複写する
                ChkHoroNumber = HoroNumber + HoroCstmNm
                ' The snapshot size is HoroNumber+HoroCstmNm. ReDim Preserve sets the upper bound
                ' to that sum, but the loop fills only 0 to sum-1. Example: 3+2 gives bounds 0..5
                ' with entries 0..4 copied. Horo must hold at least that many entries.
                ReDim Preserve ChkHoro(ChkHoroNumber)
                For i = 0 To ChkHoroNumber - 1
                    ChkHoro(i).Name = Blgdata.Jobuko.PC.Horo(i).Name
                    ' PC is taken through Clone rather than by assignment, so ChkHoro(i).PC is not
                    ' the same reference as Blgdata's.
                    ChkHoro(i).PC = Blgdata.Jobuko.PC.Horo(i).PC.Clone
                    ChkHoro(i).Np = Blgdata.Jobuko.PC.Horo(i).Np
                    ChkHoro(i).PCK = Blgdata.Jobuko.PC.Horo(i).PCK
                Next

                Blgdata.Jobuko.PC.Bm(1).ykTK(0) = Val(Txt_gm20(6).Text) '床組主桁フランジ位置
                Blgdata.Jobuko.PC.Bm(1).ykTK(1) = Val(Txt_gm20(7).Text) '縦桁フランジ位置
                Blgdata.Jobuko.PC.Bm(1).ykBh(0) = Val(Txt_gm20(8).Text) '床組主桁フランジ幅
                Blgdata.Jobuko.PC.Bm(1).ykBh(1) = Val(Txt_gm20(9).Text) '縦桁フランジ幅
                Blgdata.Jobuko.PC.Bm(1).jkBh(0) = Val(Txt_gm20(10).Text) '床組主桁フランジ幅
                Blgdata.Jobuko.PC.Bm(1).jkBh(1) = Val(Txt_gm20(11).Text) '縦桁フランジ幅
                For i = 0 To 1
                    ' Each pair uses two neighbouring boxes: B0 from 12 and 13, B1 from 14 and 15,
                    ' and so on up to H3 from 22 and 23. HTK(2) and HTK(3) take their angle and
                    ' pitch from boxes 24 and 25, and 26 and 27.
                    Blgdata.Jobuko.PC.YkoKeta.B0(i) = Val(Txt_gm20(i + 12).Text) 'B0(1),B0(2)
                    Blgdata.Jobuko.PC.YkoKeta.B1(i) = Val(Txt_gm20(i + 14).Text) 'B1(1),B1(2)
                    Blgdata.Jobuko.PC.YkoKeta.H0(i) = Val(Txt_gm20(i + 16).Text) 'H0(1),H0(2)
                    Blgdata.Jobuko.PC.YkoKeta.H1(i) = Val(Txt_gm20(i + 18).Text) 'H1(1),H1(2)
                    Blgdata.Jobuko.PC.YkoKeta.H2(i) = Val(Txt_gm20(i + 20).Text) 'H2(1),H2(2)
                    Blgdata.Jobuko.PC.YkoKeta.H3(i) = Val(Txt_gm20(i + 22).Text) 'H3(1),H3(2)
                    Blgdata.Jobuko.PC.HTK(i + 2).Cple = Val(Txt_gm20(i * 2 + 24).Text) '桁下タイプ(角度),床組主桁内側にも設定した
                    Blgdata.Jobuko.PC.HTK(i + 2).Pich = Val(Txt_gm20(i * 2 + 25).Text) '桁下タイプ(ピッチ),床組主桁内側にも設定した
                    Blgdata.Jobuko.PC.HTK(i + 2).TKei = Cmb_gm20(i).SelectedIndex '桁下タイプ
                Next i
                ' Same button as the UkehariPos choice on tab 0: checked passes mode 0, otherwise
                ' 1.
                If Op_gm1(2).Checked Then
                    Get_Grid_HoroLen_Data(GridofHoroLen, 0)
                Else
                    Get_Grid_HoroLen_Data(GridofHoroLen, 1)
                End If
                Get_GridofTKNum_Data(0, 1, GridofTKN_hr(0))
                Get_GridofTKNum_Data(1, 1, GridofTKN_hr(1))
                ' ChkRin is taken after the HoroLen and TKNum grid helpers above have run.
                ChkRin = Blgdata.Jobuko.PC.Rin.Clone
                For i = 0 To 1
                    ' Per-side values come in box pairs: i=0 reads 28, 30, 32, 34, 36, 38 and 48,
                    ' 50, 52, 54, and i=1 reads the next box of each pair. Boxes 40 to 47 and 56
                    ' to 58 hold single values, and 59 to 62 were read above.
                    Blgdata.Jobuko.PC.PStress.T_Kei(i) = Cmb_gm21(i).SelectedIndex 'PCの形状(上)
                    Blgdata.Jobuko.PC.PStress.K_Kei(i) = Cmb_gm22(i).SelectedIndex 'PCの形状(下)
                    Blgdata.Jobuko.PC.PStress.HHons(i) = Val(Txt_gm20(i + 28).Text) 'PCの本数
                    Blgdata.Jobuko.PC.PStress.KOryk(i) = Val(Txt_gm20(i + 30).Text) '偏向力
                    Blgdata.Jobuko.PC.PStress.InKyd(i) = Val(Txt_gm20(i + 32).Text) 'インデント距離
                    Blgdata.Jobuko.PC.PStress.SKOyk(i) = Val(Txt_gm20(i + 34).Text) '横軸からの距離
                    Blgdata.Jobuko.PC.PStress.S_Oyk(i) = Val(Txt_gm20(i + 36).Text) '横軸からの距離
                    Blgdata.Jobuko.PC.PStress.S_Kyd(i) = Val(Txt_gm20(i + 38).Text) '短軸に沿った目の中心間隔
                    Blgdata.Jobuko.PC.PStress.R_Rls(i) = Val(Txt_gm20(i + 48).Text) 'コンクリートのリラクゼーション係数
                    Blgdata.Jobuko.PC.PStress.R_KEc(i) = Val(Txt_gm20(i + 50).Text) 'コンクリート弾性係数
                    Blgdata.Jobuko.PC.PStress.R_Crp(i) = Val(Txt_gm20(i + 52).Text) 'コンクリートのクリープ係数
                    Blgdata.Jobuko.PC.PStress.R_Eps(i) = Val(Txt_gm20(i + 54).Text) '鋼材の真収縮度
                Next i
                Blgdata.Jobuko.PC.PStress.Hensn = Val(Txt_gm20(40).Text) '偏心量
                Blgdata.Jobuko.PC.PStress.D_Nsu = Val(Txt_gm20(41).Text) '種類数
                Blgdata.Jobuko.PC.PStress.P_Rls = Val(Txt_gm20(42).Text) 'PCのリラクゼーション係数
                Blgdata.Jobuko.PC.PStress.P_KEc = Val(Txt_gm20(43).Text) 'PC弾性係数
                Blgdata.Jobuko.PC.PStress.T_Mss = Val(Txt_gm20(44).Text) '引抜き時の脱型コンクリート強度
                Blgdata.Jobuko.PC.PStress.PC_Mk = Val(Txt_gm20(45).Text) 'マイナスモーメントによるプレストレス力
                Blgdata.Jobuko.PC.PStress.PC_IK = Val(Txt_gm20(46).Text) '設計コンクリート強度・引抜時
                Blgdata.Jobuko.PC.PStress.T_SET = Val(Txt_gm20(47).Text) '側圧に対する横構あるいは主桁の鋼材応力度
                Blgdata.Jobuko.PC.PStress.Z_Crp = Val(Txt_gm20(56).Text) 'クリープ
                Blgdata.Jobuko.PC.PStress.Z_Eps = Val(Txt_gm20(57).Text) '乾燥収縮
                Blgdata.Jobuko.PC.YDanse = Val(Txt_gm20(58).Text) '前面配置計画用 腹板間隔（外側）

            Case 4
                ' The four calls cover every combination of the two flags, and grid k receives
                ' flags (k\2, k Mod 2); for example, (1,0) goes with GridofTHoro(2). DmnNum is
                ' passed unchanged to each call.
                Get_GridofT_Horo_Data(DmnNum, 0, 0, GridofTHoro(0))
                Get_GridofT_Horo_Data(DmnNum, 0, 1, GridofTHoro(1))
                Get_GridofT_Horo_Data(DmnNum, 1, 0, GridofTHoro(2))
                Get_GridofT_Horo_Data(DmnNum, 1, 1, GridofTHoro(3))

            Case 5
                Blgdata.Kihon.Bunbo = Val(Txt_gm03(3).Text)
                Blgdata.alf(0) = Val(Txt_gm03(10).Text) '格点振れ角度(rad)
                Blgdata.alf(1) = Val(Txt_gm03(11).Text) 'が支振れ角度(rad)
                ' The doso grid is read after Bunbo and the two alf angles from Txt_gm03.
                Get_Grid_Doso_Data(GridofDoso)

            Case 6
                Blgdata.GPow.Jo_Kju(0) = Val(Txt_gm60(0).Text) '上弦材中間座屈長
                Blgdata.GPow.Jo_Kju(1) = Val(Txt_gm60(1).Text) '下弦材中間座屈長
                Blgdata.GPow.Wm = Val(Txt_gm60(2).Text) '有効座屈長
                Blgdata.GPow.Hm = Val(Txt_gm60(3).Text) '側弦材高さ
                Blgdata.GPow.Setgn = Val(Txt_gm60(4).Text) '格点間隔
                Blgdata.GPow.Kenin = Val(Txt_gm60(5).Text) '検印幅
                Blgdata.GPow.FKaju = Val(Txt_gm60(6).Text) '各係数

                For i = 0 To 3
                    ' Titles are kept as raw text, not passed through Val.
                    Blgdata.GPow.KT_Name(i) = Txt_gm60(i + 7).Text 'タイトル
                Next i

                ' Inverted compared with most groups here: a checked button 0 gives 1, otherwise
                ' 0.
                If Op_gm60(0).Checked Then
                    Blgdata.GPow.sw_yat = 1 'ブロックの有無
                Else
                    Blgdata.GPow.sw_yat = 0
                End If
                ' Three-way: button 2 gives 0, button 3 gives 1, anything else gives 2.
                If Op_gm60(2).Checked Then
                    Blgdata.GPow.sw_ycl = 0 '側弦材の断面形
                ElseIf Op_gm60(3).Checked Then
                    Blgdata.GPow.sw_ycl = 1
                Else
                    Blgdata.GPow.sw_ycl = 2
                End If

                ' These Chk copies are taken before the TK list and DMN grid are read, while the
                ' TK copy below is taken after them.
                ChkyHH = Blgdata.GPow.yHH
                ChkyHT = Blgdata.GPow.yHT
                ChkPYhh = Blgdata.GPow.PYhh.Clone
                ChkPYht = Blgdata.GPow.PYht.Clone

                Get_TKList_Data(List_gm0600) '検討する主桁
                Get_Grid_DMN_Data(Cmb_gm0600.SelectedIndex, GridofDMN)

                ' CHKTK is resized by Redim_TK_Data and filled from index 1 to TKNum, so TK is
                ' treated as one-based; with TKNum 0 the loop copies nothing.
                CTKNm = Blgdata.TKNum
                Redim_TK_Data(CHKTK, CTKNm)
                For i = 1 To CTKNm
                    Copy_to_TK(CHKTK(i), Blgdata.TK(i))
                Next i

            Case 8
                If Op_gm40(0).Checked Then
                    Blgdata.KuiSun.KuiBne = 0 '格点構造
                Else
                    Blgdata.KuiSun.KuiBne = 1
                End If

                ' Codes are not consecutive: button 2 gives 0, button 3 gives 3, and anything else
                ' gives 1.
                If Op_gm40(2).Checked Then
                    Blgdata.SekoHoHo = 0
                ElseIf Op_gm40(3).Checked Then
                    Blgdata.SekoHoHo = 3
                Else
                    Blgdata.SekoHoHo = 1
                End If

                If Op_gm40(5).Checked Then
                    Blgdata.KuiSun.Jiju = 0 '主桁寸法
                Else
                    Blgdata.KuiSun.Jiju = 1
                End If

                ' Three-way: button 9 gives 0, button 10 gives 1, anything else gives 2.
                If Op_gm40(9).Checked Then
                    Blgdata.KuiSun.KuiTop = 0
                ElseIf Op_gm40(10).Checked Then
                    Blgdata.KuiSun.KuiTop = 1
                Else
                    Blgdata.KuiSun.KuiTop = 2
                End If

                ' pHH and pHT are assigned directly and PJhh and PJht are cloned, all before the
                ' pile-mode and combination grids below are read.
                ChkpHH = Blgdata.Jobuko.pHH
                ChkpHT = Blgdata.Jobuko.pHT
                ChkPJhh = Blgdata.Jobuko.PJhh.Clone
                ChkPJht = Blgdata.Jobuko.PJht.Clone

                If Op_gm0(9).Checked Then
                    Blgdata.Kihon.sw_jKptn = 0 '上部工断面検討パターン
                Else
                    Blgdata.Kihon.sw_jKptn = 1
                End If

                If Op_gm0(11).Checked Then
                    Blgdata.Kihon.sw_GShgn = 0 '地震時の許容応力度割増
                Else
                    Blgdata.Kihon.sw_GShgn = 1
                End If

                If Op_gm0(13).Checked Then
                    Blgdata.Kihon.sw_GRptn = 0 '現在稼働荷重
                Else
                    Blgdata.Kihon.sw_GRptn = 1
                End If

                ' Checked stores 0, which the inline comment marks as no calculation.
                If Op_gm0800.Checked Then '基礎工TK計算
                    Blgdata.Kihon.sw_CAL_TKK = 0 '計算しない
                Else
                    Blgdata.Kihon.sw_CAL_TKK = 1
                End If

                ' Three-way over two separately named buttons: Op_gm0802 gives 0, Op_gm0803 gives
                ' 1, anything else gives 2.
                If Op_gm0802.Checked Then
                    Blgdata.Kihon.sw_EDIT_HR = 0
                ElseIf Op_gm0803.Checked Then
                    Blgdata.Kihon.sw_EDIT_HR = 1
                Else
                    Blgdata.Kihon.sw_EDIT_HR = 2
                End If

                Blgdata.Kihon.sw_min_TKK = Cmb_gm0800.SelectedIndex
                Get_Grid_PileMode_Data(GridofPil_Mode)
                ' In each call, the trailing argument equals the array index of the grid passed
                ' in.
                Get_Grid_Combi_Data(GridofCombi(0), 0)
                Get_Grid_Combi_Data(GridofCombi(1), 1)

                Get_Grid_CmbYK_Data(GridofCmbYK(0), 0)
                Get_Grid_CmbYK_Data(GridofCmbYK(1), 1)

                If Op_gm0(3).Checked Then
                    Blgdata.Kihon.Keta = 0 '出力有効桁

                Else
                    Blgdata.Kihon.Keta = 1
                End If

            Case 9
                ' Three-way: button 6 gives 0, button 7 gives 1, anything else gives 2.
                If Op_gm0(6).Checked Then
                    Blgdata.Kihon.sw_EKptn = 0 '下部工検討パターン
                ElseIf Op_gm0(7).Checked Then
                    Blgdata.Kihon.sw_EKptn = 1
                Else
                    Blgdata.Kihon.sw_EKptn = 2
                End If

                If Op_gm0(4).Checked Then
                    Blgdata.Kihon.sw_TKptn = 0 '標準横桁パターン
                Else
                    Blgdata.Kihon.sw_TKptn = 1
                End If

            Case 10 '安全率
                ' Txt_gm04 is laid out by table. GanmaF rows 0-4 use boxes 0-14, at i*3+ii. GanmaB
                ' rows 0-1 use 15-20, GanmaM uses 21-24, GanmaI 25-29, Wlim 30-33, EpF 34-35 and
                ' TKsg 36. GanmaF rows 5-9 use 37-51, GanmaB row 2 uses 52-54, and the Ks values
                ' use 55-57, so each of boxes 0 to 57 is read exactly once.
                For i = 0 To 4
                    For ii = 0 To 2
                        Blgdata.Kihon.GanmaF(i, ii) = Val(Txt_gm04(i * 3 + ii).Text) ',静的抵抗に関する係数γRi 1
                    Next ii
                Next i
                For i = 5 To 9
                    For ii = 0 To 2
                        ' Example: row 5, column 0 reads 5*3+0+22, box 37; row 9, column 2 reads
                        ' 51.
                        Blgdata.Kihon.GanmaF(i, ii) = Val(Txt_gm04(i * 3 + ii + 22).Text) ',静的抵抗に関する係数γRi 2
                    Next ii
                Next i
                For i = 0 To 1
                    For ii = 0 To 2
                        Blgdata.Kihon.GanmaB(i, ii) = Val(Txt_gm04(i * 3 + ii + 15).Text) ',許容支圧応力度に関する係数γbi 1
                    Next ii
                Next i
                For i = 2 To 2
                    For ii = 0 To 2
                        ' The single row 2 reads 2*3+ii+46, boxes 52 to 54.
                        Blgdata.Kihon.GanmaB(i, ii) = Val(Txt_gm04(i * 3 + ii + 46).Text) ',許容支圧応力度に関する係数γbi 2
                    Next ii
                Next i
                For i = 0 To 1
                    For ii = 0 To 1
                        ' Row i, column ii reads box i*2+ii+21; for example, (1,1) is box 24.
                        Blgdata.Kihon.GanmaM(i, ii) = Val(Txt_gm04(i * 2 + ii + 21).Text) ',材料強度のバラつきに関する 限界状態1
                    Next ii
                Next i
                For i = 0 To 4
                    ' GanmaI(0..4) reads boxes 25 to 29 in order.
                    Blgdata.Kihon.GanmaI(i) = Val(Txt_gm04(i + 25).Text) ',上下部工の安全度    限界状態1
                Next i
                If Op_gm4(0).Checked Then
                    Blgdata.Kihon.sw_Wlim = 0 '幅に対する制限値    一般の場合
                Else
                    Blgdata.Kihon.sw_Wlim = 1 '幅に対する制限値    特に厳しい場合
                End If

                For i = 0 To 1
                    For ii = 0 To 1
                        ' Row i of Wlim reads boxes 30+i*2 and 31+i*2, and EpF(i) reads 34+i in
                        ' the same outer loop.
                        Blgdata.Kihon.Wlim(i, ii) = Val(Txt_gm04(i * 2 + ii + 30).Text) ',鋼材の最大応力に対する制限値
                    Next ii
                    Blgdata.Kihon.EpF(i) = Val(Txt_gm04(i + 34).Text) ',鋼材の最大応力に対する制限値
                Next i

                Blgdata.Kihon.TKsg = Val(Txt_gm04(36).Text) '組抗係数運転作区分
                ' The three side-pressure coefficients take the last boxes, 55 to 57.
                Blgdata.Kihon.Ks_PC = Val(Txt_gm04(55).Text) '側圧係数の注入なし
                Blgdata.Kihon.Ks_NC = Val(Txt_gm04(56).Text) '側圧係数の注入あり
                Blgdata.Kihon.Ks_MC = Val(Txt_gm04(57).Text) '側圧係数の注入なし
        End Select

    End Sub

End Class
End Namespace
