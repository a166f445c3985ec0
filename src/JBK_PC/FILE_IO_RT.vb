Imports System.IO

Namespace JBK_PC
Module FILE_IO_RT

    ''' <summary>
    ''' Basic design data shared by all calculations, held in khn. Arrays inside a Structure are
    ''' references, so copying a KihonData shares its arrays, and Init must run before any array is
    ''' indexed.
    ''' </summary>
    Structure KihonData ''基本データの定義
        '桁数に関するデータ
        Dim m_in() As Integer
        ''' <summary>
        ''' m_isk is the section count read from the third line of Ykk_data.csv. ReadData_Rslt_Yk
        ''' sizes skn from it, so skn holds entries 0 to m_isk-1, and the later B1 loop expects
        ''' exactly m_isk lines. Init does not reset this scalar, so its last value stays until that
        ''' reader runs again.
        ''' </summary>
        Dim m_isk As Integer
        ''' <summary>
        ''' CmbG1 and CmbG2 get six slots each (indices 0 to 5) from Init. Nothing in this module
        ''' reads them from a file or writes them back.
        ''' </summary>
        Dim CmbG1() As Integer
        Dim CmbG2() As Integer
        ''' <summary>
        ''' Init does not ReDim CmbNz or CmbNs, so after Init they are Nothing. Indexing them needs
        ''' an allocation made somewhere else first.
        ''' </summary>
        Dim CmbNz() As Integer
        Dim CmbNs() As Integer
        ''' <summary>
        ''' sw_PS, Hoko, sw_jKptn and HoroCnt are the four fields of the first Cal_shgn.csv line, in
        ''' that order. The choice between the Uk and the Sk readers depends on VB_Ps, not on sw_PS.
        ''' </summary>
        Dim sw_PS As Integer
        Dim Hoko As Integer
        Dim sw_jKptn As Integer
        Dim HoroCnt As Integer

        ''' <summary>
        ''' KuiCount and KuiPos each take two integers from the second Cal_shgn.csv line: fields 0
        ''' and 1 for KuiCount, fields 2 and 3 for KuiPos.
        ''' </summary>
        Dim KuiCount() As Integer
        Dim KuiPos() As Integer

        '2011.1.17
        Dim m_dFck() As Double
        ''' <summary>
        ''' m_dEck, m_dEss, m_dEsk, m_dFyk and m_dFuk are fields 2 to 6 of the third Cal_shgn.csv
        ''' line. The two m_dFck values come before them and the two m_dFpuk values after, so that
        ''' line must carry nine fields.
        ''' </summary>
        Dim m_dEck As Double
        Dim m_dEss As Double
        Dim m_dEsk As Double
        Dim m_dFyk As Double
        Dim m_dFuk As Double
        Dim m_dFpuk() As Double

        ''' <summary>
        ''' These three switches are fields 0 to 2 of the fourth Cal_shgn.csv line. Field 3 of the
        ''' same line goes to Cal_HR.gMrm_Flag rather than into khn.
        ''' </summary>
        Dim sw_Cal_TKK As Integer
        Dim sw_min_TKK As Integer
        Dim sw_EDIT_HR As Integer

        ''以下追加 '05.10.24
        Dim m_dGm(,) As Double
        ''' <summary>
        ''' m_dGf takes ten lines of four fields, rows 0 to 9. m_dGi is a flat six-slot array filled
        ''' from two lines of three fields at index i*3+j, so the second line's last field lands at
        ''' 1*3+2 = 5.
        ''' </summary>
        Dim m_dGf(,) As Double
        Dim m_dGi() As Double
        ''' <summary>
        ''' m_dGb takes three lines of four fields, rows 0 to 2. Init sizes it (2, 3) to match those
        ''' loop bounds.
        ''' </summary>
        Dim m_dGb(,) As Double

        'Hari_Data構造体 を追加
        Dim Bm As Hari_Data_RT
        ''' <summary>
        ''' HTK holds two entries, one for each line of the placement block in Cal_shgn.csv. Init
        ''' replaces the array, so both entries start with zero fields before that block is parsed.
        ''' </summary>
        Dim HTK() As Hokyo_Data_RT

        ''' <summary>
        ''' SW_Wlim, m_dTKsg, KsPK, KsNP and KsMC are the five fields of one Cal_shgn.csv line. The
        ''' two Wlim values follow on the next line.
        ''' </summary>
        Dim SW_Wlim As Integer
        Dim m_dTKsg As Double
        Dim KsPK As Double
        Dim KsNP As Double
        Dim KsMC As Double

        ''以下追加 '05.10.24
        Dim Wlim() As Double
        ''' <summary>
        ''' Epsf and m_dk2 share one line, and the two R_Crp values take the line after it.
        ''' </summary>
        Dim Epsf As Double
        Dim m_dk2 As Double             '005
        Dim R_Crp() As Double

        ''' <summary>
        ''' m_dEchr and m_dEcyk share one line. The two Hh_yk values come from the following line,
        ''' even though the header comment above both blocks in the reader is the same.
        ''' </summary>
        Dim m_dEchr As Double
        Dim m_dEcyk As Double
        Dim Hh_yk() As Double
        ''' <summary>
        ''' dw_yk takes fields 0 and 1, and bw_yk and bw_pk take fields 2 and 3 of the same line.
        ''' </summary>
        Dim dw_yk() As Double
        Dim bw_yk As Double
        Dim bw_pk As Double
        Dim Acs() As Double
        Dim yus() As Double
        Dim yls() As Double
        Dim eps() As Double
        Dim Ips() As Double
        Dim wus() As Double
        Dim wls() As Double
        Dim wps() As Double
        ''' <summary>
        ''' T_Kei and K_Kei are Integer, so their fields are rounded on assignment. K_Apk and HHons
        ''' are Double and keep fractions. All four come from one line for index 0 and one line for
        ''' index 1.
        ''' </summary>
        Dim T_Kei() As Integer
        Dim K_Kei() As Integer
        Dim K_Apk() As Double
        Dim HHons() As Double
        ''' <summary>
        ''' Alph_p, Beta_p and m_dQds are the three fields of the last line ReadData_CalShgn reads.
        ''' Any further lines in Cal_shgn.csv are left unread.
        ''' </summary>
        Dim Alph_p, Beta_p As Double
        Dim m_dQds As Double                '034 Ｑｄｓの追加

        '1998 2000.9.5
        Dim m_dWg() As Double

        ''' <summary>
        ''' The four strength tables are 2 by 3. The first index is the reader's outer k loop and
        ''' the second its inner i loop, so file order is (0,0), (0,1), (0,2), then (1,0), (1,1),
        ''' (1,2), with one line holding all four tables' values for that pair.
        ''' </summary>
        Dim m_dFcd(,) As Double
        Dim m_dFpcd(,) As Double
        Dim m_dFvcd(,) As Double
        Dim m_dFwcd(,) As Double

        ''' <summary>
        ''' m_dFyd and m_dFud take three lines of two fields from either member results file, rows 0
        ''' to 2. Both savers write them back with three decimals.
        ''' </summary>
        Dim m_dFyd() As Double
        Dim m_dFud() As Double

        ''' <summary>
        ''' In Uke_data.csv this line holds m_dFwyd alone. In Syk_data.csv the same line carries
        ''' m_dFwyd, m_dFcd_sg, m_dFcd_In, m_dFpud_s, m_dFcd_sy, m_dDmx, m_dFtk_u and m_dFtk_s in
        ''' that field order, which differs from the declaration order here.
        ''' </summary>
        Dim m_dFwyd As Double
        Dim m_dFpud_s As Double
        Dim m_dFcd_sg As Double
        Dim m_dFcd_sy As Double
        Dim m_dFcd_In As Double

        Dim m_dAps() As Double
        ''' <summary>
        ''' m_dEsfy_0, m_dNe and m_dNp are the first three fields of the prestress line in both
        ''' results files. The Syk_data.csv version of that line adds five more fields after them.
        ''' </summary>
        Dim m_dEsfy_0 As Double
        Dim m_dNe, m_dNp As Double
        Dim m_dEpsu As Double
        '小委員会 21 '03.9.1 m_dEpsu = 0.0035 ：一定

        Dim dp(,) As Double

        ''' <summary>
        ''' m_dDmx and the two m_dFtk values come only from Syk_data.csv. Init does not reset
        ''' scalars, so in the VB_Ps = 0 branch they keep whatever an earlier Syk_data.csv read
        ''' left, or zero if none ran.
        ''' </summary>
        Dim m_dDmx As Double
        Dim m_dFtk_u, m_dFtk_s As Double
        ''' <summary>
        ''' m_dGFe, m_dlch, m_dk0b, m_dk1b and m_dFbck are fields 3 to 7 of the eight-field
        ''' prestress line in Syk_data.csv.
        ''' </summary>
        Dim m_dGFe, m_dlch As Double
        Dim m_dk0b, m_dk1b As Double
        Dim m_dFbck As Double
        '本四 94code 1991.4

        ' 以降に有効応力法に関する下記の変数を追加する(スラブ)　2010/07
        '上縁非線形有限帯法
        'とりあえず，上の並び方をまねる
        Dim m_dEps0_A_s, m_dEps0_B_s As Double
        ''' <summary>
        ''' The _s set comes from Syk_data.csv and the _y set below from Ykk_data.csv. Each set is
        ''' five fields of one line in the order Eps0_A, Eps0_B, Fpud_A, Fpud_B, Aps.
        ''' </summary>
        Dim m_dFpud_A_s, m_dFpud_B_s As Double
        Dim m_dAps_s As Double
        '下縁非線形有限帯法
        Dim m_dEps0_A_y, m_dEps0_B_y As Double
        Dim m_dFpud_A_y, m_dFpud_B_y As Double
        Dim m_dAps_y As Double

        ''' <summary>
        ''' These sizes are the upper bounds the readers write into. Widening a read loop needs the
        ''' matching ReDim here, or the read throws and returns 1.
        ''' </summary>
        Sub Init()
            ' m_in gets three slots. Slots 0 and 1 are the two group counts of the results files
            ' and slot 2 their total, which the readers take first and use to size jbp.
            ReDim m_in(2), CmbG1(5), CmbG2(5)
            ReDim KuiCount(1), KuiPos(1)
            ReDim m_dFck(1), m_dFpuk(1)
            ' These bounds match the Cal_shgn.csv loops: m_dGm(1,2) for 2 lines of 3, m_dGf(9,3)
            ' for 10 lines of 4, m_dGi(5) for 2 lines of 3 flattened, and m_dGb(2,3) for 3 lines
            ' of 4. Changing a loop count without changing the bound here makes the read throw.
            ReDim m_dGm(1, 2), m_dGf(9, 3), m_dGi(5), m_dGb(2, 3)

            ' ReDim without Preserve discards the old contents, so after Init these arrays are all
            ' zero, whatever an earlier read stored in them.
            ReDim Wlim(1), R_Crp(1), Hh_yk(1), dw_yk(1), Acs(2)
            ReDim yus(2), yls(2), eps(2), Ips(2), wus(2), wls(2), wps(2)
            ' The 2 by 3 strength tables get bounds (1, 2) to match the k = 0..1 and i = 0..2
            ' loops that both result readers and both savers use.
            ReDim m_dFyd(2), m_dFud(2), m_dFcd(1, 2), m_dFpcd(1, 2), m_dFvcd(1, 2), m_dFwcd(1, 2)
            ReDim T_Kei(1), K_Kei(1), K_Apk(1), HHons(1), m_dAps(1), m_dWg(1), dp(1, 1)
            ' Bm is a structure field of khn, so this call allocates Bm's own arrays in place. The
            ' bar and cover lines of Cal_shgn.csv can only be stored after it.
            Bm.Init()
            ' HTK(1) gives two fresh zeroed elements, replacing any Hokyo_Data_RT values from an
            ' earlier read.
            ReDim HTK(1)
            ' m_dEpsu is not read from any file. Every Init sets it back to 0.0035.
            m_dEpsu = 0.0035
        End Sub
    End Structure

    ''' <summary>
    ''' Member geometry and bar layout. TKDN allows three bar layers on each of the two sides.
    ''' </summary>
    Structure Hari_Data_RT ''・・・グローバル
        ''' <summary>
        ''' m_dh takes fields 1 and 2 of the height and width line of Cal_shgn.csv. Field 0 of that
        ''' line goes to m_db.
        ''' </summary>
        Dim m_dh() As Double
        Dim m_db As Double
        ''' <summary>
        ''' Hari_Data_RT.Init does not size m_ddd or m_dd2, so they stay Nothing after it.
        ''' </summary>
        Dim m_ddd(,) As Double
        Dim m_dd2(,) As Double
        ''' <summary>
        ''' TKDan(i) is a per-side count taken from its own line. TKDN(i, j) is filled only for j
        ''' below that count, from a single following line, with at most three entries per side.
        ''' </summary>
        Dim TKDan() As Integer
        Dim TKDN(,) As Integer
        ''' <summary>
        ''' YKBh takes the two fields of the first cover line and JKBh the two fields of the second.
        ''' </summary>
        Dim JKBh() As Double
        Dim YKBh() As Double
        ''' <summary>
        ''' Init runs on the structure instance it is called through. Called as khn.Bm.Init(), it
        ''' changes khn's own Bm, not a copy.
        ''' </summary>
        Sub Init()
            ReDim TKDan(1), TKDN(1, 2), JKBh(1), YKBh(1), m_dh(1)
        End Sub
    End Structure


    ''' <summary>
    ''' Results of one support or span member, held in jbp. Supports come first and spans follow.
    ''' </summary>
    Structure JbpData
        ''' <summary>
        ''' Init sets both slots to 0. None of the readers or savers in this module changes them
        ''' afterwards.
        ''' </summary>
        Dim Cal_RT_FLG() As Integer '0:準備中 1:計算中 2:計算完了
        ''' <summary>
        ''' Cal_RTKFLG is 2 by 3. Init clears it element by element right after the ReDim has
        ''' allocated it.
        ''' </summary>
        Dim Cal_RTKFLG(,) As Integer '0:Mo(Po)>0,Mp(Pp)>0 1:M(P)<0
        Dim Cal_HT_FLG As Integer


        ''' <summary>
        ''' m_dSe and m_dMe hold the first seven lines of each member's block in Uke_data.csv, with
        ''' field 0 going to Se and field 1 to Me.
        ''' </summary>
        Dim m_dMe() As Double
        Dim m_dSe() As Double

        ''' <summary>
        ''' m_dS and m_dM are 16 rows by 2 columns. Each of the 16 lines fills S columns 0 and 1,
        ''' then M columns 0 and 1, from four fields.
        ''' </summary>
        Dim m_dM(,) As Double
        Dim m_dS(,) As Double

        ''' <summary>
        ''' The deg results have 7 rows. Each row is a max line followed by 7 pairs of lines: one
        ''' pair fills Segex and Megex, the next Gfseg and Gfmeg, all at index (row, l, column).
        ''' </summary>
        Dim m_dmaxMddeg(,) As Double
        Dim m_dmaxSddeg(,) As Double

        Dim m_dMegex(,,) As Double
        Dim m_dSegex(,,) As Double

        Dim m_dGfmeg(,,) As Double
        Dim m_dGfseg(,,) As Double

        ''' <summary>
        ''' m_iSeg and m_iMeg are Integer, so reading rounds their fields to whole numbers, and the
        ''' savers write them back with the "0" pattern.
        ''' </summary>
        Dim m_iMeg() As Integer
        Dim m_iSeg() As Integer

        Dim m_dMdeg() As Double
        Dim m_dSdeg() As Double

        ''' <summary>
        ''' The dsg results repeat the deg layout with 4 rows instead of 7, so the Se and dsg blocks
        ''' together take 105 + 60 lines per member.
        ''' </summary>
        Dim m_dmaxMddsg(,) As Double
        Dim m_dmaxSddsg(,) As Double

        Dim m_dMsgex(,,) As Double
        Dim m_dSsgex(,,) As Double

        Dim m_dGfmsg(,,) As Double
        Dim m_dGfssg(,,) As Double

        Dim m_iMsg() As Integer
        Dim m_iSsg() As Integer

        Dim m_dMdsg() As Double
        Dim m_dSdsg() As Double

        ''' <summary>
        ''' m_ddy, m_dAs and m_dpw have one slot per side. They are filled from the first line of
        ''' each side in the second block of either results file.
        ''' </summary>
        Dim m_ddy() As Double
        Dim m_dAs() As Double
        Dim m_dpw() As Double

        ''' <summary>
        ''' m_ddy_hk is filled only by ReadData_Rslt_Sk, from fields 2 and 3 of the depth line read
        ''' for every member. A zero in either slot ends that read with a message.
        ''' </summary>
        Dim m_ddy_hk() As Double
        Dim TKDan() As Integer
        Dim TKDN(,) As Integer
        ''' <summary>
        ''' m_dkei pairs each TKDN value with the second field on the same line. The Uk saver writes
        ''' it with "##0", so 12.6 is saved as 13 and read back as 13.
        ''' </summary>
        Dim m_dkei(,) As Double
        ''' <summary>
        ''' HTK_Kei and HTK_Aws are single values per member. Several lines in the results files
        ''' write to them, and the last one parsed is what remains.
        ''' </summary>
        Dim HTK_Kei, HTK_Aws As Double

        Dim m_dCeg() As Double
        Dim m_dTeg() As Double
        ''' <summary>
        ''' m_iEps is Integer and rounds its field. m_dxeg and m_dEps share the same line and keep
        ''' fractions.
        ''' </summary>
        Dim m_iEps() As Integer
        Dim m_dxeg() As Double
        Dim m_dEps() As Double
        Dim m_dMueg() As Double
        Dim egMdMu() As Double

        ''' <summary>
        ''' Bd, Bp and Bn take the three fields of one line per side in the second block.
        ''' </summary>
        Dim Bd() As Double
        Dim Bp() As Double
        Dim Bn() As Double

        Dim m_dVcdeg() As Double
        Dim m_dVsdeg() As Double
        Dim m_dVydeg() As Double
        Dim egVdVyd() As Double
        Dim m_dVwdeg() As Double
        Dim egVdVwd() As Double

        ''' <summary>
        ''' k1, k2 and k3 come from one line per side. They are written back with three decimals in
        ''' both savers.
        ''' </summary>
        Dim k1() As Double
        Dim k2() As Double
        Dim k3() As Double

        Dim m_dkmx() As Double
        Dim m_dkmn() As Double
        Dim m_dcfi() As Double
        Dim m_dCj() As Double
        Dim m_dwlim() As Double
        Dim m_dxs() As Double
        ''' <summary>
        ''' m_dSgc, m_dSgs and m_dwsg share one line per side in Uke_data.csv. For Syk_data.csv the
        ''' same names inside Hr(m).Rn are filled instead.
        ''' </summary>
        Dim m_dSgc() As Double
        Dim m_dSgs() As Double
        Dim m_dwsg() As Double

        Dim m_dVcdsg() As Double
        Dim m_dSgwds() As Double
        Dim Hr() As JbkPnt

        ''' <summary>
        ''' jbp(i).Init() works on the array element in place, because JbpData is a value type
        ''' reached through the array. Calling Init on a local copy would leave the element's arrays
        ''' Nothing.
        ''' </summary>
        Sub Init()
            ReDim Cal_RT_FLG(1), Cal_RTKFLG(1, 2)
            Cal_RT_FLG(0) = 0
            Cal_RT_FLG(1) = 0
            Cal_RTKFLG(0, 0) = 0
            Cal_RTKFLG(0, 1) = 0
            Cal_RTKFLG(0, 2) = 0
            Cal_RTKFLG(1, 0) = 0
            Cal_RTKFLG(1, 1) = 0
            Cal_RTKFLG(1, 2) = 0
            ' Cal_HT_FLG is a scalar, so each fresh member starts it at zero only through this
            ' assignment.
            Cal_HT_FLG = 0
            ' The sizes follow the read loops: 7 values of Se and Me, 16 rows of S and M, 7 by 7
            ' for the deg groups and 4 by 7 for the dsg groups, each with two columns.
            ReDim m_dSe(6), m_dMe(6), m_dS(15, 1), m_dM(15, 1)
            ReDim m_dmaxSddeg(6, 1), m_dmaxMddeg(6, 1), m_dSegex(6, 6, 1), m_dGfseg(6, 6, 1), m_dMegex(6, 6, 1), m_dGfmeg(6, 6, 1)
            ReDim m_dmaxSddsg(3, 1), m_dmaxMddsg(3, 1), m_dSsgex(3, 6, 1), m_dGfssg(3, 6, 1), m_dMsgex(3, 6, 1), m_dGfmsg(3, 6, 1)
            ' The per-side arrays here have two slots, one per side, matching the m or l = 0..1
            ' loops of the second blocks in both results files and both savers.
            ReDim m_ddy(1), m_dAs(1), m_dpw(1), m_ddy_hk(1), TKDan(1), TKDN(1, 2), m_dkei(1, 2), m_iSeg(1), m_dSdeg(1), m_iMeg(1), m_dMdeg(1)
            ReDim m_dCeg(1), m_dTeg(1), m_iEps(1), m_dxeg(1), m_dEps(1), m_dMueg(1), egMdMu(1), Bd(1), Bp(1), Bn(1), m_dVcdeg(1), m_dVsdeg(1), m_dVydeg(1), m_dVwdeg(1), egVdVwd(1), egVdVyd(1)
            ReDim m_iSsg(1), m_dSdsg(1), m_iMsg(1), m_dMdsg(1), k1(1), k2(1), k3(1), m_dkmx(1), m_dkmn(1), m_dcfi(1), m_dCj(1), m_dwlim(1), m_dxs(1), m_dSgc(1), m_dSgs(1), m_dwsg(1), m_dVcdsg(1), m_dSgwds(1) 'パネル有効で 20030718
            ' Two Hr entries. The readers index them 0 and 1 on every member.
            ReDim Hr(1)
            ' Each Hr entry needs its own Init call, because a freshly ReDimmed JbkPnt has Nothing
            ' in every array and in the arrays of its Rn and Sk parts.
            Hr(0).Init()
            Hr(1).Init()
        End Sub

        ''' <summary>
        ''' Results for one Hr entry, split into Rn and Sk.
        ''' </summary>
        Structure JbkPnt
            ''' <summary>
            ''' m_dMfp and m_dSfp get three slots each from JbkPnt.Init.
            ''' </summary>
            Dim m_dMfp() As Double
            Dim m_dSfp() As Double
            Dim Rn As RNKT_DATA
            Dim Sk As SyKT_DATA
            ''' <summary>
            ''' m_dSgped, m_dPpedd and m_dMpedd come from one line read right after the 16 S and M
            ''' lines of each Sk part in Syk_data.csv, for every member and both Hr entries.
            ''' </summary>
            Dim m_dSgped As Double
            Dim m_dPpedd As Double
            Dim m_dMpedd As Double

            ''' <summary>
            ''' Rn and Sk are structure fields, so calling their Init methods here allocates arrays
            ''' inside this JbkPnt itself, not inside a copy.
            ''' </summary>
            Sub Init()
                ReDim m_dMfp(2), m_dSfp(2)
                Rn.Init()
                Sk.Init()
            End Sub

            ''' <summary>
            ''' The Rn part is filled only for support members when Syk_data.csv is read.
            ''' </summary>
            Structure RNKT_DATA
                ''' <summary>
                ''' m_dMes and m_dSes are 5 by 2, and m_dMesk and m_dSesk hold 5 values. Each of the
                ''' five leading lines carries Sesk, Ses(m,0), Ses(m,1), Mesk, Mes(m,0), Mes(m,1) in
                ''' that field order.
                ''' </summary>
                Dim m_dMes(,) As Double
                Dim m_dSes(,) As Double
                Dim m_dMesk() As Double
                Dim m_dSesk() As Double

                Dim m_dMe() As Double
                Dim m_dSe() As Double

                Dim m_dM(,) As Double
                Dim m_dS(,) As Double

                ''' <summary>
                ''' The per-side Rn arrays from m_iSeg onward are filled in the second block of
                ''' Syk_data.csv. There the Hr entry is the inner loop index m and the side l picks
                ''' the slot.
                ''' </summary>
                Dim m_iMeg() As Integer
                Dim m_iSeg() As Integer

                Dim m_dMdeg() As Double
                Dim m_dSdeg() As Double

                Dim m_dmaxMddeg(,) As Double
                Dim m_dmaxSddeg(,) As Double

                Dim m_dMegex(,,) As Double
                Dim m_dSegex(,,) As Double

                Dim m_dGfmeg(,,) As Double
                Dim m_dGfseg(,,) As Double

                Dim m_iMsg() As Integer
                Dim m_iSsg() As Integer

                Dim m_dMdsg() As Double
                Dim m_dSdsg() As Double

                Dim m_dmaxMddsg(,) As Double
                Dim m_dmaxSddsg(,) As Double

                Dim m_dMsgex(,,) As Double
                Dim m_dSsgex(,,) As Double

                Dim m_dGfmsg(,,) As Double
                Dim m_dGfssg(,,) As Double

                ''' <summary>
                ''' Rn keeps egMdMu, the shear arrays and m_dMueg per side. Sk has its own set, with
                ''' m_dMud and m_dM0 in place of m_dMueg.
                ''' </summary>
                Dim egMdMu() As Double
                Dim m_dVcdeg() As Double
                Dim m_dVsdeg() As Double
                Dim m_dVydeg() As Double
                Dim egVdVyd() As Double
                Dim m_dVwdeg() As Double
                Dim egVdVwd() As Double

                Dim m_dMueg() As Double
                Dim m_dSgc() As Double
                Dim m_dSgs() As Double
                Dim m_dwsg() As Double
                Dim m_dSgwds() As Double
                'パネル有効で 20030718

                Sub Init()
                    ' The leading (4, 1) and (4) arrays hold the five extra lines that the Sk
                    ' reader reads before the Se and Me rows.
                    ReDim m_dMes(4, 1), m_dSes(4, 1), m_dMesk(4), m_dSesk(4), m_dMe(6), m_dSe(6), m_dM(15, 1), m_dS(15, 1), m_iMeg(1), m_iSeg(1), m_dMdeg(1), m_dSdeg(1), m_dmaxMddeg(6, 1), m_dmaxSddeg(6, 1), m_dMegex(6, 6, 1), m_dSegex(6, 6, 1), m_dGfmeg(6, 6, 1), m_dGfseg(6, 6, 1)
                    ReDim m_iMsg(1), m_iSsg(1), m_dMdsg(1), m_dSdsg(1), m_dmaxMddsg(3, 1), m_dmaxSddsg(3, 1), m_dMsgex(3, 6, 1), m_dSsgex(3, 6, 1), m_dGfmsg(3, 6, 1), m_dGfssg(3, 6, 1), egMdMu(1), m_dVcdeg(1), m_dVsdeg(1), m_dVydeg(1), egVdVyd(1), m_dVwdeg(1), egVdVwd(1), m_dMueg(1), m_dSgc(1), m_dSgs(1), m_dwsg(1), m_dSgwds(1) 'パネル有効で 20030718
                End Sub
            End Structure

            ''' <summary>
            ''' The Sk part is filled for every member when Syk_data.csv is read.
            ''' </summary>
            Structure SyKT_DATA
                Dim m_dMes(,) As Double
                Dim m_dSes(,) As Double

                Dim m_dMesk() As Double
                Dim m_dSesk() As Double

                Dim m_dMe() As Double
                Dim m_dSe() As Double

                Dim m_dM(,) As Double
                Dim m_dS(,) As Double

                Dim m_iMeg() As Integer
                Dim m_iSeg() As Integer

                Dim m_dMdeg() As Double
                Dim m_dSdeg() As Double

                Dim m_dmaxMddeg(,) As Double
                Dim m_dmaxSddeg(,) As Double

                Dim m_dMegex(,,) As Double
                Dim m_dSegex(,,) As Double

                Dim m_dGfmeg(,,) As Double
                Dim m_dGfseg(,,) As Double

                Dim m_iMsg() As Integer
                Dim m_iSsg() As Integer

                Dim m_dMdsg() As Double
                Dim m_dSdsg() As Double

                Dim m_dmaxMddsg(,) As Double
                Dim m_dmaxSddsg(,) As Double

                Dim m_dMsgex(,,) As Double
                Dim m_dSsgex(,,) As Double

                Dim m_dGfmsg(,,) As Double
                Dim m_dGfssg(,,) As Double

                ''' <summary>
                ''' m_dx, m_dkx and m_dEps share one line per side. m_iEps shares a separate line
                ''' with the three m_dCx columns.
                ''' </summary>
                Dim m_dx() As Double
                Dim m_dkx() As Double
                Dim m_dEps() As Double
                Dim m_iEps() As Integer
                Dim m_dTps() As Double
                ''' <summary>
                ''' m_dCx is 2 by 3: for each side m, fields 1 to 3 of one line fill columns 0 to 2.
                ''' The saver writes them with one decimal place.
                ''' </summary>
                Dim m_dCx(,) As Double
                Dim m_dMud() As Double
                Dim egMdMu() As Double
                Dim m_dM0() As Double
                Dim m_dBd() As Double
                Dim m_dBp() As Double
                Dim m_dBn() As Double

                Dim m_dVcdeg() As Double
                Dim m_dVsdeg() As Double
                Dim m_dVydeg() As Double
                Dim egVdVyd() As Double
                Dim m_dVwdeg() As Double
                Dim egVdVwd() As Double

                ''' <summary>
                ''' m_dSg_ej and m_dSg_hk take 7 groups of two. m_dDSgej, m_dDSghk, m_dMg_hk and
                ''' m_dGm_hk take one value per group.
                ''' </summary>
                Dim m_dSg_ej(,) As Double
                ''' <summary>
                ''' m_iSg_hk is field 0 of the summary line that follows the seven groups. In this
                ''' part no loop count depends on it, unlike SectionData.m_iSg_hk.
                ''' </summary>
                Dim m_iSg_hk As Integer
                Dim m_dSg_hk(,) As Double
                Dim m_dMg_hk() As Double
                Dim m_dGm_hk() As Double
                ''' <summary>
                ''' m_dSg_c takes fields 2 and 3 of the same summary line that carries m_iSg_hk and
                ''' m_dDSgmax.
                ''' </summary>
                Dim m_dSg_c() As Double
                Dim m_dDSgej() As Double
                Dim m_dDSghk() As Double
                ''' <summary>
                ''' m_dDSgmax is on the summary line. m_dSgxp, m_dTaud and m_dSg_I are the three
                ''' fields of the last line of each Hr entry's Sk block.
                ''' </summary>
                Dim m_dDSgmax As Double
                Dim m_dSgxp As Double
                Dim m_dTaud As Double
                Dim m_dSg_I As Double

                Sub Init()
                    ReDim m_dMes(4, 1), m_dSes(4, 1), m_dMesk(4), m_dSesk(4), m_dMe(6), m_dSe(6), m_dM(15, 1), m_dS(15, 1), m_iMeg(1), m_iSeg(1), m_dMdeg(1), m_dSdeg(1), m_dmaxMddeg(6, 1), m_dmaxSddeg(6, 1), m_dMegex(6, 6, 1), m_dSegex(6, 6, 1), m_dGfmeg(6, 6, 1), m_dGfseg(6, 6, 1), m_iMsg(1), m_iSsg(1), m_dMdsg(1), m_dSdsg(1), m_dmaxMddsg(3, 1), m_dmaxSddsg(3, 1), m_dMsgex(3, 6, 1), m_dSsgex(3, 6, 1), m_dGfmsg(3, 6, 1), m_dGfssg(3, 6, 1), m_dx(1), m_dkx(1), m_dEps(1), m_iEps(1), m_dTps(1), m_dCx(1, 2), m_dMud(1), egMdMu(1), m_dM0(1), m_dBd(1), m_dBp(1), m_dBn(1), m_dVcdeg(1), m_dVsdeg(1), m_dVydeg(1), m_dVwdeg(1), egVdVyd(1), egVdVwd(1), m_dSg_ej(6, 1), m_dSg_hk(6, 1), m_dMg_hk(6), m_dGm_hk(6), m_dSg_c(1), m_dDSgej(6), m_dDSghk(6)
                End Sub
            End Structure
        End Structure

    End Structure

    ''' <summary>
    ''' Results of one slab section, held in skn and read only from Ykk_data.csv.
    ''' </summary>
    Structure SectionData
        ''' <summary>
        ''' B1 gets two values per section from the lines at the very end of Ykk_data.csv, after the
        ''' dp line, in section order.
        ''' </summary>
        Dim B1() As Double
        ''' <summary>
        ''' m_dMt takes fields 2 and 3 of a section's first line, after m_dMe in field 0 and m_dMs
        ''' in field 1.
        ''' </summary>
        Dim m_dMt() As Double
        Dim m_dMs As Double
        Dim m_dMe As Double

        ''' <summary>
        ''' m_dM is 3 by 2, filled from three two-field lines that follow the section's first line.
        ''' </summary>
        Dim m_dM(,) As Double

        ''' <summary>
        ''' Pe, Mpe and Sgped come from the one line after the three m_dM lines.
        ''' </summary>
        Dim Pe As Double
        Dim Mpe As Double
        Dim Sgped As Double

        ''' <summary>
        ''' Sections have 3 deg rows and 3 dsg rows, each with 7 pairs of two-field lines. Members
        ''' have 7 and 4 rows with four fields per line.
        ''' </summary>
        Dim m_dmaxMddeg(,) As Double
        Dim m_dmaxMddsg(,) As Double

        Dim m_dMegex(,,) As Double
        Dim m_dMsgex(,,) As Double

        Dim m_dGfmeg(,,) As Double
        Dim m_dGfmsg(,,) As Double

        ''' <summary>
        ''' m_iMeg and m_dMdeg share one line per side, and so do m_iMsg and m_dMdsg. The Integer
        ''' members round their fields.
        ''' </summary>
        Dim m_iMeg() As Integer
        Dim m_dMdeg() As Double
        Dim m_iMsg() As Integer
        Dim m_dMdsg() As Double

        ''' <summary>
        ''' m_iSg_hk is read from its own line in the second block. It sets how many m_dMg_hk lines
        ''' follow and how many m_dSg_hk lines each Yk group holds.
        ''' </summary>
        Dim m_iSg_hk As Integer
        ''' <summary>
        ''' Rows 0 to 6 are filled up to m_iSg_hk, so that count must not exceed 7.
        ''' </summary>
        Dim m_dMg_hk(,) As Double
        Dim m_dGm_hk(,) As Double
        Dim Yk() As KYT_Data

        ''' <summary>
        ''' Init runs for each section inside the first read loop. A section therefore starts from
        ''' zeroed arrays only at the moment its own lines begin.
        ''' </summary>
        Sub Init()
            Dim i As Integer
            ReDim B1(1), m_dMt(1), m_dM(2, 1), m_dmaxMddeg(2, 1), m_dMegex(2, 6, 1), m_dGfmeg(2, 6, 1), m_dmaxMddsg(2, 1), m_dMsgex(2, 6, 1), m_dGfmsg(2, 6, 1)
            ReDim m_iMeg(1), m_dMdeg(1), m_iMsg(1), m_dMdsg(1), m_dMg_hk(6, 1), m_dGm_hk(6, 1)
            ' Two Yk entries per section. The reader fills both.
            ReDim Yk(1)
            For i = 0 To 1
                Yk(i).Init()
            Next
        End Sub

        ''' <summary>
        ''' Per-entry section results. In the second block of Ykk_data.csv, each entry's arrays are
        ''' filled by side k, with the entry index j as the outer loop.
        ''' </summary>
        Structure KYT_Data
            Dim m_dx() As Double
            Dim m_dkx() As Double
            Dim m_dEps() As Double
            Dim m_iEps() As Double
            Dim m_dTps() As Double
            ''' <summary>
            ''' m_dCx is 2 by 3: for each side k, one three-field line fills columns 0 to 2.
            ''' </summary>
            Dim m_dCx(,) As Double
            Dim m_dMud() As Double
            Dim egMdMu() As Double
            ''' <summary>
            ''' m_dSg_ej, m_dSg_pt and m_dSGgej each take the two fields of a single line per entry.
            ''' </summary>
            Dim m_dSg_ej() As Double
            Dim m_dSg_pt() As Double
            ''' <summary>
            ''' First index is bounded by m_iSg_hk and the second runs over the two groups read per
            ''' Yk entry.
            ''' </summary>
            Dim m_dSg_hk(,,) As Double
            Dim m_dSGgej() As Double
            ''' <summary>
            ''' m_dSGghk is 2 by 2: for each k, one line read just before that group's m_iSg_hk
            ''' lines of m_dSg_hk.
            ''' </summary>
            Dim m_dSGghk(,) As Double

            Sub Init()
                ReDim m_dx(1), m_dkx(1), m_dEps(1), m_iEps(1), m_dTps(1), m_dCx(1, 2), m_dMud(1)
                ReDim egMdMu(1), m_dSg_ej(1), m_dSg_pt(1), m_dSg_hk(6, 1, 1), m_dSGgej(1), m_dSGghk(1, 1)
            End Sub
        End Structure
    End Structure

    ''' <summary>
    ''' One reinforcement line from Cal_shgn.csv: one per side in khn.HTK.
    ''' </summary>
    Structure Hokyo_Data_RT
        ''' <summary>
        ''' TKei and Cple are Integer, so fields 0 and 3 of each placement line are rounded. Pich
        ''' and Angl are Double and keep fractions.
        ''' </summary>
        Dim TKei As Integer
        Dim Pich As Double
        Dim Angl As Double
        Dim Cple As Integer
    End Structure

    Public PCJ_RTTL As String
    Public PCJ_RTFD As String
    Public PCRT_FLG As Integer
    ''' <summary>
    ''' RT_Hk, RT_Po and RT_Ps are set from the header of the member results file, fields 1 to 3.
    ''' </summary>
    Public RT_Hk As Integer
    Public RT_Po As Integer
    Public RT_Ps As Integer
    Public PCJ_VBTL As String
    Public PCJ_VBFD As String
    Public PCVB_FLG As Integer
    Public VB_Hk As Integer
    Public VB_Po As Integer
    ''' <summary>
    ''' VB_Ps = 0 selects the Uk path in both ReadData_Rslt and SaveData_Rslt, and any other value
    ''' selects the Sk path. This module reads VB_Ps but never sets it.
    ''' </summary>
    Public VB_Ps As Integer

    Public Dlg_RT_Flg As Integer    'Dialogの呼び方を設定する 0:縦方向 1:横方向
    Public Dlg_Bm_Edt As Integer    '桁データ変更の有無  0:無し 1:有り

    ''' <summary>
    ''' Set_TKK fills TKK and KTK as 13 paired entries, where index i in one table belongs with
    ''' index i in the other.
    ''' </summary>
    Public TKK() As Double
    Public KTK() As Double
    Public RTLst_X As Single
    Public RTLst_Y As Single
    ''' <summary>
    ''' Version number from field 0 of the header line of a results file.
    ''' </summary>
    Public CHK_VER_NUM_HR As Integer
    ''' <summary>
    ''' The whole header line, kept so the savers can write it back unchanged as their first line.
    ''' </summary>
    Public CHK_VER_STR_HR As String

    ''' <summary>
    ''' khn is a single module-level structure. Every reader and saver here works on it directly, so
    ''' a change made by one reader is seen by the next and by callers, without copying.
    ''' </summary>
    Public khn As KihonData
    ''' <summary>
    ''' jbp and skn stay Nothing until a results reader sizes them.
    ''' </summary>
    Public jbp() As JbpData
    ''' <summary>
    ''' skn is sized only by ReadData_Rslt_Yk. In the VB_Ps = 0 branch nothing here resizes it, so
    ''' sections from an earlier Ykk_data.csv read stay in memory.
    ''' </summary>
    Public skn() As SectionData

    '-------------------------------------
    ' 鉄筋の基本データの設定 
    ' H14.10.28
    '-------------------------------------
    Public Sub Set_TKK()

        ' Both tables hold 13 entries, index 0 to 12.
        ReDim TKK(12)
        ' ReDim without Preserve replaces both arrays, so calling Set_TKK again rebuilds the same
        ' table from scratch.
        ReDim KTK(12)

        ' Entries are written in pairs at the same index. A new entry needs a matching write to
        ' both arrays and a larger bound in both ReDim statements above.
        TKK(0) = 6
        KTK(0) = 6.35
        TKK(1) = 10
        KTK(1) = 9.53
        TKK(2) = 13
        KTK(2) = 12.7
        TKK(3) = 16
        KTK(3) = 15.9
        TKK(4) = 19
        KTK(4) = 19.1
        TKK(5) = 22
        KTK(5) = 22.2
        TKK(6) = 25
        KTK(6) = 25.4
        TKK(7) = 29
        KTK(7) = 28.6
        TKK(8) = 32
        KTK(8) = 31.8
        TKK(9) = 35
        KTK(9) = 34.9
        TKK(10) = 38
        KTK(10) = 38.1
        TKK(11) = 41
        KTK(11) = 41.3
        TKK(12) = 51
        KTK(12) = 50.8

    End Sub


    ''' <summary>
    ''' Runs the display path in a fixed order: regenerate the csv files if needed, reload the input
    ''' data and its flag, parse every results file, and then compare the saved calculation file
    ''' with the current one before showing frmRslt. Nothing here catches exceptions, so one thrown
    ''' while the tool is started ends this Sub.
    ''' </summary>
    Sub Disp_Rslt()

        Dim Msg As String
        Dim RetVal As Integer

        ' title is assigned in both warning branches just before MsgBox, and is not used on the
        ' path without a warning.
        Dim title As String
        '//////////////////////////////////////////////////  H14.10.04
        Call Run_PCFileCreate()
        ' This runs after Run_PCFileCreate, so it reads whatever the tool has just produced.
        Call FILE_IO.Read_CAL_DATA()

        Call FILE_IO_EK.Read_CEK_Flg()
        '/////////////////////////////////////////////////////////////
        '計算済かのチェック
        '/////////////////////////////////////////////////////////////
        If ReadData_Rslt() = 0 Then
            ' The current data is saved to PCJ_WIN.CAL before the check, so OpenFileAs_CHK
            ' compares that file with PCJ_WIN_SI.CAL.
            Call FILE_IO.SaveFileAs("PCJ_WIN.CAL", 1)  ' H16.11.08
            ' This comparison runs only after every results file parsed. When ReadData_Rslt fails
            ' it has already shown its own message, so the Sub then ends without showing anything
            ' more.
            RetVal = OpenFileAs_CHK("PCJ_WIN.CAL", "PCJ_WIN_SI.CAL")

            ' Return values 1 and 2 both lead to the version warning and 3 to the data warning.
            ' Any other value goes straight to the results window.
            If RetVal = 1 Or RetVal = 2 Then
                ' The two warnings differ only in their first sentence, which names either a
                ' version difference or a data difference. Both end by asking whether to show the
                ' results anyway.
                Msg = "計算を行ったバージョンと現在使用しているバージョンが異なります" & vbCr & vbCr
                Msg = Msg & "計算結果を表示しますか？"
                ' vbDefaultButton2 makes No the default, so pressing Enter leaves without showing
                ' results.
                Dim style As MsgBoxStyle = vbExclamation Or vbYesNo Or vbDefaultButton2
                title = "確認"
                Dim btn As MsgBoxResult = MsgBox(Msg, style, title)
                ' Yes falls through past the If block to frmRslt.ShowDialog. Only No leaves the
                ' Sub.
                If btn = vbNo Then Exit Sub

            ElseIf RetVal = 3 Then
                Msg = "計算を行ったデータと現在のデータが異なります" & vbCr & vbCr
                Msg = Msg & "計算結果を表示しますか？"
                Dim style As MsgBoxStyle = vbExclamation Or vbYesNo Or vbDefaultButton2
                title = "確認"
                Dim btn As MsgBoxResult = MsgBox(Msg, style, title)
                If btn = vbNo Then Exit Sub
            End If

            ' The results window is shown modally and blocks until it is closed. It is reached
            ' only when all result files were read.
            frmRslt.ShowDialog()

        End If


    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////
    ' 関数名 ： Run_PCFileCreate
    ' 機能   ： CSVデータの作成
    '//////////////////////////////////////////////////////////////////////////////////////////
    Sub Run_PCFileCreate()

        ' When Dirty_sw_PS is False nothing is regenerated, and the files already in PCJ_PATH are
        ' read as they are.
        If Dirty_sw_PS = True Then

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''''''''''''''''既存csvファイルの消去''''''''''''''''
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ChDrive(PCJ_PATH)
            ' ChDrive and ChDir change the process-wide current directory, and the change stays in
            ' effect after this Sub returns. The relative names passed to Dir and Kill below are
            ' resolved against PCJ_PATH only because of these two calls.
            ChDir(PCJ_PATH)
            ' Dir with a wildcard returns the first matching name or an empty string. This test
            ' matters because Kill raises an error when no file matches its pattern.
            If Dir("*.csv") <> "" Then
                ' This deletes every .csv file in PCJ_PATH, including Cal_shgn.csv and the result
                ' files. Until the tool writes them again, the readers find nothing and return 1.
                ' The .csB bar files do not match this pattern and survive.
                Kill("*.csv")

            End If

            '計算結果データのフラグ‘
            If Dir("CEK_FLG") <> "" Then
                ' The old flag files go with the csv files, so no flag from the previous run
                ' remains beside the new output.
                Kill("CEK_FLG")
            End If

            ' Dir and Kill get the bare name, which has no extension and no wildcard, so only a
            ' file with exactly that name in PCJ_PATH is removed.
            If Dir("CAL_FLG") <> "" Then
                Kill("CAL_FLG")
            End If

            ' The calculation file is written before the tool starts, so it is in place on disk
            ' when the tool runs.
            Call FILE_IO.Save_CAL_FILE(1)

            'pcFileCreateの起動
            Dim A As Process

            ' The name is relative, so the current directory set by ChDir above is one of the
            ' places searched for the executable. If it cannot be started, Process.Start throws
            ' and nothing in this Sub or in Disp_Rslt catches it.
            A = System.Diagnostics.Process.Start("PCFileCreate.exe")
            ' WaitForExit blocks the calling thread, here the UI thread, until the tool ends. The
            ' exit code is not read; whether the tool succeeded shows only when its files are
            ' parsed.
            A.WaitForExit()

            ' Close and Dispose both release the Process object's resources. Dispose after Close
            ' has nothing further to release.
            A.Close()
            A.Dispose()

            ' The flag is cleared only after the tool has returned. If an exception is thrown
            ' before this line, the flag stays True and the next call regenerates again.
            Dirty_sw_PS = False


        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when every file needed for the current structure type was parsed. On failure the
    ''' message is shown here, so callers only test for nonzero.
    ''' </summary>
    Function ReadData_Rslt() As Object
        ' The zero is replaced in both branches below. The final value is the sum the readers
        ' return.
        ReadData_Rslt = 0
        ' VB evaluates the two operands of + from left to right, so ReadData_CalShgn always runs
        ' first and its khn.Init cannot erase the results read afterwards. + does not
        ' short-circuit: every reader runs even when an earlier one fails, and a nonzero sum means
        ' at least one file failed.
        If VB_Ps = 0 Then
            'If PC横断連続桁の場合
            ReadData_Rslt = ReadData_CalShgn() + ReadData_Rslt_Uk()
        Else
            ' In this branch ReadData_Rslt_Sk and ReadData_Rslt_Yk are both required. A failure in
            ' either one suppresses the whole results window.
            ReadData_Rslt = ReadData_CalShgn() + ReadData_Rslt_Sk() + ReadData_Rslt_Yk()
        End If

        ' The sum counts failed readers. For example, in the Sk branch a good Cal_shgn.csv with
        ' missing Syk_data.csv and Ykk_data.csv gives 0 + 1 + 1 = 2. Only zero against nonzero
        ' matters to callers.
        If ReadData_Rslt <> 0 Then
            ' The same message appears whatever the number of failed files, and the failing file
            ' is not named.
            MsgBox("計算が実行されていません", MsgBoxStyle.OkOnly, "PC横桟橋上部工")

        End If


    End Function


    '*****************************************
    '　境界条件入力データをcsvから読み込みます
    '*****************************************
    Function ReadData_CalShgn() As Object

        ' TmpMoji is reassigned by every Split, so a field index is valid only against the line
        ' parsed just before it.
        Dim TmpMoji() As String
        Dim Cal_shgn_value As String
        Dim strFilePath As String
        Dim i, j As Integer

        ' The result is 0 on success and 1 on any exception. It is typed Object, and ReadData_Rslt
        ' adds it late-bound to the Integer results of the other readers.
        ReadData_CalShgn = 0

        ' The file is found through PCJ_PATH rather than through the current directory, so ChDir
        ' in Run_PCFileCreate does not change which file is read, unless PCJ_PATH is itself
        ' relative.
        strFilePath = PCJ_PATH & "\" & "Cal_shgn.csv"

        Try
            ' khn.Init reallocates every array in khn and zeroes it, including the fields the
            ' result readers fill (m_dFyd, m_dFcd, m_dWg and others). This file must therefore be
            ' read before any result file. Calling this function after ReadData_Rslt_Uk or
            ' ReadData_Rslt_Sk would wipe what those readers loaded.
            khn.Init()
            ' The Using block disposes the reader on every exit, including an exception. Under
            ' .NET Core and later, GetEncoding with Shift-JIS also throws unless the code-pages
            ' provider has been registered, and that throw would end here in the Catch.
            Using objReader As New StreamReader(strFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))

                '///////// 計算条件 ///////////////////////
                Cal_shgn_value = objReader.ReadLine
                ' Val takes the leading numeric part of a field and gives 0 for blank or text
                ' fields without raising an error. A line with too few fields throws
                ' IndexOutOfRange. A missing line makes ReadLine return Nothing and Split throw.
                ' Both cases end in the Catch.
                TmpMoji = Cal_shgn_value.Split(",")
                ' Val returns Double. Assigning it to an Integer field rounds half to even, so
                ' "2.5" becomes 2 and "3.5" becomes 4.
                khn.sw_PS = Val(TmpMoji(0))      'PC構造選択
                khn.Hoko = Val(TmpMoji(1))       '方向
                khn.sw_jKptn = Val(TmpMoji(2))   '支承条件
                khn.HoroCnt = Val(TmpMoji(3))    '外ケーブル本数

                '///////// 桁数に関するデータ  /////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' Four fields are needed on this line. If one is missing, the fields before it are
                ' already stored when the exception reaches the Catch.
                khn.KuiCount(0) = Val(TmpMoji(0))
                khn.KuiCount(1) = Val(TmpMoji(1))
                khn.KuiPos(0) = Val(TmpMoji(2))
                khn.KuiPos(1) = Val(TmpMoji(3))

                '///////// 材料強度 //////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' This line must hold nine fields: two m_dFck values, five scalars, then the two
                ' m_dFpuk values.
                khn.m_dFck(0) = Val(TmpMoji(0))
                khn.m_dFck(1) = Val(TmpMoji(1))
                khn.m_dEck = Val(TmpMoji(2))
                khn.m_dEss = Val(TmpMoji(3))
                khn.m_dEsk = Val(TmpMoji(4))
                khn.m_dFyk = Val(TmpMoji(5))
                khn.m_dFuk = Val(TmpMoji(6))
                khn.m_dFpuk(0) = Val(TmpMoji(7))
                khn.m_dFpuk(1) = Val(TmpMoji(8))

                '///////// 設定条件 //////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' Integer switches round their fields, so a text value of 0.6 becomes 1.
                khn.sw_Cal_TKK = Val(TmpMoji(0))
                khn.sw_min_TKK = Val(TmpMoji(1))
                khn.sw_EDIT_HR = Val(TmpMoji(2))
                ' The fourth field goes to a flag in Cal_HR, not to khn. khn.Init does not reset
                ' it, so it keeps its last value if this line fails to parse.
                Cal_HR.gMrm_Flag = Val(TmpMoji(3))


                '///////// 桁全体(支承条件を除く)とウェブの諸元 //////////
                For i = 0 To 1
                    ' Each of the two lines must have at least three fields. Extra fields are
                    ' ignored, because only indices 0 to 2 are read.
                    Cal_shgn_value = objReader.ReadLine
                    TmpMoji = Cal_shgn_value.Split(",")
                    For j = 0 To 2
                        khn.m_dGm(i, j) = Val(TmpMoji(j))
                    Next j
                Next i

                '///////// 横桁に関するデータ //////////
                For i = 0 To 9
                    ' The count of ten is fixed, so the file must carry ten lines here even when
                    ' fewer rows hold data. A missing line shifts every later block by one.
                    Cal_shgn_value = objReader.ReadLine
                    TmpMoji = Cal_shgn_value.Split(",")
                    For j = 0 To 3
                        khn.m_dGf(i, j) = Val(TmpMoji(j))
                    Next j
                Next i

                ''///////// 中間支承に関するデータ //////////
                For i = 0 To 1
                    Cal_shgn_value = objReader.ReadLine
                    TmpMoji = Cal_shgn_value.Split(",")
                    For j = 0 To 2
                        ' Worked index: the second line (i = 1) fills m_dGi(3), m_dGi(4) and
                        ' m_dGi(5).
                        khn.m_dGi(i * 3 + j) = Val(TmpMoji(j))
                    Next j
                Next i

                ''///////// 支承位置に関するデータ //////////
                For i = 0 To 2
                    ' Three lines of four fields fill m_dGb rows 0 to 2.
                    Cal_shgn_value = objReader.ReadLine
                    TmpMoji = Cal_shgn_value.Split(",")
                    For j = 0 To 3
                        khn.m_dGb(i, j) = Val(TmpMoji(j))
                    Next j
                Next i

                ''///////// 鉄筋に関するデータ //////////
                For i = 0 To 1
                    Cal_shgn_value = objReader.ReadLine
                    TmpMoji = Cal_shgn_value.Split(",")
                    ' TKDan is Integer, so a field of 2.6 becomes 3 and then drives the bar loop
                    ' below.
                    khn.Bm.TKDan(i) = Val(TmpMoji(0))
                    ' A zero bar count means no bar line follows for that side. Otherwise the next
                    ' line holds that many values, at most 3 because TKDN is sized (1, 2).
                    If khn.Bm.TKDan(i) <> 0 Then
                        ' A negative count is also nonzero, so this line is consumed, but the For
                        ' loop below then stores nothing.
                        Cal_shgn_value = objReader.ReadLine
                        TmpMoji = Cal_shgn_value.Split(",")
                        For j = 0 To khn.Bm.TKDan(i) - 1
                            khn.Bm.TKDN(i, j) = Val(TmpMoji(j))
                        Next j
                    End If
                Next i

                ''///////// 鉄筋・鋼材かぶり  ///////////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' YKBh comes from the first cover line and JKBh from the second, each taking
                ' fields 0 and 1.
                khn.Bm.YKBh(0) = Val(TmpMoji(0))
                khn.Bm.YKBh(1) = Val(TmpMoji(1))

                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                khn.Bm.JKBh(0) = Val(TmpMoji(0))
                khn.Bm.JKBh(1) = Val(TmpMoji(1))


                '////////// 配置 ///////////
                For i = 0 To 1
                    Cal_shgn_value = objReader.ReadLine
                    TmpMoji = Cal_shgn_value.Split(",")
                    ' Line i of this block fills HTK(i), so the first placement line belongs to
                    ' index 0.
                    khn.HTK(i).TKei = Val(TmpMoji(0))
                    khn.HTK(i).Pich = Val(TmpMoji(1))
                    khn.HTK(i).Angl = Val(TmpMoji(2))
                    khn.HTK(i).Cple = Val(TmpMoji(3))
                Next i


                '///////// 桁高さと桁幅/////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' m_db is field 0, and the two m_dh values are fields 1 and 2.
                khn.Bm.m_db = Val(TmpMoji(0))
                khn.Bm.m_dh(0) = Val(TmpMoji(1))
                khn.Bm.m_dh(1) = Val(TmpMoji(2))


                '/////////変動応力の検討方法とパラメータ/////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' SW_Wlim is Integer and rounds, while the four parameters after it keep
                ' fractions.
                khn.SW_Wlim = Val(TmpMoji(0))
                khn.m_dTKsg = Val(TmpMoji(1))
                khn.KsPK = Val(TmpMoji(2))
                khn.KsNP = Val(TmpMoji(3))
                khn.KsMC = Val(TmpMoji(4))

                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' Wlim takes two fields. Init sizes it (1), so a third field would be ignored.
                khn.Wlim(0) = Val(TmpMoji(0))
                khn.Wlim(1) = Val(TmpMoji(1))


                '///////// 有効幅 ///////////////////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' Epsf and m_dk2 share this line.
                khn.Epsf = Val(TmpMoji(0))
                khn.m_dk2 = Val(TmpMoji(1))

                '///////// フランジ出寸法 ///////////////////////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' The two R_Crp values take fields 0 and 1 of their own line.
                khn.R_Crp(0) = Val(TmpMoji(0))
                khn.R_Crp(1) = Val(TmpMoji(1))

                '///////// コンクリートのヤング係数比 ///////////////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' m_dEchr and m_dEcyk are fields 0 and 1. The block after this one, under the same
                ' header comment, stores Hh_yk.
                khn.m_dEchr = Val(TmpMoji(0))
                khn.m_dEcyk = Val(TmpMoji(1))

                '///////// コンクリートのヤング係数比 ///////////////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' Hh_yk takes two fields from this line.
                khn.Hh_yk(0) = Val(TmpMoji(0))
                khn.Hh_yk(1) = Val(TmpMoji(1))

                '///////// 上下フランヂの断面変化に対応する高さ ///////////////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' dw_yk takes fields 0 and 1, and the same line continues with bw_yk and bw_pk.
                khn.dw_yk(0) = Val(TmpMoji(0))
                khn.dw_yk(1) = Val(TmpMoji(1))
                khn.bw_yk = Val(TmpMoji(2))
                khn.bw_pk = Val(TmpMoji(3))

                '///////// 外ケーブル定着部の幅 ///////////////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' Acs, yus, yls, eps, Ips, wus, wls and wps each take one line of three values and
                ' are sized (2) in Init.
                For i = 0 To 2
                    khn.Acs(i) = Val(TmpMoji(i))
                Next

                '///////// 外ケーブル定着部の幅 ///////////////////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                For i = 0 To 2
                    ' The seven blocks from yus to wps follow one another with one line each. Each
                    ' needs at least three fields, and all seven are consumed in order even when a
                    ' value is zero.
                    khn.yus(i) = Val(TmpMoji(i))
                Next
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                For i = 0 To 2
                    khn.yls(i) = Val(TmpMoji(i))
                Next
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                For i = 0 To 2
                    khn.eps(i) = Val(TmpMoji(i))
                Next
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                For i = 0 To 2
                    khn.Ips(i) = Val(TmpMoji(i))
                Next
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                For i = 0 To 2
                    khn.wus(i) = Val(TmpMoji(i))
                Next
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                For i = 0 To 2
                    khn.wls(i) = Val(TmpMoji(i))
                Next
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                For i = 0 To 2
                    khn.wps(i) = Val(TmpMoji(i))
                Next

                '///////// 補強筋の間隔 ///////////////////////
                For i = 0 To 1
                    ' Two lines, one for index 0 and one for index 1, each carrying four fields.
                    Cal_shgn_value = objReader.ReadLine
                    TmpMoji = Cal_shgn_value.Split(",")
                    ' T_Kei and K_Kei round to Integer. K_Apk and HHons keep fractions.
                    khn.T_Kei(i) = Val(TmpMoji(0))
                    khn.K_Kei(i) = Val(TmpMoji(1))
                    khn.K_Apk(i) = Val(TmpMoji(2))
                    khn.HHons(i) = Val(TmpMoji(3))
                Next i

                '///////  トンの溶剤補正係数 ////////
                Cal_shgn_value = objReader.ReadLine
                TmpMoji = Cal_shgn_value.Split(",")
                ' With no bars on either side, Cal_shgn.csv takes 46 lines up to and including
                ' this one. Each side with a nonzero bar count adds one line, so the full count is
                ' 46 to 48.
                khn.Alph_p = Val(TmpMoji(0))
                khn.Beta_p = Val(TmpMoji(1))
                khn.m_dQds = Val(TmpMoji(2))

                ' Close here is followed by Dispose at End Using, which does nothing more on a
                ' closed reader.
                objReader.Close()
            End Using


        Catch ex As Exception
            ' khn has already been reset, so on failure it holds the values parsed before the
            ' failing line and zeroes after it.
            ReadData_CalShgn = 1


        End Try

        ' The return value was set above, so Exit Function here only ends the function.
        Exit Function


    End Function

    ''' <summary>
    ''' Reads Uke_data.csv into khn and jbp in two passes over the members. The first block fills
    ''' the 7-row and 16-row tables and the deg and dsg groups, and the second fills depths, bar
    ''' layout and check values per side. Returns 0 on success and 1 on any exception, leaving jbp
    ''' partly filled.
    ''' </summary>
    Function ReadData_Rslt_Uk() As Integer

        Dim TmpMoji() As String
        Dim Rslt_value As String
        Dim i, j, k, l, m As Integer

        Dim strFilePath As String

        ' This name matches the .csv pattern that Run_PCFileCreate deletes, so the file exists
        ' only after the tool writes it or SaveData_Rslt_Uk saves it.
        strFilePath = PCJ_PATH & "\" & "Uke_data.csv"

        ReadData_Rslt_Uk = 0

        Try

            Using objReader As New StreamReader(strFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))

                '///////// 計算条件 ///////////////////////
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")

                CHK_VER_NUM_HR = Val(TmpMoji(0))

                RT_Hk = Val(TmpMoji(1))      '横梁 1.横梁有 / 0.横梁無	
                RT_Po = Val(TmpMoji(2))      '支承位置 1.ヒンジ / 0.ピン	
                RT_Ps = Val(TmpMoji(3))      '上部工 1.上部工③,⑥ / 0.上部工①,②
                CHK_VER_STR_HR = Rslt_value

                '///////////////////
                '支点部の降伏と破壊
                '///////////////////
                For i = 0 To 2
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    ' These lines overwrite the zeros that ReadData_CalShgn's khn.Init put in
                    ' m_dFyd and m_dFud. Each line needs at least two fields.
                    khn.m_dFyd(i) = Val(TmpMoji(0))
                    khn.m_dFud(i) = Val(TmpMoji(1))
                Next

                '///////////////////
                '支点部と支間部の材料の降伏と破壊
                '///////////////////
                For k = 0 To 1
                    For i = 0 To 2
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        ' Line order is k outer, i inner, so the first three lines fill row k = 0
                        ' of all four tables.
                        khn.m_dFcd(k, i) = Val(TmpMoji(0))
                        khn.m_dFpcd(k, i) = Val(TmpMoji(1))
                        khn.m_dFvcd(k, i) = Val(TmpMoji(2))
                        khn.m_dFwcd(k, i) = Val(TmpMoji(3))
                    Next

                Next

                '///////////////////
                'その他ウェブの降伏強度と圧着鋼材の有効高さ
                '///////////////////
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' Only field 0 is read here. The Sk-only values that share this line in
                ' Syk_data.csv are left as they were.
                khn.m_dFwyd = Val(TmpMoji(0))

                'プレストレス	
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' m_dEsfy_0 is saved with six decimals, and m_dNe and m_dNp with three, so those
                ' are the precisions read back.
                khn.m_dEsfy_0 = Val(TmpMoji(0))
                khn.m_dNe = Val(TmpMoji(1))
                khn.m_dNp = Val(TmpMoji(2))

                '支点部数と支間部数
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' After the header and eleven lines of strengths, this single line gives the total
                ' m_in(2).
                khn.m_in(2) = Val(TmpMoji(0))
                ' m_in(2) is the total member count and sizes jbp, so each member is indexed 0 to
                ' m_in(2)-1. Supports come first (k = j) and spans follow (k = j + m_in(0)). For
                ' example, with m_in(0)=2 and m_in(1)=3 the spans land on k=2,3,4, so m_in(2) must
                ' be at least 5. A smaller total throws IndexOutOfRange, which the Catch turns
                ' into a return value of 1. When m_in(2)=0, ReDim yields an empty array and the
                ' loops below do not run.
                ReDim jbp(khn.m_in(2) - 1)

                For i = 0 To khn.m_in(2) - 1
                    ' Init is required here because a freshly ReDimmed JbpData has Nothing for
                    ' every array. The fixed sizes it allocates are the bounds the loops below
                    ' write into.
                    jbp(i).Init()
                Next

                For i = 0 To 1
                    ' Each group's count line comes before its members. For i = 1 the offset
                    ' m_in(0) has already been set by the i = 0 pass.
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    ' A negative or zero count makes the member loop run no iterations, and the
                    ' next count line is read straight away.
                    khn.m_in(i) = Val(TmpMoji(0))
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If

                        ' Each member of this first block takes 7 + 16 + 7*(1+7*2) + 4*(1+7*2) = 7
                        ' + 16 + 105 + 60 = 188 lines. The reader has no markers, so the file must
                        ' follow this count exactly, and SaveData_Rslt_Uk writes it in the same
                        ' order.
                        For m = 0 To 6
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dSe(m) = Val(TmpMoji(0))
                            jbp(k).m_dMe(m) = Val(TmpMoji(1))
                        Next m

                        For m = 0 To 15
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' Column order on each of these 16 lines is S(m,0), S(m,1), M(m,0),
                            ' M(m,1).
                            jbp(k).m_dS(m, 0) = Val(TmpMoji(0))
                            jbp(k).m_dS(m, 1) = Val(TmpMoji(1))
                            jbp(k).m_dM(m, 0) = Val(TmpMoji(2))
                            jbp(k).m_dM(m, 1) = Val(TmpMoji(3))
                        Next m

                        For m = 0 To 6
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dmaxSddeg(m, 0) = Val(TmpMoji(0))
                            jbp(k).m_dmaxSddeg(m, 1) = Val(TmpMoji(1))
                            jbp(k).m_dmaxMddeg(m, 0) = Val(TmpMoji(2))
                            jbp(k).m_dmaxMddeg(m, 1) = Val(TmpMoji(3))

                            ' The seven l entries alternate an ex line and a Gf line, so each m
                            ' row takes 1 + 14 = 15 lines.
                            For l = 0 To 6
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_dSegex(m, l, 0) = Val(TmpMoji(0))
                                jbp(k).m_dSegex(m, l, 1) = Val(TmpMoji(1))
                                jbp(k).m_dMegex(m, l, 0) = Val(TmpMoji(2))
                                jbp(k).m_dMegex(m, l, 1) = Val(TmpMoji(3))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_dGfseg(m, l, 0) = Val(TmpMoji(0))
                                jbp(k).m_dGfseg(m, l, 1) = Val(TmpMoji(1))
                                jbp(k).m_dGfmeg(m, l, 0) = Val(TmpMoji(2))
                                jbp(k).m_dGfmeg(m, l, 1) = Val(TmpMoji(3))
                            Next l
                        Next m
                        ' The dsg groups repeat the layout with four rows, 4 * 15 = 60 lines.
                        For m = 0 To 3
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dmaxSddsg(m, 0) = Val(TmpMoji(0))
                            jbp(k).m_dmaxSddsg(m, 1) = Val(TmpMoji(1))
                            jbp(k).m_dmaxMddsg(m, 0) = Val(TmpMoji(2))
                            jbp(k).m_dmaxMddsg(m, 1) = Val(TmpMoji(3))

                            For l = 0 To 6
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_dSsgex(m, l, 0) = Val(TmpMoji(0))
                                jbp(k).m_dSsgex(m, l, 1) = Val(TmpMoji(1))
                                jbp(k).m_dMsgex(m, l, 0) = Val(TmpMoji(2))
                                jbp(k).m_dMsgex(m, l, 1) = Val(TmpMoji(3))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_dGfssg(m, l, 0) = Val(TmpMoji(0))
                                jbp(k).m_dGfssg(m, l, 1) = Val(TmpMoji(1))
                                jbp(k).m_dGfmsg(m, l, 0) = Val(TmpMoji(2))
                                jbp(k).m_dGfmsg(m, l, 1) = Val(TmpMoji(3))
                            Next l
                        Next m
                    Next j
                Next i


                ' The second block starts with its own count lines, which overwrite m_in(0) and
                ' m_in(1) from the first block. If they differ, later k values point at other
                ' members.
                For i = 0 To 1
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    khn.m_in(i) = Val(TmpMoji(0))
                    ' Each member here takes 17 + TKDan lines per side. With TKDan of 2 and 3 on
                    ' the two sides that is 19 + 20 = 39 lines.
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        For m = 0 To 1
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' m_ddy, m_dAs and m_dpw use the side index m, while TKDN and m_dkei
                            ' below use (m, l).
                            jbp(k).m_ddy(m) = Val(TmpMoji(0))
                            jbp(k).m_dAs(m) = Val(TmpMoji(1))
                            jbp(k).m_dpw(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).TKDan(m) = Val(TmpMoji(0))
                            ' TKDan decides how many bar lines follow. TKDN and m_dkei are sized
                            ' (1, 2), so a count above 3 throws and the whole read returns 1. A
                            ' count of 0 reads no lines.
                            For l = 0 To jbp(k).TKDan(m) - 1
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).TKDN(m, l) = Val(TmpMoji(0))
                                jbp(k).m_dkei(m, l) = Val(TmpMoji(1))
                            Next l


                            ' HTK_Kei and HTK_Aws are single values, but this line is read once
                            ' for m=0 and once for m=1. The m=1 line is the one that remains.
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).HTK_Kei = Val(TmpMoji(0))
                            jbp(k).HTK_Aws = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' m_iSeg and m_iMeg are Integer, so their fields are rounded to whole
                            ' numbers.
                            jbp(k).m_iSeg(m) = Val(TmpMoji(0))
                            jbp(k).m_iMeg(m) = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dSdeg(m) = Val(TmpMoji(0))
                            jbp(k).m_dMdeg(m) = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dCeg(m) = Val(TmpMoji(0))
                            jbp(k).m_dTeg(m) = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' m_iEps rounds to Integer, while m_dxeg and m_dEps keep fractions.
                            jbp(k).m_iEps(m) = Val(TmpMoji(0))
                            jbp(k).m_dxeg(m) = Val(TmpMoji(1))
                            jbp(k).m_dEps(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dMueg(m) = Val(TmpMoji(0))
                            jbp(k).egMdMu(m) = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' Bd, Bp and Bn are written back with three decimals.
                            jbp(k).Bd(m) = Val(TmpMoji(0))
                            jbp(k).Bp(m) = Val(TmpMoji(1))
                            jbp(k).Bn(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dVcdeg(m) = Val(TmpMoji(0))
                            jbp(k).m_dVsdeg(m) = Val(TmpMoji(1))
                            jbp(k).m_dVydeg(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).egVdVyd(m) = Val(TmpMoji(0))
                            jbp(k).m_dVwdeg(m) = Val(TmpMoji(1))
                            jbp(k).egVdVwd(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dSdsg(m) = Val(TmpMoji(0))
                            jbp(k).m_dMdsg(m) = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).k1(m) = Val(TmpMoji(0))
                            jbp(k).k2(m) = Val(TmpMoji(1))
                            jbp(k).k3(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dkmx(m) = Val(TmpMoji(0))
                            jbp(k).m_dkmn(m) = Val(TmpMoji(1))
                            jbp(k).m_dcfi(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dCj(m) = Val(TmpMoji(0))
                            jbp(k).m_dwlim(m) = Val(TmpMoji(1))
                            jbp(k).m_dxs(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dSgc(m) = Val(TmpMoji(0))
                            jbp(k).m_dSgs(m) = Val(TmpMoji(1))
                            jbp(k).m_dwsg(m) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).m_dVcdsg(m) = Val(TmpMoji(0))
                            jbp(k).m_dSgwds(m) = Val(TmpMoji(1))

                        Next m
                    Next j

                Next i

                objReader.Close()
            End Using


        Catch ex As Exception
            ' A short line, a missing line, a bar count that is too large or a missing file all
            ' end here. The ReDim above has already replaced jbp, so earlier results are gone and
            ' the new ones are partial.
            ReadData_Rslt_Uk = 1
        End Try

        Exit Function

    End Function

    ''' <summary>
    ''' Loads bar data saved in Uke_tkn_data.csB over the jbp that ReadData_Rslt_Uk filled. It first
    ''' compares the member counts and member 0's depths and bars with the saved copy, and on any
    ''' mismatch it returns 1 with a message before jbp is changed.
    ''' </summary>
    Function ReadData_Rslt_Uk_Bp() As Integer

        Dim TmpMoji() As String
        Dim Rslt_value As String
        Dim i, j, k, l, m As Integer

        ' The w_ arrays hold the saved counts and member 0's data for the comparison. Their bounds
        ' match khn.m_in and the two-side, three-layer bar layout.
        Dim w_in(2) As Integer
        Dim w_ddy(1) As Double
        Dim w_TKDan(1) As Integer
        Dim w_TKDN(1, 2) As Integer
        Dim flg_ret As Integer
        Dim strFilePath As String

        strFilePath = PCJ_PATH & "\" & "Uke_tkn_data.csB"

        ReadData_Rslt_Uk_Bp = 0

        Try

            Using objReader As New StreamReader(strFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
                '/////////////////////////////////////////////
                '計算済のデータを設定する
                '/////////////////////////////////////////////
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' The first line of the .csB file replaces CHK_VER_STR_HR, so the next save writes
                ' this header back out.
                CHK_VER_STR_HR = Rslt_value

                '支点部数と支間部数 支点部数＋支間部数	
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' Only field 0 is used. The label the saver appends after the comma is ignored.
                w_in(0) = Val(TmpMoji(0))
                ' The three count lines come in the order m_in(0), m_in(1), m_in(2), as
                ' SaveData_Rslt_Uk_Bp writes them.
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                w_in(1) = Val(TmpMoji(0))
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                w_in(2) = Val(TmpMoji(0))

                For i = 0 To 1
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    w_ddy(i) = Val(TmpMoji(0))
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    w_TKDan(i) = Val(TmpMoji(0))
                    ' w_TKDN is sized (1, 2), so a saved count above 3 throws here and the Catch
                    ' shows its message.
                    For j = 0 To w_TKDan(i) - 1
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        w_TKDN(i, j) = Val(TmpMoji(0))
                    Next
                Next

                flg_ret = 0
                ' All three counts are compared, so the total m_in(2) must also match the one read
                ' from Uke_data.csv.
                For i = 0 To 2
                    ' The comparison is against the counts already in khn.m_in and the data in
                    ' jbp(0), so ReadData_Rslt_Uk must have filled them first. If jbp is still
                    ' Nothing, the access throws and the Catch below shows its message.
                    If khn.m_in(i) <> w_in(i) Then
                        flg_ret = 1
                    End If
                Next
                If flg_ret <> 0 Then
                    MsgBox("以前保存した梁に関するデータ（支点部数、支間部数）が" & vbCr & "今回計算した梁に関するデータと異なります" & vbCr & _
                            "保存してからファイルを読み込んで下さい")

                    objReader.Close()
                    ReadData_Rslt_Uk_Bp = 1
                    ' Exit Function inside Using still disposes the reader. The explicit Close
                    ' just before it makes that Dispose do nothing more.
                    Exit Function
                End If

                For i = 0 To 1
                    ' Only member 0 is compared. The data of the other members is taken from the
                    ' file as it stands.
                    If jbp(0).m_ddy(i) <> w_ddy(i) Then
                        ' flg_ret is still 0 here, because the count check above returns on any
                        ' mismatch.
                        flg_ret = 1
                    End If
                    If jbp(0).TKDan(i) <> w_TKDan(i) Then
                        flg_ret = 1
                    Else
                        ' TKDN entries are compared only when the counts agree, and only up to
                        ' that count.
                        For j = 0 To jbp(0).TKDan(i) - 1
                            If jbp(0).TKDN(i, j) <> w_TKDN(i, j) Then
                                flg_ret = 1
                            End If
                        Next
                    End If
                Next
                If flg_ret <> 0 Then
                    MsgBox("以前保存した受梁に関するデータ（有効高さ、鉄筋段数、鉄筋本数）が" & vbCr & "今回計算した梁に関するデータと異なります" & vbCr & _
                            "保存してからファイルを読み込んで下さい", , "PC横桟橋上部工")
                    objReader.Close()
                    ReadData_Rslt_Uk_Bp = 1
                    Exit Function
                End If


                ' Only m_ddy, TKDan, TKDN, m_dkei and HTK_Kei are overwritten. All other results
                ' of each member keep the values from Uke_data.csv.
                For i = 0 To 1
                    ' Members are visited in the same order as in the saver, supports first and
                    ' then spans offset by m_in(0).
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        For l = 0 To 1
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' m_ddy is restored as written, with three decimals. The label after
                            ' the comma is not read.
                            jbp(k).m_ddy(l) = Val(TmpMoji(0))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).TKDan(l) = Val(TmpMoji(0))
                            For m = 0 To jbp(k).TKDan(l) - 1
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).TKDN(l, m) = Val(TmpMoji(0))
                                jbp(k).m_dkei(l, m) = Val(TmpMoji(1))
                            Next m

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' Only field 0 of this line is read. HTK_Aws keeps the value from
                            ' Uke_data.csv.
                            jbp(k).HTK_Kei = Val(TmpMoji(0))
                        Next l

                    Next j
                Next i

                objReader.Close()
            End Using


        Catch ex As Exception
            ' Every exception ends up here, not only a missing file, including short lines and
            ' out-of-range bar counts.
            MsgBox("ファイルが見つかりません。一度保存してから行って下さい", , "PC横桟橋上部工")
            ' In this reader every failure shows a message and returns 1. Earlier members may
            ' already have been overwritten from the file.
            ReadData_Rslt_Uk_Bp = 1
        End Try

        Exit Function


    End Function

    ''' <summary>
    ''' Reads Syk_data.csv into khn and jbp. Its layout follows Uke_data.csv, but every member
    ''' carries two Hr entries, supports add an Rn part, and each member has a depth line that must
    ''' be nonzero. Returns 0 on success, and 1 on an exception or a zero depth; only the zero-depth
    ''' case shows a message.
    ''' </summary>
    Function ReadData_Rslt_Sk() As Integer
        Dim TmpMoji() As String
        Dim Rslt_value As String
        Dim i, j, k, l, m, n As Integer

        Dim strFilePath As String

        strFilePath = PCJ_PATH & "\" & "Syk_data.csv"

        ReadData_Rslt_Sk = 0

        Try

            ' Syk_data.csv also matches the .csv pattern that Run_PCFileCreate deletes before the
            ' tool runs.
            Using objReader As New StreamReader(strFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                CHK_VER_NUM_HR = Val(TmpMoji(0))

                RT_Hk = Val(TmpMoji(1))      '横梁 1.横梁有 / 0.横梁無	
                RT_Po = Val(TmpMoji(2))      '支承位置 1.ヒンジ / 0.ピン	
                RT_Ps = Val(TmpMoji(3))      '上部工 1.上部工③,⑥ / 0.上部工①,②
                CHK_VER_STR_HR = Rslt_value


                '/////////////////////////////////////////////
                '３挿入
                '/////////////////////////////////////////////
                '///////////////////
                '支点部の降伏と破壊
                '///////////////////
                For i = 0 To 2
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    ' These three lines use the same layout as in Uke_data.csv, two fields each.
                    khn.m_dFyd(i) = Val(TmpMoji(0))
                    khn.m_dFud(i) = Val(TmpMoji(1))
                Next


                '///////////////////
                '支点部と支間部の材料の降伏と破壊
                '///////////////////
                For k = 0 To 1
                    For i = 0 To 2
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        khn.m_dFcd(k, i) = Val(TmpMoji(0))
                        khn.m_dFpcd(k, i) = Val(TmpMoji(1))
                        khn.m_dFvcd(k, i) = Val(TmpMoji(2))
                        khn.m_dFwcd(k, i) = Val(TmpMoji(3))
                    Next

                Next

                '///////////////////
                'その他ウェブの降伏強度と圧着鋼材の有効高さ
                '///////////////////
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                khn.m_dFwyd = Val(TmpMoji(0))
                ' Fields 1 to 7 of this line are absent from Uke_data.csv. A line with fewer than
                ' eight fields throws here.
                khn.m_dFcd_sg = Val(TmpMoji(1))
                khn.m_dFcd_In = Val(TmpMoji(2))
                khn.m_dFpud_s = Val(TmpMoji(3))
                khn.m_dFcd_sy = Val(TmpMoji(4))
                khn.m_dDmx = Val(TmpMoji(5))
                khn.m_dFtk_u = Val(TmpMoji(6))
                khn.m_dFtk_s = Val(TmpMoji(7))

                'プレストレス	
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                khn.m_dEsfy_0 = Val(TmpMoji(0))
                khn.m_dNe = Val(TmpMoji(1))
                khn.m_dNp = Val(TmpMoji(2))
                ' The prestress line carries eight fields in this file, against three in
                ' Uke_data.csv.
                khn.m_dGFe = Val(TmpMoji(3))
                khn.m_dlch = Val(TmpMoji(4))
                khn.m_dk0b = Val(TmpMoji(5))
                khn.m_dk1b = Val(TmpMoji(6))
                khn.m_dFbck = Val(TmpMoji(7))

                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' m_dWg is read only from this file. In the Uk branch it keeps the zeros from
                ' khn.Init.
                khn.m_dWg(0) = Val(TmpMoji(0))
                khn.m_dWg(1) = Val(TmpMoji(1))

                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' The _s values come from this line. ReadData_Rslt_Yk fills the _y set later from
                ' Ykk_data.csv.
                khn.m_dEps0_A_s = Val(TmpMoji(0))
                khn.m_dEps0_B_s = Val(TmpMoji(1))
                khn.m_dFpud_A_s = Val(TmpMoji(2))
                khn.m_dFpud_B_s = Val(TmpMoji(3))
                khn.m_dAps_s = Val(TmpMoji(4))

                '支点部数と支間部数
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' This single line sets the total before jbp is sized. It follows the header and
                ' fourteen fixed lines.
                khn.m_in(2) = Val(TmpMoji(0))
                ' jbp is sized and reset exactly as in ReadData_Rslt_Uk, with supports first and
                ' spans after them.
                ReDim jbp(khn.m_in(2) - 1)

                For i = 0 To khn.m_in(2) - 1
                    jbp(i).Init()
                Next

                For i = 0 To 1
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    ' As in ReadData_Rslt_Uk, m_in(0) is set before the i = 1 pass uses it as the
                    ' offset.
                    khn.m_in(i) = Val(TmpMoji(0))
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        For l = 0 To 1
                            ' Only supports (i=0) carry the Rn block. Rn takes 5+7+16+105+60 = 193
                            ' lines per side and Sk takes 5+7+16+1+105+60 = 194. A support member
                            ' therefore spans 2*(193+194) = 774 lines and a span member 2*194 =
                            ' 388 lines.
                            If i = 0 Then
                                For m = 0 To 4
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    ' Each of these five lines needs six fields, in the order
                                    ' Sesk, Ses(m,0), Ses(m,1), Mesk, Mes(m,0), Mes(m,1).
                                    jbp(k).Hr(l).Rn.m_dSesk(m) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Rn.m_dSes(m, 0) = Val(TmpMoji(1))
                                    jbp(k).Hr(l).Rn.m_dSes(m, 1) = Val(TmpMoji(2))
                                    jbp(k).Hr(l).Rn.m_dMesk(m) = Val(TmpMoji(3))
                                    jbp(k).Hr(l).Rn.m_dMes(m, 0) = Val(TmpMoji(4))
                                    jbp(k).Hr(l).Rn.m_dMes(m, 1) = Val(TmpMoji(5))
                                Next

                                ' From here on the Rn part repeats the member layout of
                                ' Uke_data.csv: 7 Se/Me lines, 16 S/M lines, then the deg and dsg
                                ' groups.
                                For m = 0 To 6
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Rn.m_dSe(m) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Rn.m_dMe(m) = Val(TmpMoji(1))
                                Next

                                For m = 0 To 15
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Rn.m_dS(m, 0) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Rn.m_dS(m, 1) = Val(TmpMoji(1))
                                    jbp(k).Hr(l).Rn.m_dM(m, 0) = Val(TmpMoji(2))
                                    jbp(k).Hr(l).Rn.m_dM(m, 1) = Val(TmpMoji(3))
                                Next

                                For m = 0 To 6
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Rn.m_dmaxSddeg(m, 0) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Rn.m_dmaxSddeg(m, 1) = Val(TmpMoji(1))
                                    jbp(k).Hr(l).Rn.m_dmaxMddeg(m, 0) = Val(TmpMoji(2))
                                    jbp(k).Hr(l).Rn.m_dmaxMddeg(m, 1) = Val(TmpMoji(3))

                                    For n = 0 To 6
                                        Rslt_value = objReader.ReadLine
                                        TmpMoji = Rslt_value.Split(",")
                                        jbp(k).Hr(l).Rn.m_dSegex(m, n, 0) = Val(TmpMoji(0))
                                        jbp(k).Hr(l).Rn.m_dSegex(m, n, 1) = Val(TmpMoji(1))
                                        jbp(k).Hr(l).Rn.m_dMegex(m, n, 0) = Val(TmpMoji(2))
                                        jbp(k).Hr(l).Rn.m_dMegex(m, n, 1) = Val(TmpMoji(3))

                                        Rslt_value = objReader.ReadLine
                                        TmpMoji = Rslt_value.Split(",")
                                        jbp(k).Hr(l).Rn.m_dGfseg(m, n, 0) = Val(TmpMoji(0))
                                        jbp(k).Hr(l).Rn.m_dGfseg(m, n, 1) = Val(TmpMoji(1))
                                        jbp(k).Hr(l).Rn.m_dGfmeg(m, n, 0) = Val(TmpMoji(2))
                                        jbp(k).Hr(l).Rn.m_dGfmeg(m, n, 1) = Val(TmpMoji(3))
                                    Next
                                Next
                                For m = 0 To 3
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Rn.m_dmaxSddsg(m, 0) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Rn.m_dmaxSddsg(m, 1) = Val(TmpMoji(1))
                                    jbp(k).Hr(l).Rn.m_dmaxMddsg(m, 0) = Val(TmpMoji(2))
                                    jbp(k).Hr(l).Rn.m_dmaxMddsg(m, 1) = Val(TmpMoji(3))

                                    For n = 0 To 6
                                        Rslt_value = objReader.ReadLine
                                        TmpMoji = Rslt_value.Split(",")
                                        jbp(k).Hr(l).Rn.m_dSsgex(m, n, 0) = Val(TmpMoji(0))
                                        jbp(k).Hr(l).Rn.m_dSsgex(m, n, 1) = Val(TmpMoji(1))
                                        jbp(k).Hr(l).Rn.m_dMsgex(m, n, 0) = Val(TmpMoji(2))
                                        jbp(k).Hr(l).Rn.m_dMsgex(m, n, 1) = Val(TmpMoji(3))

                                        Rslt_value = objReader.ReadLine
                                        TmpMoji = Rslt_value.Split(",")
                                        jbp(k).Hr(l).Rn.m_dGfssg(m, n, 0) = Val(TmpMoji(0))
                                        jbp(k).Hr(l).Rn.m_dGfssg(m, n, 1) = Val(TmpMoji(1))
                                        jbp(k).Hr(l).Rn.m_dGfmsg(m, n, 0) = Val(TmpMoji(2))
                                        jbp(k).Hr(l).Rn.m_dGfmsg(m, n, 1) = Val(TmpMoji(3))
                                    Next
                                Next
                            End If

                            ' Every member, support or span, continues with its Sk part for this
                            ' Hr entry. For a support it follows that entry's Rn part.
                            For m = 0 To 4
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dSesk(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dSes(m, 0) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dSes(m, 1) = Val(TmpMoji(2))
                                jbp(k).Hr(l).Sk.m_dMesk(m) = Val(TmpMoji(3))
                                jbp(k).Hr(l).Sk.m_dMes(m, 0) = Val(TmpMoji(4))
                                jbp(k).Hr(l).Sk.m_dMes(m, 1) = Val(TmpMoji(5))
                            Next

                            For m = 0 To 6
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dSe(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dMe(m) = Val(TmpMoji(1))
                            Next

                            For m = 0 To 15
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dS(m, 0) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dS(m, 1) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dM(m, 0) = Val(TmpMoji(2))
                                jbp(k).Hr(l).Sk.m_dM(m, 1) = Val(TmpMoji(3))
                            Next

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' This one line sits between the 16 S/M lines and the deg groups. It
                            ' is why the Sk part is one line longer than the Rn part.
                            jbp(k).Hr(l).m_dSgped = Val(TmpMoji(0))
                            jbp(k).Hr(l).m_dPpedd = Val(TmpMoji(1))
                            jbp(k).Hr(l).m_dMpedd = Val(TmpMoji(2))


                            For m = 0 To 6
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dmaxSddeg(m, 0) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dmaxSddeg(m, 1) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dmaxMddeg(m, 0) = Val(TmpMoji(2))
                                jbp(k).Hr(l).Sk.m_dmaxMddeg(m, 1) = Val(TmpMoji(3))

                                For n = 0 To 6
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Sk.m_dSegex(m, n, 0) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Sk.m_dSegex(m, n, 1) = Val(TmpMoji(1))
                                    jbp(k).Hr(l).Sk.m_dMegex(m, n, 0) = Val(TmpMoji(2))
                                    jbp(k).Hr(l).Sk.m_dMegex(m, n, 1) = Val(TmpMoji(3))

                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Sk.m_dGfseg(m, n, 0) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Sk.m_dGfseg(m, n, 1) = Val(TmpMoji(1))
                                    jbp(k).Hr(l).Sk.m_dGfmeg(m, n, 0) = Val(TmpMoji(2))
                                    jbp(k).Hr(l).Sk.m_dGfmeg(m, n, 1) = Val(TmpMoji(3))
                                Next
                            Next
                            For m = 0 To 3
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dmaxSddsg(m, 0) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dmaxSddsg(m, 1) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dmaxMddsg(m, 0) = Val(TmpMoji(2))
                                jbp(k).Hr(l).Sk.m_dmaxMddsg(m, 1) = Val(TmpMoji(3))

                                For n = 0 To 6
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Sk.m_dSsgex(m, n, 0) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Sk.m_dSsgex(m, n, 1) = Val(TmpMoji(1))
                                    jbp(k).Hr(l).Sk.m_dMsgex(m, n, 0) = Val(TmpMoji(2))
                                    jbp(k).Hr(l).Sk.m_dMsgex(m, n, 1) = Val(TmpMoji(3))

                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Sk.m_dGfssg(m, n, 0) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Sk.m_dGfssg(m, n, 1) = Val(TmpMoji(1))
                                    jbp(k).Hr(l).Sk.m_dGfmsg(m, n, 0) = Val(TmpMoji(2))
                                    jbp(k).Hr(l).Sk.m_dGfmsg(m, n, 1) = Val(TmpMoji(3))
                                Next
                            Next

                        Next l
                    Next j
                Next i

                For i = 0 To 1
                    ' The count on this header line is read but not used. The loop still runs on
                    ' m_in(i) from the first block, so the two header counts must agree or the
                    ' line positions drift.
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    ' In the second block, a support takes 26 + TKDan lines per side, then one
                    ' depth line and 86 lines for the two Hr entries. A span takes only the last
                    ' 87. With TKDan of 2 and 3, a support takes 52 + 5 + 87 = 144 lines.
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        ' Only supports have this per-side section. Spans go straight to the depth
                        ' line below.
                        If i = 0 Then
                            For l = 0 To 1
                                ' Each line needs three fields: m_ddy, m_dAs, m_dpw.
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_ddy(l) = Val(TmpMoji(0))
                                jbp(k).m_dAs(l) = Val(TmpMoji(1))
                                jbp(k).m_dpw(l) = Val(TmpMoji(2))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).TKDan(l) = Val(TmpMoji(0))
                                For m = 0 To jbp(k).TKDan(l) - 1
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).TKDN(l, m) = Val(TmpMoji(0))
                                    jbp(k).m_dkei(l, m) = Val(TmpMoji(1))
                                Next


                                ' HTK_Kei and HTK_Aws are read once per side here, and again on
                                ' the depth line below, which holds the values that remain.
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).HTK_Kei = Val(TmpMoji(0))
                                jbp(k).HTK_Aws = Val(TmpMoji(1))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_dCeg(l) = Val(TmpMoji(0))
                                jbp(k).m_dTeg(l) = Val(TmpMoji(1))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_iEps(l) = Val(TmpMoji(0))
                                jbp(k).m_dxeg(l) = Val(TmpMoji(1))
                                jbp(k).m_dEps(l) = Val(TmpMoji(2))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Bd(l) = Val(TmpMoji(0))
                                jbp(k).Bp(l) = Val(TmpMoji(1))
                                jbp(k).Bn(l) = Val(TmpMoji(2))

                                ' Here Hr is indexed by m (the two Hr entries) and l picks the
                                ' slot inside each Rn array. This is the reverse of the loop
                                ' above, where l selected the Hr entry.
                                For m = 0 To 1
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(m).Rn.m_iSeg(l) = Val(TmpMoji(0))
                                    jbp(k).Hr(m).Rn.m_iMeg(l) = Val(TmpMoji(1))

                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(m).Rn.m_dSdeg(l) = Val(TmpMoji(0))
                                    jbp(k).Hr(m).Rn.m_dMdeg(l) = Val(TmpMoji(1))

                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(m).Rn.m_dMueg(l) = Val(TmpMoji(0))
                                    jbp(k).Hr(m).Rn.egMdMu(l) = Val(TmpMoji(1))

                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(m).Rn.m_dVcdeg(l) = Val(TmpMoji(0))
                                    jbp(k).Hr(m).Rn.m_dVsdeg(l) = Val(TmpMoji(1))
                                    jbp(k).Hr(m).Rn.m_dVydeg(l) = Val(TmpMoji(2))

                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(m).Rn.egVdVyd(l) = Val(TmpMoji(0))
                                    jbp(k).Hr(m).Rn.m_dVwdeg(l) = Val(TmpMoji(1))
                                    jbp(k).Hr(m).Rn.egVdVwd(l) = Val(TmpMoji(2))
                                Next

                                ' The k, km, Cj and Vcdsg lines are per member and side, not per
                                ' Hr entry, and sit between the two Rn loops.
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).k1(l) = Val(TmpMoji(0))
                                jbp(k).k2(l) = Val(TmpMoji(1))
                                jbp(k).k3(l) = Val(TmpMoji(2))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_dkmx(l) = Val(TmpMoji(0))
                                jbp(k).m_dkmn(l) = Val(TmpMoji(1))
                                jbp(k).m_dcfi(l) = Val(TmpMoji(2))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_dCj(l) = Val(TmpMoji(0))
                                jbp(k).m_dwlim(l) = Val(TmpMoji(1))
                                jbp(k).m_dxs(l) = Val(TmpMoji(2))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_dVcdsg(l) = Val(TmpMoji(0))

                                ' For side l, each Hr entry takes three lines here: m_dSdsg and
                                ' m_dMdsg, then the three stress values, then m_dSgwds.
                                For m = 0 To 1
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(m).Rn.m_dSdsg(l) = Val(TmpMoji(0))
                                    jbp(k).Hr(m).Rn.m_dMdsg(l) = Val(TmpMoji(1))

                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(m).Rn.m_dSgc(l) = Val(TmpMoji(0))
                                    jbp(k).Hr(m).Rn.m_dSgs(l) = Val(TmpMoji(1))
                                    jbp(k).Hr(m).Rn.m_dwsg(l) = Val(TmpMoji(2))

                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(m).Rn.m_dSgwds(l) = Val(TmpMoji(0))

                                Next
                            Next l
                        End If
                        ' This line is read for every member, support or span. Its fields are
                        ' HTK_Kei, HTK_Aws and the two effective depths; a fifth label field, if
                        ' present, is ignored.
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        jbp(k).HTK_Kei = Val(TmpMoji(0))
                        jbp(k).HTK_Aws = Val(TmpMoji(1))
                        jbp(k).m_ddy_hk(0) = Val(TmpMoji(2))
                        jbp(k).m_ddy_hk(1) = Val(TmpMoji(3))

                        ' A zero in either depth stops reading at once and returns 1. Whatever was
                        ' loaded into khn and jbp up to this member stays in memory.
                        If jbp(k).m_ddy_hk(0) = 0 Or jbp(k).m_ddy_hk(1) = 0 Then
                            MsgBox("主桁部の有効高さが正しく設定されていません。再度計算をし直して下さい", , "エラー")
                            objReader.Close()
                            ReadData_Rslt_Sk = 1
                            Exit Function

                        End If


                        ' Each Hr entry's Sk part here is 16 + 4 + 21 + 2 = 43 lines, so the two
                        ' entries take 86.
                        For l = 0 To 1

                            ' Eight lines per side: counts, deg values, strain and m_dCx, x
                            ' values, Tps and Mud, M0 and the B values, then two shear lines.
                            For m = 0 To 1
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_iSeg(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_iMeg(m) = Val(TmpMoji(1))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dSdeg(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dMdeg(m) = Val(TmpMoji(1))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_iEps(m) = Val(TmpMoji(0))
                                ' m_iEps is Integer and rounds. The three m_dCx columns hold what
                                ' the saver wrote with one decimal.
                                jbp(k).Hr(l).Sk.m_dCx(m, 0) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dCx(m, 1) = Val(TmpMoji(2))
                                jbp(k).Hr(l).Sk.m_dCx(m, 2) = Val(TmpMoji(3))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dx(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dkx(m) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dEps(m) = Val(TmpMoji(2))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dTps(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dMud(m) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.egMdMu(m) = Val(TmpMoji(2))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dM0(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dBd(m) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dBp(m) = Val(TmpMoji(2))
                                jbp(k).Hr(l).Sk.m_dBn(m) = Val(TmpMoji(3))


                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dVcdeg(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dVsdeg(m) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dVydeg(m) = Val(TmpMoji(2))
                                jbp(k).Hr(l).Sk.egVdVyd(m) = Val(TmpMoji(3))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dVwdeg(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.egVdVwd(m) = Val(TmpMoji(1))
                            Next


                            ' Two lines per side give the dsg counts and values.
                            For m = 0 To 1
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_iSsg(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_iMsg(m) = Val(TmpMoji(1))

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dSdsg(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dMdsg(m) = Val(TmpMoji(1))
                            Next

                            ' m_dSg_ej and m_dSg_hk are sized (6, 1), so this block is 7 groups of
                            ' two lines plus one summary line, 21 lines per Hr entry.
                            For m = 0 To 6
                                For n = 0 To 1
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).Hr(l).Sk.m_dSg_ej(m, n) = Val(TmpMoji(0))
                                    jbp(k).Hr(l).Sk.m_dSg_hk(m, n) = Val(TmpMoji(1))
                                Next

                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).Hr(l).Sk.m_dDSgej(m) = Val(TmpMoji(0))
                                jbp(k).Hr(l).Sk.m_dDSghk(m) = Val(TmpMoji(1))
                                jbp(k).Hr(l).Sk.m_dMg_hk(m) = Val(TmpMoji(2))
                                jbp(k).Hr(l).Sk.m_dGm_hk(m) = Val(TmpMoji(3))
                            Next

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            ' m_iSg_hk is stored here, but unlike in ReadData_Rslt_Yk no line
                            ' count in this reader depends on it.
                            jbp(k).Hr(l).Sk.m_iSg_hk = Val(TmpMoji(0))
                            jbp(k).Hr(l).Sk.m_dDSgmax = Val(TmpMoji(1))
                            jbp(k).Hr(l).Sk.m_dSg_c(0) = Val(TmpMoji(2))
                            jbp(k).Hr(l).Sk.m_dSg_c(1) = Val(TmpMoji(3))

                            ' This is the last line of each Hr entry's block. The next line starts
                            ' the next entry, or the next member after entry 1.
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            jbp(k).Hr(l).Sk.m_dSgxp = Val(TmpMoji(0))
                            jbp(k).Hr(l).Sk.m_dTaud = Val(TmpMoji(1))
                            jbp(k).Hr(l).Sk.m_dSg_I = Val(TmpMoji(2))
                        Next l

                    Next j
                Next i
                objReader.Close()
            End Using

        Catch ex As Exception
            ' On a failure partway through, members before the failing line hold their new values
            ' and the rest keep Init's zeros.
            ReadData_Rslt_Sk = 1
        End Try

        Exit Function


    End Function
    ''' <summary>
    ''' Loads bar data saved in Syk_tkn_data.csB over the jbp that ReadData_Rslt_Sk filled. It
    ''' checks the counts and member 0's bars as ReadData_Rslt_Uk_Bp does, then reads per-side bars
    ''' for supports only and one shear line for every member.
    ''' </summary>
    Function ReadData_Rslt_Sk_Bp() As Integer
        Dim TmpMoji() As String
        Dim Rslt_value As String
        Dim i, j, k, l, m As Integer
        Dim w_in(2) As Integer
        Dim w_ddy(1) As Double
        Dim w_TKDan(1) As Integer
        Dim w_TKDN(1, 2) As Integer
        Dim flg_ret As Integer
        Dim strFilePath As String

        ' The .csB extension keeps this file out of the *.csv deletion in Run_PCFileCreate.
        strFilePath = PCJ_PATH & "\" & "Syk_tkn_data.csB"

        ReadData_Rslt_Sk_Bp = 0

        Try

            Using objReader As New StreamReader(strFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))

                '/////////////////////////////////////////////
                '計算済のデータを設定する
                '/////////////////////////////////////////////
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' The saved header replaces CHK_VER_STR_HR before any check, so it stays replaced
                ' even when a mismatch below returns 1.
                CHK_VER_STR_HR = Rslt_value

                '支点部数と支間部数 支点部数＋支間部数	
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' Only field 0 is read, so the labels the saver appends after each count do not
                ' matter.
                w_in(0) = Val(TmpMoji(0))
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                w_in(1) = Val(TmpMoji(0))
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                w_in(2) = Val(TmpMoji(0))

                For i = 0 To 1
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    w_ddy(i) = Val(TmpMoji(0))
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    w_TKDan(i) = Val(TmpMoji(0))
                    For j = 0 To w_TKDan(i) - 1
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        w_TKDN(i, j) = Val(TmpMoji(0))
                    Next
                Next

                ' flg_ret starts at zero because a local Integer is zero-initialised in VB.NET.
                For i = 0 To 2
                    ' The counts compared here were set by ReadData_Rslt_Sk.
                    If khn.m_in(i) <> w_in(i) Then
                        flg_ret = 1
                    End If
                Next
                If flg_ret <> 0 Then
                    MsgBox("以前保存した主桁に関するデータ（支点部数、支間部数）が" & vbCr & "今回計算した主桁に関するデータと異なります" & vbCr & _
                            "保存してからファイルを読み込んで下さい")
                    objReader.Close()
                    ReadData_Rslt_Sk_Bp = 1
                    Exit Function
                End If

                For i = 0 To 1
                    ' jbp(0) must exist, so m_in(2) must be at least 1. With jbp empty or Nothing
                    ' this index throws and the Catch's message appears.
                    If jbp(0).m_ddy(i) <> w_ddy(i) Then
                        flg_ret = 1
                    End If
                    If jbp(0).TKDan(i) <> w_TKDan(i) Then
                        flg_ret = 1
                    Else
                        For j = 0 To jbp(0).TKDan(i) - 1
                            If jbp(0).TKDN(i, j) <> w_TKDN(i, j) Then
                                flg_ret = 1
                            End If
                        Next
                    End If
                Next
                If flg_ret <> 0 Then
                    MsgBox("以前保存した主桁に関するデータ（有効高さ、鉄筋段数、鉄筋本数）が" & vbCr & "今回計算した主桁に関するデータと異なります" & vbCr & _
                            "保存してからファイルを読み込んで下さい", , "PC横桟橋上部工")
                    objReader.Close()
                    ReadData_Rslt_Sk_Bp = 1
                    Exit Function
                End If

                For i = 0 To 1
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        ' Supports consume one HTK line per side inside this block plus the
                        ' trailing line below, three in all. The last one read is the value kept.
                        If i = 0 Then
                            ' A support takes 3 + TKDan lines per side plus the trailing line
                            ' below, so TKDan of 2 and 3 gives 5 + 6 + 1 = 12 lines. A span takes
                            ' 1.
                            For l = 0 To 1
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).m_ddy(l) = Val(TmpMoji(0))
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).TKDan(l) = Val(TmpMoji(0))
                                For m = 0 To jbp(k).TKDan(l) - 1
                                    Rslt_value = objReader.ReadLine
                                    TmpMoji = Rslt_value.Split(",")
                                    jbp(k).TKDN(l, m) = Val(TmpMoji(0))
                                    jbp(k).m_dkei(l, m) = Val(TmpMoji(1))
                                Next
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                jbp(k).HTK_Kei = Val(TmpMoji(0))
                            Next
                        End If


                        ' This trailing HTK line is present for every member, support or span.
                        ' SaveData_Rslt_Sk_Bp writes it in the same place.
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        jbp(k).HTK_Kei = Val(TmpMoji(0))

                    Next
                Next

                objReader.Close()
            End Using


        Catch ex As Exception
            MsgBox("ファイルが見つかりません。一度保存してから行って下さい", , "PC横桟橋上部工")
            ' Every failure, including a short line, ends with the same message and a return of 1.
            ReadData_Rslt_Sk_Bp = 1
        End Try

        Exit Function


    End Function

    ''' <summary>
    ''' Reads Ykk_data.csv into khn and skn. The file holds a header, the _y prestress line and the
    ''' section count, then two blocks over all sections separated by one line, then dp and one B1
    ''' line per section. Returns 0 on success and 1 on any exception, with no message shown here.
    ''' </summary>
    Function ReadData_Rslt_Yk() As Integer
        Dim TmpMoji() As String
        Dim Rslt_value As String
        Dim i, j, k, m As Integer

        Dim strFilePath As String

        strFilePath = PCJ_PATH & "\" & "Ykk_data.csv"
        ReadData_Rslt_Yk = 0

        Try

            ' Ykk_data.csv matches the .csv pattern that Run_PCFileCreate deletes before the tool
            ' runs.
            Using objReader As New StreamReader(strFilePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' Only the version number is taken from this header. CHK_VER_STR_HR and the RT_
                ' flags keep the values set by ReadData_Rslt_Sk, which runs before this in
                ' ReadData_Rslt.
                CHK_VER_NUM_HR = Val(TmpMoji(0))

                'プレストレス	
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' These five fields are the _y counterparts of the _s values that ReadData_Rslt_Sk
                ' reads.
                khn.m_dEps0_A_y = Val(TmpMoji(0))
                khn.m_dEps0_B_y = Val(TmpMoji(1))
                khn.m_dFpud_A_y = Val(TmpMoji(2))
                khn.m_dFpud_B_y = Val(TmpMoji(3))
                khn.m_dAps_y = Val(TmpMoji(4))


                '断面数
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                khn.m_isk = Val(TmpMoji(0))

                ' m_isk sizes skn. When it is 0, skn is empty and every section loop below is
                ' skipped.
                ReDim skn(khn.m_isk - 1)

                For i = 0 To khn.m_isk - 1
                    ' Each section is reset just before its lines are read, so a section left out
                    ' of the file stays zeroed.
                    skn(i).Init()

                    ' The first block takes 1 + 3 + 1 + 3*(1+7*2) + 3*(1+7*2) = 95 lines per
                    ' section.
                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    ' Field order is m_dMe, m_dMs, then the two m_dMt values.
                    skn(i).m_dMe = Val(TmpMoji(0))
                    skn(i).m_dMs = Val(TmpMoji(1))
                    skn(i).m_dMt(0) = Val(TmpMoji(2))
                    skn(i).m_dMt(1) = Val(TmpMoji(3))

                    ' Each of the three m_dM lines carries two columns, unlike the four-column
                    ' member lines.
                    For j = 0 To 2
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        skn(i).m_dM(j, 0) = Val(TmpMoji(0))
                        skn(i).m_dM(j, 1) = Val(TmpMoji(1))
                    Next

                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    skn(i).Pe = Val(TmpMoji(0))
                    skn(i).Mpe = Val(TmpMoji(1))
                    skn(i).Sgped = Val(TmpMoji(2))

                    For j = 0 To 2
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        skn(i).m_dmaxMddeg(j, 0) = Val(TmpMoji(0))
                        skn(i).m_dmaxMddeg(j, 1) = Val(TmpMoji(1))

                        ' Seven ex and Gf line pairs follow each max line, so each row takes 15
                        ' lines and the three rows take 45.
                        For k = 0 To 6
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).m_dMegex(j, k, 0) = Val(TmpMoji(0))
                            skn(i).m_dMegex(j, k, 1) = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).m_dGfmeg(j, k, 0) = Val(TmpMoji(0))
                            skn(i).m_dGfmeg(j, k, 1) = Val(TmpMoji(1))
                        Next
                    Next

                    ' The dsg groups repeat the deg layout here with the same three rows.
                    For j = 0 To 2
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        skn(i).m_dmaxMddsg(j, 0) = Val(TmpMoji(0))
                        skn(i).m_dmaxMddsg(j, 1) = Val(TmpMoji(1))

                        For k = 0 To 6
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).m_dMsgex(j, k, 0) = Val(TmpMoji(0))
                            skn(i).m_dMsgex(j, k, 1) = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).m_dGfmsg(j, k, 0) = Val(TmpMoji(0))
                            skn(i).m_dGfmsg(j, k, 1) = Val(TmpMoji(1))
                        Next
                    Next

                Next

                ' This line separates the two section blocks. It is read and discarded, and its
                ' content is never checked.
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")

                ' The second pass visits sections in the same order as the first. skn(i) is not
                ' reset again, so first-block values stay.
                For i = 0 To khn.m_isk - 1

                    ' Two lines, one per side, each with the count first and the value second.
                    For j = 0 To 1
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        skn(i).m_iMeg(j) = Val(TmpMoji(0))
                        skn(i).m_dMdeg(j) = Val(TmpMoji(1))
                    Next


                    For j = 0 To 1

                        ' For each Yk entry j and side k, four lines give m_dCx, the strain pair,
                        ' the x, kx and Tps values, and Mud with egMdMu. The two entries therefore
                        ' take 2 * 2 * 4 = 16 lines.
                        For k = 0 To 1

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).Yk(j).m_dCx(k, 0) = Val(TmpMoji(0))
                            skn(i).Yk(j).m_dCx(k, 1) = Val(TmpMoji(1))
                            skn(i).Yk(j).m_dCx(k, 2) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).Yk(j).m_dEps(k) = Val(TmpMoji(0))
                            skn(i).Yk(j).m_iEps(k) = Val(TmpMoji(1))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).Yk(j).m_dx(k) = Val(TmpMoji(0))
                            skn(i).Yk(j).m_dkx(k) = Val(TmpMoji(1))
                            skn(i).Yk(j).m_dTps(k) = Val(TmpMoji(2))

                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).Yk(j).m_dMud(k) = Val(TmpMoji(0))
                            skn(i).Yk(j).egMdMu(k) = Val(TmpMoji(1))


                        Next

                    Next


                    ' Two lines per side give the dsg count and value.
                    For k = 0 To 1
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        skn(i).m_iMsg(k) = Val(TmpMoji(0))
                        skn(i).m_dMdsg(k) = Val(TmpMoji(1))
                    Next

                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    ' m_iSg_hk sets how many lines follow here and in each m_dSg_hk group below.
                    ' The arrays hold 7 rows (index 0 to 6), so a larger count throws and returns
                    ' 1.
                    skn(i).m_iSg_hk = Val(TmpMoji(0))
                    For k = 0 To skn(i).m_iSg_hk - 1
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        ' Rows fill from 0 up to m_iSg_hk - 1. Higher rows keep the zeros from
                        ' skn(i).Init.
                        skn(i).m_dMg_hk(k, 0) = Val(TmpMoji(0))
                        skn(i).m_dMg_hk(k, 1) = Val(TmpMoji(1))

                    Next
                    ' The second block takes 31 + 5*m_iSg_hk lines per section. With m_iSg_hk = 3
                    ' that is 46 lines.
                    For j = 0 To 1
                        ' Each Yk entry takes three two-field lines here, then for each k one
                        ' m_dSGghk line followed by m_iSg_hk m_dSg_hk lines, 5 + 2 * m_iSg_hk in
                        ' all.
                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        skn(i).Yk(j).m_dSg_ej(0) = Val(TmpMoji(0))
                        skn(i).Yk(j).m_dSg_ej(1) = Val(TmpMoji(1))

                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        skn(i).Yk(j).m_dSg_pt(0) = Val(TmpMoji(0))
                        skn(i).Yk(j).m_dSg_pt(1) = Val(TmpMoji(1))

                        Rslt_value = objReader.ReadLine
                        TmpMoji = Rslt_value.Split(",")
                        skn(i).Yk(j).m_dSGgej(0) = Val(TmpMoji(0))
                        skn(i).Yk(j).m_dSGgej(1) = Val(TmpMoji(1))

                        For k = 0 To 1
                            Rslt_value = objReader.ReadLine
                            TmpMoji = Rslt_value.Split(",")
                            skn(i).Yk(j).m_dSGghk(k, 0) = Val(TmpMoji(0))
                            skn(i).Yk(j).m_dSGghk(k, 1) = Val(TmpMoji(1))

                            ' m_iSg_hk bounds this loop again for each k, so one count controls
                            ' four runs of it per section.
                            For m = 0 To skn(i).m_iSg_hk - 1
                                Rslt_value = objReader.ReadLine
                                TmpMoji = Rslt_value.Split(",")
                                skn(i).Yk(j).m_dSg_hk(m, k, 0) = Val(TmpMoji(0))
                                skn(i).Yk(j).m_dSg_hk(m, k, 1) = Val(TmpMoji(1))

                            Next

                        Next

                    Next

                Next


                ' dp is filled row by row: fields 0 and 1 go to dp(0, *) and fields 2 and 3 go to
                ' dp(1, *).
                Rslt_value = objReader.ReadLine
                TmpMoji = Rslt_value.Split(",")
                ' dp is read once for the whole file, after every section's second block. khn.Init
                ' has sized it (1, 1).
                khn.dp(0, 0) = Val(TmpMoji(0))
                khn.dp(0, 1) = Val(TmpMoji(1))
                khn.dp(1, 0) = Val(TmpMoji(2))
                khn.dp(1, 1) = Val(TmpMoji(3))

                ' One B1 line per section, in the same order as the sections above.
                For i = 0 To khn.m_isk - 1

                    Rslt_value = objReader.ReadLine
                    TmpMoji = Rslt_value.Split(",")
                    ' One B1 line per section follows in section order, so m_isk lines are
                    ' expected here.
                    skn(i).B1(0) = Val(TmpMoji(0))
                    skn(i).B1(1) = Val(TmpMoji(1))


                Next

                objReader.Close()
            End Using


        Catch ex As Exception
            ' ReadData_Rslt reports the failure with its own message.
            ReadData_Rslt_Yk = 1
        End Try

        Exit Function

    End Function

    ''' <summary>
    ''' VB_Ps picks the same branch as ReadData_Rslt. Nothing is written for the slab sections here.
    ''' </summary>
    Public Sub SaveData_Rslt()

        ' Only jbp and khn are written. A save made before any results read has nothing meaningful
        ' to write.
        If VB_Ps = 0 Then
            'If PC横断連続桁の場合
            SaveData_Rslt_Uk()
        Else
            ' With nonzero counts in khn.m_in the saver indexes jbp directly, so jbp must be sized
            ' by a read first or the first member access throws inside the saver's Try.
            SaveData_Rslt_Sk()
        End If

    End Sub

    '*****************************************
    '　結果データをcsvに書き込みます
    '*****************************************
    Public Sub SaveData_Rslt_Uk()

        Dim TmpMoji As String   '文字列が入る
        Dim i, j, k, l, m As Integer
        Dim strFilePath As String

        ' Saving to the same name the reader uses replaces the results that ReadData_Rslt_Uk will
        ' load next.
        strFilePath = PCJ_PATH & "\" & "Uke_data.csv"

        ' Write errors end the Sub with a message, and the file left on disk may be incomplete.
        Try
            ' Append is False, so the old file is truncated when it is opened. It is written in
            ' Shift-JIS, the encoding the reader opens it with.
            Using objWriter As New StreamWriter(strFilePath, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                ' The stored header must be the first line, because readers take the version and
                ' the three RT_ flags from it.
                objWriter.WriteLine(CHK_VER_STR_HR)

                'csvデータの作成
                '///////////////////
                '支点部の降伏と破壊
                '///////////////////
                For i = 0 To 2
                    ' Values are rounded to the pattern when written. With "#0.000", 12.34567 is
                    ' saved as "12.346", and that rounded value is what the next read returns.
                    TmpMoji = Format(khn.m_dFyd(i), "#0.000") & "," & _
                                Format(khn.m_dFud(i), "#0.000")

                    ' Each line holds two three-decimal fields, matching the two fields the reader
                    ' takes.
                    objWriter.WriteLine(TmpMoji)
                Next

                '///////////////////
                '支点部と支間部の材料の降伏と破壊
                '///////////////////
                For k = 0 To 1
                    For i = 0 To 2
                        ' Format follows the current culture's decimal separator, while Val reads
                        ' only a period. These files round-trip as written only when that
                        ' separator is a period; a comma would split each value into two fields.
                        TmpMoji = Format(khn.m_dFcd(k, i), "#0.000") & "," & _
                                    Format(khn.m_dFpcd(k, i), "#0.000") & "," & _
                                    Format(khn.m_dFvcd(k, i), "#0.000") & "," & _
                                    Format(khn.m_dFwcd(k, i), "#0.000")
                        objWriter.WriteLine(TmpMoji)
                    Next
                Next

                '///////////////////
                'その他ウェブの降伏強度と圧着鋼材の有効高さ
                '///////////////////
                TmpMoji = Format(khn.m_dFwyd, "#0.000")
                ' Only m_dFwyd is written on this line, which is all ReadData_Rslt_Uk reads from
                ' it.
                objWriter.WriteLine(TmpMoji)

                'プレストレス()
                TmpMoji = Format(khn.m_dEsfy_0, "#0.000000") & "," & _
                            Format(khn.m_dNe, "#0.000") & "," & _
                            Format(khn.m_dNp, "#0.000")
                objWriter.WriteLine(TmpMoji)

                '支点部数と支間部数
                TmpMoji = Format(khn.m_in(2), "##0")
                ' The total is written alone before the two labelled count lines, in the order the
                ' reader takes them.
                objWriter.WriteLine(TmpMoji)

                For i = 0 To 1
                    If i = 0 Then
                        ' The label after the count is ignored by the reader, which uses field 0
                        ' only.
                        TmpMoji = Format(khn.m_in(i), "##0") & ",支点部数"
                        ' The count is formatted without decimals, so the reader gets a whole
                        ' number.
                        objWriter.WriteLine(TmpMoji)
                    Else
                        TmpMoji = Format(khn.m_in(i), "##0") & ",支間部数"
                        objWriter.WriteLine(TmpMoji)

                    End If

                    ' The lines below must match ReadData_Rslt_Uk in order and count, 188 per
                    ' member. Adding or moving a line here without the same change in the reader
                    ' shifts every later value.
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        For m = 0 To 6
                            ' The "###0.000" pattern keeps three decimals and prints every integer
                            ' digit, so 12345.6789 is written as 12345.679.
                            TmpMoji = Format(jbp(k).m_dSe(m), "###0.000") & "," & _
                                        Format(jbp(k).m_dMe(m), "###0.000")
                            objWriter.WriteLine(TmpMoji)
                        Next m

                        For m = 0 To 15
                            ' Four fields per line in the order S(m,0), S(m,1), M(m,0), M(m,1),
                            ' matching the reader.
                            TmpMoji = Format(jbp(k).m_dS(m, 0), "###0.000") & "," & _
                                        Format(jbp(k).m_dS(m, 1), "###0.000") & "," & _
                                        Format(jbp(k).m_dM(m, 0), "###0.000") & "," & _
                                        Format(jbp(k).m_dM(m, 1), "###0.000")
                            objWriter.WriteLine(TmpMoji)
                        Next m

                        For m = 0 To 6

                            ' The max line for each deg row comes before its seven pairs of ex and
                            ' Gf lines.
                            TmpMoji = Format(jbp(k).m_dmaxSddeg(m, 0), "###0.000") & "," & _
                                        Format(jbp(k).m_dmaxSddeg(m, 1), "###0.000") & "," & _
                                        Format(jbp(k).m_dmaxMddeg(m, 0), "###0.000") & "," & _
                                        Format(jbp(k).m_dmaxMddeg(m, 1), "###0.000")
                            objWriter.WriteLine(TmpMoji)

                            For l = 0 To 6
                                TmpMoji = Format(jbp(k).m_dSegex(m, l, 0), "###0.000") & "," & _
                                            Format(jbp(k).m_dSegex(m, l, 1), "###0.000") & "," & _
                                            Format(jbp(k).m_dMegex(m, l, 0), "###0.000") & "," & _
                                            Format(jbp(k).m_dMegex(m, l, 1), "###0.000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).m_dGfseg(m, l, 0), "###0.000") & "," & _
                                            Format(jbp(k).m_dGfseg(m, l, 1), "###0.000") & "," & _
                                            Format(jbp(k).m_dGfmeg(m, l, 0), "###0.000") & "," & _
                                            Format(jbp(k).m_dGfmeg(m, l, 1), "###0.000")
                                objWriter.WriteLine(TmpMoji)
                            Next l
                        Next m
                        ' The dsg rows follow the deg rows with the same line pattern, four rows
                        ' here.
                        For m = 0 To 3
                            TmpMoji = Format(jbp(k).m_dmaxSddsg(m, 0), "###0.000") & "," & _
                                        Format(jbp(k).m_dmaxSddsg(m, 1), "###0.000") & "," & _
                                        Format(jbp(k).m_dmaxMddsg(m, 0), "###0.000") & "," & _
                                        Format(jbp(k).m_dmaxMddsg(m, 1), "###0.000")
                            objWriter.WriteLine(TmpMoji)

                            For l = 0 To 6
                                TmpMoji = Format(jbp(k).m_dSsgex(m, l, 0), "###0.000") & "," & _
                                            Format(jbp(k).m_dSsgex(m, l, 1), "###0.000") & "," & _
                                            Format(jbp(k).m_dMsgex(m, l, 0), "###0.000") & "," & _
                                            Format(jbp(k).m_dMsgex(m, l, 1), "###0.000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).m_dGfssg(m, l, 0), "###0.000") & "," & _
                                            Format(jbp(k).m_dGfssg(m, l, 1), "###0.000") & "," & _
                                            Format(jbp(k).m_dGfmsg(m, l, 0), "###0.000") & "," & _
                                            Format(jbp(k).m_dGfmsg(m, l, 1), "###0.000")
                                objWriter.WriteLine(TmpMoji)
                            Next l
                        Next m
                    Next j

                Next i


                ' The count lines are written again for the second block. The reader replaces
                ' m_in(0) and m_in(1) with them.
                For i = 0 To 1
                    If i = 0 Then
                        TmpMoji = Format(khn.m_in(i), "##0") & ",支点部数"
                        objWriter.WriteLine(TmpMoji)
                    Else
                        TmpMoji = Format(khn.m_in(i), "##0") & ",支間部数"
                        objWriter.WriteLine(TmpMoji)

                    End If

                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        For m = 0 To 1

                            ' m_dpw keeps eight decimals. With three, 0.00123456 would be read
                            ' back as 0.001.
                            TmpMoji = Format(jbp(k).m_ddy(m), "#0.000") & "," & _
                                        Format(jbp(k).m_dAs(m), "#0.000") & "," & _
                                        Format(jbp(k).m_dpw(m), "0.00000000")
                            objWriter.WriteLine(TmpMoji)

                            ' TKDan is written before its bar lines, and exactly TKDan bar lines
                            ' follow, so the reader knows how many to take.
                            TmpMoji = Format(jbp(k).TKDan(m), "0")
                            objWriter.WriteLine(TmpMoji)

                            For l = 0 To jbp(k).TKDan(m) - 1
                                ' The TKDN and m_dkei values are written without decimals, two per
                                ' line.
                                TmpMoji = Format(jbp(k).TKDN(m, l), "#0") & "," & _
                                            Format(jbp(k).m_dkei(m, l), "##0")
                                objWriter.WriteLine(TmpMoji)
                            Next l

                            ' This line is written for each m, and the reader keeps the second
                            ' one.
                            TmpMoji = Format(jbp(k).HTK_Kei, "##0") & "," & _
                                        Format(jbp(k).HTK_Aws, "##0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_iSeg(m), "0") & "," & _
                                        Format(jbp(k).m_iMeg(m), "0")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dSdeg(m), "###0.000") & "," & _
                                        Format(jbp(k).m_dMdeg(m), "###0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dCeg(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dTeg(m), "##0.000")
                            objWriter.WriteLine(TmpMoji)

                            ' m_dEps keeps six decimals, so 0.00123456 is saved as 0.001235.
                            TmpMoji = Format(jbp(k).m_iEps(m), "0") & "," & _
                                        Format(jbp(k).m_dxeg(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dEps(m), "0.000000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dMueg(m), "##0.000") & "," & _
                                        Format(jbp(k).egMdMu(m), "0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).Bd(m), "0.000") & "," & _
                                        Format(jbp(k).Bp(m), "0.000") & "," & _
                                        Format(jbp(k).Bn(m), "0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dVcdeg(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dVsdeg(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dVydeg(m), "##0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).egVdVyd(m), "0.000") & "," & _
                                        Format(jbp(k).m_dVwdeg(m), "##0.000") & "," & _
                                        Format(jbp(k).egVdVwd(m), "0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dSdsg(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dMdsg(m), "##0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).k1(m), "0.000") & "," & _
                                        Format(jbp(k).k2(m), "0.000") & "," & _
                                        Format(jbp(k).k3(m), "0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dkmx(m), "0.000") & "," & _
                                        Format(jbp(k).m_dkmn(m), "0.000") & "," & _
                                        Format(jbp(k).m_dcfi(m), "0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dCj(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dwlim(m), "0.000") & "," & _
                                        Format(jbp(k).m_dxs(m), "##0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dSgc(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dSgs(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dwsg(m), "##0.000")
                            objWriter.WriteLine(TmpMoji)

                            TmpMoji = Format(jbp(k).m_dVcdsg(m), "##0.000") & "," & _
                                        Format(jbp(k).m_dSgwds(m), "##0.000")
                            objWriter.WriteLine(TmpMoji)



                        Next m

                    Next j

                Next i

                ' This file is written in full each time. Members with zero counts write no member
                ' lines.
                objWriter.Close()
            End Using

        Catch ex As Exception
            ' The message shows the path and the exception text, and the Sub returns normally, so
            ' the caller gets no sign of the failure.
            MsgBox("ファイルの保存に失敗しました" & vbCr & strFilePath & vbCr & ex.Message, , "PC横桟橋上部工")
        End Try

    End Sub
    ''' <summary>
    ''' Writes Uke_tkn_data.csB, a smaller file than Uke_data.csv. It holds the counts, member 0's
    ''' depths and bars for the check, then each member's depths, bars and shear bar value, in the
    ''' layout ReadData_Rslt_Uk_Bp expects.
    ''' </summary>
    Public Sub SaveData_Rslt_Uk_Bp()

        Dim TmpMoji As String   '文字列が入る
        Dim i, j, k, l, m As Integer
        Dim strFilePath As String

        strFilePath = PCJ_PATH & "\" & "Uke_tkn_data.csB"

        ' Errors are reported in the same way as in SaveData_Rslt_Uk.
        Try
            Using objWriter As New StreamWriter(strFilePath, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                objWriter.WriteLine(CHK_VER_STR_HR)
                'csvデータの作成

                '支点部数と支間部数
                TmpMoji = Format(khn.m_in(0), "##0") & ",支点部数"
                ' Each count line carries a text label after the comma. The reader uses field 0
                ' only.
                objWriter.WriteLine(TmpMoji)
                TmpMoji = Format(khn.m_in(1), "##0") & ",支間部数"
                objWriter.WriteLine(TmpMoji)
                TmpMoji = Format(khn.m_in(2), "##0") & ",支点部数＋支間部数"
                objWriter.WriteLine(TmpMoji)

                ' The block for member 0 comes first. ReadData_Rslt_Uk_Bp compares it with jbp(0)
                ' before loading the rest.
                k = 0
                For i = 0 To 1
                    ' The label after the depth is ignored when read; w_ddy takes field 0.
                    TmpMoji = Format(jbp(k).m_ddy(i), "#0.000") & ",有効高さ"
                    objWriter.WriteLine(TmpMoji)
                    TmpMoji = Format(jbp(k).TKDan(i), "0") & ",鉄筋本数"
                    objWriter.WriteLine(TmpMoji)

                    For j = 0 To jbp(k).TKDan(i) - 1
                        ' One value per line, matching the single-field read into w_TKDN.
                        TmpMoji = Format(jbp(k).TKDN(i, j), "#0")
                        ' These member-0 lines hold one value each. The member blocks below pair
                        ' each bar with m_dkei instead.
                        objWriter.WriteLine(TmpMoji)
                    Next j
                Next

                For i = 0 To 1
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        ' Only the fields ReadData_Rslt_Uk_Bp reads back are written here: depth,
                        ' bar count, bars, and the shear bar line.
                        For l = 0 To 1
                            ' Each side takes 3 + TKDan lines: depth, count, the bar lines and the
                            ' shear line.
                            TmpMoji = Format(jbp(k).m_ddy(l), "#0.000") & ",有効高さ"
                            objWriter.WriteLine(TmpMoji)
                            TmpMoji = Format(jbp(k).TKDan(l), "0")
                            objWriter.WriteLine(TmpMoji)
                            For m = 0 To jbp(k).TKDan(l) - 1
                                TmpMoji = Format(jbp(k).TKDN(l, m), "#0") & "," & _
                                            Format(jbp(k).m_dkei(l, m), "##0")
                                objWriter.WriteLine(TmpMoji)
                            Next m
                            ' HTK_Aws is not saved in this file, and the reader restores HTK_Kei
                            ' only.
                            TmpMoji = Format(jbp(k).HTK_Kei, "##0") & ",せん断補強筋"
                            objWriter.WriteLine(TmpMoji)
                        Next

                    Next j

                Next i

                objWriter.Close()
            End Using


        Catch ex As Exception
            ' Failures are reported the same way as in the other savers, and no status is
            ' returned.
            MsgBox("ファイルの保存に失敗しました" & vbCr & strFilePath & vbCr & ex.Message, , "PC横桟橋上部工")
        End Try

    End Sub

    ''' <summary>
    ''' Writes Syk_data.csv in the exact order ReadData_Rslt_Sk reads it: header, strengths, the
    ''' eight-field lines, the _s prestress line and the counts, then the two per-member blocks,
    ''' with Rn parts for supports only.
    ''' </summary>
    Public Sub SaveData_Rslt_Sk()

        Dim TmpMoji As String   '文字列が入る
        Dim i, j, k, l, m, n As Integer
        Dim strFilePath As String

        strFilePath = PCJ_PATH & "\" & "Syk_data.csv"


        Try
            ' Append is False, so an existing Syk_data.csv is truncated as soon as it is opened.
            Using objWriter As New StreamWriter(strFilePath, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                objWriter.WriteLine(CHK_VER_STR_HR)


                'csvデータの作成

                '///////////////////
                '支点部の降伏と破壊
                '///////////////////
                For i = 0 To 2
                    TmpMoji = Format(khn.m_dFyd(i), "#0.000") & "," & _
                                Format(khn.m_dFud(i), "#0.000")

                    objWriter.WriteLine(TmpMoji)
                Next


                '///////////////////
                '支点部と支間部の材料の降伏と破壊
                '///////////////////
                For k = 0 To 1
                    For i = 0 To 2
                        TmpMoji = Format(khn.m_dFcd(k, i), "#0.000") & "," & _
                                    Format(khn.m_dFpcd(k, i), "#0.000") & "," & _
                                    Format(khn.m_dFvcd(k, i), "#0.000") & "," & _
                                    Format(khn.m_dFwcd(k, i), "#0.000")

                        objWriter.WriteLine(TmpMoji)
                    Next

                Next


                '///////////////////
                'その他ウェブの降伏強度と圧着鋼材の有効高さ
                '///////////////////
                TmpMoji = Format(khn.m_dFwyd, "#0.000") & "," & _
                            Format(khn.m_dFcd_sg, "#0.000") & "," & _
                            Format(khn.m_dFcd_In, "#0.000") & "," & _
                            Format(khn.m_dFpud_s, "#0.000") & "," & _
                            Format(khn.m_dFcd_sy, "#0.000") & "," & _
                            Format(khn.m_dDmx, "##0.000") & "," & _
                            Format(khn.m_dFtk_u, "##0.000") & "," & _
                            Format(khn.m_dFtk_s, "##0.000")
                ' These eight fields are the ones ReadData_Rslt_Sk reads from this line, in the
                ' same order.
                objWriter.WriteLine(TmpMoji)

                'プレストレス()
                TmpMoji = Format(khn.m_dEsfy_0, "#0.000000") & "," & _
                            Format(khn.m_dNe, "#0.000") & "," & _
                            Format(khn.m_dNp, "#0.000") & "," & _
                            Format(khn.m_dGFe, "##0.000") & "," & _
                            Format(khn.m_dlch, "##0.000") & "," & _
                            Format(khn.m_dk0b, "##0.000") & "," & _
                            Format(khn.m_dk1b, "##0.000") & "," & _
                            Format(khn.m_dFbck, "##0.000")

                ' All eight prestress fields go on one line, matching the eight reads in
                ' ReadData_Rslt_Sk.
                objWriter.WriteLine(TmpMoji)

                TmpMoji = Format(khn.m_dWg(0), "#0.000") & "," & _
                            Format(khn.m_dWg(1), "#0.000")
                ' m_dWg is written with three decimals, two values on one line.
                objWriter.WriteLine(TmpMoji)

                ' The strains keep six decimals, while the Fpud and Aps values keep one, so
                ' 1234.56 is read back as 1234.6.
                TmpMoji = Format(khn.m_dEps0_A_s, "#0.000000") & "," & _
                            Format(khn.m_dEps0_B_s, "#0.000000") & "," & _
                            Format(khn.m_dFpud_A_s, "##0.0") & "," & _
                            Format(khn.m_dFpud_B_s, "##0.0") & "," & _
                            Format(khn.m_dAps_s, "##0.0")

                objWriter.WriteLine(TmpMoji)


                '支点部数と支間部数
                TmpMoji = Format(khn.m_in(2), "##0")
                objWriter.WriteLine(TmpMoji)

                For i = 0 To 1
                    If i = 0 Then
                        ' The label differs from the one in Uke_data.csv but is ignored when read.
                        TmpMoji = Format(khn.m_in(i), "##0") & ",連結部"
                        objWriter.WriteLine(TmpMoji)
                    Else
                        TmpMoji = Format(khn.m_in(i), "##0") & ",支間部"
                        objWriter.WriteLine(TmpMoji)

                    End If

                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        For l = 0 To 1
                            ' The Rn block is written for supports only, the same split that
                            ' ReadData_Rslt_Sk relies on.
                            If i = 0 Then
                                For m = 0 To 4
                                    ' Six fields per line, in the order the Rn reader assigns
                                    ' them.
                                    TmpMoji = Format(jbp(k).Hr(l).Rn.m_dSesk(m), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dSes(m, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dSes(m, 1), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dMesk(m), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dMes(m, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dMes(m, 1), "###0.000")
                                    objWriter.WriteLine(TmpMoji)
                                Next
                                For m = 0 To 6
                                    TmpMoji = Format(jbp(k).Hr(l).Rn.m_dSe(m), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dMe(m), "###0.000")
                                    objWriter.WriteLine(TmpMoji)

                                Next m


                                For m = 0 To 15
                                    TmpMoji = Format(jbp(k).Hr(l).Rn.m_dS(m, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dS(m, 1), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dM(m, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dM(m, 1), "###0.000")
                                    objWriter.WriteLine(TmpMoji)
                                Next m

                                For m = 0 To 6

                                    ' The max line for each Rn deg row comes before its seven ex
                                    ' and Gf pairs, as in the Sk part.
                                    TmpMoji = Format(jbp(k).Hr(l).Rn.m_dmaxSddeg(m, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dmaxSddeg(m, 1), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dmaxMddeg(m, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dmaxMddeg(m, 1), "###0.000")
                                    objWriter.WriteLine(TmpMoji)

                                    For n = 0 To 6
                                        TmpMoji = Format(jbp(k).Hr(l).Rn.m_dSegex(m, n, 0), "###0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dSegex(m, n, 1), "###0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dMegex(m, n, 0), "###0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dMegex(m, n, 1), "###0.000")
                                        objWriter.WriteLine(TmpMoji)

                                        ' These use "#0.000" rather than "###0.000". The leading #
                                        ' only pads nothing, so large values still print in full.
                                        TmpMoji = Format(jbp(k).Hr(l).Rn.m_dGfseg(m, n, 0), "#0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dGfseg(m, n, 1), "#0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dGfmeg(m, n, 0), "#0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dGfmeg(m, n, 1), "#0.000")
                                        objWriter.WriteLine(TmpMoji)

                                    Next n
                                Next m
                                For m = 0 To 3
                                    TmpMoji = Format(jbp(k).Hr(l).Rn.m_dmaxSddsg(m, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dmaxSddsg(m, 1), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dmaxMddsg(m, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Rn.m_dmaxMddsg(m, 1), "###0.000")
                                    objWriter.WriteLine(TmpMoji)

                                    For n = 0 To 6
                                        TmpMoji = Format(jbp(k).Hr(l).Rn.m_dSsgex(m, n, 0), "###0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dSsgex(m, n, 1), "###0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dMsgex(m, n, 0), "###0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dMsgex(m, n, 1), "###0.000")
                                        objWriter.WriteLine(TmpMoji)
                                        TmpMoji = Format(jbp(k).Hr(l).Rn.m_dGfssg(m, n, 0), "#0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dGfssg(m, n, 1), "#0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dGfmsg(m, n, 0), "#0.000") & "," & _
                                                    Format(jbp(k).Hr(l).Rn.m_dGfmsg(m, n, 1), "#0.000")
                                        objWriter.WriteLine(TmpMoji)
                                    Next n
                                Next m
                            End If

                            For m = 0 To 4
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dSesk(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dSes(m, 0), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dSes(m, 1), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dMesk(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dMes(m, 0), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dMes(m, 1), "###0.000")
                                objWriter.WriteLine(TmpMoji)
                            Next
                            For m = 0 To 6
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dSe(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dMe(m), "###0.000")
                                objWriter.WriteLine(TmpMoji)
                            Next m

                            For m = 0 To 15
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dS(m, 0), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dS(m, 1), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dM(m, 0), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dM(m, 1), "###0.000")
                                objWriter.WriteLine(TmpMoji)
                            Next m


                            ' This line is written per Hr entry for every member. It matches the
                            ' single read between the S/M lines and the deg groups.
                            TmpMoji = Format(jbp(k).Hr(l).m_dSgped, "###0.000") & "," & _
                                        Format(jbp(k).Hr(l).m_dPpedd, "###0.000") & "," & _
                                        Format(jbp(k).Hr(l).m_dMpedd, "###0.000")
                            objWriter.WriteLine(TmpMoji)


                            For m = 0 To 6
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dmaxSddeg(m, 0), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dmaxSddeg(m, 1), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dmaxMddeg(m, 0), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dmaxMddeg(m, 1), "###0.000")
                                objWriter.WriteLine(TmpMoji)
                                For n = 0 To 6
                                    TmpMoji = Format(jbp(k).Hr(l).Sk.m_dSegex(m, n, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dSegex(m, n, 1), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dMegex(m, n, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dMegex(m, n, 1), "###0.000")
                                    objWriter.WriteLine(TmpMoji)
                                    TmpMoji = Format(jbp(k).Hr(l).Sk.m_dGfseg(m, n, 0), "#0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dGfseg(m, n, 1), "#0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dGfmeg(m, n, 0), "#0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dGfmeg(m, n, 1), "#0.000")
                                    objWriter.WriteLine(TmpMoji)
                                Next
                            Next
                            For m = 0 To 3
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dmaxSddsg(m, 0), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dmaxSddsg(m, 1), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dmaxMddsg(m, 0), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dmaxMddsg(m, 1), "###0.000")
                                objWriter.WriteLine(TmpMoji)
                                For n = 0 To 6
                                    TmpMoji = Format(jbp(k).Hr(l).Sk.m_dSsgex(m, n, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dSsgex(m, n, 1), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dMsgex(m, n, 0), "###0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dMsgex(m, n, 1), "###0.000")
                                    objWriter.WriteLine(TmpMoji)
                                    TmpMoji = Format(jbp(k).Hr(l).Sk.m_dGfssg(m, n, 0), "#0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dGfssg(m, n, 1), "#0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dGfmsg(m, n, 0), "#0.000") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dGfmsg(m, n, 1), "#0.000")
                                    objWriter.WriteLine(TmpMoji)
                                Next
                            Next
                        Next l
                    Next j
                Next i

                For i = 0 To 1
                    If i = 0 Then
                        TmpMoji = Format(khn.m_in(i), "##0") & ",連結部"
                        objWriter.WriteLine(TmpMoji)
                    Else
                        TmpMoji = Format(khn.m_in(i), "##0") & ",支間部"
                        objWriter.WriteLine(TmpMoji)

                    End If
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        If i = 0 Then
                            For l = 0 To 1
                                ' m_dpw keeps eight decimals here, as in the Uk saver.
                                TmpMoji = Format(jbp(k).m_ddy(l), "###0.000") & "," & _
                                            Format(jbp(k).m_dAs(l), "####0.000") & "," & _
                                            Format(jbp(k).m_dpw(l), "0.00000000")
                                objWriter.WriteLine(TmpMoji)

                                ' Exactly TKDan bar lines follow this count, which the reader
                                ' relies on.
                                TmpMoji = Format(jbp(k).TKDan(l), "0")
                                objWriter.WriteLine(TmpMoji)

                                For m = 0 To jbp(k).TKDan(l) - 1
                                    TmpMoji = Format(jbp(k).TKDN(l, m), "#0") & "," & _
                                                Format(jbp(k).m_dkei(l, m), "#0")
                                    objWriter.WriteLine(TmpMoji)
                                Next m

                                ' This per-side shear line is written for supports only. The
                                ' reader overwrites its values with the depth line written later.
                                TmpMoji = Format(jbp(k).HTK_Kei, "#0") & "," & _
                                            Format(jbp(k).HTK_Aws, "###0.000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).m_dCeg(l), "####0.000") & "," & _
                                            Format(jbp(k).m_dTeg(l), "####0.000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).m_iEps(l), "0") & "," & _
                                            Format(jbp(k).m_dxeg(l), "##0.000") & "," & _
                                            Format(jbp(k).m_dEps(l), "#0.000000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).Bd(l), "#0.000") & "," & _
                                            Format(jbp(k).Bp(l), "#0.000") & "," & _
                                            Format(jbp(k).Bn(l), "#0.000")
                                objWriter.WriteLine(TmpMoji)

                                For m = 0 To 1

                                    ' Here m selects the Hr entry and l the side slot, matching
                                    ' the reader's loop order.
                                    TmpMoji = Format(jbp(k).Hr(m).Rn.m_iSeg(l), "0") & "," & _
                                                Format(jbp(k).Hr(m).Rn.m_iMeg(l), "0")
                                    objWriter.WriteLine(TmpMoji)

                                    TmpMoji = Format(jbp(k).Hr(m).Rn.m_dSdeg(l), "###0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.m_dMdeg(l), "###0.000")
                                    objWriter.WriteLine(TmpMoji)

                                    TmpMoji = Format(jbp(k).Hr(m).Rn.m_dMueg(l), "###0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.egMdMu(l), "#0.000")
                                    objWriter.WriteLine(TmpMoji)

                                    TmpMoji = Format(jbp(k).Hr(m).Rn.m_dVcdeg(l), "###0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.m_dVsdeg(l), "###0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.m_dVydeg(l), "###0.000")
                                    objWriter.WriteLine(TmpMoji)

                                    TmpMoji = Format(jbp(k).Hr(m).Rn.egVdVyd(l), "#0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.m_dVwdeg(l), "###0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.egVdVwd(l), "#0.000")
                                    objWriter.WriteLine(TmpMoji)

                                Next m

                                ' These per-side lines are not tied to an Hr entry and come
                                ' between the two Rn loops.
                                TmpMoji = Format(jbp(k).k1(l), "#0.000") & "," & _
                                            Format(jbp(k).k2(l), "#0.000") & "," & _
                                            Format(jbp(k).k3(l), "#0.000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).m_dkmx(l), "#0.000") & "," & _
                                            Format(jbp(k).m_dkmn(l), "#0.000") & "," & _
                                            Format(jbp(k).m_dcfi(l), "#0.000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).m_dCj(l), "##0.000") & "," & _
                                            Format(jbp(k).m_dwlim(l), "##0.000") & "," & _
                                            Format(jbp(k).m_dxs(l), "##0.000")
                                objWriter.WriteLine(TmpMoji)

                                ' m_dVcdsg is written alone, the single field the reader takes
                                ' from this line.
                                TmpMoji = Format(jbp(k).m_dVcdsg(l), "###0.000")
                                objWriter.WriteLine(TmpMoji)

                                For m = 0 To 1
                                    TmpMoji = Format(jbp(k).Hr(m).Rn.m_dSdsg(l), "###0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.m_dMdsg(l), "###0.000")
                                    objWriter.WriteLine(TmpMoji)

                                    TmpMoji = Format(jbp(k).Hr(m).Rn.m_dSgc(l), "##0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.m_dSgs(l), "##0.000") & "," & _
                                                Format(jbp(k).Hr(m).Rn.m_dwsg(l), "##0.000")
                                    objWriter.WriteLine(TmpMoji)

                                    TmpMoji = Format(jbp(k).Hr(m).Rn.m_dSgwds(l), "##0.000")
                                    objWriter.WriteLine(TmpMoji)

                                Next m

                            Next
                        End If

                        ' The fifth field is a text label. The reader uses the first four fields
                        ' and ignores it.
                        TmpMoji = Format(jbp(k).HTK_Kei, "#0") & "," & _
                                    Format(jbp(k).HTK_Aws, "###0.000") & "," & _
                                    Format(jbp(k).m_ddy_hk(0), "#0.000") & "," & _
                                    Format(jbp(k).m_ddy_hk(1), "#0.000") & "," & _
                                    "せん断補強筋＆有効高さ"
                        ' If m_ddy_hk(0) or m_ddy_hk(1) is zero, the reader stops at this line
                        ' with a message, so saving a zero blocks the next read of this file.
                        objWriter.WriteLine(TmpMoji)


                        For l = 0 To 1

                            For m = 0 To 1
                                ' Eight lines per side follow, in the same order as the reader's
                                ' loop.
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_iSeg(m), "0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_iMeg(m), "0")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dSdeg(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dMdeg(m), "###0.000")
                                objWriter.WriteLine(TmpMoji)

                                ' m_dCx is written with one decimal place and loses anything finer
                                ' when read back.
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_iEps(m), "0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dCx(m, 0), "########0.0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dCx(m, 1), "########0.0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dCx(m, 2), "########0.0")
                                objWriter.WriteLine(TmpMoji)

                                ' m_dx and m_dkx keep one decimal, and m_dEps keeps six.
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dx(m), "##0.0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dkx(m), "##0.0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dEps(m), "#0.000000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dTps(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dMud(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.egMdMu(m), "#0.000")
                                objWriter.WriteLine(TmpMoji)

                                ' m_dM0 keeps three decimals, as do the three B values after it.
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dM0(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dBd(m), "#0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dBp(m), "#0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dBn(m), "#0.000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dVcdeg(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dVsdeg(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dVydeg(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.egVdVyd(m), "#0.000")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dVwdeg(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.egVdVwd(m), "#0.000")
                                objWriter.WriteLine(TmpMoji)


                            Next

                            For m = 0 To 1
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_iSsg(m), "0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_iMsg(m), "0")
                                objWriter.WriteLine(TmpMoji)

                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dSdsg(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dMdsg(m), "###0.000")
                                objWriter.WriteLine(TmpMoji)

                            Next

                            ' 7 groups of two lines plus one summary line, matching the read loop
                            ' in ReadData_Rslt_Sk.
                            For m = 0 To 6
                                For n = 0 To 1
                                    ' m_dSg_ej and m_dSg_hk are saved with one decimal, so 12.34
                                    ' is read back as 12.3.
                                    TmpMoji = Format(jbp(k).Hr(l).Sk.m_dSg_ej(m, n), "##0.0") & "," & _
                                                Format(jbp(k).Hr(l).Sk.m_dSg_hk(m, n), "##0.0")
                                    objWriter.WriteLine(TmpMoji)
                                Next

                                ' The DSg values keep one decimal, and m_dMg_hk and m_dGm_hk keep
                                ' three.
                                TmpMoji = Format(jbp(k).Hr(l).Sk.m_dDSgej(m), "##0.0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dDSghk(m), "##0.0") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dMg_hk(m), "###0.000") & "," & _
                                            Format(jbp(k).Hr(l).Sk.m_dGm_hk(m), "#0.000")
                                objWriter.WriteLine(TmpMoji)

                            Next

                            ' m_iSg_hk is written as a whole number first, followed by m_dDSgmax
                            ' and the two m_dSg_c values.
                            TmpMoji = Format(jbp(k).Hr(l).Sk.m_iSg_hk, "0") & "," & _
                                        Format(jbp(k).Hr(l).Sk.m_dDSgmax, "##0.0") & "," & _
                                        Format(jbp(k).Hr(l).Sk.m_dSg_c(0), "##0.0") & "," & _
                                        Format(jbp(k).Hr(l).Sk.m_dSg_c(1), "##0.0")
                            objWriter.WriteLine(TmpMoji)

                            ' This closes each Hr entry's block, matching the last read in
                            ' ReadData_Rslt_Sk.
                            TmpMoji = Format(jbp(k).Hr(l).Sk.m_dSgxp, "##0.0") & "," & _
                                        Format(jbp(k).Hr(l).Sk.m_dTaud, "##0.0") & "," & _
                                        Format(jbp(k).Hr(l).Sk.m_dSg_I, "##0.0")
                            objWriter.WriteLine(TmpMoji)
                        Next l


                    Next

                Next

                objWriter.Close()
            End Using

        Catch ex As Exception
            ' As in the other savers, the caller is not told the save failed.
            MsgBox("ファイルの保存に失敗しました" & vbCr & strFilePath & vbCr & ex.Message, , "PC横桟橋上部工")
        End Try

    End Sub

    ''' <summary>
    ''' Writes Syk_tkn_data.csB for ReadData_Rslt_Sk_Bp: counts, then member 0's check block, then
    ''' for supports the per-side depth, bars and shear line, and for every member one trailing
    ''' shear line.
    ''' </summary>
    Public Sub SaveData_Rslt_Sk_Bp()

        Dim TmpMoji As String   '文字列が入る
        Dim i, j, k, l, m As Integer
        Dim strFilePath As String

        strFilePath = PCJ_PATH & "\" & "Syk_tkn_data.csB"
        Try
            Using objWriter As New StreamWriter(strFilePath, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                objWriter.WriteLine(CHK_VER_STR_HR)

                '支点部数と支間部数
                TmpMoji = Format(khn.m_in(0), "##0") & ",連結部数"
                ' Each count carries a label after the comma, which the reader skips.
                objWriter.WriteLine(TmpMoji)
                TmpMoji = Format(khn.m_in(1), "##0") & ",支間部数"
                objWriter.WriteLine(TmpMoji)
                TmpMoji = Format(khn.m_in(2), "##0") & ",連結部数＋支間部数"
                objWriter.WriteLine(TmpMoji)
                ' Member 0 is written first for the comparison in ReadData_Rslt_Sk_Bp, as in
                ' SaveData_Rslt_Uk_Bp.
                k = 0
                For i = 0 To 1

                    ' The depth is written with three decimals and a label, and the reader takes
                    ' field 0.
                    TmpMoji = Format(jbp(k).m_ddy(i), "###0.000") & ",有効高さ"
                    objWriter.WriteLine(TmpMoji)
                    TmpMoji = Format(jbp(k).TKDan(i), "0") & ",鉄筋本数"
                    objWriter.WriteLine(TmpMoji)

                    For j = 0 To jbp(k).TKDan(i) - 1
                        ' One bar value per line with no second field, because w_TKDN is read from
                        ' field 0.
                        TmpMoji = Format(jbp(k).TKDN(i, j), "#0")
                        objWriter.WriteLine(TmpMoji)
                    Next
                Next

                For i = 0 To 1
                    ' Members are written supports first and then spans, with the same k offset as
                    ' the reader uses.
                    For j = 0 To khn.m_in(i) - 1
                        If i = 0 Then
                            k = j
                        Else
                            k = j + khn.m_in(0)
                        End If
                        If i = 0 Then
                            For l = 0 To 1
                                TmpMoji = Format(jbp(k).m_ddy(l), "###0.000") & ",有効高さ"
                                objWriter.WriteLine(TmpMoji)
                                TmpMoji = Format(jbp(k).TKDan(l), "0")
                                objWriter.WriteLine(TmpMoji)
                                For m = 0 To jbp(k).TKDan(l) - 1
                                    ' m_dkei is written without decimals, and the reader stores
                                    ' field 1 into m_dkei.
                                    TmpMoji = Format(jbp(k).TKDN(l, m), "#0") & "," & Format(jbp(k).m_dkei(l, m), "#0")
                                    objWriter.WriteLine(TmpMoji)
                                Next
                                ' Supports get one shear bar line per side here, and every member
                                ' gets one more below. The reader expects exactly this pattern.
                                TmpMoji = Format(jbp(k).HTK_Kei, "#0") & ",せん断補強筋"
                                objWriter.WriteLine(TmpMoji)
                            Next
                        End If
                        TmpMoji = Format(jbp(k).HTK_Kei, "#0") & ",せん断補強筋"
                        objWriter.WriteLine(TmpMoji)
                    Next
                Next

                ' After Close, End Using's Dispose has nothing more to flush.
                objWriter.Close()
            End Using
        Catch ex As Exception
            ' The message carries the path and the exception text. Nothing is returned to the
            ' caller.
            MsgBox("ファイルの保存に失敗しました" & vbCr & strFilePath & vbCr & ex.Message, , "PC横桟橋上部工")
        End Try

    End Sub

    Public Sub SaveData_Rslt_Yk()

    End Sub

    ''' <summary>
    ''' Returns 0 if the file opens and one line can be read. An empty file also returns 0 because
    ''' ReadLine then gives Nothing without throwing. The content itself is not checked.
    ''' </summary>
    Function Chk_ReadData_Rslt(ByVal FileName As String) As Integer
        Dim Rslt_value As String

        ' Only an exception changes this to 1, so a file that opens is reported as present.
        Chk_ReadData_Rslt = 0

        Try

            ' FileName is used as given, so a relative name resolves against the current
            ' directory, which Run_PCFileCreate may have changed to PCJ_PATH.
            Using objReader As New StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
                ' The line read here is discarded; only whether opening and reading succeed
                ' matters.
                Rslt_value = objReader.ReadLine
                objReader.Close()
            End Using
        Catch ex As Exception
            ' Any exception, including a missing file or a locked one, gives 1.
            Chk_ReadData_Rslt = 1
        End Try

    End Function
    ''' <summary>
    ''' Both functions are always called, and the result is their sum.
    ''' </summary>
    Function Chk_Rslt_FILE() As Object

        ' The sum is returned typed Object. A caller that compares it with 0 treats any nonzero
        ' total as failure without learning which call produced it.
        Chk_Rslt_FILE = Read_CAL_FLG() + Read_CEK_Flg()


    End Function


End Module
End Namespace
