' Sets default values in the shared Blgdata record, sizes its nested arrays from the counts in
' Blgdata.Num and Blgdata.Kihon.KuiCount, and writes small Shift-JIS text files into PCJ_PATH.
' Reset_PIR_Data calls most of the other routines in a fixed order. It sets constants first, then
' sizes Blgdata.TK and CHKTK, then the DHH and DHT arrays, and last the flag tables that are
' copied into chkHH, chkHT and chkKYT. Those copies must come after the Init and Chk_Set calls, so
' that they hold the filled-in defaults. The Save routines change the process-wide current drive
' and directory before writing files by bare name.
Imports System
Imports System.IO
Imports System.Text

Namespace JBK_PC
Partial Module FILE_IO

    '   ÇäÓñ{ÉfÅ[É^ÇÃãNìÆéûÇ…ÉZÉbÉgÇ∑ÇÈ
    Private Sub Reset_PIR_Data()
        ' Reset_PIR_Data overwrites every value it touches without checking what was there. Xp is
        ' only the row index for the GanmaF and GanmaB blocks, and each block sets it before
        ' writing that row's columns.
        Dim Xp As Integer

        '   Õ›ÃﬂﬁŸå˘”{ó¶ê›íË
        '   ìxå©èoÇµÇÃéw íËÇÕÇ»Ç¢
        Blgdata.Kihon.GanmaM(0, 0) = 1.3
        Blgdata.Kihon.GanmaM(0, 1) = 1.0
        Blgdata.Kihon.GanmaM(0, 2) = 1.3
        Blgdata.Kihon.GanmaM(1, 0) = 1.0
        Blgdata.Kihon.GanmaM(1, 1) = 1.0
        Blgdata.Kihon.GanmaM(1, 2) = 1.0

        ' GanmaF is filled as rows 0 to 9 with 4 columns each. Rows 3, 5 and 7 are 1.0 throughout,
        ' and the other rows differ from 1.0 only in columns 0 and 1.
        Xp = 0
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.1
        Blgdata.Kihon.GanmaF(Xp, 1) = 0.9
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 1
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.2
        Blgdata.Kihon.GanmaF(Xp, 1) = 0.8
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 2
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.2
        Blgdata.Kihon.GanmaF(Xp, 1) = 0.8
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 3
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 1) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 4
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.2
        Blgdata.Kihon.GanmaF(Xp, 1) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 5
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 1) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 6
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.2
        Blgdata.Kihon.GanmaF(Xp, 1) = 0.8
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 7
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 1) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 8
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.2
        Blgdata.Kihon.GanmaF(Xp, 1) = 0.8
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        Xp = 9
        Blgdata.Kihon.GanmaF(Xp, 0) = 1.2
        Blgdata.Kihon.GanmaF(Xp, 1) = 0.8
        Blgdata.Kihon.GanmaF(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaF(Xp, 3) = 1.0

        ' GanmaI uses indices 0 to 5, and only the first two entries differ from 1.0.
        Blgdata.Kihon.GanmaI(0) = 1.2
        Blgdata.Kihon.GanmaI(1) = 1.2
        Blgdata.Kihon.GanmaI(2) = 1.0
        Blgdata.Kihon.GanmaI(3) = 1.0
        Blgdata.Kihon.GanmaI(4) = 1.0
        Blgdata.Kihon.GanmaI(5) = 1.0

        ' Each GanmaB row from 0 to 2 has the same value in columns 0 and 1 and 1.0 in columns 2
        ' and 3.
        Xp = 0
        Blgdata.Kihon.GanmaB(Xp, 0) = 1.1
        Blgdata.Kihon.GanmaB(Xp, 1) = 1.1
        Blgdata.Kihon.GanmaB(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaB(Xp, 3) = 1.0

        Xp = 1
        Blgdata.Kihon.GanmaB(Xp, 0) = 1.3
        Blgdata.Kihon.GanmaB(Xp, 1) = 1.3
        Blgdata.Kihon.GanmaB(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaB(Xp, 3) = 1.0

        Xp = 2
        Blgdata.Kihon.GanmaB(Xp, 0) = 1.1
        Blgdata.Kihon.GanmaB(Xp, 1) = 1.1
        Blgdata.Kihon.GanmaB(Xp, 2) = 1.0
        Blgdata.Kihon.GanmaB(Xp, 3) = 1.0
        '================================================
        '   PC Steel Bar Data Initial set   '2005/08/08
        Dim i, j As Integer

        ' The bounds assume that Bm and its ykTK, ykBh and jkBh arrays each have at least two
        ' elements. A shorter array raises IndexOutOfRangeException here, before any of the later
        ' defaults are set.
        For i = 0 To 1
            For j = 0 To 1
                Blgdata.Jobuko.PC.Bm(i).ykTK(j) = 0
                Blgdata.Jobuko.PC.Bm(i).ykBh(j) = 0
                Blgdata.Jobuko.PC.Bm(i).jkBh(j) = 0
            Next
        Next

        'H*Cable Data Initial1    '2011/1/19
        For i = 0 To 3
            ' HTK indices 0 to 3 are cleared to zero.
            Blgdata.Jobuko.PC.HTK(i).TKei = 0
            Blgdata.Jobuko.PC.HTK(i).Pich = 0
            Blgdata.Jobuko.PC.HTK(i).Angl = 0
            Blgdata.Jobuko.PC.HTK(i).Cple = 0
        Next

        '   å¯èÄëpí[åÎç∑ [%]
        For i = 0 To 1
            Blgdata.Jobuko.PC.YkoKeta.B0(i) = 0.0
            Blgdata.Jobuko.PC.YkoKeta.B1(i) = 0.0
            Blgdata.Jobuko.PC.YkoKeta.H0(i) = 0.0
            Blgdata.Jobuko.PC.YkoKeta.H1(i) = 0.0
            Blgdata.Jobuko.PC.YkoKeta.H2(i) = 0.0
            Blgdata.Jobuko.PC.YkoKeta.H3(i) = 0.0
        Next

        ' Both indices of each PStress array get the same defaults. The scalar PStress fields
        ' after the loop are set once.
        For i = 0 To 1
            Blgdata.Jobuko.PC.PStress.HHons(i) = 0
            Blgdata.Jobuko.PC.PStress.KOryk(i) = 1570
            Blgdata.Jobuko.PC.PStress.InKyd(i) = 1810
            Blgdata.Jobuko.PC.PStress.SKOyk(i) = 1360
            Blgdata.Jobuko.PC.PStress.S_Oyk(i) = 0.90
            Blgdata.Jobuko.PC.PStress.S_Kyd(i) = 0.70
            Blgdata.Jobuko.PC.PStress.R_Rls(i) = 0.05
            Blgdata.Jobuko.PC.PStress.R_KEc(i) = 0.0
            Blgdata.Jobuko.PC.PStress.R_Crp(i) = 0.0
            Blgdata.Jobuko.PC.PStress.R_Eps(i) = 0.0
        Next
        Blgdata.Jobuko.PC.PStress.Hensn = 0.0
        Blgdata.Jobuko.PC.PStress.D_Nsu = 90.0
        Blgdata.Jobuko.PC.PStress.P_Rls = 0.06
        Blgdata.Jobuko.PC.PStress.P_KEc = 0.0
        Blgdata.Jobuko.PC.PStress.T_Mss = 0.0
        Blgdata.Jobuko.PC.PStress.PC_Mk = 0.0
        Blgdata.Jobuko.PC.PStress.PC_IK = 0.0
        Blgdata.Jobuko.PC.PStress.T_SET = 0.0
        Blgdata.Jobuko.PC.PStress.Z_Crp = 3.0
        Blgdata.Jobuko.PC.PStress.Z_Eps = 0.0002

        '   PCÉèÉCÉÑêﬂíièweÅCdÅiàÍîwädãZèpésçìñÅEê›åvå^énÅEÇQé‡éÊÅEìƒä‘ê›åvévéZÅjÇ……ËOÈí
        Blgdata.Jobuko.PC.Alph_p = 0.84
        Blgdata.Jobuko.PC.Beta_p = 0.93
        '================================================
        'G POWER Initial 2006/3/6
        Dim k As Integer
        ' All four KT_Name slots are set to an empty string.
        For k = 0 To 3
            Blgdata.GPow.KT_Name(k) = ""
        Next

        '   Initial Free_Unit_Value 2005/08/08
        Blgdata.GPow.Jo_Kju(0) = 0.0
        Blgdata.GPow.Jo_Kju(1) = 0.0

        '================================================
        'Unit_TK/Steel_TK Data Redim  2003/11/20
        Blgdata.TKNum = 0
        'TK_Numê›íË
        Redim_TK_Data(Blgdata.TK, Blgdata.TKNum)
        ' CTKNm copies TKNum, which is now 0, so CHKTK is sized like Blgdata.TK. ReDim TKK(0)
        ' gives each of them one element, at index 0.
        CTKNm = Blgdata.TKNum
        Redim_TK_Data(CHKTK, CTKNm)
        '================================================
        'DHHÇ∆DHT Redim  2007/07/17
        Redim_KTDMN_Data_SSKT(1)
        '================================================
        Blgdata.Kihon.Wlim(0, 0) = 0.005
        Blgdata.Kihon.Wlim(0, 1) = 0.0035
        Blgdata.Kihon.Wlim(1, 0) = 0.005
        Blgdata.Kihon.Wlim(1, 1) = 0.0035
        '<δΜ—πë ∞›Ã Õﬂ∫›>
        Blgdata.Kihon.EpF(0) = 1.5 * 0.0001
        ' Both EpF entries evaluate to 0.00015.
        Blgdata.Kihon.EpF(1) = 1.5 * 0.0001
        '< ◊ÒΩŒèÒÇÃ›∑Ãﬂ >
        Blgdata.Kihon.TKsg = 100.0      '<TK_Sige> §Éuèsë–ÇÃ›∑Ãﬂ [kg/m3]
        Blgdata.Kihon.Ks_PC = 0.7
        Blgdata.Kihon.Ks_NC = 0.75
        Blgdata.Kihon.Ks_MC = 0.4
        '====================================================
        '   2005/08/08
        '<íÜ ÕﬁÇÃWâ¡óÆñ@>
        Redim_KMAWS_Data(0)  '<Horizontal Wall Set>
        Redim_KMAWS_Data(1)  '<Transverse Wall Set>
        ' This runs after both Init calls. If Init leaves every flag at zero, the built-in
        ' patterns from Set_KMAWS_Data are written into KpHH and KpHT.
        Chk_Set_KMAWS_Data()
        chkHH.Init()
        ' Clone returns Object, so CType is needed. The copy gives chkHH its own Integer array, so
        ' later edits to chkHH.Kke or chkHH.Kss leave Blgdata.KpHH unchanged.
        chkHH.Kke = CType(Blgdata.KpHH.Kke.Clone, Integer(,))
        chkHH.Kss = CType(Blgdata.KpHH.Kss.Clone, Integer(,))
        chkHT.Init()
        chkHT.Kke = CType(Blgdata.KpHT.Kke.Clone, Integer(,))
        chkHT.Kss = CType(Blgdata.KpHT.Kss.Clone, Integer(,))

        '<ñÿçÙîÆí iàÍîw>
        Blgdata.KYT.Init()   '2008/08/20
        ' This follows the same order as for KpHH: Init, then fill the defaults only if all flags
        ' are zero, then copy into chkKYT.
        Chk_Set_KMAWS_YKKT_Data()
        chkKYT.Init()
        chkKYT.Kke = CType(Blgdata.KYT.Kke.Clone, Integer(,))
        chkKYT.Kss = CType(Blgdata.KYT.Kss.Clone, Integer(,))
        '====================================================
    End Sub

    '   ïΩñ ÇÃA5ïîèÄÇÃì_êîÇÃëùâ¡


    Public Sub Redim_KTDMN_Data_SSKT(ByVal sw As Integer)

        ' ReDim Preserve keeps existing values while sizing DHH to Num(1)+1 entries and DHT to
        ' Num(0)+1. A sw of 0 only sizes the arrays; any other value also zeros every M and S
        ' cell. For example, with Num(0)=3 and Num(1)=2, DHH(0) and DHH(1) each get KPHK(0).Dmn
        ' indices 0 to 3. They get KPHK(1).Dmn indices 0 to 2 when KuiCount(0) > 0, or only index
        ' 0 otherwise.
        Dim i, m, K, J, n As Integer

        ReDim Preserve Blgdata.DHH(Blgdata.Num(1))
        For m = 0 To Blgdata.Num(1) - 1
            ReDim Preserve Blgdata.DHH(m).KPHK(1)                                 '<Kijyo Puu Hako kbn>
            ReDim Preserve Blgdata.DHH(m).KPHK(0).Dmn(Blgdata.Num(0))             '<Douji Genzyo>

            For i = 0 To Blgdata.Num(0)
                ReDim Preserve Blgdata.DHH(m).KPHK(0).Dmn(i).M(3, 1)
                ReDim Preserve Blgdata.DHH(m).KPHK(0).Dmn(i).S(3, 1)
                ' Continue For skips the zeroing loop, so any M and S values kept by Preserve stay
                ' as they were.
                If sw = 0 Then Continue For
                For K = 0 To 3
                    For J = 0 To 1
                        Blgdata.DHH(m).KPHK(0).Dmn(i).M(K, J) = 0.0
                        Blgdata.DHH(m).KPHK(0).Dmn(i).S(K, J) = 0.0
                    Next J
                Next K
            Next i
            ' The second KPHK slot is sized by the Kui count. For example, Num(0)=3 with
            ' KuiCount(0)=2 gives n=2, which is three entries, while a count of 0 leaves a single
            ' entry.
            If Blgdata.Kihon.KuiCount(0) > 0 Then
                n = Blgdata.Num(0) - 1
            Else
                n = 0
            End If
            ReDim Preserve Blgdata.DHH(m).KPHK(1).Dmn(n)                         '<Kui Extension value>
            For i = 0 To n
                ReDim Preserve Blgdata.DHH(m).KPHK(1).Dmn(i).M(3, 1)
                ReDim Preserve Blgdata.DHH(m).KPHK(1).Dmn(i).S(3, 1)
                If sw = 0 Then Continue For
                For K = 0 To 3
                    For J = 0 To 1
                        Blgdata.DHH(m).KPHK(1).Dmn(i).M(K, J) = 0.0
                        Blgdata.DHH(m).KPHK(1).Dmn(i).S(K, J) = 0.0
                    Next J
                Next K
            Next i

        Next m

        ' DHT repeats the DHH steps with the roles of Num(0), Num(1) and KuiCount swapped.
        ReDim Preserve Blgdata.DHT(Blgdata.Num(0))
        For m = 0 To Blgdata.Num(0) - 1
            ReDim Preserve Blgdata.DHT(m).KPHK(1)                                  '<Kijyo Puu Tate kbn>
            ReDim Preserve Blgdata.DHT(m).KPHK(0).Dmn(Blgdata.Num(1))              '<Douji Genzyo>

            For i = 0 To Blgdata.Num(1)
                ReDim Preserve Blgdata.DHT(m).KPHK(0).Dmn(i).M(3, 1)
                ReDim Preserve Blgdata.DHT(m).KPHK(0).Dmn(i).S(3, 1)
                If sw = 0 Then Continue For
                For K = 0 To 3
                    For J = 0 To 1
                        Blgdata.DHT(m).KPHK(0).Dmn(i).M(K, J) = 0.0
                        Blgdata.DHT(m).KPHK(0).Dmn(i).S(K, J) = 0.0
                    Next J
                Next K
            Next i
            If Blgdata.Kihon.KuiCount(1) > 0 Then
                n = Blgdata.Num(1) - 1
            Else
                n = 0
            End If
            ReDim Preserve Blgdata.DHT(m).KPHK(1).Dmn(n)                         '<Kui Extension value>
            For i = 0 To n
                ReDim Preserve Blgdata.DHT(m).KPHK(1).Dmn(i).M(3, 1)
                ReDim Preserve Blgdata.DHT(m).KPHK(1).Dmn(i).S(3, 1)
                If sw = 0 Then Continue For
                For K = 0 To 3
                    For J = 0 To 1
                        Blgdata.DHT(m).KPHK(1).Dmn(i).M(K, J) = 0.0
                        Blgdata.DHT(m).KPHK(1).Dmn(i).S(K, J) = 0.0
                    Next J
                Next K
            Next i

        Next m

    End Sub


    '   Ç‚ÇÈó û€›ÏÇÃï`ÇÃWâ¡óÆñ@
    '   2005/08/05
    Public Sub Redim_KMAWS_Data(ByVal m As Integer)
        ' Only m=0 selects KpHH, and any other value re-initialises KpHT.
        If m = 0 Then
            Blgdata.KpHH.Init()
        Else
            Blgdata.KpHT.Init()
        End If
    End Sub

    Private Sub Reset_KMAWS_Data()
        '   2005/08/05
        Call Set_KMAWS_Data(0)
        ' Both tables are rebuilt from the built-in pattern whatever they held before.
        Call Set_KMAWS_Data(1)
    End Sub

    ''' <summary>
    ''' Each used row of the 7 by 16 work table gets 1 in columns 0 and 1 plus one extra column. For
    ''' m=0 the rows used are 0 to 2, with extra columns 8, 9 and 3. For m=1 the rows used are 0 to
    ''' 4, with extra columns 8, 9, 4, 5 and 3. All 7 rows go to Kke, and the table is then rebuilt
    ''' without the last row for Kss.
    ''' </summary>
    Private Sub Set_KMAWS_Data(ByVal m As Integer)
        '   2005/08/05
        Dim k(6, 15) As Integer
        Dim i, j As Integer
        For i = 0 To 6
            For j = 0 To 15
                k(i, j) = 0
            Next j
        Next i
        '----------------------------------------
        i = 0 : j = 0  '<ëÂã…(åˆô^) yes>
        k(i, j) = 1
        k(i, 1) = 1
        k(i, 8) = 1
        i = i + 1
        j = 0
        k(i, j) = 1
        k(i, 1) = 1
        k(i, 9) = 1

        If m = 1 Then  '<âΩÇÙÇƒ>
            i = i + 1 : j = 0
            k(i, j) = 1
            k(i, 1) = 1
            k(i, 4) = 1

            i = i + 1 : j = 0
            k(i, j) = 1
            k(i, 1) = 1
            k(i, 5) = 1
        End If

        ' The row index here is 2 when m=0 and 4 when m=1, because of the optional rows above.
        i = i + 1 : j = 0  '<ç\ë¢éÌï  yes>
        k(i, j) = 1
        k(i, 1) = 1
        k(i, 3) = 1

        If m = 0 Then  '<çám>
            For i = 0 To 6
                For j = 0 To 15
                    Blgdata.KpHH.Kke(i, j) = k(i, j)
                Next j
            Next i
        Else '<ópåÍ>
            For i = 0 To 6
                For j = 0 To 15
                    Blgdata.KpHT.Kke(i, j) = k(i, j)
                Next j
            Next i
        End If

        ' The table is cleared again so that Kss does not inherit the last row written for Kke.
        For i = 0 To 6
            For j = 0 To 15
                k(i, j) = 0
            Next j
        Next i
        '----------------------------------------
        i = 0 : j = 0  '<ëÂã…(åˆô^) yes>
        k(i, j) = 1
        k(i, 1) = 1
        k(i, 8) = 1
        i = i + 1
        j = 0
        k(i, j) = 1
        k(i, 1) = 1
        k(i, 9) = 1

        If m = 1 Then  '<âΩÇÙÇƒ>
            i = i + 1 : j = 0
            k(i, j) = 1
            k(i, 1) = 1
            k(i, 4) = 1

            i = i + 1 : j = 0
            k(i, j) = 1
            k(i, 1) = 1
            k(i, 5) = 1
        End If

        ' Only rows 0 to 3 are copied into Kss, so the target needs at least 4 by 16 cells. For
        ' m=0, Kss rows 2 and 3 stay zero.
        If m = 0 Then   '<çám>
            For i = 0 To 3
                For j = 0 To 15
                    Blgdata.KpHH.Kss(i, j) = k(i, j)
                Next j
            Next i
        Else   '<ópåÍ>
            For i = 0 To 3
                For j = 0 To 15
                    Blgdata.KpHT.Kss(i, j) = k(i, j)
                Next j
            Next i
        End If

    End Sub

    ''' <summary>
    ''' The flags of KpHH, and then of KpHT, are summed over Kke rows 0 to 6 and Kss rows 0 to 3. A
    ''' table is rebuilt only when its sum is 0, so a table with any flag set is left as it is.
    ''' </summary>
    Public Sub Chk_Set_KMAWS_Data()
        Dim i, j As Integer
        Dim ci As Integer
        '----------------------------------------------------
        i = 0
        For j = 0 To 6
            For ci = 0 To 15
                i = i + Blgdata.KpHH.Kke(j, ci)
            Next ci
        Next j
        For j = 0 To 3
            For ci = 0 To 15
                i = i + Blgdata.KpHH.Kss(j, ci)
            Next ci
        Next j
        If i = 0 Then Call Set_KMAWS_Data(0)
        '----------------------------------------------------
        i = 0
        For j = 0 To 6
            For ci = 0 To 15
                i = i + Blgdata.KpHT.Kke(j, ci)
            Next ci
        Next j
        For j = 0 To 3
            For ci = 0 To 15
                i = i + Blgdata.KpHT.Kss(j, ci)
            Next ci
        Next j
        If i = 0 Then Call Set_KMAWS_Data(1)
    End Sub

    ''' <summary>
    ''' Kke and Kss get the same 3 by 3 pattern: row 0 has column 0 set, row 1 has columns 0 and 1,
    ''' and row 2 has columns 0 and 2.
    ''' </summary>
    Public Sub Set_KMAWS_YKKT_Data()
        Dim i, j As Integer
        '   Initial
        For i = 0 To 2
            For j = 0 To 2
                Blgdata.KYT.Kke(i, j) = 0
                Blgdata.KYT.Kss(i, j) = 0
            Next j
        Next i
        i = 0
        Blgdata.KYT.Kke(i, 0) = 1 : Blgdata.KYT.Kss(i, 0) = 1
        i = i + 1  '<1>
        Blgdata.KYT.Kke(i, 0) = 1 : Blgdata.KYT.Kke(i, 1) = 1
        Blgdata.KYT.Kss(i, 0) = 1 : Blgdata.KYT.Kss(i, 1) = 1
        i = i + 1  '<2>
        Blgdata.KYT.Kke(i, 0) = 1 : Blgdata.KYT.Kke(i, 2) = 1
        Blgdata.KYT.Kss(i, 0) = 1 : Blgdata.KYT.Kss(i, 2) = 1
    End Sub

    ''' <summary>
    ''' The defaults are written only when every Kke and Kss cell sums to zero.
    ''' </summary>
    Public Sub Chk_Set_KMAWS_YKKT_Data()
        Dim i, j, k As Integer
        '--------------------------------------
        i = 0
        For j = 0 To 2
            For k = 0 To 2
                i = i + Blgdata.KYT.Kke(j, k)
                i = i + Blgdata.KYT.Kss(j, k)
            Next k
        Next j
        If i = 0 Then Call Set_KMAWS_YKKT_Data()
    End Sub

    '   ÇTÇjÇéÊÇËÇ‡Ç¡ÇƒÇ±Ç±Ç…íuÇ≠
    Sub Redim_TK_Data(ByRef TKK() As TKData, ByVal n As Integer)
        ' ReDim without Preserve replaces the caller's array with n+1 new elements, because TKK is
        ' passed ByRef. Each element gets two-element TK_leng, Sk_Ds_Et, Sk_Ds_Ek, TKh and TKp
        ' arrays, and Init(20) is called on both TKh and TKp entries.
        Dim i, J As Integer
        ReDim TKK(n)
        For i = 0 To n
            ReDim TKK(i).TK_leng(1)
            ReDim TKK(i).Sk_Ds_Et(1) '<éÊìæì_êîê›íË>
            ReDim TKK(i).Sk_Ds_Ek(1)  '2008/07/28
            ReDim TKK(i).TKh(1)                      '<Horizon Hari data initial value(1)_ex or in >
            ReDim TKK(i).TKp(1)                      '<Horizon Hari data initial value(1)_ex or in >
            For J = 0 To 1
                '--Horizon(2007/02/07)
                TKK(i).TKh(J).Init(20)   '2006/07/27
                '--Paripet(2007/02/07)
                TKK(i).TKp(J).Init(20)   '2006/07/27
            Next J
        Next i
    End Sub

    Sub Redim_TK_Data(ByRef TKK As TKData)
        ' This overload resets the inner arrays of a single record in the same way, without
        ' resizing any outer array.
        Dim i As Integer
        ReDim TKK.TK_leng(1)
        ReDim TKK.Sk_Ds_Et(1) '<éÊìæì_êîê›íË>
        ReDim TKK.Sk_Ds_Ek(1)  '2008/07/28
        ReDim TKK.TKh(1)                      '<Horizon Hari data initial value(1)_ex or in >
        ReDim TKK.TKp(1)                      '<Horizon Hari data initial value(1)_ex or in >
        For i = 0 To 1
            '--Horizon(2007/02/07)
            TKK.TKh(i).Init(20)   '2006/07/27
            '--Paripet(2007/02/07)
            TKK.TKp(i).Init(20)   '2006/07/27
        Next i
    End Sub

    Public Sub Save_TIME_AND_FILEName(ByVal n As Integer)
        ' CAL_DATA is written before TIMEDATE. Both routines switch to PCJ_PATH themselves.
        Call Save_CAL_DATA(n)
        Call Save_TIME()
    End Sub

    Public Sub Save_TIME()
        ' The bare file names below resolve against the current directory. That directory is
        ' process-wide, so other relative file access afterwards also lands in PCJ_PATH.
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        ' Any exception while opening or writing the file is caught and discarded, and the caller
        ' gets no indication of it.
        Try
            '   ì˙é˙Ç™Ç±Ç±Ç≈"TIMEDATE"Ç©ÇÁ"TIMEDATE_Y"Ç…ïœçX
            Using sw1 As StreamWriter = New StreamWriter("TIMEDATE", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                ' "/" in the pattern becomes the current culture's date separator. "HH" is the
                ' 24-hour clock, so 13:05:09 is written as it is.
                sw1.WriteLine(Format(Now, "yy/MM/dd"))
                sw1.WriteLine(Format(Now, "HH:mm:ss"))
                sw1.Close()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Save_CAL_DATA(ByVal n As Integer)
        Dim iHoko As Integer  '2008/05/14
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        Try
            Using sw1 As StreamWriter = New StreamWriter("CAL_DATA", False, System.Text.Encoding.GetEncoding("Shift-JIS"))     '2011/12/02
                ' Left removes the last four characters of PCJ_FTitle; for example, "Plan.pcj"
                ' becomes "Plan". A title shorter than four characters gives a negative length,
                ' Left throws, and the file is left truncated by the already-open writer.
                sw1.WriteLine(Microsoft.VisualBasic.Left(PCJ_FTitle, Microsoft.VisualBasic.Len(PCJ_FTitle) - 4))        'File_Title_Name
                sw1.WriteLine(PCJ_FPath)           'File_Path
                '   Å°S_UDÇÕPCJÇ∆à·Ç§ÇÃÇ≈íçà”  2008/05/14 î≤ÇØèoÇµÅi0:â°ÇÃà Å¢1:ècãzÇÃà inÇ›âÇ»ÇÒÇ©Ç∆Å‰ääÇ¢Å«Å‡
                iHoko = Blgdata.Kihon.S_Hoko
                If frmMain.Op_gm0(1).Checked = True Then         'â°ãzÇÃÇ›ÇÃéÒë”åvéZ
                    If Blgdata.Kihon.S_Hoko <> 0 Then iHoko = 0
                Else
                    If Blgdata.Kihon.S_Hoko <> 1 Then iHoko = 1
                End If
                sw1.WriteLine(iHoko)            'S_Komoku_Maxing
                ' HoT is written for direction 0, and HoH for every other value.
                If iHoko = 0 Then
                    sw1.WriteLine(Blgdata.Kihon.HoT)
                Else
                    sw1.WriteLine(Blgdata.Kihon.HoH)
                End If
                ' This writes 0 when the chosen direction equals UkehariPos and 1 otherwise.
                If iHoko = Blgdata.Kihon.UkehariPos Then
                    sw1.WriteLine(0)
                Else : sw1.WriteLine(1)
                End If
                ' The caller's n is the last line of the file.
                sw1.WriteLine(n)
                sw1.Close()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The layout matches CAL_DATA, but the direction is taken straight from S_Hoko and not from
    ''' the form option. A value other than 0 or 1 is written as it is and selects HoH.
    ''' </summary>
    Public Sub Save_CAL_FILE(ByVal n As Integer)
        Dim iHoko As Integer  '2008/05/14
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        Try
            Using sw1 As StreamWriter = New StreamWriter("CAL_FILE", False, System.Text.Encoding.GetEncoding("Shift-JIS"))     '2011/12/02
                sw1.WriteLine(Microsoft.VisualBasic.Left(PCJ_FTitle, Microsoft.VisualBasic.Len(PCJ_FTitle) - 4))        'File_Title_Name
                sw1.WriteLine(PCJ_FPath)           'File_Path
                '   Å°S_UDÇÕPCJÇ∆à·Ç§ÇÃÇ≈íçà”  2008/05/14 î≤ÇØèoÇµÅi0:â°ÇÃà Å¢1:ècãzÇÃà inÇ›âÇ»ÇÒÇ©Ç∆Å‰ääÇ¢Å«Å‡
                iHoko = Blgdata.Kihon.S_Hoko
                sw1.WriteLine(iHoko)
                '   Å°
                If iHoko = 0 Then          'S_Komoku_Maxing
                    sw1.WriteLine(Blgdata.Kihon.HoT)
                Else
                    sw1.WriteLine(Blgdata.Kihon.HoH)
                End If
                If iHoko = Blgdata.Kihon.UkehariPos Then
                    sw1.WriteLine(0)
                Else : sw1.WriteLine(1)
                End If
                sw1.WriteLine(n)
                sw1.Close()
            End Using
        Catch ex As Exception
        End Try
    End Sub

End Module
End Namespace
