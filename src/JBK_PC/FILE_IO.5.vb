' Loads a Shift-JIS, fixed-width text data file line by line into the shared Blgdata structure,
' the KuiData2 grid and several module-level arrays and values. The single routine walks the file
' in one strict order: a version line, general settings, the counts KuiCount and their spacings,
' one block per KuiData2 entry, KuiSun values, the Jobuko.PC and Horo data, and finally GPow. Many
' lines are read only to move past them, and several section lengths depend on counts read just
' before them. Numbers sit in 11-character columns parsed with Val, so a blank or non-numeric
' field becomes 0. Only after a complete read does it update the main window title, clear the
' dirty flags and call Copy_KuiData and Reset_PIR_Data.
Option Strict Off
Option Explicit On

Imports System.IO
Imports VB = Microsoft.VisualBasic

Namespace JBK_PC
Partial Module FILE_IO
	
    ''' <summary>
    ''' Reads FileName in one forward pass with no seeking. Each field's position depends on every
    ''' line and count before it (KuiCount, Np, c, t1, HNum, yHH, yHT), so changing the layout of
    ''' one section shifts every later field. The two early Returns leave the window title and dirty
    ''' flags as they were, although fields assigned before the Return already hold new values.
    ''' </summary>
    Public Sub OpenFileAs_pr3(ByVal FileName As String)
        ' This flag is 0 only while the StreamReader is being opened, so the catch can tell a file
        ' that cannot be opened apart from a failure during parsing.
        Dim CheckFile1 As Integer = 0

        Try
            ' The file is decoded as Shift-JIS, so G_Name and other text come back correctly only
            ' if the file was written in that encoding. Using disposes the reader on every exit,
            ' including the early Returns and any exception.
            Using PORT As New StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
                Dim text As String
                Dim n As Integer
                Dim m As Integer
                Dim c As Integer
                Dim i As Integer
                ' From here on, any exception is reported by the catch as a read failure,
                ' because this flag is no longer 0.
                CheckFile1 = 1
                ' The first line holds the writer's version. Val reads its leading number, so
                ' "3.2" gives 3.2, and a blank line gives 0.
                text = PORT.ReadLine()
                CHK_SYS_VER = Val(text)
                ' A file from a newer version is refused before any Blgdata field is assigned;
                ' only CHK_SYS_VER has changed at this point.
                If (SysVer.SYS_VER_NUM < CHK_SYS_VER) Then
                    MsgBox("開こうとしているファイルは" & (Chr(13)) & "現在使用しているシステムのバージョンよりも新しいバージョンで作成されたものです。" & (Chr(13)) & "本システムを最新版にしてから開いて下さい", MsgBoxStyle.Critical, "ファイルエラー")
                    PORT.Close()
                    Return
                End If
                text = PORT.ReadLine
                ' G_Name takes the whole line as text and is not split into columns.
                Blgdata.G_Name = text
                text = PORT.ReadLine
                ' With NROW = 3 the outer loop runs 4 times, and each pass skips 1 + 7 lines, so
                ' 32 lines are passed over.
                Const NROW As Integer = 3
                For n = 0 To NROW
                    text = PORT.ReadLine
                    For m = 0 To 6
                        text = PORT.ReadLine
                    Next
                Next

                For n = 0 To 2
                    text = PORT.ReadLine
                Next
                text = PORT.ReadLine
                ' Fields are 11 characters wide. Column k (counting from 0) starts at character 1
                ' + k*11, so Mid(text, 1, 11) is the first column and Mid(text, 12, 11) the
                ' second.
                Blgdata.Kihon.S_Syurui = Val(VB.Mid(text, 1, 11))
                ' Only S_Syurui = 0 is accepted. Any other value ends the load here, after G_Name
                ' and S_Syurui have already been overwritten.
                If (Blgdata.Kihon.S_Syurui <> 0) Then
                    MsgBox("RC桟橋には対応しておりません", MsgBoxStyle.Critical, "データエラー")
                    PORT.Close()
                    Return
                End If
                Blgdata.Kihon.UkehariPos = Val(VB.Mid(text, 12, 11))

                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                ' Of these five reads only the fifth line is kept; it carries Fck_u, Fyk and Fuk
                ' in its first three columns.
                text = PORT.ReadLine
                '設計条件
                Blgdata.Kihon.Fck_u = Val(VB.Mid(text, 1, 11))
                ' Fck_s is set equal to Fck_u and Ddmax is set to 0, because neither value is read
                ' from the file.
                Blgdata.Kihon.Fck_s = Blgdata.Kihon.Fck_u
                Blgdata.Kihon.Ddmax = 0.0#
                Blgdata.Kihon.Fyk = Val(VB.Mid(text, 12, 11))
                Blgdata.Kihon.Fuk = Val(VB.Mid(text, 23, 11))

                text = PORT.ReadLine
                For n = 0 To 3
                Next

                text = PORT.ReadLine
                For n = 0 To 3
                Next

                text = PORT.ReadLine
                Blgdata.Kihon.Eck = Val(VB.Mid(text, 1, 11))
                ' One value from the second column fills both EpF entries, and the third column
                ' fills all four Wlim entries.
                Blgdata.Kihon.EpF(0) = Val(VB.Mid(text, 12, 11))
                Blgdata.Kihon.EpF(1) = Val(VB.Mid(text, 12, 11))
                Blgdata.Kihon.Wlim(0, 0) = Val(VB.Mid(text, 23, 11))
                Blgdata.Kihon.Wlim(0, 1) = Val(VB.Mid(text, 23, 11))
                Blgdata.Kihon.Wlim(1, 0) = Val(VB.Mid(text, 23, 11))
                Blgdata.Kihon.Wlim(1, 1) = Val(VB.Mid(text, 23, 11))

                'ガンマ
                For n = 0 To 1
                    ' GanmaM gets two lines of two columns each, and its third entry copies the
                    ' first. For example, a line with 1.3 and 1.1 gives (n,0) = 1.3, (n,1) = 1.1
                    ' and (n,2) = 1.3.
                    text = PORT.ReadLine
                    For m = 0 To 1
                        Blgdata.Kihon.GanmaM(n, m) = Val(VB.Mid(text, 1 + m * 11, 11))
                    Next m
                    Blgdata.Kihon.GanmaM(n, 2) = Blgdata.Kihon.GanmaM(n, 0)
                Next

                'ガンマ
                For n = 0 To 8
                    text = PORT.ReadLine
                    For m = 0 To 2
                        Blgdata.Kihon.GanmaF(n, m) = Val(VB.Mid(text, 1 + m * 11, 11))
                    Next m
                    Blgdata.Kihon.GanmaF(n, 2) = Blgdata.Kihon.GanmaF(n, 0)
                Next

                ' All five GanmaI values share one line, in columns starting at characters 1, 12,
                ' 23, 34 and 45. Index 5 is then copied from index 0.
                text = PORT.ReadLine
                For n = 0 To 4
                    Blgdata.Kihon.GanmaI(n) = Val(VB.Mid(text, 1 + n * 11, 11))
                Next
                Blgdata.Kihon.GanmaI(5) = Blgdata.Kihon.GanmaI(0)

                ' GanmaB takes two lines of three columns each, and no entries are copied.
                For n = 0 To 1
                    text = PORT.ReadLine
                    For m = 0 To 2
                        Blgdata.Kihon.GanmaB(n, m) = Val(VB.Mid(text, 1 + m * 11, 11))
                    Next
                Next

                text = PORT.ReadLine
                For n = 0 To 3
                    text = PORT.ReadLine
                Next

                text = PORT.ReadLine
                For n = 0 To 6
                    text = PORT.ReadLine
                    For m = 0 To 3
                    Next
                Next

                text = PORT.ReadLine
                ' From here each scalar sits alone in the first column of its own line, read in
                ' this fixed order.
                text = PORT.ReadLine
                Blgdata.Kihon.B_Length = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine

                Blgdata.Kihon.B_Width = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.Jobu_Up = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.Jobu_Dw = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.W_Width = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.W_Cnd = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.W_JA(0) = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.W_JA(1) = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.F_Suishin = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.B_Suishin = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.KobaiPos(0) = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.KobaiPos(1) = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.KuiCount(0) = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.Kihon.KuiCount(1) = Val(VB.Mid(text, 1, 11))
                ' ReDim without Preserve clears T_Kui and Y_Kui. Each gets KuiCount+2 slots
                ' because the spacing reads below fill indices 1 to KuiCount+1. For example,
                ' KuiCount(0) = 3 gives indices 0..4 and reads four lines.
                ReDim Blgdata.Kihon.T_Kui(Blgdata.Kihon.KuiCount(0) + 1)
                ReDim Blgdata.Kihon.Y_Kui(Blgdata.Kihon.KuiCount(1) + 1)

                ' T_Pos and Y_Pos use the same bounds as T_Kui and Y_Kui. Index 0 is set to 0
                ' before the spacings are copied in.
                ReDim T_Pos(Blgdata.Kihon.KuiCount(0) + 1)
                ReDim Y_Pos(Blgdata.Kihon.KuiCount(1) + 1)
                SAVEDATA = True
                For n = 0 To 1
                    Kui_P(n) = Blgdata.Kihon.KuiCount(n)
                Next
                ' KuiData2 gets rows 0..KuiCount(0), and each row gets entries 0..KuiCount(1).
                ' Every entry in that range goes through Set_Pile_Array before any field is read
                ' into it.
                ReDim Preserve KuiData2(Blgdata.Kihon.KuiCount(0) + 0)
                For m = 0 To Blgdata.Kihon.KuiCount(0)
                    ReDim Preserve KuiData2(m).KRow(Blgdata.Kihon.KuiCount(1) + 0)
                    For n = 0 To Blgdata.Kihon.KuiCount(1)
                        Set_Pile_Array(KuiData2(m).KRow(n))
                    Next n
                Next m

                text = PORT.ReadLine
                ' T_Pos(0) is the origin. The next KuiCount(0)+1 lines each give one value, stored
                ' at the same index in both T_Kui and T_Pos. When the count is 0, no value lines
                ' are read.
                T_Pos(0) = 0.0#
                If (Blgdata.Kihon.KuiCount(0) > 0) Then
                    For n = 1 To Blgdata.Kihon.KuiCount(0) + 1
                        text = PORT.ReadLine
                        Blgdata.Kihon.T_Kui(n) = Val(VB.Mid(text, 1, 11))
                        T_Pos(n) = Blgdata.Kihon.T_Kui(n)
                    Next
                Else
                    If (CheckFile1 = 0) Then
                        text = PORT.ReadLine
                    End If
                End If
                text = PORT.ReadLine
                ' This mirrors the T_Pos reading: Y_Pos(0) is 0, and the next KuiCount(1)+1 lines
                ' go to Y_Kui and Y_Pos.
                Y_Pos(0) = 0.0#
                If (Blgdata.Kihon.KuiCount(1) > 0) Then
                    For n = 1 To Blgdata.Kihon.KuiCount(1) + 1
                        text = PORT.ReadLine
                        Blgdata.Kihon.Y_Kui(n) = Val(VB.Mid(text, 1, 11))
                        Y_Pos(n) = Blgdata.Kihon.Y_Kui(n)
                    Next
                Else
                    If (CheckFile1 = 0) Then
                        text = PORT.ReadLine
                    End If
                End If

                text = PORT.ReadLine
                Blgdata.Kihon.Keta = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                For n = 0 To 3
                Next
                text = PORT.ReadLine
                For c = 0 To 1
                    text = PORT.ReadLine
                    text = PORT.ReadLine
                    ' Denki_Ritsu, Taiyo_Nensu and Denki_Nensu each come from the first column of
                    ' their own line, after one heading line.
                    Blgdata.Kihon.Denki_Ritsu = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    Blgdata.Kihon.Taiyo_Nensu = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    Blgdata.Kihon.Denki_Nensu = Val(VB.Mid(text, 1, 11))

                    For m = 1 To Blgdata.Kihon.KuiCount(0)
                        For i = 1 To Blgdata.Kihon.KuiCount(1)
                            text = PORT.ReadLine
                            ' Np sets how many lines follow, each with four columns starting at
                            ' characters 1, 12, 23 and 34. Np = 0 reads no further lines. The Fsk
                            ' arrays are not resized here, so they must already hold index Np.
                            text = PORT.ReadLine
                            KuiData2(0).KRow(i).Fsk.Np = Val(VB.Mid(text, 1, 11))
                            For n = 1 To KuiData2(0).KRow(i).Fsk.Np
                                text = PORT.ReadLine
                                KuiData2(0).KRow(i).Fsk.LvHe(n) = Val(VB.Mid(text, 1, 11))
                                KuiData2(0).KRow(i).Fsk.DVal(n) = Val(VB.Mid(text, 12, 11))
                                KuiData2(0).KRow(i).Fsk.Bosk(n) = Val(VB.Mid(text, 23, 11))
                                KuiData2(0).KRow(i).Fsk.LvSW(n) = Val(VB.Mid(text, 34, 11))
                            Next
                        Next
                    Next
                Next

                text = PORT.ReadLine
                ' This is one block per entry, for m = 1..KuiCount(0) and i = 1..KuiCount(1);
                ' index 0 in either dimension is not filled here. The block's length depends on
                ' three counts read inside it, so a wrong count shifts every later read.
                For m = 1 To Blgdata.Kihon.KuiCount(0)
                    For i = 1 To Blgdata.Kihon.KuiCount(1)
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.kui(0) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.kui(1) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.length = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.Keisya = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.Kuikei = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.Atsusa(0) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.Atsusa(1) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.HenkaPos = Val(VB.Mid(text, 1, 11))
                        Dim teigen As Integer
                        ' teigen and c come from the second and third columns of the HenkaPos
                        ' line. The c lines that follow are skipped, and both values decide how
                        ' many lines the Ktlog branch below reads.
                        teigen = Val(VB.Mid(text, 12, 11))      '杭頭補強区間
                        c = Val(VB.Mid(text, 23, 11)) '杭頭補強区間数
                        For n = 0 To c - 1
                            text = PORT.ReadLine
                        Next
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.Teigen = Val(VB.Left(text, 11))
                        ' A Teigen of 0, which is also what a blank field gives, is replaced by
                        ' 100.
                        If (KuiData2(m).KRow(i).Kui.Teigen = 0) Then
                            KuiData2(m).KRow(i).Kui.Teigen = 100.0#
                        End If
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.Ktlog = Val(VB.Mid(text, 1, 11))
                        ' When Ktlog > 0 the block has two more lines, then one line if teigen is
                        ' 0, or otherwise c lines. For example, teigen = 2 and c = 3 reads 2 + 3
                        ' lines.
                        If (KuiData2(m).KRow(i).Kui.Ktlog > 0) Then
                            text = PORT.ReadLine
                            text = PORT.ReadLine
                            If (teigen = 0) Then
                                text = PORT.ReadLine
                            Else
                                For n = 0 To c - 1
                                    text = PORT.ReadLine
                                Next
                            End If
                        End If

                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        ' c is reused for a new count; its earlier value is no longer needed once
                        ' the Ktlog branch is done.
                        c = Val(VB.Mid(text, 1, 11))
                        For n = 0 To c - 1
                            text = PORT.ReadLine
                        Next
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.sw_JCl = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        KuiData2(m).KRow(i).Kui.P_Jiju = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        For n = 0 To 1
                            text = PORT.ReadLine
                        Next
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        For n = 0 To 1
                            text = PORT.ReadLine
                        Next
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        For n = 0 To 2
                            ' The Seko arrays are read from three successive lines: three columns
                            ' for p, five for q and two for r.
                            KuiData2(m).KRow(i).Seko.p(n) = Val(VB.Mid(text, 1 + n * 11, 11))
                        Next
                        text = PORT.ReadLine
                        For n = 0 To 4
                            KuiData2(m).KRow(i).Seko.q(n) = Val(VB.Mid(text, 1 + n * 11, 11))
                        Next
                        text = PORT.ReadLine
                        For n = 0 To 1
                            KuiData2(m).KRow(i).Seko.r(n) = Val(VB.Mid(text, 1 + n * 11, 11))
                        Next
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        ' Doso.Np sets how many layers follow, filled from index 1, with nine
                        ' lines per layer. KH and E0 take 21 characters from column 1, so values
                        ' longer than 11 characters are kept whole.
                        KuiData2(m).KRow(i).Doso.Np = Val(VB.Mid(text, 1, 11))
                        For n = 1 To KuiData2(m).KRow(i).Doso.Np
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.Hyoko(n) = Val(VB.Mid(text, 1, 11))
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.C0(n) = Val(VB.Mid(text, 1, 11))
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.kz(n) = Val(VB.Mid(text, 1, 11))
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.CKjun(n) = Val(VB.Mid(text, 1, 11))
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.SijiSW(n) = Val(VB.Mid(text, 1, 11))
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.khCal(n) = Val(VB.Mid(text, 1, 11))
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.N0(n) = Val(VB.Mid(text, 1, 11))
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.KH(n) = Val(VB.Mid(text, 1, 21))
                            text = PORT.ReadLine
                            KuiData2(m).KRow(i).Doso.E0(n) = Val(VB.Mid(text, 1, 21))
                        Next
                    Next
                Next

                text = PORT.ReadLine
                Blgdata.KuiSun.KuiUme = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                ' KuiTop is read from the second column of its line, unlike the values around it.
                Blgdata.KuiSun.KuiTop = Val(VB.Mid(text, 12, 11))
                text = PORT.ReadLine
                Blgdata.KuiSun.KuiCut = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.KuiSun.KuiBne = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                ' Bunbo, alf(0) and alf(1) share one line, in the first three columns.
                Blgdata.Kihon.Bunbo = Val(VB.Mid(text, 1, 11))
                Blgdata.alf(0) = Val(VB.Mid(text, 12, 11))
                Blgdata.alf(1) = Val(VB.Mid(text, 23, 11))
                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                Blgdata.Kihon.Jishin = Val(VB.Mid(text, 1, 11))
                For c = 0 To 2
                    text = PORT.ReadLine
                Next
                ' Two passes of four lines each. Only the first pass stores values: HoH and Num(1)
                ' from its first line, HoT and Num(0) from its third. The second pass only moves
                ' past its lines.
                For c = 0 To 1
                    text = PORT.ReadLine
                    If (c = 0) Then
                        Blgdata.Kihon.HoH = Val(VB.Mid(text, 1, 11))
                        i = Val(VB.Mid(text, 12, 11))
                        i = Val(VB.Mid(text, 23, 11))
                        Blgdata.Num(1) = Val(VB.Mid(text, 34, 11))
                    End If
                    text = PORT.ReadLine
                    text = PORT.ReadLine
                    If (c = 0) Then
                        Blgdata.Kihon.HoT = Val(VB.Mid(text, 1, 11))
                        i = Val(VB.Mid(text, 12, 11))
                        i = Val(VB.Mid(text, 23, 11))
                        Blgdata.Num(0) = Val(VB.Mid(text, 34, 11))
                    End If
                    text = PORT.ReadLine
                Next

                If Blgdata.Kihon.S_Syurui = 0 Then
                    text = PORT.ReadLine
                    text = PORT.ReadLine
                    For i = 0 To 6
                        text = PORT.ReadLine
                        Blgdata.Jobuko.PC.Ukehari.a(i) = Val(VB.Mid(text, 1, 11))
                    Next i
                    text = PORT.ReadLine
                    Dim t1 As Integer
                    ' t1 is a count of lines that are skipped without being parsed.
                    t1 = Val(VB.Mid(text, 1, 11))
                    For i = 0 To t1 - 1
                        text = PORT.ReadLine
                    Next i

                    text = PORT.ReadLine
                    ' Ukehari.Np sizes Dn to Np+1 entries. Entries 1..Np are each reset with
                    ' Init(0) before a and b are read from the first two columns.
                    Blgdata.Jobuko.PC.Ukehari.Np = Val(VB.Mid(text, 1, 11))
                    Blgdata.Jobuko.PC.UkeDan = Val(VB.Mid(text, 12, 11))
                    ReDim Preserve Blgdata.Jobuko.PC.Ukehari.Dn(Blgdata.Jobuko.PC.Ukehari.Np)
                    For i = 1 To Blgdata.Jobuko.PC.Ukehari.Np
                        text = PORT.ReadLine
                        Blgdata.Jobuko.PC.Ukehari.Dn(i).Init(0)
                        Blgdata.Jobuko.PC.Ukehari.Dn(i).a = Val(VB.Mid(text, 1, 11))
                        Blgdata.Jobuko.PC.Ukehari.Dn(i).b = Val(VB.Mid(text, 12, 11))
                    Next i

                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.U_Gnma = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    text = PORT.ReadLine
                    Blgdata.HoroNum = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    text = PORT.ReadLine
                    text = PORT.ReadLine
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.H_Gnma = Val(VB.Mid(text, 1, 11))
                    Blgdata.Jobuko.PC.WM_Hba = Val(VB.Mid(text, 12, 11))
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.HDanse = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.HoroCnt = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    ' HNum sizes Horo to HNum+1 entries. Each entry 1..HNum is reset with Init(0)
                    ' and then filled from ten lines.
                    Blgdata.HNum = Val(VB.Mid(text, 1, 11))
                    ReDim Preserve Blgdata.Horo(Blgdata.HNum)
                    For i = 1 To Blgdata.HNum
                        Blgdata.Horo(i).Init(0)
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        Blgdata.Horo(i).GL = Val(VB.Mid(text, 1, 11))
                        Blgdata.Horo(i).Ny = Val(VB.Mid(text, 12, 11))
                        Blgdata.Horo(i).p1 = Val(VB.Mid(text, 23, 11))
                        Blgdata.Horo(i).p2 = Val(VB.Mid(text, 34, 11))
                        text = PORT.ReadLine
                        Blgdata.Horo(i).SL = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        Blgdata.Horo(i).KS = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        Blgdata.Horo(i).L(0) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        Blgdata.Horo(i).L(1) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        Blgdata.Horo(i).P(0) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        Blgdata.Horo(i).P(1) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        Blgdata.Horo(i).Q(0) = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        Blgdata.Horo(i).Q(1) = Val(VB.Mid(text, 1, 11))


                        ' A zero Ny gets a default from SL: an SL of 10.0 or more gives 3, and a
                        ' smaller SL gives 2. For example, SL = 12.5 gives 3 and SL = 8 gives 2. A
                        ' nonzero Ny from the file is kept.
                        If (Blgdata.Horo(i).Ny = 0) Then
                            If (Blgdata.Horo(i).SL >= 10.0#) Then
                                Blgdata.Horo(i).Ny = 3
                            Else
                                Blgdata.Horo(i).Ny = 2
                            End If
                        End If
                    Next i
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.K_Gnma = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.KDanse = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.Pos = Val(VB.Mid(text, 1, 11))
                    Dim ITfk As Integer
                    ' Tifuku has two entries, each read from a heading line, a Haba line and a
                    ' Pattern line.
                    For ITfk = 0 To 1
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        Blgdata.Jobuko.PC.Tifuku(ITfk).Haba = Val(VB.Mid(text, 1, 11))
                        text = PORT.ReadLine
                        Blgdata.Jobuko.PC.Tifuku(ITfk).Pattern = Val(VB.Mid(text, 1, 11))
                    Next ITfk
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.HosoAtsu = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.T_Gnma = Val(VB.Mid(text, 1, 11))
                    text = PORT.ReadLine
                    Blgdata.Jobuko.PC.Hoso_Gnma = Val(VB.Mid(text, 1, 11))
                End If

                ' These module-level copies of the base dimensions are refreshed only once the
                ' whole earlier part of the file has parsed.
                length = Blgdata.Kihon.B_Length
                BWidth = Blgdata.Kihon.B_Width
                W_Wide = Blgdata.Kihon.W_Width

                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine
                text = PORT.ReadLine

                ' Wm comes from the last of the eight lines read just above.
                Blgdata.GPow.Wm = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                For n = 0 To 3
                    Blgdata.GPow.Hm = Val(VB.Mid(text, 1 + n * 11, 11))
                Next n

                text = PORT.ReadLine
                For n = 0 To 3
                    Blgdata.GPow.sw_ycl = Val(VB.Mid(text, 1 + n * 11, 11))
                Next
                text = PORT.ReadLine
                For n = 0 To 3
                Next
                text = PORT.ReadLine
                text = PORT.ReadLine

                ' Kenin and Setgn each come from the first column of consecutive lines.
                Blgdata.GPow.Kenin = Val(VB.Mid(text, 1, 11))
                text = PORT.ReadLine
                Blgdata.GPow.Setgn = Val(VB.Mid(text, 1, 11))

                ' This section stores nothing, but it must be walked line by line because its
                ' length depends on counts. There are four groups, each a heading plus eleven
                ' sub-blocks. In each sub-block, the fifth line gives a count i of entry lines.
                ' Each entry line holds in its seventh column (character 67 = 1 + 6*11) a count j;
                ' when j > 0, one more line and then j lines follow. Two more lines end the
                ' sub-block, the second giving a count of trailing lines.
                Dim iRow As Integer, Com As Integer
                For iRow = 0 To 3
                    text = PORT.ReadLine
                    For Com = 0 To 10
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        i = Val(VB.Mid(text, 1, 11))
                        For n = 0 To i - 1
                            text = PORT.ReadLine
                            Dim j As Integer
                            j = Val(VB.Mid(text, 67, 11))
                            If (j > 0) Then
                                text = PORT.ReadLine
                                For m = 0 To j - 1
                                    text = PORT.ReadLine
                                Next
                            End If
                        Next
                        text = PORT.ReadLine
                        text = PORT.ReadLine
                        i = Val(VB.Mid(text, 1, 11))
                        For n = 0 To i - 1
                            text = PORT.ReadLine
                        Next
                    Next
                Next
                text = PORT.ReadLine
                ' Two more groups, each made of two counted lists that are skipped the same way: a
                ' count line, then that many lines.
                For iRow = 0 To 1
                    text = PORT.ReadLine
                    i = Val(VB.Mid(text, 1, 11))
                    For n = 0 To i - 1
                        text = PORT.ReadLine
                    Next
                    text = PORT.ReadLine
                    i = Val(VB.Mid(text, 1, 11))
                    For n = 0 To i - 1
                        text = PORT.ReadLine
                    Next
                Next
                text = PORT.ReadLine
                text = PORT.ReadLine
                ' yHH sizes PYhh to indices 0..yHH. Each of the two passes reads a heading and
                ' then yHH values into indices 0..yHH-1.
                Blgdata.GPow.yHH = Val(VB.Mid(text, 1, 11))
                ReDim Blgdata.GPow.PYhh(Blgdata.GPow.yHH)
                For i = 0 To 1
                    text = PORT.ReadLine
                    For n = 0 To Blgdata.GPow.yHH - 1
                        text = PORT.ReadLine
                        Blgdata.GPow.PYhh(n) = Val(VB.Mid(text, 1, 11))
                    Next
                Next
                text = PORT.ReadLine
                ' yHT and PYht follow the same layout as yHH and PYhh.
                Blgdata.GPow.yHT = Val(VB.Mid(text, 1, 11))
                ReDim Blgdata.GPow.PYht(Blgdata.GPow.yHT)
                For i = 0 To 1
                    text = PORT.ReadLine
                    For n = 0 To Blgdata.GPow.yHT - 1
                        text = PORT.ReadLine
                        Blgdata.GPow.PYht(n) = Val(VB.Mid(text, 1, 11))
                    Next
                Next

                PORT.Close()
                ' Drops the last four characters of the title, so "Deck1.pr3" becomes "Deck1". A
                ' title shorter than four characters makes Left throw, and that exception is
                ' reported as a read failure because the flag is already 1.
                frmMain.Text = "PC横桟橋上部工 - " & Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                ' The title and folder come from PCJ_FTitle and PCJ_FPath, not from FileName, so
                ' the caller must set those before this routine runs.
                PCJ_TKTL = Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                PCJ_TKFD = PCJ_FPath

                ' Both dirty flags are cleared only after a complete read, so data that has just
                ' been loaded counts as unmodified.
                FState.Dirty = 0
                Dirty_state = 0
                ' Copy_KuiData and Reset_PIR_Data run last, after KuiData2 and Blgdata are fully
                ' populated; neither runs when the load returns early or fails.
                Copy_KuiData()

                Reset_PIR_Data()
            End Using
        Catch ex As Exception
            ' A failure while opening the reader shows the not-found message. Any later exception,
            ' including a malformed line or a size that ReDim rejects, shows the read-failure
            ' message. Fields assigned before the failure keep their new values.
            If CheckFile1 = 0 Then
                MsgBox("ファイルが見つかりません", MsgBoxStyle.OkOnly, "エラー")
            Else
                MsgBox("ファイルの読み込みに失敗しました", MsgBoxStyle.Critical, "ファイルエラー")
            End If
        End Try
	End Sub
	
End Module
End Namespace
