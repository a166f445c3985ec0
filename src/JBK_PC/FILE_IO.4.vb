Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Namespace JBK_PC
Partial Module FILE_IO
    ''' <summary>
    ''' Writes the whole design input to FileName as Shift-JIS text, one item or one group of fields
    ''' per line. The order of the WriteLine calls is the file layout. Every count is written before
    ''' the rows it governs, so moving, adding or dropping a line shifts everything after it. Saving
    ''' also changes memory: T_Kui, Y_Kui, bw_yk and the first front-wheel loads are rewritten, and
    ''' ChkBm, chkHH, chkHT and chkKYT take snapshots. SW = 0 marks a first save, which also
    ''' retitles the main window, writes the results file and clears the dirty flags.
    ''' </summary>
    Public Sub SaveFileAs(ByVal FileName As String, ByVal SW As Integer)
        ' msg is a single reused line buffer. Each WriteLine sends whatever msg holds at that
        ' moment, so every section assigns it fresh before writing, and the loops that build a
        ' line from several values reset it to an empty string first.
        Dim msg As String
        ' These counters are shared by every section of the sub. j and k take on a second job
        ' inside the catalogue-pile block, where the loops that find a catalogue entry leave their
        ' result in them. x is used only by the seismic-check rows and CTK only by the moving-load
        ' loop.
        Dim i, j, k, x, us, su, CTK As Integer

        ' The Try wraps both the file write and the bookkeeping after it. If any write throws, the
        ' Catch runs and Copy_KuiData, the window retitle, the results-file call and the
        ' dirty-flag reset are all skipped. Memory changes already made stay as they are, such as
        ' the resized T_Kui and the zeroed front-wheel loads. The file is left holding at most
        ' what was written before the failure.
        Try
            ' Append is False, so an existing file is overwritten from the start. The Using block
            ' disposes the writer even when an exception is thrown.
            Using fw As New IO.StreamWriter(FileName, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                '-------------------------
                '   ファイルバージョン
                '-------------------------
                msg = SYS_VER_NUM
                ' The version number is always the first line.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   タイトル（バージョン入り）
                '-----------------------------------------------------------
                msg = Blgdata.G_Name
                ' The title goes out raw, with no label and no formatting, so the whole second
                ' line is the name. A line break inside G_Name would push every later line out of
                ' place for anything reading the file back by position.
                fw.WriteLine(msg)


                '-----------------------------------------------------------
                '   桟橋の種類
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.S_Syurui, "0", 11) & "     $桟橋の種類"
                ' From here on, most value lines follow one shape: one or more values formatted by
                ' ValToStr with third argument 11, then five spaces and a "$" label. Only the
                ' values carry data; the label repeats the section heading as plain text.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   検討方向
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.S_Hoko, "0", 11) & "     $検討方向"
                ' The direction switch is written with the "0" format, the same integer format
                ' used for every switch and selector in this file.
                fw.WriteLine(msg)


                '-----------------------------------------------------------
                '   コンクリートの設計基準強度及び粗骨材の最大寸法
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.Fck_u, "#0.0", 11) & ValToStr(Blgdata.Kihon.Fck_s, "#0.0", 11) & ValToStr(Blgdata.Kihon.Ddmax, "#0.0", 11) & "     $コンクリートの設計基準強度及び粗骨材の最大寸法"
                ' Three values share this line in the fixed order Fck_u, Fck_s, Ddmax. All three
                ' use one decimal place, so a reader must split the line into three fields in that
                ' order.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   コンクリートのヤング係数
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.Eck, "#0.000", 11) & "     $コンクリートのヤング係数"
                ' The Young's moduli on this line and the next use three decimals, while the
                ' strengths around them use one. The format string is chosen per item, so changing
                ' a value's precision means changing only its own line.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   鋼管・鋼材のヤング係数
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.Ess, "#0.000", 11) & "     $鋼管・鋼材のヤング係数"
                ' Same layout as the line above, with Ess in place of Eck.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   コンクリートの降伏応力度
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.Fyk, "#0.0", 11) & "     $コンクリートの降伏応力度"
                ' This line and the next are single-value lines with one decimal place, written in
                ' the order Fyk then Fuk.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   コンクリートの引張強度
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.Fuk, "#0.0", 11) & "     $コンクリートの引張強度"
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   材料係数
                '-----------------------------------------------------------
                For us = 0 To 1
                    ' Two rows of three material factors, GanmaM(0, *) then GanmaM(1, *), all
                    ' written with the "0.00" format.
                    msg = ValToStr(Blgdata.Kihon.GanmaM(us, 0), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaM(us, 1), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaM(us, 2), "0.00", 11) & "     $材料係数"
                    fw.WriteLine(msg)
                Next

                '-----------------------------------------------------------
                '   荷重係数（上部工）
                '-----------------------------------------------------------
                For us = 0 To 9
                    ' The load-factor table is written as exactly ten rows of four values,
                    ' GanmaF(us, 0) to GanmaF(us, 3). There is no count line, so the row and
                    ' column counts are fixed by this loop alone. GanmaF must therefore cover
                    ' indices 0 to 9 by 0 to 3.
                    msg = ValToStr(Blgdata.Kihon.GanmaF(us, 0), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaF(us, 1), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaF(us, 2), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaF(us, 3), "0.00", 11) & "     $荷重係数"
                    fw.WriteLine(msg)
                Next

                '-----------------------------------------------------------
                '   構造物係数
                '-----------------------------------------------------------
                For us = 0 To 1
                    ' GanmaI is flat: row us takes indices us * 3 to us * 3 + 2, so row 0 is 0 to
                    ' 2 and row 1 is 3 to 5.
                    msg = ValToStr(Blgdata.Kihon.GanmaI(us * 3 + 0), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaI(us * 3 + 1), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaI(us * 3 + 2), "0.00", 11) & "     $構造物係数"
                    fw.WriteLine(msg)
                Next

                '-----------------------------------------------------------
                '   部材係数（上部工）
                '-----------------------------------------------------------
                For us = 0 To 2
                    ' Three rows of four member factors, GanmaB(0..2, 0..3), with no count line.
                    ' The sizes are fixed by this loop, just like the load-factor table above.
                    msg = ValToStr(Blgdata.Kihon.GanmaB(us, 0), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaB(us, 1), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaB(us, 2), "0.00", 11) & ValToStr(Blgdata.Kihon.GanmaB(us, 3), "0.00", 11) & "     $部材係数"
                    fw.WriteLine(msg)
                Next

                '-----------------------------------------------------------
                '   桟橋諸元
                '-----------------------------------------------------------
                msg = "$桟橋諸元"
                ' A header line with no values. It marks the start of the pier-dimension block,
                ' and every line under it carries one value and a label.
                fw.WriteLine(msg)

                '   平面形状　延長
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.B_Length, "##0.000", 11) & "     $平面形状" & ChrW(&H3000) & "延長"
                ' Plan length and width each take one line with three decimals, length first. The
                ' label text is built by joining fixed strings with a ChrW character.
                fw.WriteLine(msg)

                '   平面形状　幅
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.B_Width, "##0.000", 11) & "     $平面形状" & ChrW(&H3000) & "幅"
                fw.WriteLine(msg)


                '   上部工天端高
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.Jobu_Up, "##0.000", 11) & "     $上部工天端高"
                ' The top level and bottom level of the superstructure follow on two separate
                ' lines, top first, both with three decimals.
                fw.WriteLine(msg)

                '   上部工下端高
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.Jobu_Dw, "##0.000", 11) & "     $上部工下端高"
                fw.WriteLine(msg)

                '   渡版　幅
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.W_Width, "##0.000", 11) & "     $渡版" & ChrW(&H3000) & "幅"
                ' This and the next three lines cover the transition-slab group in a fixed order:
                ' width, then the condition switch, then W_JA(0), then W_JA(1).
                fw.WriteLine(msg)

                '   渡版の考え方
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.W_Cnd, "0", 11) & "     $渡版の考え方"
                fw.WriteLine(msg)

                '   渡版の結合条件（海側）
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.W_JA(0), "#0", 11) & "     $渡版の結合条件（海側）"
                ' W_JA(0) and W_JA(1) go on separate lines, index 0 first. Each is written with
                ' the "#0" integer format rather than "0".
                fw.WriteLine(msg)

                '   渡版の結合条件（陸側）
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.W_JA(1), "#0", 11) & "     $渡版の結合条件（陸側）"
                fw.WriteLine(msg)

                '   設計水深　前面
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.F_Suishin, "##0.000", 11) & "     $設計水深" & ChrW(&H3000) & "前面"
                ' The two design water depths follow, F_Suishin first and B_Suishin second, both
                ' with three decimals.
                fw.WriteLine(msg)

                '   設計水深　背面
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.B_Suishin, "##0.000", 11) & "     $設計水深" & ChrW(&H3000) & "背面"
                fw.WriteLine(msg)

                '   法勾配始点位置
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.KobaiPos(0), "##0.000", 11) & "     $法勾配始点位置"
                ' KobaiPos(0) and KobaiPos(1) go on consecutive lines, index 0 first, both with
                ' three decimals.
                fw.WriteLine(msg)

                '   法勾配終点位置
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.KobaiPos(1), "##0.000", 11) & "     $法勾配終点位置"
                fw.WriteLine(msg)

                '   法線平行方向の杭の列数
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.KuiCount(0), "0", 11) & "     $法線平行方向の杭の列数"
                ' KuiCount(0) and KuiCount(1) govern much of what follows: the spacing lists, the
                ' corrosion blocks, the pile-dimension blocks and the soil blocks. For example,
                ' KuiCount(0) = 2 and KuiCount(1) = 3 give 3 and 4 spacing lines, 3 corrosion
                ' blocks, and 6 pile blocks and 6 soil blocks.
                fw.WriteLine(msg)

                '   法線直角方向の杭の列数
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.KuiCount(1), "0", 11) & "     $法線直角方向の杭の列数"
                ' Both counts must be written before their rows, because the spacing loops below
                ' run to the count plus one.
                fw.WriteLine(msg)

                '----------------------------------------------
                '配列の大きさ設定
                '----------------------------------------------
                ReDim Blgdata.Kihon.T_Kui(Blgdata.Kihon.KuiCount(0) + 1)
                ' Same resize for Y_Kui, sized from KuiCount(1). It runs before any writing to the
                ' spacing lists, so both arrays are ready when the loops copy into them.
                ReDim Blgdata.Kihon.Y_Kui(Blgdata.Kihon.KuiCount(1) + 1)

                '   法線平行方向の杭間隔
                '---------------------------------
                msg = "$法線平行方向の杭間隔"
                ' The spacing list has only a header and then bare values. How many values follow
                ' is not written here and comes from KuiCount(0), which is already in the file.
                fw.WriteLine(msg)
                ' There is one more spacing value than the pile count, indexed from 1, and element
                ' 0 is never written. For example, KuiCount(0) = 3 writes T_Pos(1) to T_Pos(4),
                ' four lines under the header.
                For us = 1 To Blgdata.Kihon.KuiCount(0) + 1
                    ' Each spacing is copied from T_Pos into the model as well as written. After a
                    ' save, T_Kui holds the same numbers as the file.
                    Blgdata.Kihon.T_Kui(us) = T_Pos(us)
                    msg = ValToStr(T_Pos(us), "##0.000", 11)
                    fw.WriteLine(msg)
                Next us

                '   法線直角方向の杭間隔
                '---------------------------------
                msg = "$法線直角方向の杭間隔"
                ' Header for the perpendicular spacing list, which again holds bare values counted
                ' by the earlier KuiCount(1).
                fw.WriteLine(msg)
                ' For example, KuiCount(1) = 2 copies and writes Y_Pos(1) to Y_Pos(3), giving
                ' three value lines.
                For us = 1 To Blgdata.Kihon.KuiCount(1) + 1
                    Blgdata.Kihon.Y_Kui(us) = Y_Pos(us)
                    msg = ValToStr(Y_Pos(us), "##0.000", 11)
                    fw.WriteLine(msg)
                Next us

                '   受梁の設置位置
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.UkehariPos, "0", 11) & "     $受梁の設置位置"
                ' The support-position selector and the rounding selector each take one integer
                ' line.
                fw.WriteLine(msg)

                '   桁丸めの方法
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.Keta, "0", 11) & "     $桁丸めの方法"
                fw.WriteLine(msg)

                '   法線平行方向の検討位置
                '   法線直角方向の検討位置
                '---------------------------------

                If Blgdata.Kihon.KuiCount(0) > 0 And Blgdata.Kihon.KuiCount(1) > 0 Then

                    '   法線平行方向の検討位置
                    '---------------------------------
                    msg = ValToStr(Blgdata.Kihon.HoH, "#0", 11) & ValToStr(HoTP(Blgdata.Kihon.HoH + 1).Num - 1, "#0", 11) & ValToStr(HoTP(Blgdata.Kihon.HoH + 1).Jufuku, "#0", 11) & ValToStr(Blgdata.Num(1), "#0", 11) & "     $法線平行方向の検討位置"
                    ' This line holds four integers: HoH, then the Num of HoTP(HoH + 1) minus 1,
                    ' then that entry's Jufuku, then Num(1). The lookup uses HoH + 1, so HoH = 2
                    ' reads HoTP(3). This branch runs only when both pile counts are positive.
                    fw.WriteLine(msg)
                    ' The text HoH_Moji is written raw on its own line right after its numeric
                    ' line. It must not contain a line break.
                    msg = Blgdata.Kihon.HoH_Moji
                    fw.WriteLine(msg)

                    '   法線直角方向の検討位置
                    '---------------------------------
                    msg = ValToStr(Blgdata.Kihon.HoT, "#0", 11) & ValToStr(HoHP(Blgdata.Kihon.HoT + 1).Num - 1, "#0", 11) & ValToStr(HoHP(Blgdata.Kihon.HoT + 1).Jufuku, "#0", 11) & ValToStr(Blgdata.Num(0), "#0", 11) & "     $法線直角方向の検討位置"
                    ' This mirrors the parallel-direction line, using HoT and HoHP with Num(0).
                    ' Note that the perpendicular line reads from HoHP while the parallel line
                    ' reads from HoTP.
                    fw.WriteLine(msg)
                    msg = Blgdata.Kihon.HoT_Moji
                    fw.WriteLine(msg)


                Else

                    '   法線平行方向の検討位置
                    '---------------------------------
                    msg = "     $法線平行方向の検討位置"
                    ' When either pile count is zero, the section keeps the same shape: label-only
                    ' lines take the place of the numeric lines, and "$dmy" lines take the place
                    ' of the text lines. A reader therefore always finds four lines here.
                    fw.WriteLine(msg)
                    msg = "     $dmy"
                    fw.WriteLine(msg)

                    '   法線直角方向の検討位置
                    '---------------------------------
                    msg = "     $法線直角方向の検討位置"
                    fw.WriteLine(msg)
                    msg = "     $dmy"
                    fw.WriteLine(msg)

                End If


                '   電気防食率
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.Denki_Ritsu, "0.00", 11) & "     $電気防食率"
                ' The protection rate uses two decimals. The two year counts after it are integers
                ' written with "###0".
                fw.WriteLine(msg)

                '   耐用年数
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.Taiyo_Nensu, "###0", 11) & "     $耐用年数"
                fw.WriteLine(msg)

                '   電気防食有効年数
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.Denki_Nensu, "###0", 11) & "     $電気防食有効年数"
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   腐食 / corrosion
                '-----------------------------------------------------------
                msg = "$腐食"
                ' A bare header, followed by one block per perpendicular row.
                fw.WriteLine(msg)
                ' Corrosion is stored once per perpendicular row, always in KuiData2(0), and not
                ' per pile. The loop runs over KuiCount(1) only.
                For su = 1 To Blgdata.Kihon.KuiCount(1)
                    ' The row label joins "$杭" with su, formatted by ValToStr with 3 as the third
                    ' argument rather than the usual 11.
                    msg = "$杭" & ValToStr(su, "#0", 3)
                    fw.WriteLine(msg)

                    '   腐食の設置数
                    msg = ValToStr(KuiData2(0).KRow(su).Fsk.Np, "#0", 11) & "     $杭の腐食設定数"
                    fw.WriteLine(msg)

                    ' Np rows follow the count line, each holding level, value, and two switches.
                    ' Np = 0 leaves only the count line.
                    For i = 1 To KuiData2(0).KRow(su).Fsk.Np
                        msg = ValToStr(KuiData2(0).KRow(su).Fsk.LvHe(i), "#0.000", 11) & ValToStr(KuiData2(0).KRow(su).Fsk.DVal(i), "#0.000", 11) & ValToStr(KuiData2(0).KRow(su).Fsk.Bosk(i), "0", 11) & ValToStr(KuiData2(0).KRow(su).Fsk.LvSW(i), "0", 11)
                        fw.WriteLine(msg)
                    Next i
                Next su

                '   粘性土Ｃ→Ｎ値計算時に使用する式の分母の値
                '---------------------------------
                msg = ValToStr(Blgdata.Kihon.Bunbo, "#0.00", 11) & "     $粘性土C→N値計算時に使用する式の分母の値"
                ' A single value with two decimals. It is written after all corrosion blocks, so
                ' its position depends on every Np above it.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   地震力の計算に用いる設計震度
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.Jishin, "0.000", 11) & "     $設計震度"
                ' The design seismic coefficient is written with three decimals on its own line.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   杭寸法
                '-----------------------------------------------------------
                msg = "$杭寸法"
                ' Header for the pile-dimension group. The three setting lines after it come
                ' before the per-pile blocks.
                fw.WriteLine(msg)

                '   杭先端条件
                '---------------------------------
                msg = ValToStr(Blgdata.KuiSun.KuiTop, "0", 11) & ValToStr(Blgdata.KuiSun.KuiUme, "0", 11) & "     $杭先端条件" & ChrW(&H3000) & ChrW(&H3000) & "0:自由" & ChrW(&H3000) & "1:ヒンジ"
                ' KuiTop and KuiUme share one line as two integers, KuiTop first. The label lists
                ' the allowed values 0 and 1.
                fw.WriteLine(msg)

                '   杭自重の考慮
                '---------------------------------
                msg = ValToStr(Blgdata.KuiSun.Jiju, "0", 11) & "     $杭自重の考慮" & ChrW(&H3000) & ChrW(&H3000) & "0:考慮しない  1:考慮する"
                ' A single 0 or 1 switch. The label text lists both choices.
                fw.WriteLine(msg)

                ' KuiBne and SekoHoHo share one line, with KuiBne first.
                msg = ValToStr(Blgdata.KuiSun.KuiBne, "0", 11) & ValToStr(Blgdata.SekoHoHo, "0", 11) & "     $杭の打設条件及び軸直角方向バネ定数に関する設定"
                fw.WriteLine(msg)


                '-----------------------------------------------------------
                '杭寸法　法線平行方向5行以内
                '-----------------------------------------------------------
                For i = 1 To Blgdata.Kihon.KuiCount(0)
                    ' The nested loops write pile blocks with the parallel index outermost. For
                    ' KuiCount(0) = 2 and KuiCount(1) = 2 the order is (1,1), (1,2), (2,1), (2,2).
                    ' Pile data starts at KuiData2(1); KuiData2(0) is used only for the corrosion
                    ' rows above.
                    For us = 1 To Blgdata.Kihon.KuiCount(1)
                        '   杭の名称
                        '-----------------------------------------------------------
                        msg = "$杭　平" & ValToStr(i, "#0", 3) & "　直" & ValToStr(us, "#0", 3)
                        ' Each block opens with a label that names both indices, formatted with 3
                        ' as the third argument, matching the corrosion row labels.
                        fw.WriteLine(msg)

                        '   杭種類
                        '---------------------------------
                        msg = ValToStr(KuiData2(i).KRow(us).Kui.kui(0), "0", 11) & "     $杭種類（接合より上）"
                        ' The pile type above the joint, kui(0), is always written before the type
                        ' below, kui(1).
                        fw.WriteLine(msg)
                        msg = ValToStr(KuiData2(i).KRow(us).Kui.kui(1), "0", 11) & "     $杭種類（接合より下）"
                        fw.WriteLine(msg)

                        '   杭長　全長　傾斜角
                        '---------------------------------
                        msg = ValToStr(KuiData2(i).KRow(us).Kui.length, "##0.000", 11) & "     $杭全長"
                        ' Total length and inclination angle each get one line with three
                        ' decimals, length first.
                        fw.WriteLine(msg)

                        msg = ValToStr(KuiData2(i).KRow(us).Kui.Keisya, "##0.000", 11) & "     $傾斜角"
                        fw.WriteLine(msg)

                        '   杭径
                        '---------------------------------
                        msg = ValToStr(KuiData2(i).KRow(us).Kui.Kuikei, "###0.000", 11) & "     $杭径"
                        ' Kuikei is written with three decimals. Below, the catalogue search
                        ' compares the stored Kuikei, not this printed form, against catalogue
                        ' diameters.
                        fw.WriteLine(msg)

                        '   肉厚 (接合より上，下）
                        '---------------------------------
                        msg = ValToStr(KuiData2(i).KRow(us).Kui.Atsusa(0), "##0.000", 11) & "     $肉厚（接合より上）"
                        ' Atsusa(0) and Atsusa(1) are written here and reused below as the keys
                        ' that pick the catalogue thickness index k for the above-joint and
                        ' below-joint property lines.
                        fw.WriteLine(msg)

                        msg = ValToStr(KuiData2(i).KRow(us).Kui.Atsusa(1), "##0.000", 11) & "     $肉厚（接合より下）"
                        fw.WriteLine(msg)

                        '   断面変化位置(m)
                        '---------------------------------
                        msg = ValToStr(KuiData2(i).KRow(us).Kui.HenkaPos, "##0.000", 11) & "     $断面変化位置"
                        ' The section-change position uses three decimals and is the last line
                        ' written for a pile that is not a catalogue pile.
                        fw.WriteLine(msg)

                        '   杭諸元「新規作成（ｶﾀﾛｸﾞ値）」にチェックの場合は，カタログの断面係数を持っておく
                        '---------------------------------
                        msg = ValToStr(KuiData2(i).KRow(us).Kui.Ktlog, "0", 11) & "     $カタログ値"
                        ' Ktlog is always written, and a value above 0 tells a reader that a
                        ' header and two property lines come next. With Ktlog = 0 the next line
                        ' starts the next pile's label.
                        fw.WriteLine(msg)
                        ' Only catalogue piles add a header and two property lines. With Ktlog = 0
                        ' the block ends at the Ktlog line.
                        If KuiData2(i).KRow(us).Kui.Ktlog > 0 Then
                            ' The header comes before the two property lines, so a catalogue pile
                            ' writes three more lines than a non-catalogue one.
                            msg = "$杭諸元 - カタログ値"
                            fw.WriteLine(msg)

                            ' The loop stops at the first catalogue entry whose diameter exactly
                            ' equals the pile's Kuikei, and j is left pointing at it. The match is
                            ' exact equality on the stored values, not a tolerance.
                            For j = 0 To Blgdata.Kt_Num
                                If Blgdata.Kt_Kui(j).Kuikei = KuiData2(i).KRow(us).Kui.Kuikei Then Exit For
                            Next j

                            ' Finds the catalogue thickness equal to the wall thickness above the
                            ' joint. k then selects the a, Im, z and r written on the next line.
                            For k = 0 To Blgdata.Kt_Kui(j).Ns - 1
                                If Blgdata.Kt_Kui(j).Atsu(k) = KuiData2(i).KRow(us).Kui.Atsusa(0) Then Exit For
                            Next k

                            ' One line of four catalogue properties for index k: a, Im, z, r, each
                            ' with one decimal place.
                            msg = ValToStr(Blgdata.Kt_Kui(j).a(k), "#0.0", 11) &
                                ValToStr(Blgdata.Kt_Kui(j).Im(k), "#0.0", 11) &
                                ValToStr(Blgdata.Kt_Kui(j).z(k), "#0.0", 11) &
                                ValToStr(Blgdata.Kt_Kui(j).r(k), "#0.0", 11)
                            fw.WriteLine(msg)

                            ' Repeats the search with the thickness below the joint, reusing the
                            ' same catalogue entry j. The first property line is always above the
                            ' joint and the second below.
                            For k = 0 To Blgdata.Kt_Kui(j).Ns - 1
                                If Blgdata.Kt_Kui(j).Atsu(k) = KuiData2(i).KRow(us).Kui.Atsusa(1) Then Exit For
                            Next k

                            ' Same four properties, this time at the k found for the below-joint
                            ' thickness. If both thicknesses are equal, this line repeats the one
                            ' above.
                            msg = ValToStr(Blgdata.Kt_Kui(j).a(k), "#0.0", 11) &
                                ValToStr(Blgdata.Kt_Kui(j).Im(k), "#0.0", 11) &
                                ValToStr(Blgdata.Kt_Kui(j).z(k), "#0.0", 11) &
                                ValToStr(Blgdata.Kt_Kui(j).r(k), "#0.0", 11)
                            fw.WriteLine(msg)

                        End If
                    Next us
                Next i

                '-----------------------------------------------------------
                '受梁　Ukehari
                '-----------------------------------------------------------
                msg = "$受梁"
                ' Header for the supporting-beam block. The values that follow have no labels
                ' until the unit-weight line.
                fw.WriteLine(msg)
                ' Seven Ukehari.a values, one per line, with no count line, so exactly 7 lines are
                ' always written.
                For i = 0 To 6
                    msg = ValToStr(Blgdata.Jobuko.PC.Ukehari.a(i), "#0.000", 11)
                    fw.WriteLine(msg)
                Next i
                ' Np and UkeDan share one line. Np rows of Dn(i).a and Dn(i).b follow, indexed
                ' from 1.
                msg = ValToStr(Blgdata.Jobuko.PC.Ukehari.Np, "#0", 11) & ValToStr(Blgdata.Jobuko.PC.UkeDan, "#0", 11)
                fw.WriteLine(msg)
                For i = 1 To Blgdata.Jobuko.PC.Ukehari.Np
                    ' Dn is read from 1 to Np. For example, Np = 2 writes Dn(1) and Dn(2) as "a b"
                    ' pairs with three decimals. The same Np also sets how many rows go into the
                    ' support-beam load section near the end of the file.
                    msg = ValToStr(Blgdata.Jobuko.PC.Ukehari.Dn(i).a, "#0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Ukehari.Dn(i).b, "#0.000", 11)
                    fw.WriteLine(msg)
                Next i
                ' Unit weight, written after the Np rows, so where it lands depends on Np.
                msg = ValToStr(Blgdata.Jobuko.PC.U_Gnma, "#0.000", 11) & "     $受梁の単位体積重量"
                fw.WriteLine(msg)

                '   受梁・PC主桁 横桁　鉄筋 梁－上
                '-----------------------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.Bm(0).TKDan(0), "0", 11) & ValToStr(Blgdata.Jobuko.PC.Bm(0).TKDan(1), "0", 11)
                ' The two layer counts of Bm(0) share one line. For TKDan = (2, 1) this writes "2
                ' 1", then two lines for layer 0 and one line for layer 1.
                fw.WriteLine(msg)

                ' Layer 0 is written before layer 1, each with TKDan(us) lines. The two counts are
                ' already on the line above, so a layer with count 0 adds no lines.
                For us = 0 To 1     '段目
                    For i = 0 To Blgdata.Jobuko.PC.Bm(0).TKDan(us) - 1
                        ' TKDN(us, i) is indexed from 0 within each layer, up to TKDan(us) - 1.
                        msg = ValToStr(Blgdata.Jobuko.PC.Bm(0).TKDN(us, i), "0", 11)
                        fw.WriteLine(msg)
                    Next i
                Next us

                ' Effective depth, effective cover and clear cover each write index 0 then index 1
                ' on one line with three decimals, in that fixed order.
                msg = ValToStr(Blgdata.Jobuko.PC.Bm(0).ykTK(0), "#0.000", 11) & ValToStr(Blgdata.Jobuko.PC.Bm(0).ykTK(1), "#0.000", 11) & "     $有効高さ"
                fw.WriteLine(msg)

                msg = ValToStr(Blgdata.Jobuko.PC.Bm(0).ykBh(0), "#0.000", 11) & ValToStr(Blgdata.Jobuko.PC.Bm(0).ykBh(1), "#0.000", 11) & "     $有効かぶり"
                fw.WriteLine(msg)

                msg = ValToStr(Blgdata.Jobuko.PC.Bm(0).jkBh(0), "#0.000", 11) & ValToStr(Blgdata.Jobuko.PC.Bm(0).jkBh(1), "#0.000", 11) & "     $純かぶり"
                fw.WriteLine(msg)

                ' The main beam Bm(0) uses shear reinforcement entries HTK(0) and HTK(1). The
                ' crossbeam block further down uses HTK(2) and HTK(3).
                For us = 0 To 1
                    ' Each shear line holds four fields: TKei as an integer, Pich with three
                    ' decimals, Angl with one decimal, and Cple as an integer.
                    msg = ValToStr(Blgdata.Jobuko.PC.HTK(us).TKei, "0", 11) &
                        ValToStr(Blgdata.Jobuko.PC.HTK(us).Pich, "#0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.HTK(us).Angl, "#0.0", 11) &
                        ValToStr(Blgdata.Jobuko.PC.HTK(us).Cple, "0", 11) & "     $せん断補強筋"
                    fw.WriteLine(msg)
                Next us

                '-----------------------------------------------------------
                '   ホロー桁（コンクリート）
                '-----------------------------------------------------------
                msg = "$ホロー桁"
                ' Header for the hollow-girder block. Everything up to the girder list reads from
                ' the entry selected by HoroNum.
                fw.WriteLine(msg)

                ' HoroNum is written first because it selects which Horo entry every hollow-girder
                ' line below, including the PC steel block near the end, is taken from.
                msg = ValToStr(Blgdata.HoroNum, "#0", 11) & "     $ホロー桁の使用断面形状"
                fw.WriteLine(msg)

                '   ホロー桁
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(0), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(4), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(5), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(7), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(12), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(14), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(15), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(17), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(11), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(16), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(18), "#0", 11) &
                    ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(20), "#0", 11)
                ' The line just built holds twelve PC values of the selected entry in the order 0,
                ' 4, 5, 7, 12, 14, 15, 17, 11, 16, 18, 20, which is not ascending. A reader must
                ' follow the same order. PC(13) is not on this line; it is used below only to work
                ' out bw_yk.
                fw.WriteLine(msg)

                ' Two rows, us = 0 then 1, of eight section values each. Aa, yu, yl and ep use
                ' "##0.00", while Ii, wu, wl and wp use "##0.0".
                For us = 0 To 1
                    msg = ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).Aa(us), "##0.00", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).yu(us), "##0.00", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).yl(us), "##0.00", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).ep(us), "##0.00", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).Ii(us), "##0.0", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).wu(us), "##0.0", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).wl(us), "##0.0", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).wp(us), "##0.0", 11)
                    fw.WriteLine(msg)
                Next us

                ' bw_yk is worked out at save time rather than entered: twice PC(13), or PC(0)
                ' when that product is zero. For example, PC(13) = 150 gives 300, while PC(13) = 0
                ' with PC(0) = 700 gives 700. This must stay ahead of the line that writes bw_yk.
                Blgdata.Jobuko.PC.bw_yk = Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(13) * 2
                ' The fallback triggers only on an exact zero.
                If Blgdata.Jobuko.PC.bw_yk = 0 Then
                    Blgdata.Jobuko.PC.bw_yk = Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC(0)
                End If

                ' Unit weight of the hollow girder, three decimals, on its own line.
                msg = ValToStr(Blgdata.Jobuko.PC.H_Gnma, "#0.000", 11) & "     $ホロー桁の単位体積重量"
                fw.WriteLine(msg)

                ' The two elastic moduli share one line, HDanse first and YDanse second.
                msg = ValToStr(Blgdata.Jobuko.PC.HDanse, "#0.000", 11) & ValToStr(Blgdata.Jobuko.PC.YDanse, "#0.000", 11) & "     $ホロー桁及び横桁の弾性係数"
                fw.WriteLine(msg)

                ' Four values: HoroCnt, dw_yk(0), dw_yk(1), and the bw_yk just computed. dw_yk and
                ' bw_yk use "##0", so they are written with no decimals.
                msg = ValToStr(Blgdata.Jobuko.PC.HoroCnt, "#0", 11) & ValToStr(Blgdata.Jobuko.PC.dw_yk(0), "##0", 11) & ValToStr(Blgdata.Jobuko.PC.dw_yk(1), "##0", 11) & ValToStr(Blgdata.Jobuko.PC.bw_yk, "##0", 11) & "     $ホロー桁" & ChrW(&H3000) & "一桁当たりの桁数 及び" & ChrW(&H3000) & "主桁有効高さ・腹部幅"
                fw.WriteLine(msg)

                ' WM_Hba with three decimals and C_KTKn as an integer share one line.
                msg = ValToStr(Blgdata.Jobuko.PC.WM_Hba, "#0.000", 11) & ValToStr(Blgdata.Jobuko.PC.C_KTKn, "0", 11) & "     $ホロー桁の割増幅及び場所打ち換算断面での桁間部の考え方"
                fw.WriteLine(msg)

                ' The girder count goes on its own line with no label. HNum blocks of eight lines
                ' follow, indexed from 1.
                msg = ValToStr(Blgdata.HNum, "#0", 11)
                ' HNum is written alone and unlabelled. It is the count for the girder blocks that
                ' follow.
                fw.WriteLine(msg)
                ' Blgdata.Horo, indexed by us from 1, is a separate array from the Jobuko.PC.Horo
                ' entry chosen by HoroNum above. Each girder block starts with a "$桁" label that
                ' carries its number.
                For us = 1 To Blgdata.HNum
                    msg = "$桁" & ValToStr(us, "#0", 3)
                    fw.WriteLine(msg)
                    ' GL with three decimals, then Ny, p1 and p2 as integers, all on one line in
                    ' that order.
                    msg = ValToStr(Blgdata.Horo(us).GL, "#0.000", 11) &
                        ValToStr(Blgdata.Horo(us).Ny, "#0", 11) &
                        ValToStr(Blgdata.Horo(us).p1, "#0", 11) &
                        ValToStr(Blgdata.Horo(us).p2, "#0", 11) &
                        "     $桟橋支間長＆横桁数＆ホロー桁結合条件1＆ホロー桁結合条件2"
                    fw.WriteLine(msg)
                    ' Girder length and computed span each take one labelled line, SL first.
                    msg = ValToStr(Blgdata.Horo(us).SL, "#0.000", 11) & "     $桁長"
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Horo(us).KS, "#0.000", 11) & "     $計算支間長"
                    fw.WriteLine(msg)

                    ' L(0) and L(1) take one labelled line each, index 0 first.
                    msg = ValToStr(Blgdata.Horo(us).L(0), "#0.000", 11) & "     $横行間隔長L1"
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Horo(us).L(1), "#0.000", 11) & "     $横行間隔長L2"
                    fw.WriteLine(msg)
                    ' P(0), P(1), Q(0) and Q(1) follow with no labels, so only their order tells
                    ' them apart: P before Q, and index 0 before index 1.
                    msg = ValToStr(Blgdata.Horo(us).P(0), "#0.000", 11)
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Horo(us).P(1), "#0.000", 11)
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Horo(us).Q(0), "#0.000", 11)
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Horo(us).Q(1), "#0.000", 11)
                    fw.WriteLine(msg)

                Next us

                ' K_Gnma and KDanse are written once after all girder blocks, each unlabelled,
                ' with one and three decimals.
                msg = ValToStr(Blgdata.Jobuko.PC.K_Gnma, "#0.0", 11)
                fw.WriteLine(msg)

                msg = ValToStr(Blgdata.Jobuko.PC.KDanse, "#0.000", 11)
                fw.WriteLine(msg)

                ' Same reinforcement layout as Bm(0) above: two layer counts on one line, then
                ' that many rows per layer.
                msg = ValToStr(Blgdata.Jobuko.PC.Bm(1).TKDan(0), "0", 11) & ValToStr(Blgdata.Jobuko.PC.Bm(1).TKDan(1), "0", 11)
                fw.WriteLine(msg)
                For us = 0 To 1     '段目
                    For i = 0 To Blgdata.Jobuko.PC.Bm(1).TKDan(us) - 1
                        ' Layer rows of the crossbeam Bm(1), indexed from 0 within each layer,
                        ' exactly as for Bm(0).
                        msg = ValToStr(Blgdata.Jobuko.PC.Bm(1).TKDN(us, i), "0", 11)
                        fw.WriteLine(msg)
                    Next i
                Next us

                ' The crossbeam's depth and cover lines use the same three-line order as the main
                ' beam: effective depth, effective cover, clear cover.
                msg = ValToStr(Blgdata.Jobuko.PC.Bm(1).ykTK(0), "#0.000", 11) & ValToStr(Blgdata.Jobuko.PC.Bm(1).ykTK(1), "#0.000", 11) & "     $有効高さ"
                fw.WriteLine(msg)

                msg = ValToStr(Blgdata.Jobuko.PC.Bm(1).ykBh(0), "#0.000", 11) & ValToStr(Blgdata.Jobuko.PC.Bm(1).ykBh(1), "#0.000", 11) & "     $有効かぶり"
                fw.WriteLine(msg)

                msg = ValToStr(Blgdata.Jobuko.PC.Bm(1).jkBh(0), "#0.000", 11) & ValToStr(Blgdata.Jobuko.PC.Bm(1).jkBh(1), "#0.000", 11) & "     $純かぶり"
                fw.WriteLine(msg)

                ' The us + 2 offset keeps the crossbeam on HTK(2) and HTK(3), separate from the
                ' main beam's pair.
                For us = 0 To 1
                    msg = ValToStr(Blgdata.Jobuko.PC.HTK(us + 2).TKei, "0", 11) &
                        ValToStr(Blgdata.Jobuko.PC.HTK(us + 2).Pich, "#0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.HTK(us + 2).Angl, "#0.0", 11) &
                        ValToStr(Blgdata.Jobuko.PC.HTK(us + 2).Cple, "0", 11) & "     $せん断補強筋"
                    fw.WriteLine(msg)
                Next us


                '   横桁　B,H
                '-----------------------------------------------------------
                msg = "$横桁"
                ' Header for the crossbeam dimension group, followed by two labelled passes.
                fw.WriteLine(msg)

                ' Pass 0 writes the hollow-girder dimensions and pass 1 the between-girder
                ' concrete, each as six lines.
                For us = 0 To 1
                    ' Each pass opens with its own label, so the section is 1 header plus 2 × (1
                    ' label + 6 values), 15 lines in all.
                    If us = 0 Then
                        msg = "$ホロー桁"
                    Else
                        msg = "$桁間コンクリート"
                    End If
                    fw.WriteLine(msg)

                    '   B,B1
                    msg = ValToStr(Blgdata.Jobuko.PC.YkoKeta.B0(us), "#0.000", 11) & "     $B"
                    ' B0 and B1 come first, then H0 to H3, all with three decimals and all indexed
                    ' by the pass number us.
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Jobuko.PC.YkoKeta.B1(us), "#0.000", 11) & "     $B1"
                    fw.WriteLine(msg)

                    '   H,H1,H2,H3
                    msg = ValToStr(Blgdata.Jobuko.PC.YkoKeta.H0(us), "#0.000", 11) & "     $H"
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Jobuko.PC.YkoKeta.H1(us), "#0.000", 11) & "     $H1"
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Jobuko.PC.YkoKeta.H2(us), "#0.000", 11) & "     $H2"
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.Jobuko.PC.YkoKeta.H3(us), "#0.000", 11) & "     $H3"
                    fw.WriteLine(msg)

                Next us

                '-----------------------------------------------------------
                '   プレストレス
                '-----------------------------------------------------------
                msg = "$プレストレス"
                ' Header for the prestress group. Both passes and the single values after them sit
                ' under this one header.
                fw.WriteLine(msg)

                ' Pass 0 is the main girder and pass 1 the crossbeam. Each pass writes the same
                ' ten lines, indexed by us. The single-value items after the loop are written once
                ' only.
                For us = 0 To 1

                    ' The pass label comes first in each pass, so a reader can tell the
                    ' main-girder values from the crossbeam values.
                    If us = 0 Then
                        msg = "$主桁"
                        fw.WriteLine(msg)
                    Else
                        msg = "$横桁"
                        fw.WriteLine(msg)
                    End If

                    '   鋼材種類及び鋼材径
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.T_Kei(us), "0", 11) & ValToStr(Blgdata.Jobuko.PC.PStress.K_Kei(us), "0", 11) & "     $鋼材種類及び鋼材径"
                    ' T_Kei and K_Kei share one line as two integers, T_Kei first.
                    fw.WriteLine(msg)

                    '   鋼材本数
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.HHons(us), "##0", 11) & "     $鋼材本数"
                    ' Strand count as an integer, followed by yield stress, tensile strength and
                    ' initial stress, one line each with one decimal.
                    fw.WriteLine(msg)

                    '   降伏応力度
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.KOryk(us), "#0.0", 11) & "     $降伏応力度"
                    fw.WriteLine(msg)

                    '   引張強度
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.InKyd(us), "#0.0", 11) & "     $引張強度"
                    fw.WriteLine(msg)

                    '   初期緊張応力度
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.SKOyk(us), "#0.0", 11) & "     $初期緊張応力度"
                    fw.WriteLine(msg)

                    '   フックの法則と緊張応力度
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.S_Oyk(us), "0.00", 11)
                    ' S_Oyk and S_Kyd are written with two decimals and no label, so only their
                    ' position marks them.
                    fw.WriteLine(msg)

                    '   引張強度とその0.8倍
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.S_Kyd(us), "0.00", 11)
                    fw.WriteLine(msg)

                    '   連結時のレラクセーション率
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.R_Rls(us), "##0.000", 11) & "     $連結時のレラクセーション率"
                    ' The three connection-time values follow with different precisions: three
                    ' decimals for R_Rls and R_KEc, one for R_Crp.
                    fw.WriteLine(msg)

                    '   連結時のコンクリートのヤング係数
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.R_KEc(us), "#0.000", 11) & "     $連結時のコンクリートのヤング係数"
                    fw.WriteLine(msg)

                    '   連結時のクリープ係数
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.R_Crp(us), "#0.0", 11) & "     $連結時のクリープ係数"
                    fw.WriteLine(msg)

                    '   連結時の乾燥収縮度
                    '---------------------------------
                    msg = ValToStr(Blgdata.Jobuko.PC.PStress.R_Eps(us), "#0.00000", 11) & "     $連結時の乾燥収縮度"
                    ' R_Eps uses five decimals, the finest format in this group, and closes each
                    ' pass.
                    fw.WriteLine(msg)

                Next us

                '   偏心量
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.Hensn, "##0", 11) & "     $偏心量"
                ' From here the prestress values are single items written once, not per pass,
                ' starting with Hensn and D_Nsu as integers.
                fw.WriteLine(msg)

                '   打設経過年数
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.D_Nsu, "##0", 11) & "     $打設経過年数"
                fw.WriteLine(msg)

                '   プレストレス導入後のレラクセーション率
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.P_Rls, "0.000", 11) & "     $プレストレス導入後のレラクセーション率"
                ' P_Rls and P_KEc each take a labelled line with three decimals.
                fw.WriteLine(msg)

                '   プレストレス導入後のコンクリートのヤング係数
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.P_KEc, "##0.000", 11) & "     $プレストレス導入後のコンクリートのヤング係数"
                fw.WriteLine(msg)

                '   フックの法則と緊張応力度
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.T_Mss, "0.000", 11)
                ' T_Mss, PC_Mk and PC_IK are unlabelled three-decimal lines in that fixed order.
                fw.WriteLine(msg)

                '   緊張応力度
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.PC_Mk, "0.000", 11)
                fw.WriteLine(msg)

                '   緊張力
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.PC_IK, "#0.000", 11)
                fw.WriteLine(msg)

                '   プレストレス導入時期フラグ
                '   (0 - プレストレス導入時　材令=0　の時
                '     1 - 導入後10日たった時点の値)
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.T_SET, "0", 11)
                ' T_SET is an integer flag on an unlabelled line.
                fw.WriteLine(msg)

                '   クリープ係数の最終値
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.Z_Crp, "#0.0", 11) & "     $クリープ係数の最終値"
                ' The final creep coefficient uses one decimal and the final shrinkage uses five,
                ' the same formats as the per-pass R_Crp and R_Eps.
                fw.WriteLine(msg)

                '   乾燥収縮度の最終値
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.PStress.Z_Eps, "#0.00000", 11) & "     $乾燥収縮度の最終値"
                fw.WriteLine(msg)

                '   PC鋼材の応力－ひずみ曲線で使用する係数
                '---------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.Alph_p, "#0.00", 11) & ValToStr(Blgdata.Jobuko.PC.Beta_p, "#0.00", 11) & "       $PC鋼材の応力－ひずみ曲線で使用する係数"
                ' Alph_p and Beta_p share one line with two decimals each. The label here follows
                ' seven spaces instead of five.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   鉄筋ＬＤ用の設定
                '-----------------------------------------------------------
                For us = 0 To 1
                    ' Clone gives ChkBm new arrays. Later edits to the Bm reinforcement counts do
                    ' not reach this snapshot, which holds the values as they were saved.
                    ChkBm(us).Init()
                    ChkBm(us).TKDan = Blgdata.Jobuko.PC.Bm(us).TKDan.Clone
                    ' TKDN is cloned along with TKDan, so the saved layer counts and the rows they
                    ' cover stay matched in the snapshot.
                    ChkBm(us).TKDN = Blgdata.Jobuko.PC.Bm(us).TKDN.Clone
                Next us

                '-----------------------------------------------------------
                '地覆
                '-----------------------------------------------------------
                msg = "$地覆"
                ' Header for the curb and paving group.
                fw.WriteLine(msg)

                ' Pos is a single integer line that comes before the two curb lines.
                msg = ValToStr(Blgdata.Jobuko.PC.Pos, "0", 11)
                fw.WriteLine(msg)

                ' Two curb lines, pattern then width, for Tifuku(0) and Tifuku(1).
                For us = 0 To 1
                    msg = ValToStr(Blgdata.Jobuko.PC.Tifuku(us).Pattern, "0", 11) & ValToStr(Blgdata.Jobuko.PC.Tifuku(us).Haba, "##0.000", 11)
                    fw.WriteLine(msg)
                Next us

                '   地覆、舗装単位体積重量
                '-------------------------------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.T_Gnma, "#0.0", 11)
                ' Three single-value lines follow in order: T_Gnma and Hoso_Gnma with one decimal,
                ' then HosoAtsu with three.
                fw.WriteLine(msg)

                '   舗装単位体積重量
                '-------------------------------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.Hoso_Gnma, "#0.0", 11)
                fw.WriteLine(msg)

                '   舗装厚
                '-------------------------------------------------------
                msg = ValToStr(Blgdata.Jobuko.PC.HosoAtsu, "#0.000", 11)
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   その他設定
                '-----------------------------------------------------------
                msg = "$その他設定"
                ' Header for the option switches. Four lines follow, and the last holds two
                ' switches.
                fw.WriteLine(msg)
                msg = ValToStr(Blgdata.Kihon.sw_EKptn, "0", 11) & "     $影響線の使用方法"
                fw.WriteLine(msg)
                msg = ValToStr(Blgdata.Kihon.sw_TKptn, "0", 11) & "     $移動荷重の載荷方法"
                fw.WriteLine(msg)
                msg = ValToStr(Blgdata.Kihon.sw_jKptn, "0", 11) & "     $梁－上載荷重の計算"
                fw.WriteLine(msg)
                ' sw_GShgn and sw_GRptn share one line, sw_GShgn first.
                msg = ValToStr(Blgdata.Kihon.sw_GShgn, "0", 11) & ValToStr(Blgdata.Kihon.sw_GRptn, "0", 11) & "     $剛性係数に関する設定"
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   耐震照査　（表示桁数）
                '-----------------------------------------------------------
                msg = "$耐震照査"
                ' Header for the seismic-check tables. Under it come six section blocks, each with
                ' four sides.
                fw.WriteLine(msg)
                ' Six sections, each split into PC steel and deformed bars, and each of those into
                ' upper and lower sides. Every side writes its label, a count TDan, then TDan
                ' rows. For example, TDan = 3 gives 5 lines for that side.
                For i = 0 To 5
                    ' The integer is joined to the label, so sections are labelled 1 to 6 while
                    ' TKz is indexed 0 to 5.
                    msg = "$断面" & i + 1
                    ' With Option Strict Off, + binds tighter than &, so i + 1 is added before it
                    ' is joined to the label. i = 0 gives a label ending in 1.
                    fw.WriteLine(msg)
                    For j = 0 To 1
                        If j = 0 Then
                            msg = "$PC鋼材"
                        Else
                            msg = "$異形鉄筋"
                        End If
                        fw.WriteLine(msg)

                        For k = 0 To 1
                            If k = 0 Then
                                msg = "$上側"
                            Else
                                msg = "$下側"
                            End If

                            fw.WriteLine(msg)
                            ' TDan(j, k) is the count for this side and decides how many rows the
                            ' inner loop writes.
                            msg = ValToStr(Blgdata.Jobuko.PC.TKz(i).TDan(j, k), "0", 11)
                            fw.WriteLine(msg)

                            For x = 0 To Blgdata.Jobuko.PC.TKz(i).TDan(j, k) - 1
                                ' Each row holds two integers, Hnsu with "#0" then Pich with
                                ' "##0". For TDan(0, 0) = 2 the rows are x = 0 and x = 1.
                                msg = ValToStr(Blgdata.Jobuko.PC.TKz(i).Hnsu(j, k, x), "#0", 11) & ValToStr(Blgdata.Jobuko.PC.TKz(i).Pich(j, k, x), "##0", 11)
                                fw.WriteLine(msg)

                            Next x
                        Next k
                    Next j
                Next i

                '-----------------------------------------------------------
                '   土質条件 / Soil condition
                '-----------------------------------------------------------
                msg = "$土質条件"
                ' Header for the soil data. Pile blocks follow in the same parallel-outer order as
                ' the pile dimensions.
                fw.WriteLine(msg)
                For i = 1 To Blgdata.Kihon.KuiCount(0)
                    For us = 1 To Blgdata.Kihon.KuiCount(1)
                        ' Same per-pile label as in the pile-dimension section, so the two lists
                        ' can be matched pile by pile.
                        msg = "$杭　平" & ValToStr(i, "#0", 3) & "　直" & ValToStr(us, "#0", 3)
                        fw.WriteLine(msg)

                        '   土層分割数（本数が異なるように修正）
                        '---------------------------------
                        msg = ValToStr(KuiData2(i).KRow(us).Doso.Np, "#0", 11)
                        ' The layer count comes first, since each pile may have its own number of
                        ' layers.
                        fw.WriteLine(msg)

                        ' Np soil layers follow, indexed from 1, each written as eight lines in
                        ' this order. Np = 0 leaves only the count line.
                        For j = 1 To KuiData2(i).KRow(us).Doso.Np
                            '   土層標高
                            '---------------------------------
                            msg = ValToStr(KuiData2(i).KRow(us).Doso.Hyoko(j), "#0.000", 11) & "     $土層標高"
                            ' Level, cohesion, cohesion gradient and its reference level come
                            ' first in each layer, each with three decimals.
                            fw.WriteLine(msg)

                            '   粘着力
                            '---------------------------------
                            msg = ValToStr(KuiData2(i).KRow(us).Doso.C0(j), "#0.000", 11) & "     $粘着力"
                            fw.WriteLine(msg)

                            '   粘着勾配
                            '---------------------------------
                            msg = ValToStr(KuiData2(i).KRow(us).Doso.kz(j), "#0.000", 11) & "     $粘着勾配"
                            fw.WriteLine(msg)

                            '   粘着力基準高
                            '---------------------------------
                            msg = ValToStr(KuiData2(i).KRow(us).Doso.CKjun(j), "#0.000", 11) & "     $粘着力基準高"
                            fw.WriteLine(msg)


                            '   Kh値の計算方法
                            '---------------------------------
                            msg = ValToStr(KuiData2(i).KRow(us).Doso.khCal(j), "0", 11) & "     $Kh値の計算方法"
                            ' The Kh calculation switch is an integer. N0 on the next line has one
                            ' decimal.
                            fw.WriteLine(msg)

                            '   N値
                            '---------------------------------
                            msg = ValToStr(KuiData2(i).KRow(us).Doso.N0(j), "#0.0", 11) & "     $N値"
                            fw.WriteLine(msg)

                            '   地盤反力係数
                            '---------------------------------
                            msg = ValToStr(KuiData2(i).KRow(us).Doso.KH(j), "#####0.0", 21) & "     $地盤反力係数"
                            ' KH and E0 use "#####0.0" with 21 as ValToStr's third argument
                            ' instead of 11, unlike every other value line in the soil block.
                            fw.WriteLine(msg)

                            '   弾性係数
                            '---------------------------------
                            msg = ValToStr(KuiData2(i).KRow(us).Doso.E0(j), "#####0.0", 21) & "     $弾性係数"
                            fw.WriteLine(msg)

                        Next j

                    Next us
                Next i

                '-----------------------------------------------------------
                '   その他外力
                '-----------------------------------------------------------
                msg = "$その他外力"
                ' Header for the other external forces. Unit weight comes first with one decimal.
                fw.WriteLine(msg)
                msg = ValToStr(Blgdata.GPow.Wm, "#0.0", 11) & "     $単位体積重量"
                fw.WriteLine(msg)
                ' Hm is written with three decimals and no label.
                msg = ValToStr(Blgdata.GPow.Hm, "#0.000", 11)
                fw.WriteLine(msg)

                ' Kenin has its own line. Setgn and FKaju follow on one shared line, Setgn first.
                msg = ValToStr(Blgdata.GPow.Kenin, "#0.000", 11) & "     $牽引力"
                fw.WriteLine(msg)

                msg = ValToStr(Blgdata.GPow.Setgn, "#0.000", 11) & ValToStr(Blgdata.GPow.FKaju, "#0.000", 11) & "     $接岸力＆風荷重"
                fw.WriteLine(msg)

                ' Four names are written verbatim with no label, so each must fit on one line.
                For i = 0 To 3
                    fw.WriteLine(Blgdata.GPow.KT_Name(i))
                Next i

                '-----------------------------------------------------------
                '   影響線に関する設定
                '-----------------------------------------------------------
                msg = "$影響線"
                ' Header for the influence-line settings.
                fw.WriteLine(msg)
                ' Jo_Kju(0) and Jo_Kju(1) share one line, followed by two unlabelled switches,
                ' sw_yat then sw_ycl.
                msg = ValToStr(Blgdata.GPow.Jo_Kju(0), "#0.000", 11) & ValToStr(Blgdata.GPow.Jo_Kju(1), "#0.000", 11) & "     $上載荷重"
                fw.WriteLine(msg)
                msg = ValToStr(Blgdata.GPow.sw_yat, "0", 11) & ValToStr(Blgdata.GPow.sw_ycl, "0", 11)
                fw.WriteLine(msg)

                ' The uplift sub-header sits ahead of two count-then-values lists, yHH first and
                ' yHT second.
                msg = "$揚圧力（任意指定）"
                fw.WriteLine(msg)
                msg = ValToStr(Blgdata.GPow.yHH, "#0", 11)
                fw.WriteLine(msg)
                ' The count comes first, then yHH values indexed from 1. A count of 0 writes no
                ' value lines.
                For i = 1 To Blgdata.GPow.yHH
                    msg = ValToStr(Blgdata.GPow.PYhh(i), "#0.0", 11)
                    fw.WriteLine(msg)
                Next i
                ' Same count-then-values layout as the parallel uplift list, using yHT and PYht.
                msg = ValToStr(Blgdata.GPow.yHT, "#0", 11)
                fw.WriteLine(msg)
                For i = 1 To Blgdata.GPow.yHT
                    msg = ValToStr(Blgdata.GPow.PYht(i), "#0.0", 11)
                    fw.WriteLine(msg)
                Next i
                '   移動荷重
                '-----------------------------------------------------------
                msg = "$移動荷重"
                fw.WriteLine(msg)
                ' TKNum is the count of moving-load blocks, each indexed from 1 through CTK.
                msg = ValToStr(Blgdata.TKNum, "#0", 11) & "     $移動荷重数"
                fw.WriteLine(msg)
                ' Each moving load writes its name raw, with no label, followed by its settings.
                ' Rear and front wheels then each write two groups of a count plus that many
                ' position and load pairs.
                For CTK = 1 To Blgdata.TKNum
                    ' The load name is written raw on its own line, so a line break inside it
                    ' would shift the rest of the block.
                    fw.WriteLine(Blgdata.TK(CTK).Name)
                    ' sww is an unlabelled integer. Sers follows on its own labelled line.
                    msg = ValToStr(Blgdata.TK(CTK).sww, "0", 11)
                    fw.WriteLine(msg)
                    msg = ValToStr(Blgdata.TK(CTK).Sers, "0", 11) & "     $移動荷重種類"
                    fw.WriteLine(msg)
                    ' Ten values on one line in a fixed order: two TK_leng values, four switches
                    ' (KntJ, sw_CalB, sw_TKptnB, sw_EKptnB), then Sk_Ds_Et(0..1) and
                    ' Sk_Ds_Ek(0..1).
                    msg = ValToStr(Blgdata.TK(CTK).TK_leng(0), "#0.000", 11) & ValToStr(Blgdata.TK(CTK).TK_leng(1), "#0.000", 11) & ValToStr(Blgdata.TK(CTK).KntJ, "0", 11) & ValToStr(Blgdata.TK(CTK).sw_CalB, "0", 11) & ValToStr(Blgdata.TK(CTK).sw_TKptnB, "0", 11) & ValToStr(Blgdata.TK(CTK).sw_EKptnB, "0", 11) & ValToStr(Blgdata.TK(CTK).Sk_Ds_Et(0), "#0", 11) & ValToStr(Blgdata.TK(CTK).Sk_Ds_Et(1), "#0", 11) & ValToStr(Blgdata.TK(CTK).Sk_Ds_Ek(0), "#0", 11) & ValToStr(Blgdata.TK(CTK).Sk_Ds_Ek(1), "#0", 11)
                    fw.WriteLine(msg)

                    '   後輪
                    '------------
                    For i = 0 To 1
                        ' TKh(0) and then TKh(1) each write a count and then that many DDx/Dpp
                        ' pairs, indexed from 1. For example, Ns = 2 writes three lines for that
                        ' group.
                        msg = ValToStr(Blgdata.TK(CTK).TKh(i).Ns, "#0", 11) & "     $作用荷重数"
                        fw.WriteLine(msg)
                        For j = 1 To Blgdata.TK(CTK).TKh(i).Ns
                            msg = ValToStr(Blgdata.TK(CTK).TKh(i).DDx(j), "##0.000", 11) & ValToStr(Blgdata.TK(CTK).TKh(i).Dpp(j), "##0.000", 11)
                            fw.WriteLine(msg)
                        Next j
                    Next i
                    '   前輪
                    '------------
                    For i = 0 To 1
                        ' The front wheels use the same count-then-pairs layout as the rear
                        ' wheels, with TKp in place of TKh.
                        msg = ValToStr(Blgdata.TK(CTK).TKp(i).Ns, "#0", 11) & "     $作用荷重数"
                        fw.WriteLine(msg)
                        For j = 1 To Blgdata.TK(CTK).TKp(i).Ns
                            ' The first front-wheel group (i = 0) has every load zeroed in memory
                            ' as well as in the file, so whatever was entered there is lost after
                            ' a save. Group 1 is written as it stands.
                            If i = 0 Then Blgdata.TK(CTK).TKp(i).Dpp(j) = 0
                            ' For the first front-wheel group the load field is always 0 here,
                            ' because the line above has just cleared it. DDx is still written as
                            ' stored.
                            msg = ValToStr(Blgdata.TK(CTK).TKp(i).DDx(j), "##0.000", 11) & ValToStr(Blgdata.TK(CTK).TKp(i).Dpp(j), "##0.000", 11)
                            fw.WriteLine(msg)
                        Next j
                    Next i

                Next CTK

                '-----------------------------------------------------------
                '各隅角部に作用する断面力（限界状態）
                '-----------------------------------------------------------
                msg = "$支点部・支間部に作用する断面力"
                ' Header for the section forces. A parallel-direction block comes first, then a
                ' perpendicular one.
                fw.WriteLine(msg)
                '-----------------------------------------------------------
                '  法線平行方向
                '-----------------------------------------------------------
                msg = "$法線平行方向"
                fw.WriteLine(msg)

                '   杭毎のループ
                '--------------------------------------------------
                For i = 0 To Blgdata.Num(1) - 1

                    ' One column block per i from 0 to Num(1) - 1, with labels counting from 1.
                    ' With Num(0) = 3 a column writes 3 supports and 2 spans, each as label, M and
                    ' S lines: 15 lines.
                    msg = "$法線平行方向" & (i + 1).ToString & "列目"
                    fw.WriteLine(msg)

                    '   支点部Ｍ，Ｓ
                    '--------------------------------------------------------------------
                    For j = 1 To Blgdata.Num(0)
                        msg = "$支点部" & j.ToString
                        fw.WriteLine(msg)
                        ' msg is cleared so the M values start a fresh line and do not get
                        ' appended to the label text.
                        msg = ""
                        ' Each support or span writes two lines, M then S. Each line holds 8
                        ' values, the pairs (k, 0) and (k, 1) for k = 0 to 3, in that order.
                        For k = 0 To 3
                            msg = msg & ValToStr(Blgdata.DHH(i).KPHK(0).Dmn(j).M(k, 0), "##0.000", 11)
                            msg = msg & ValToStr(Blgdata.DHH(i).KPHK(0).Dmn(j).M(k, 1), "##0.000", 11)
                        Next k
                        fw.WriteLine(msg)
                        ' Cleared again before the S line, for the same reason.
                        msg = ""
                        For k = 0 To 3
                            msg = msg & ValToStr(Blgdata.DHH(i).KPHK(0).Dmn(j).S(k, 0), "##0.000", 11)
                            msg = msg & ValToStr(Blgdata.DHH(i).KPHK(0).Dmn(j).S(k, 1), "##0.000", 11)
                        Next k
                        fw.WriteLine(msg)
                    Next j

                    '   支間部Ｍ，Ｓ
                    '--------------------------------------------------------------------
                    For j = 1 To Blgdata.Num(0) - 1
                        ' There is one fewer span than supports. With Num(0) = 1 no span lines are
                        ' written, and with Num(0) = 0 neither supports nor spans are.
                        msg = "$支間部" & j.ToString
                        fw.WriteLine(msg)
                        msg = ""
                        For k = 0 To 3
                            msg = msg & ValToStr(Blgdata.DHH(i).KPHK(1).Dmn(j).M(k, 0), "##0.000", 11)
                            msg = msg & ValToStr(Blgdata.DHH(i).KPHK(1).Dmn(j).M(k, 1), "##0.000", 11)
                        Next k
                        fw.WriteLine(msg)
                        msg = ""
                        For k = 0 To 3
                            msg = msg & ValToStr(Blgdata.DHH(i).KPHK(1).Dmn(j).S(k, 0), "##0.000", 11)
                            msg = msg & ValToStr(Blgdata.DHH(i).KPHK(1).Dmn(j).S(k, 1), "##0.000", 11)
                        Next k
                        fw.WriteLine(msg)
                    Next j
                Next i

                '-----------------------------------------------------------
                '  法線直角方向
                '-----------------------------------------------------------
                msg = "$法線直角方向"
                fw.WriteLine(msg)

                '   杭毎のループ
                '--------------------------------------------------
                For i = 0 To Blgdata.Num(0) - 1

                    ' The perpendicular block mirrors the parallel one: it reads DHT instead of
                    ' DHH and swaps the roles of Num(0) and Num(1).
                    msg = "$法線直角方向" & (i + 1).ToString & "列目"
                    fw.WriteLine(msg)

                    '   支点部Ｍ，Ｓ
                    '--------------------------------------------------------------------
                    For j = 1 To Blgdata.Num(1)
                        msg = "$支点部" & j.ToString
                        fw.WriteLine(msg)
                        msg = ""
                        For k = 0 To 3
                            msg = msg & ValToStr(Blgdata.DHT(i).KPHK(0).Dmn(j).M(k, 0), "##0.000", 11)
                            msg = msg & ValToStr(Blgdata.DHT(i).KPHK(0).Dmn(j).M(k, 1), "##0.000", 11)
                        Next k
                        fw.WriteLine(msg)
                        msg = ""
                        For k = 0 To 3
                            msg = msg & ValToStr(Blgdata.DHT(i).KPHK(0).Dmn(j).S(k, 0), "##0.000", 11)
                            msg = msg & ValToStr(Blgdata.DHT(i).KPHK(0).Dmn(j).S(k, 1), "##0.000", 11)
                        Next k
                        fw.WriteLine(msg)
                    Next j

                    '   支間部Ｍ，Ｓ
                    '--------------------------------------------------------------------
                    For j = 1 To Blgdata.Num(1) - 1
                        msg = "$支間部" & j.ToString
                        fw.WriteLine(msg)
                        msg = ""
                        For k = 0 To 3
                            msg = msg & ValToStr(Blgdata.DHT(i).KPHK(1).Dmn(j).M(k, 0), "##0.000", 11)
                            msg = msg & ValToStr(Blgdata.DHT(i).KPHK(1).Dmn(j).M(k, 1), "##0.000", 11)
                        Next k
                        fw.WriteLine(msg)
                        msg = ""
                        For k = 0 To 3
                            msg = msg & ValToStr(Blgdata.DHT(i).KPHK(1).Dmn(j).S(k, 0), "##0.000", 11)
                            msg = msg & ValToStr(Blgdata.DHT(i).KPHK(1).Dmn(j).S(k, 1), "##0.000", 11)
                        Next k
                        fw.WriteLine(msg)
                    Next j
                Next i

                '
                '-----------------------------------------------------------
                '荷重の組み合わせ / Combination of loads
                '-----------------------------------------------------------
                msg = "$荷重の組み合わせ"
                ' Header for the load combinations. Parallel and perpendicular tables follow, each
                ' split into ultimate and serviceability.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '  法線平行方向
                '-----------------------------------------------------------
                msg = "$法線平行方向"
                fw.WriteLine(msg)

                '   終局限界状態 / Ultimate limit state
                '--------------------------------------------------
                msg = "$終局限界状態"
                fw.WriteLine(msg)
                ' The ultimate table is 7 rows by 16 flags and the serviceability table below is 4
                ' rows by 16. Their flags use 5 as ValToStr's third argument instead of 11.
                For i = 0 To 6
                    msg = ""
                    For j = 0 To 15
                        ' The 16 flags of row i are joined with no label. Each line is all flags,
                        ' so a reader relies on the fixed 16 columns.
                        msg = msg & ValToStr(Blgdata.KpHH.Kke(i, j), "0", 5)
                    Next j
                    fw.WriteLine(msg)
                Next i

                '   使用限界状態 / Serviceability limit state
                '--------------------------------------------------
                msg = "$使用限界状態"
                fw.WriteLine(msg)
                For i = 0 To 3
                    msg = ""
                    For j = 0 To 15
                        ' The serviceability rows are built the same way from Kss, 4 rows of 16
                        ' flags.
                        msg = msg & ValToStr(Blgdata.KpHH.Kss(i, j), "0", 5)
                    Next j
                    fw.WriteLine(msg)
                Next i

                '-----------------------------------------------------------
                '  法線直角方向
                '-----------------------------------------------------------
                msg = "$法線直角方向"
                fw.WriteLine(msg)

                '   終局限界状態 / Ultimate limit state
                '--------------------------------------------------
                msg = "$終局限界状態"
                fw.WriteLine(msg)
                For i = 0 To 6
                    msg = ""
                    For j = 0 To 15
                        ' The perpendicular ultimate table reads KpHT with the same 7 by 16 shape
                        ' as KpHH.
                        msg = msg & ValToStr(Blgdata.KpHT.Kke(i, j), "0", 5)
                    Next j
                    fw.WriteLine(msg)
                Next i

                '   使用限界状態 / Serviceability limit state
                '--------------------------------------------------
                msg = "$使用限界状態"
                fw.WriteLine(msg)
                For i = 0 To 3
                    msg = ""
                    For j = 0 To 15
                        ' The perpendicular serviceability rows from KpHT, 4 by 16, close the main
                        ' combination tables.
                        msg = msg & ValToStr(Blgdata.KpHT.Kss(i, j), "0", 5)
                    Next j
                    fw.WriteLine(msg)
                Next i

                '   荷重の組み合わせの退避
                chkHH.Init()
                ' Snapshots the load-combination tables as saved. Clone makes new arrays, so later
                ' edits to KpHH and KpHT leave chkHH and chkHT unchanged.
                chkHH.Kke = Blgdata.KpHH.Kke.Clone
                chkHH.Kss = Blgdata.KpHH.Kss.Clone
                ' Init runs before the clones are assigned, just as for chkHH, so the snapshot
                ' starts clean and then takes its arrays from the model.
                chkHT.Init()
                chkHT.Kke = Blgdata.KpHT.Kke.Clone
                chkHT.Kss = Blgdata.KpHT.Kss.Clone

                '-----------------------------------------------------------
                '   地盤反力係数の推定に用いる係数α 
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.alf(0), "#0.0", 11) & "     $地盤反力係数の推定に用いる係数α( N値→Kh値)"
                ' alf(0) and alf(1) take one line each, index 0 first, each with one decimal.
                fw.WriteLine(msg)
                msg = ValToStr(Blgdata.alf(1), "#0.0", 11) & "     $地盤反力係数の推定に用いる係数α(E0値→Kh値)"
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   照査方法＆鉄筋の下限値
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.sw_CAL_TKK, "0", 11) & ValToStr(Blgdata.Kihon.sw_min_TKK, "0", 11) & ValToStr(Blgdata.Kihon.sw_EDIT_HR, "0", 11) & "     $照査方法及び鉄筋の下限値"
                ' Three switches on one line in the order sw_CAL_TKK, sw_min_TKK, sw_EDIT_HR.
                fw.WriteLine(msg)

                'かぶりの設定
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.sw_Wlim, "0", 11) & "     かぶりの設定"
                ' sw_Wlim goes on its own line, ahead of the four Wlim values that follow.
                fw.WriteLine(msg)
                ' Written row by row: (0, 0), (0, 1), (1, 0), (1, 1).
                msg = ValToStr(Blgdata.Kihon.Wlim(0, 0), "#0.0000", 11) & ValToStr(Blgdata.Kihon.Wlim(0, 1), "#0.0000", 11) & ValToStr(Blgdata.Kihon.Wlim(1, 0), "#0.0000", 11) & ValToStr(Blgdata.Kihon.Wlim(1, 1), "#0.0000", 11)
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   プレストレスの使用限界状態に関する設定
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.EpF(0), "0.0000000", 11) & ValToStr(Blgdata.Kihon.EpF(1), "0.0000000", 11)
                ' EpF(0) and EpF(1) share one unlabelled line with seven decimals.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '   地震力（応答震度法）に関する設定値
                '-----------------------------------------------------------
                msg = ValToStr(Blgdata.Kihon.TKsg, "##0.000", 11) & ValToStr(Blgdata.Kihon.Ks_PC, "0.00", 11) & ValToStr(Blgdata.Kihon.Ks_NC, "0.00", 11) & ValToStr(Blgdata.Kihon.Ks_MC, "0.00", 11)
                ' TKsg with three decimals, then Ks_PC, Ks_NC and Ks_MC with two decimals, on one
                ' unlabelled line.
                fw.WriteLine(msg)

                '-----------------------------------------------------------
                '  荷重の組み合わせ－横桁
                '-----------------------------------------------------------
                msg = "$荷重の組み合わせ－横桁"
                ' Header for the crossbeam combinations.
                fw.WriteLine(msg)

                '   終局限界状態 / Ultimate limit state
                '--------------------------------------------------
                msg = "$終局限界状態"
                fw.WriteLine(msg)
                ' The crossbeam tables are 3 by 3 each and go back to 11 as ValToStr's third
                ' argument.
                For i = 0 To 2
                    msg = ValToStr(Blgdata.KYT.Kke(i, 0), "0", 11) & ValToStr(Blgdata.KYT.Kke(i, 1), "0", 11) & ValToStr(Blgdata.KYT.Kke(i, 2), "0", 11)
                    fw.WriteLine(msg)
                Next i

                '   使用限界状態 / Serviceability limit state
                '--------------------------------------------------
                msg = "$使用限界状態"
                fw.WriteLine(msg)
                For i = 0 To 2
                    ' The serviceability rows come from KYT.Kss, three values per line, rows 0 to
                    ' 2.
                    msg = ValToStr(Blgdata.KYT.Kss(i, 0), "0", 11) & ValToStr(Blgdata.KYT.Kss(i, 1), "0", 11) & ValToStr(Blgdata.KYT.Kss(i, 2), "0", 11)
                    fw.WriteLine(msg)
                Next i

                '-----------------------------------------------------------
                '杭の状態
                '-----------------------------------------------------------
                msg = "$杭の状態"
                ' Header for the pile states. A parallel count-then-states list follows, then a
                ' perpendicular one.
                fw.WriteLine(msg)

                ' The count is followed by pHH state lines indexed from 0. A count of 0 writes
                ' only the count line.
                msg = ValToStr(Blgdata.Jobuko.pHH, "#0", 11) & "     $法線平行方向"
                fw.WriteLine(msg)
                For i = 0 To Blgdata.Jobuko.pHH - 1
                    ' Each state is an integer on its own line.
                    msg = ValToStr(Blgdata.Jobuko.PJhh(i), "0", 11)
                    fw.WriteLine(msg)
                Next i

                ' The perpendicular list uses pHT and PJht with the same count-first, index-from-0
                ' layout.
                msg = ValToStr(Blgdata.Jobuko.pHT, "#0", 11) & "     $法線直角方向"
                fw.WriteLine(msg)
                For i = 0 To Blgdata.Jobuko.pHT - 1
                    msg = ValToStr(Blgdata.Jobuko.PJht(i), "0", 11)
                    fw.WriteLine(msg)
                Next i


                '---- 隣径間反力
                msg = "$隣径間反力"
                ' Header for the adjacent-span reactions, which are two fixed lines with no count.
                fw.WriteLine(msg)

                ' Two adjacent-span reaction lines, each with five values in a fixed order.
                For j = 0 To 1
                    msg = ValToStr(Blgdata.Jobuko.PC.Rin(j).Sykt, "##0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Rin(j).KTkn, "##0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Rin(j).Tfk1, "##0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Rin(j).Tfk2, "##0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Rin(j).Hoso, "##0.000", 11)
                    fw.WriteLine(msg)
                Next j

                ' Header for the PC steel of the selected hollow girder. It still reads the entry
                ' chosen by HoroNum near the top of the file.
                msg = "$ホロー桁(PC鋼材)"
                fw.WriteLine(msg)
                ' This PC steel list is indexed from 0 to Np - 1, unlike most lists in this file,
                ' which run from 1 to Np. Np = 0 leaves only the count line.
                msg = ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).Np, "#0", 11)
                fw.WriteLine(msg)
                For i = 0 To Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).Np - 1
                    ' Four values per strand, Kei, Aps, X and Y, each with two decimals.
                    msg = ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PCK(i).Kei, "##0.00", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PCK(i).Aps, "##0.00", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PCK(i).X, "##0.00", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PCK(i).Y, "##0.00", 11)
                    fw.WriteLine(msg)
                Next i

                msg = "$受梁作用荷重"
                ' No count line is written here. The number of rows is the Ukehari.Np written in
                ' the supporting-beam block much earlier, so Np = 3 means three SKj lines here.
                fw.WriteLine(msg)
                For i = 1 To Blgdata.Jobuko.PC.Ukehari.Np
                    ' Each row holds SKj(0), SKj(1) and SKj(2) of Dn(i), with three decimals.
                    msg = ValToStr(Blgdata.Jobuko.PC.Ukehari.Dn(i).SKj(0), "##0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Ukehari.Dn(i).SKj(1), "##0.000", 11) &
                        ValToStr(Blgdata.Jobuko.PC.Ukehari.Dn(i).SKj(2), "##0.000", 11)
                    fw.WriteLine(msg)
                Next i

                '   鉄筋ＬＤ用設定の退避&クリア
                chkKYT.Init()
                ' The crossbeam combinations are snapshotted only after their rows have been
                ' written.
                chkKYT.Kke = Blgdata.KYT.Kke.Clone
                ' With Kss cloned as well, chkKYT holds both crossbeam tables exactly as written
                ' to the file.
                chkKYT.Kss = Blgdata.KYT.Kss.Clone

                '-----------------------------------------------------------
                '   閉じるシーケンス
                '-----------------------------------------------------------
                fw.Close()
            End Using

            '-----------------------------------------------------
            '   カタログデータ退避
            '-----------------------------------------------------
            Call Copy_KuiData()

            '   新規ファイルに限って実施：ファイル名の取得＆report.datの保存
            '---------------------------------------------------------
            If SW = 0 Then
                ' The lines below use PCJ_FPath and PCJ_FTitle after this call, to build the
                ' window title and the results-file arguments.
                Call GetFilePath(FileName, PCJ_FPath, PCJ_FTitle)
                ' Left(title, Len - 4) keeps all but the last four characters. For a 10-character
                ' title it keeps the first 6, which drops a three-letter extension and its dot.
                frmMain.Text = "PC横桟橋上部工 - " & VB.Left(PCJ_FTitle, VB.Len(PCJ_FTitle) - 4)
                ' The trimmed title is kept in PCJ_TKTL and the folder in PCJ_TKFD. Both are then
                ' passed to Chk_And_Save_Rslt_File.
                PCJ_TKTL = VB.Left(PCJ_FTitle, VB.Len(PCJ_FTitle) - 4)
                ' The order matters here. Chk_And_Save_Rslt_File receives PCJ_PrvTL and PCJ_PrvFD
                ' while they still hold the previous save's values, and only after that call are
                ' they overwritten with the current ones.
                PCJ_TKFD = PCJ_FPath
                '   report.datの作成/上書き：保存されているデータだけが有効データ
                '--------------------------------------------------------
                Call Chk_And_Save_Rslt_File(PCJ_PrvTL, PCJ_PrvFD, PCJ_TKTL, PCJ_TKFD)

                '   report.datヘの書き込みの履歴の残し，次回書き込みチェック用
                '--------------------------------------------------------
                PCJ_PrvTL = VB.Left(PCJ_FTitle, VB.Len(PCJ_FTitle) - 4)
                ' After this, the next first-save call sees this file as the previous one.
                PCJ_PrvFD = PCJ_FPath

                '   最後に保存した時点のFileステート退避
                '--------------------------------------------------------
                FState.Dirty = 0
                ' Both dirty markers are cleared only when SW = 0. A save with any other SW leaves
                ' them as they were.
                Dirty_state = 0

            End If

        Catch ex As Exception
            i = 0
            ' The message shows the file name and the exception text. The exception is not
            ' rethrown, so the sub returns normally once the box is closed.
            VB.MsgBox("ファイルの保存に失敗しました。" & Environment.NewLine & FileName & Environment.NewLine & ex.Message, VB.MsgBoxStyle.Critical)

        End Try
    End Sub
End Module
End Namespace
