' Loads a pier project from a Shift-JIS text file that is read strictly line by line, each numeric
' field taken from a fixed-width column and parsed with Val, into the shared Blgdata structure,
' the KuiData2 pile grid and the T_Pos, Y_Pos, ChkKuiCount and ChkBm globals. Many lines are read
' only to be skipped, so the sequence of ReadLine calls is the file layout: adding or dropping one
' shifts every later field. The version number on the first line decides whether per-pile blocks
' exist for every grid cell or for one row or column only; for older files those values are then
' spread across the grid after the file is closed. Once everything is read, the window title is
' set, the dirty flags are cleared, and Copy_KuiData then Reset_PIR_Data are called, in that
' order.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Namespace JBK_PC
Partial Module FILE_IO

    Sub OpenFileAs_pir(ByVal FileName As String) ' - ファイルからプロジェクトを開く

        ' File version, taken with Val from the first line; compared with 11000 and 11303 to
        ' decide which optional sections and which pile layout the file holds.
        Dim Ver As Single
        Dim i As Integer
        Dim buf As String
        ' Three factors read only when the shape flag parsed into kp is nonzero; their product
        ' becomes Jishin.
        Dim dumdata(2) As Double
        Dim str As String
        Dim k As Integer
        Dim j As Integer
        ' Scratch value: receives fields that are read and thrown away, and the shape flag that
        ' picks how Jishin is stored.
        Dim kp As Integer
        ' Count of data lines that follow inside a skipped GPow group.
        Dim kt As Integer


        ' Any exception, including a missing or unreadable file, is reported with a message.
        ' Whatever fields were read before the failure stay in Blgdata. Reading past the end of
        ' the file does not throw: ReadLine returns Nothing, and the fields taken from it become
        ' 0.
        Try

            ' Shift-JIS decoding matters because the name line and any text lines are Japanese;
            ' the numeric columns parse the same either way.
            Using fs As StreamReader = New StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))

                '---------------------
                'データファイル読み込
                buf = fs.ReadLine()
                ' Val takes the leading number and ignores trailing text, so "11303  xyz" gives
                ' 11303 and a non-numeric line gives 0, which selects the oldest layout in every
                ' version test below.
                Ver = Val(buf) '       Version & _
                ' The project name is held back and assigned to G_Name only after the structure
                ' type passes the check.
                str = fs.ReadLine()

                ' Numeric fields sit in 11-character columns: Mid(buf, 1, 11) is the first, and
                ' starts 12, 23 and 34 give the second to fourth; only two Doso fields further
                ' down use a 15-character width.
                buf = fs.ReadLine()
                ' When a file is rejected, S_Syurui, the project name and all other data stay as
                ' they were. Leaving through Exit Sub still disposes the reader.
                If Val(Mid(buf, 1, 11)) <> 0 Then
                    MsgBox("RC桟橋には対応しておりません", MsgBoxStyle.Critical, "データエラー")

                    fs.Close()
                    Exit Sub
                End If
                ' Because any nonzero type was rejected just above, S_Syurui can only be set to 0
                ' here, so the later tests of S_Syurui = 0 depend on UkehariPos alone.
                Blgdata.Kihon.S_Syurui = Val(Mid(buf, 1, 11)) '        S_Syurui
                Blgdata.G_Name = str
                ' Four lines carry nothing this loader uses; they still have to be consumed so
                ' S_Hoko is read from the right line.
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.Kihon.S_Hoko = Val(Mid(buf, 1, 11)) '        S_Hoko
                buf = fs.ReadLine()
                Blgdata.Kihon.Fck_u = Val(Mid(buf, 1, 11)) '        Fck_u
                ' The file holds one strength value, used for both Fck_u and Fck_s.
                Blgdata.Kihon.Fck_s = Blgdata.Kihon.Fck_u
                ' Ddmax is reset rather than read; the line consumed just above is not stored.
                Blgdata.Kihon.Ddmax = 0 '        Ddmax & _
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                ' Three blocks of 8, 4 and 6 lines, each preceded by a single line, are skipped
                ' unread.
                For i = 0 To 7
                    buf = fs.ReadLine()
                Next i
                buf = fs.ReadLine()
                For i = 0 To 3
                    buf = fs.ReadLine()
                Next i
                buf = fs.ReadLine()
                For i = 0 To 5
                    buf = fs.ReadLine()
                Next i
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.Kihon.B_Length = Val(Mid(buf, 1, 11)) '        B_Length
                buf = fs.ReadLine()
                Blgdata.Kihon.B_Width = Val(Mid(buf, 1, 11)) '        B_Width
                buf = fs.ReadLine()
                Blgdata.Kihon.Jobu_Up = Val(Mid(buf, 1, 11)) '        Jobu_up
                buf = fs.ReadLine()
                Blgdata.Kihon.Jobu_Dw = Val(Mid(buf, 1, 11)) '        Jobu_Dw
                buf = fs.ReadLine()
                ' W_Width is forced to 0, and the line read just before it is discarded.
                Blgdata.Kihon.W_Width = 0 '        W_Width
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.Kihon.W_JA(0) = Val(Mid(buf, 1, 11)) '        W_JA(0)
                buf = fs.ReadLine()
                Blgdata.Kihon.W_JA(1) = Val(Mid(buf, 1, 11)) '        W_JA(1)
                buf = fs.ReadLine()
                Blgdata.Kihon.F_Suishin = Val(Mid(buf, 1, 11)) '        F_Suishin
                buf = fs.ReadLine()
                Blgdata.Kihon.B_Suishin = Val(Mid(buf, 1, 11)) '        B_Suishin
                buf = fs.ReadLine()
                Blgdata.Kihon.KobaiPos(0) = Val(Mid(buf, 1, 11)) '        Kobaipos(0)
                buf = fs.ReadLine()
                Blgdata.Kihon.KobaiPos(1) = Val(Mid(buf, 1, 11)) '        Kobaipos(1)
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                ' The two pile counts size every pile array below and set how many lines many
                ' later loops consume, so a wrong count misaligns the rest of the file.
                Blgdata.Kihon.KuiCount(0) = Val(Mid(buf, 1, 11)) '        KuiCount(0)
                buf = fs.ReadLine()
                Blgdata.Kihon.KuiCount(1) = Val(Mid(buf, 1, 11)) '        KuiCount(1)

                ' Loaded counts are copied into ChkKuiCount alongside Blgdata.
                ChkKuiCount(0) = Blgdata.Kihon.KuiCount(0)
                ChkKuiCount(1) = Blgdata.Kihon.KuiCount(1)

                ' ReDim without Preserve discards the old contents and gives bounds of count+1, so
                ' indices 1 to count+1 read below fit; e.g. KuiCount(0) = 3 gives T_Kui and T_Pos
                ' indices 0 to 4.
                ReDim Blgdata.Kihon.T_Kui(Blgdata.Kihon.KuiCount(0) + 1)
                ReDim Blgdata.Kihon.Y_Kui(Blgdata.Kihon.KuiCount(1) + 1)
                ReDim T_Pos(Blgdata.Kihon.KuiCount(0) + 1)
                ReDim Y_Pos(Blgdata.Kihon.KuiCount(1) + 1)


                'SaveFlgCheck
                SAVEDATA = True

                ' KuiData2 gets indices 0 to KuiCount(0), each KRow 0 to KuiCount(1); index 0 is
                ' where the single-row and single-column pile layouts of older files are stored.
                ReDim Preserve KuiData2(Blgdata.Kihon.KuiCount(0))

                For i = 0 To Blgdata.Kihon.KuiCount(0)
                    ReDim Preserve KuiData2(i).KRow(Blgdata.Kihon.KuiCount(1))

                    For j = 0 To Blgdata.Kihon.KuiCount(1)
                        ' Each cell is passed to Set_Pile_Array before any of its fields are
                        ' filled from the file.
                        Set_Pile_Array(KuiData2(i).KRow(j))
                    Next j
                Next i

                'SaveFlgCheck
                SAVEDATA = True

                ' Positions are read only when the count is above 0; then count+1 lines fill
                ' indices 1 to count+1, e.g. KuiCount(0) = 2 reads three lines into T_Kui(1..3). A
                ' count of 0 consumes no lines here, and T_Kui(0) is never read from the file.
                buf = fs.ReadLine()
                If Blgdata.Kihon.KuiCount(0) > 0 Then
                    ' Position 0 is fixed at 0, and T_Pos mirrors T_Kui for the read indices.
                    T_Pos(0) = 0
                    For i = 1 To Blgdata.Kihon.KuiCount(0) + 1
                        buf = fs.ReadLine()
                        Blgdata.Kihon.T_Kui(i) = Val(Mid(buf, 1, 11)) '        T_Kui(i)
                        T_Pos(i) = Blgdata.Kihon.T_Kui(i)
                    Next i
                End If
                buf = fs.ReadLine()
                If Blgdata.Kihon.KuiCount(1) > 0 Then
                    Y_Pos(0) = 0
                    For i = 1 To Blgdata.Kihon.KuiCount(1) + 1
                        buf = fs.ReadLine()
                        Blgdata.Kihon.Y_Kui(i) = Val(Mid(buf, 1, 11)) '            Y_Kui(i)
                        Y_Pos(i) = Blgdata.Kihon.Y_Kui(i)

                    Next i
                End If
                buf = fs.ReadLine()
                Blgdata.Kihon.UkehariPos = Val(Mid(buf, 1, 11)) '        UkehariPos
                buf = fs.ReadLine()
                Blgdata.Kihon.Keta = Val(Mid(buf, 1, 11)) '        Keta
                buf = fs.ReadLine()
                Blgdata.Kihon.HoH = Val(Mid(buf, 1, 11)) '        Ho_H
                ' The second and third columns of this line are read into kp and discarded; only
                ' the first and fourth are kept.
                kp = Val(Mid(buf, 12, 11)) '               kp & _
                kp = Val(Mid(buf, 23, 11)) '               kp & _
                Blgdata.Num(1) = Val(Mid(buf, 34, 11)) '    Hum(1)
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.Kihon.HoT = Val(Mid(buf, 1, 11)) '        Ho_T
                ' Same four-column layout as the line above: the middle two columns are dropped
                ' and the fourth goes to Num(0).
                kp = Val(Mid(buf, 12, 11)) '               kp & _
                kp = Val(Mid(buf, 23, 11)) '               kp & _
                Blgdata.Num(0) = Val(Mid(buf, 34, 11)) '    Hum(0)
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.Kihon.Denki_Ritsu = Val(Mid(buf, 1, 11)) '        Denki_Ritsu
                buf = fs.ReadLine()
                Blgdata.Kihon.Taiyo_Nensu = Val(Mid(buf, 1, 11)) '        Taiyo_Nensu
                buf = fs.ReadLine()
                Blgdata.Kihon.Denki_Nensu = Val(Mid(buf, 1, 11)) '        Denki_Nensu

                ' Header line before the Fsk blocks.
                buf = fs.ReadLine()


                ' One Fsk block per column j, stored only in row 0 of KuiData2: a leading line, a
                ' line with Np, then Np lines of four columns each; e.g. Np = 2 consumes four
                ' lines for that j. Nothing here resizes the Fsk arrays, so indices up to Np must
                ' already exist.
                For j = 1 To Blgdata.Kihon.KuiCount(1)
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    KuiData2(0).KRow(j).Fsk.Np = Val(Mid(buf, 1, 11)) 'Fsk.np
                    For k = 1 To KuiData2(0).KRow(j).Fsk.Np
                        buf = fs.ReadLine()
                        KuiData2(0).KRow(j).Fsk.LvHe(k) = Val(Mid(buf, 1, 11)) 'Fsk.LvHe(k)
                        KuiData2(0).KRow(j).Fsk.DVal(k) = Val(Mid(buf, 12, 11)) 'Fsk.DVal(k)
                        KuiData2(0).KRow(j).Fsk.Bosk(k) = Val(Mid(buf, 23, 11)) 'Fsk.Bosk(k)
                        KuiData2(0).KRow(j).Fsk.LvSW(k) = Val(Mid(buf, 34, 11)) 'Fsk.LvSW(k)
                        ' A first column of 99909 is turned into LvSW = 1 with LvHe = 0, replacing
                        ' whatever the fourth column held.
                        If KuiData2(0).KRow(j).Fsk.LvHe(k) = 99909 Then
                            KuiData2(0).KRow(j).Fsk.LvSW(k) = 1
                            KuiData2(0).KRow(j).Fsk.LvHe(k) = 0
                        End If


                    Next k
                Next j
                buf = fs.ReadLine()
                Blgdata.Kihon.Bunbo = Val(Mid(buf, 1, 11)) '        Bunbo
                buf = fs.ReadLine()
                ' A zero flag means one line giving Jishin directly; any other value means three
                ' lines whose product is stored, e.g. 0.2, 1.0 and 0.8 give 0.16. The two cases
                ' consume one and three lines respectively.
                kp = Val(Mid(buf, 1, 11)) '            Keijyou
                If kp = 0 Then
                    buf = fs.ReadLine()
                    Blgdata.Kihon.Jishin = Val(Mid(buf, 1, 11)) '            Jishin
                Else
                    buf = fs.ReadLine()
                    dumdata(0) = Val(Mid(buf, 1, 11)) '                DumData(0)
                    buf = fs.ReadLine()
                    dumdata(1) = Val(Mid(buf, 1, 11)) '                Dumdata(1)
                    buf = fs.ReadLine()
                    dumdata(2) = Val(Mid(buf, 1, 11)) '                Dumdata(2)
                    Blgdata.Kihon.Jishin = dumdata(0) * dumdata(1) * dumdata(2)
                End If
                buf = fs.ReadLine()
                ' Seven values fill a(0) to a(6) from consecutive lines, after one skipped line.
                For i = 0 To 6
                    buf = fs.ReadLine()
                    Blgdata.Jobuko.PC.Ukehari.a(i) = Val(Mid(buf, 1, 11)) '            .A(i)
                Next i

                buf = fs.ReadLine()
                ' Np and UkeDan share one line. Dn is then resized to Np, keeping existing
                ' entries, and entries 1 to Np are each reset with Init(0) before a and b are set;
                ' Dn(0) is left as it was, and Np = 0 reads no entries.
                Blgdata.Jobuko.PC.Ukehari.Np = Val(Mid(buf, 1, 11)) '        .Np
                Blgdata.Jobuko.PC.UkeDan = Val(Mid(buf, 12, 11)) '        UkeDan
                ReDim Preserve Blgdata.Jobuko.PC.Ukehari.Dn(Blgdata.Jobuko.PC.Ukehari.Np)
                For i = 1 To Blgdata.Jobuko.PC.Ukehari.Np
                    buf = fs.ReadLine()
                    Blgdata.Jobuko.PC.Ukehari.Dn(i).Init(0)
                    Blgdata.Jobuko.PC.Ukehari.Dn(i).a = Val(Mid(buf, 1, 11)) '                .Dn(i).A
                    Blgdata.Jobuko.PC.Ukehari.Dn(i).b = Val(Mid(buf, 12, 11)) '                .Dn(i).B
                Next i
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.U_Gnma = Val(Mid(buf, 1, 11)) '        U_Gnma
                ' Both TKDan values of Bm(0) are reset to 0 rather than read.
                Blgdata.Jobuko.PC.Bm(0).TKDan(0) = 0 '        Bm(0).TKDan(0)
                Blgdata.Jobuko.PC.Bm(0).TKDan(1) = 0 '        Bm(0).TKDan(1)
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.HoroNum = Val(Mid(buf, 1, 11)) '        Horonum
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.H_Gnma = Val(Mid(buf, 1, 11)) '        H_Gnma
                Blgdata.Jobuko.PC.WM_Hba = Val(Mid(buf, 12, 11)) '        WM_Hba
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.HDanse = Val(Mid(buf, 1, 11)) '        HDanse
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.HoroCnt = Val(Mid(buf, 1, 11)) '        HoroCnt
                buf = fs.ReadLine()
                ' Horo is resized to HNum keeping existing entries; each entry 1 to HNum is reset
                ' with Init(0) and then consumes nine lines, the first of which is skipped.
                Blgdata.HNum = Val(Mid(buf, 1, 11)) '        HNum
                ReDim Preserve Blgdata.Horo(Blgdata.HNum)

                For i = 1 To Blgdata.HNum
                    Blgdata.Horo(i).Init(0)
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    Blgdata.Horo(i).GL = Val(Mid(buf, 1, 11)) '            GL
                    buf = fs.ReadLine()
                    Blgdata.Horo(i).SL = Val(Mid(buf, 1, 11)) '            SL
                    buf = fs.ReadLine()
                    Blgdata.Horo(i).KS = Val(Mid(buf, 1, 11)) '            KS
                    buf = fs.ReadLine()
                    Blgdata.Horo(i).L(0) = Val(Mid(buf, 1, 11)) '            L(0)
                    buf = fs.ReadLine()
                    Blgdata.Horo(i).L(1) = Val(Mid(buf, 1, 11)) '            L(1)
                    buf = fs.ReadLine()
                    Blgdata.Horo(i).P(0) = Val(Mid(buf, 1, 11)) '            P(0)
                    buf = fs.ReadLine()
                    Blgdata.Horo(i).P(1) = Val(Mid(buf, 1, 11)) '            P(1)
                    buf = fs.ReadLine()
                    Blgdata.Horo(i).Q(0) = Val(Mid(buf, 1, 11)) '            Q(0)
                    Blgdata.Horo(i).Q(1) = Val(Mid(buf, 12, 11)) '            Q(1)
                    ' Ny is derived from SL: SL = 12 gives 3 and SL = 9.5 gives 2, the boundary 10
                    ' itself giving 3.
                    If Blgdata.Horo(i).SL >= 10 Then
                        Blgdata.Horo(i).Ny = 3
                    Else
                        Blgdata.Horo(i).Ny = 2
                    End If
                    ' p1 and p2 are reset to 0 for every loaded entry.
                    Blgdata.Horo(i).p1 = 0
                    Blgdata.Horo(i).p2 = 0
                Next i
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.K_Gnma = Val(Mid(buf, 1, 11)) '        K_Gnma
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.KDanse = Val(Mid(buf, 1, 11)) '        Kdanse
                ' TKDan of Bm(1) is zeroed as Bm(0)'s was, and both ChkBm entries are
                ' reinitialised and zeroed to match.
                Blgdata.Jobuko.PC.Bm(1).TKDan(0) = 0 '        Bm(1).TKDan(0)
                Blgdata.Jobuko.PC.Bm(1).TKDan(1) = 0 '        Bm(1).TKDan(1)
                For i = 0 To 1
                    Call ChkBm(i).Init()
                    ChkBm(i).TKDan(0) = 0
                    ChkBm(i).TKDan(1) = 0
                Next i

                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.Pos = Val(Mid(buf, 1, 11)) '        Pos
                ' Each of the two Tifuku entries takes three lines: one skipped, then Haba, then
                ' Pattern.
                For i = 0 To 1 '        Tifuku(i).Haba
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    Blgdata.Jobuko.PC.Tifuku(i).Haba = Val(Mid(buf, 1, 11))
                    buf = fs.ReadLine() '        Tifuku(i).Pattern
                    Blgdata.Jobuko.PC.Tifuku(i).Pattern = Val(Mid(buf, 1, 11))
                Next i
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.HosoAtsu = Val(Mid(buf, 1, 11)) '        HosoAtsu
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.T_Gnma = Val(Mid(buf, 1, 11)) '        Tgnma
                buf = fs.ReadLine()
                Blgdata.Jobuko.PC.Hoso_Gnma = Val(Mid(buf, 1, 11)) '        hoso_gnma '/////////////////////////////////////////////////
                ' Six lines are skipped; the seventh holds KuiTop in its first column and KuiUme
                ' in its second.
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.KuiSun.KuiTop = Val(Mid(buf, 1, 11)) '        KuiSun.KuiTop
                Blgdata.KuiSun.KuiUme = Val(Mid(buf, 12, 11)) '        KuiSun.KuiUme
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.KuiSun.Jiju = Val(Mid(buf, 1, 11)) '        KuiSun.Jiju

                ' Pile blocks have three layouts: files at version 11303 or later give one block
                ' per cell (i, j) from 1; older files give one block per column j in row 0 when
                ' UkehariPos is 1, or one per row i in column 0 when it is 0. For an older file
                ' with any other UkehariPos no pile lines are read here.
                If Ver >= 11303 Then

                    For i = 1 To Blgdata.Kihon.KuiCount(0)
                        For j = 1 To Blgdata.Kihon.KuiCount(1)

                            ' Each block is 18 lines, with the kept fields at fixed offsets; a
                            ' positive Ktlog adds three more lines, e.g. Ktlog = 1 makes the block
                            ' 21 lines.
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.kui(0) = Val(Mid(buf, 1, 11)) '        KuiSun.kui(0)
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.kui(1) = Val(Mid(buf, 1, 11)) '        KuiSun.kui(1)
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.length = Val(Mid(buf, 1, 11)) '        KuiSun.length
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.Keisya = Val(Mid(buf, 1, 11)) '        KuiSun.Keisya
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.Kuikei = Val(Mid(buf, 1, 11)) '        KuiSun.Kuikei
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.Atsusa(0) = Val(Mid(buf, 1, 11)) '        KuiSun.Atsusa(0)
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.Atsusa(1) = Val(Mid(buf, 1, 11)) '        KuiSun.Atsusa(1)
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.HenkaPos = Val(Mid(buf, 1, 11)) '        KuiSun.HenkaPos
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Kui.Ktlog = Val(Mid(buf, 1, 11)) '        KuiSun.ktlog
                            ' The three extra lines that follow a positive Ktlog are consumed but
                            ' not stored.
                            If KuiData2(i).KRow(j).Kui.Ktlog > 0 Then
                                buf = fs.ReadLine()
                                buf = fs.ReadLine()
                                buf = fs.ReadLine()
                            End If

                        Next
                    Next

                ElseIf Blgdata.Kihon.S_Syurui = 0 And Blgdata.Kihon.UkehariPos = 1 Then


                    ' Older layout, one block per column: data goes to row 0 and is copied into
                    ' every row after the file is closed.
                    i = 0
                    For j = 1 To Blgdata.Kihon.KuiCount(1)
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.kui(0) = Val(Mid(buf, 1, 11)) '        KuiSun.kui(0)
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.kui(1) = Val(Mid(buf, 1, 11)) '        KuiSun.kui(1)
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.length = Val(Mid(buf, 1, 11)) '        KuiSun.length
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Keisya = Val(Mid(buf, 1, 11)) '        KuiSun.Keisya
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Kuikei = Val(Mid(buf, 1, 11)) '        KuiSun.Kuikei
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Atsusa(0) = Val(Mid(buf, 1, 11)) '        KuiSun.Atsusa(0)
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Atsusa(1) = Val(Mid(buf, 1, 11)) '        KuiSun.Atsusa(1)
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.HenkaPos = Val(Mid(buf, 1, 11)) '        KuiSun.HenkaPos
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Ktlog = Val(Mid(buf, 1, 11)) '        KuiSun.ktlog
                        If KuiData2(i).KRow(j).Kui.Ktlog > 0 Then
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                        End If
                    Next j

                ElseIf Blgdata.Kihon.S_Syurui = 0 And Blgdata.Kihon.UkehariPos = 0 Then


                    ' Older layout, one block per row: data goes to column 0 and is copied across
                    ' every column after the file is closed.
                    j = 0

                    For i = 1 To Blgdata.Kihon.KuiCount(0)

                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.kui(0) = Val(Mid(buf, 1, 11)) '        KuiSun.kui(0)
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.kui(1) = Val(Mid(buf, 1, 11)) '        KuiSun.kui(1)
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.length = Val(Mid(buf, 1, 11)) '        KuiSun.length
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Keisya = Val(Mid(buf, 1, 11)) '        KuiSun.Keisya
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Kuikei = Val(Mid(buf, 1, 11)) '        KuiSun.Kuikei
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Atsusa(0) = Val(Mid(buf, 1, 11)) '        KuiSun.Atsusa(0)
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Atsusa(1) = Val(Mid(buf, 1, 11)) '        KuiSun.Atsusa(1)
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.HenkaPos = Val(Mid(buf, 1, 11)) '        KuiSun.HenkaPos
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Kui.Ktlog = Val(Mid(buf, 1, 11)) '        KuiSun.ktlog
                        If KuiData2(i).KRow(j).Kui.Ktlog > 0 Then
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                        End If
                    Next i


                End If

                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                ' SekoHoHo and KuiBne share this line; SekoHoHo then sets the size of each
                ' pile-name block below.
                Blgdata.SekoHoHo = Val(Mid(buf, 1, 11)) '        SekoHoHo
                Blgdata.KuiSun.KuiBne = Val(Mid(buf, 12, 11)) '        KuiSun.KuiBne
                buf = fs.ReadLine()
                buf = fs.ReadLine()

                ' Pile-name blocks follow the same three layouts as the pile blocks and are read
                ' only to be skipped. Each is a name line plus 3 lines for SekoHoHo 0 or 3, 5 for
                ' 1 and 2 for 2; any other value reads the name line alone. E.g. a 2 by 3 grid in
                ' the new layout with SekoHoHo = 1 consumes 6 blocks of 6 lines, 36 lines.
                If Ver >= 11303 Then


                    For i = 1 To Blgdata.Kihon.KuiCount(0)
                        For j = 1 To Blgdata.Kihon.KuiCount(1)
                            buf = fs.ReadLine() '        KuiSun.Kuimei

                            If Blgdata.SekoHoHo = 0 Or Blgdata.SekoHoHo = 3 Then

                                buf = fs.ReadLine()
                                buf = fs.ReadLine()
                                buf = fs.ReadLine()

                            ElseIf Blgdata.SekoHoHo = 1 Then

                                buf = fs.ReadLine()
                                buf = fs.ReadLine()
                                buf = fs.ReadLine()
                                buf = fs.ReadLine()
                                buf = fs.ReadLine()

                            ElseIf Blgdata.SekoHoHo = 2 Then

                                buf = fs.ReadLine()
                                buf = fs.ReadLine()

                            End If
                        Next
                    Next

                ElseIf Blgdata.Kihon.S_Syurui = 0 And Blgdata.Kihon.UkehariPos = 1 Then

                    For j = 1 To Blgdata.Kihon.KuiCount(1)
                        buf = fs.ReadLine() '        KuiSun.Kuimei
                        If Blgdata.SekoHoHo = 0 Or Blgdata.SekoHoHo = 3 Then

                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()

                        ElseIf Blgdata.SekoHoHo = 1 Then

                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()

                        ElseIf Blgdata.SekoHoHo = 2 Then

                            buf = fs.ReadLine()
                            buf = fs.ReadLine()

                        End If
                    Next j

                ElseIf Blgdata.Kihon.S_Syurui = 0 And Blgdata.Kihon.UkehariPos = 0 Then


                    For i = 1 To Blgdata.Kihon.KuiCount(0)
                        buf = fs.ReadLine() '        KuiSun.Kuimei
                        If Blgdata.SekoHoHo = 0 Or Blgdata.SekoHoHo = 3 Then

                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()


                        ElseIf Blgdata.SekoHoHo = 1 Then

                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()

                        ElseIf Blgdata.SekoHoHo = 2 Then

                            buf = fs.ReadLine()
                            buf = fs.ReadLine()

                        End If

                    Next i


                End If

                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.alf(0) = Val(Mid(buf, 1, 11)) '        alf(0)
                buf = fs.ReadLine()
                Blgdata.alf(1) = Val(Mid(buf, 1, 11)) '        alf(1)
                ' Soil layers are read for every cell (i, j) from 1 regardless of version: a
                ' leading line, the Np line, one skipped line, then nine lines per layer. Nothing
                ' here resizes the Doso arrays, so indices up to Np must already exist.
                For i = 1 To Blgdata.Kihon.KuiCount(0)
                    For j = 1 To Blgdata.Kihon.KuiCount(1)
                        buf = fs.ReadLine()
                        buf = fs.ReadLine()
                        KuiData2(i).KRow(j).Doso.Np = Val(Mid(buf, 1, 11)) '        Doso.Np
                        buf = fs.ReadLine()
                        For k = 1 To KuiData2(i).KRow(j).Doso.Np
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Doso.Hyoko(k) = Val(Mid(buf, 1, 11)) '        Doso.Hyoko(k)
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Doso.C0(k) = Val(Mid(buf, 1, 11)) '        Doso.C0(k)
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Doso.kz(k) = Val(Mid(buf, 1, 11)) '        Doso.kz(k)
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Doso.CKjun(k) = Val(Mid(buf, 1, 11)) '        Doso.Ckjun(k)
                            buf = fs.ReadLine()
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Doso.khCal(k) = Val(Mid(buf, 1, 11)) '        Doso.khCal(k)
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Doso.N0(k) = Val(Mid(buf, 1, 11)) '        Doso.N0(k)
                            buf = fs.ReadLine()
                            ' KH and E0 are taken from a 15-character column, unlike the
                            ' 11-character fields around them.
                            KuiData2(i).KRow(j).Doso.KH(k) = Val(Mid(buf, 1, 15)) '        Doso.KH(k)
                            buf = fs.ReadLine()
                            KuiData2(i).KRow(j).Doso.E0(k) = Val(Mid(buf, 1, 15)) '        Doso.E0(k)

                        Next k
                    Next j
                Next i
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.GPow.Wm = Val(Mid(buf, 1, 11)) '        GPow.Wm
                buf = fs.ReadLine()
                Blgdata.GPow.Hm = Val(Mid(buf, 1, 11)) '        GPow.Hm
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                Blgdata.GPow.Kenin = Val(Mid(buf, 1, 11)) '        GPow.Kenin
                buf = fs.ReadLine()
                Blgdata.GPow.Setgn = Val(Mid(buf, 1, 11)) '        GPow.Setgn
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                ' Six GPow groups are skipped: each is five lines, the last carrying a count kt,
                ' followed by kt data lines, e.g. kt = 3 makes the group eight lines.
                For j = 0 To 5
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    kt = Val(Mid(buf, 1, 11)) '    kt
                    For k = 1 To kt
                        buf = fs.ReadLine() 'data
                    Next k
                Next j
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                ' After seven more skipped lines, four more groups of the same shape are skipped.
                For j = 6 To 9
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    buf = fs.ReadLine()
                    kt = Val(Mid(buf, 1, 11)) '    kt
                    For k = 1 To kt
                        buf = fs.ReadLine() 'data
                    Next k
                Next j
                ' Files at version 11000 or later carry a header and one line per pile along the
                ' direction picked by S_Hoko: KuiCount(0) lines when S_Hoko is nonzero,
                ' KuiCount(1) lines when it is 0. All of them are skipped.
                If Ver >= 11000 Then
                    buf = fs.ReadLine()
                    If Blgdata.Kihon.S_Hoko <> 0 Then
                        For i = 1 To Blgdata.Kihon.KuiCount(0)
                            buf = fs.ReadLine() '        GPow.py0i
                        Next i
                    Else
                        For j = 1 To Blgdata.Kihon.KuiCount(1)
                            buf = fs.ReadLine() '        GPow.py0i
                        Next j
                    End If
                End If
                buf = fs.ReadLine()
                buf = fs.ReadLine()
                ' PYhh is resized to yHH keeping existing entries, and entries 1 to yHH are read
                ' one per line; PYhh(0) is not touched, and yHH = 0 reads nothing more.
                Blgdata.GPow.yHH = Val(Mid(buf, 1, 11)) '        GPow.yhh
                ReDim Preserve Blgdata.GPow.PYhh(Blgdata.GPow.yHH)
                For j = 1 To Blgdata.GPow.yHH
                    buf = fs.ReadLine() '        GPow.PYhh(i)
                    Blgdata.GPow.PYhh(j) = Val(Mid(buf, 1, 11))
                Next j
                buf = fs.ReadLine()
                ' Same pattern as PYhh: yHT entries fill PYht(1..yHT), one per line.
                Blgdata.GPow.yHT = Val(Mid(buf, 1, 11)) '        GPow.yHT
                ReDim Preserve Blgdata.GPow.PYht(Blgdata.GPow.yHT)
                For j = 1 To Blgdata.GPow.yHT
                    buf = fs.ReadLine() '        GPow.PYht(i)
                    Blgdata.GPow.PYht(j) = Val(Mid(buf, 1, 11))
                Next j

                ' The reader is closed before the pile data is post-processed; the End Using
                ' disposes it again, which a closed StreamReader allows.
                fs.Close()

                ' For older files, the single row or column read earlier is spread across the
                ' grid: with UkehariPos 1, row 0 of column j is copied into every row i of that
                ' column; with UkehariPos 0, column 0 of row i is copied into every column j of
                ' that row. E.g. a 2 by 3 grid with UkehariPos 1 reads three blocks and fills six
                ' cells. Only the listed Kui fields are copied, and row 0 and column 0 keep their
                ' own values.
                If Ver < 11303 Then
                    If Blgdata.Kihon.S_Syurui = 0 And Blgdata.Kihon.UkehariPos = 1 Then

                        For i = 1 To Blgdata.Kihon.KuiCount(0)
                            For j = 1 To Blgdata.Kihon.KuiCount(1)
                                KuiData2(i).KRow(j).Kui.kui(0) = KuiData2(0).KRow(j).Kui.kui(0)
                                KuiData2(i).KRow(j).Kui.kui(1) = KuiData2(0).KRow(j).Kui.kui(1)
                                KuiData2(i).KRow(j).Kui.length = KuiData2(0).KRow(j).Kui.length
                                KuiData2(i).KRow(j).Kui.Keisya = KuiData2(0).KRow(j).Kui.Keisya
                                KuiData2(i).KRow(j).Kui.Kuikei = KuiData2(0).KRow(j).Kui.Kuikei
                                KuiData2(i).KRow(j).Kui.Atsusa(0) = KuiData2(0).KRow(j).Kui.Atsusa(0)
                                KuiData2(i).KRow(j).Kui.Atsusa(1) = KuiData2(0).KRow(j).Kui.Atsusa(1)
                                KuiData2(i).KRow(j).Kui.HenkaPos = KuiData2(0).KRow(j).Kui.HenkaPos
                                KuiData2(i).KRow(j).Kui.Ktlog = KuiData2(0).KRow(j).Kui.Ktlog
                            Next j
                        Next i

                    ElseIf Blgdata.Kihon.S_Syurui = 0 And Blgdata.Kihon.UkehariPos = 0 Then

                        For i = 1 To Blgdata.Kihon.KuiCount(0)
                            For j = 1 To Blgdata.Kihon.KuiCount(1)
                                KuiData2(i).KRow(j).Kui.kui(0) = KuiData2(i).KRow(0).Kui.kui(0)
                                KuiData2(i).KRow(j).Kui.kui(1) = KuiData2(i).KRow(0).Kui.kui(1)
                                KuiData2(i).KRow(j).Kui.length = KuiData2(i).KRow(0).Kui.length
                                KuiData2(i).KRow(j).Kui.Keisya = KuiData2(i).KRow(0).Kui.Keisya
                                KuiData2(i).KRow(j).Kui.Kuikei = KuiData2(i).KRow(0).Kui.Kuikei
                                KuiData2(i).KRow(j).Kui.Atsusa(0) = KuiData2(i).KRow(0).Kui.Atsusa(0)
                                KuiData2(i).KRow(j).Kui.Atsusa(1) = KuiData2(i).KRow(0).Kui.Atsusa(1)
                                KuiData2(i).KRow(j).Kui.HenkaPos = KuiData2(i).KRow(0).Kui.HenkaPos
                                KuiData2(i).KRow(j).Kui.Ktlog = KuiData2(i).KRow(0).Kui.Ktlog
                            Next j
                        Next i
                    End If
                End If

                ' The title is PCJ_FTitle with its last four characters removed, e.g. "Pier1.pir"
                ' becomes "Pier1"; it does not come from FileName. A title shorter than four
                ' characters makes Left throw, which the Catch reports after all data has already
                ' been loaded.
                frmMain.Text = "PC横桟橋上部工 - " & Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                ' The same shortened title is kept in PCJ_TKTL, and the folder comes from
                ' PCJ_FPath rather than FileName, so both globals must already describe this file
                ' when the method is called.
                PCJ_TKTL = Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                PCJ_TKFD = PCJ_FPath

                '   初期化大事！
                FState.Dirty = 0
                ' Both dirty flags are cleared only after every field is assigned, so the freshly
                ' loaded project counts as unmodified.
                Dirty_state = 0

                ' These two calls run only when the whole file was read without an exception, and
                ' only after KuiData2 has been fully filled and expanded across the grid.
                Copy_KuiData()

                Reset_PIR_Data()

            End Using

        Catch ex As Exception
            'オープンエラー
            MsgBox("ファイルを開けませんでした" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "データエラー")
        End Try

    End Sub

End Module
End Namespace
