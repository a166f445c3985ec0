' Reads and writes fixed-width Shift-JIS text files of hollow girder section records into the
' shared Blgdata.Jobuko.PC.Horo array, plus a pile table (Kt_Kui) and a strand table (PC_Kzi).
' Built-in entries sit at indexes 0 to HoroNumber - 1 and custom entries follow from HoroNumber,
' so the built-in read must finish before the custom read, which sizes the array to the combined
' count and fills only the slots after the built-in block. The P–C curve readers look up each
' point's Aps through Set_Horo_PCK_Aps_Data, so Read_PCKozai_Data has to load PC_Kzi first. Each
' save mirrors the column widths its reader slices, and the Integer functions return 0 on success
' and 1 when any exception is caught.
Namespace JBK_PC
Module Gaibu_Input

#Region "フォームロード時に使用"
    ''' <summary>
    ''' Rebuilds the combo list from the built-in entries followed by the custom ones, in array
    ''' order, so a combo index equals the Horo index of the same entry.
    ''' </summary>
    Public Sub Set_frmMain_Cmb_gm2_Horo()

        frmMain.Cmb_gm0200.Items.Clear()
        ' The bound covers both blocks; with 5 built-in and 2 custom entries the items run 0 to 6,
        ' and the custom ones are items 5 and 6.
        For i = 0 To HoroNumber + HoroCstmNm - 1
            frmMain.Cmb_gm0200.Items.Add(Blgdata.Jobuko.PC.Horo(i).Name)
        Next
        frmMain.Cmb_gm0200.SelectedIndex = 0
        ' After the first item is selected, H_Moji receives that entry's name, keeping it in step
        ' with the selection.
        H_Moji = frmMain.Cmb_gm0200.Text

    End Sub

#End Region

    ''' <summary>
    ''' Reads the layout that has no P–C curve data: a count line, then for each entry a name line,
    ''' two lines of eight 11-column fields and four lines of eight 8-column fields, so N entries
    ''' take 1 + 7N lines. HoroCstmNm is not touched here.
    ''' </summary>
    Public Function Read_Horo_Data(ByVal FileName As String) As Integer
        Dim s As String
        Dim I, Shift As Integer

        ' Assigning the function name sets the default result; the success path returns 0
        ' explicitly and the Catch overwrites it with 1.
        Read_Horo_Data = 0

        Try

            Using reader As New System.IO.StreamReader(FileName, _
               System.Text.Encoding.GetEncoding("Shift-JIS"))

                '①　ローラ・ビーム個数
                s = reader.ReadLine

                ' Only columns 1 to 11 are parsed, so the label the save functions append after
                ' the count is never seen; "          3     $ホロー桁の種類" gives 3.
                HoroNumber = Val(Mid$(s, 1, 11))
                ' The array has to be sized before the loop below, since every field is written
                ' through Horo(Cnt).
                Set_Horo_Array(HoroNumber)

                For Cnt = 0 To HoroNumber - 1
                    '①　名称
                    s = reader.ReadLine
                    Blgdata.Jobuko.PC.Horo(Cnt).Name = s

                    For I = 0 To 1
                        '②　面積、断面2次モーメント、有効座屈軸の有効座屈長さ
                        Shift = 1
                        ' Mid$ is 1-based, so Shift starts at 1 and the eight fields begin at
                        ' columns 1, 12, 23, 34, 45, 56, 67 and 78; a line shorter than a field's
                        ' start gives Mid$ an empty string and Val turns it into 0 rather than an
                        ' error.
                        s = reader.ReadLine
                        Blgdata.Jobuko.PC.Horo(Cnt).Aa(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).yu(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).yl(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).ep(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        '③　断面2次モーメント、有効座屈軸の有効座屈長さ
                        Blgdata.Jobuko.PC.Horo(Cnt).Ii(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wu(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wl(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wp(I) = Val(Mid$(s, Shift, 11))
                    Next

                    '④　コンクリートの設計基準強度
                    For I = 0 To 3
                        Shift = 1
                        s = reader.ReadLine
                        Blgdata.Jobuko.PC.Horo(Cnt).PC(I * 8) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 1) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 2) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 3) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 4) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 5) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 6) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 7) = Val(Mid$(s, Shift, 8))
                    Next

                Next

                reader.Close()
            End Using

            Return 0

        Catch ex As Exception

            ' A failure partway leaves HoroNumber at the header value and keeps every field
            ' assigned before the exception.
            Read_Horo_Data = 1

        End Try

    End Function

    ''' <summary>
    ''' Writes the built-in entries only, in the layout Read_Horo_Data reads, so a file saved here
    ''' reloads with the same count and field positions.
    ''' </summary>
    Public Function Save_Horo_Data(ByVal FileName As String) As Integer
        Dim s As String
        Dim n As Integer

        Save_Horo_Data = 0

        Try

            Using writer As New System.IO.StreamWriter(FileName, False, _
               System.Text.Encoding.GetEncoding("Shift-JIS"))

                '①　ローラ・ビーム個数
                s = StrTool.ValToStr(HoroNumber, "##", 11) & "     $ホロー桁の種類"
                ' The count fills the first 11 columns, the only ones the readers parse; the
                ' trailing label is a note for anyone reading the file.
                writer.WriteLine(s)

                For Cnt = 0 To HoroNumber - 1
                    '①　名称
                    s = Blgdata.Jobuko.PC.Horo(Cnt).Name
                    writer.WriteLine(s)

                    '②　面積、断面2次モーメント、有効座屈軸の有効座屈長さ
                    For n = 0 To 1
                        ' Each of the eight values gets width 11, matching the reader's 11-column
                        ' slices; Aa, yu, yl and ep keep two decimals and Ii, wu, wl and wp keep
                        ' one.
                        s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).Aa(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).yu(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).yl(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).ep(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).Ii(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wu(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wl(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wp(n), "######0.0", 11)
                        writer.WriteLine(s)
                    Next

                    '③　コンクリートの設計基準強度
                    For n = 0 To 3
                        ' Only the second line, holding PC(8) to PC(15), has decimals: PC(8) gets
                        ' two and PC(9) one; the format strings give every other PC slot no
                        ' decimal places, so fractions there do not survive a save and reload.
                        If n = 1 Then
                            s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 0), "###0.00", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 1), "###0.0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 2), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 3), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 4), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 5), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 6), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 7), "###0", 8)
                        Else
                            s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC(n * 8), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 1), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 2), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 3), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 4), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 5), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 6), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 7), "###0", 8)
                        End If
                        ' Four lines of eight 8-column values mirror the 8-column slices in the
                        ' readers.
                        writer.WriteLine(s)
                    Next

                Next

                writer.Close()
            End Using

            Return 0

        Catch ex As Exception

            ' The 1 tells the caller the file may be incomplete, since lines written before the
            ' exception stay in it.
            Save_Horo_Data = 1

        End Try

    End Function
    ''' <summary>
    ''' Same layout as Read_Horo_Data, extended per entry with a sw_Edt line, an Np line and Np
    ''' point lines, so an entry takes 9 + Np lines. Set_Horo_PCK_Sunpo_Data runs after each entry's
    ''' points are all read, and Aps values come from the strand table, so Read_PCKozai_Data must
    ''' run first or every Aps is 0.
    ''' </summary>
    Public Function Read_Horo_Data_PCK(ByVal FileName As String) As Integer
        Dim s As String
        Dim I, n, Shift As Integer

        Read_Horo_Data_PCK = 0

        Try

            Using reader As New System.IO.StreamReader(FileName, _
               System.Text.Encoding.GetEncoding("Shift-JIS"))

                '①　ローラ・ビーム個数
                s = reader.ReadLine

                ' HoroNumber is set from this file alone, so a file saved by Save_Horo_Data_PCK,
                ' which counts built-in plus custom entries, reloads here with all of them treated
                ' as built-in.
                HoroNumber = Val(Mid$(s, 1, 11))
                Set_Horo_Array(HoroNumber)

                For Cnt = 0 To HoroNumber - 1
                    '①　名称
                    s = reader.ReadLine
                    Blgdata.Jobuko.PC.Horo(Cnt).Name = s

                    For I = 0 To 1
                        '②　面積、断面2次モーメント、有効座屈軸の有効座屈長さ
                        Shift = 1
                        s = reader.ReadLine
                        Blgdata.Jobuko.PC.Horo(Cnt).Aa(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).yu(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).yl(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).ep(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        '③　断面2次モーメント、有効座屈軸の有効座屈長さ
                        Blgdata.Jobuko.PC.Horo(Cnt).Ii(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wu(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wl(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wp(I) = Val(Mid$(s, Shift, 11))
                    Next

                    '④　コンクリートの設計基準強度
                    For I = 0 To 3
                        Shift = 1
                        s = reader.ReadLine
                        Blgdata.Jobuko.PC.Horo(Cnt).PC(I * 8) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 1) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 2) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 3) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 4) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 5) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 6) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 7) = Val(Mid$(s, Shift, 8))
                    Next

                    'Ｐ～Ｃ曲線データ
                    'Sw_PCK,Np
                    s = reader.ReadLine
                    ' Only columns 1 to 8 are parsed for sw_Edt, matching the width 8 the save
                    ' writes.
                    Blgdata.Jobuko.PC.Horo(Cnt).sw_Edt = Val(Mid$(s, 1, 8))

                    s = reader.ReadLine
                    ' Np has to be known before Set_PCK is called and before the point loop, since
                    ' it sets how many point lines follow; an Np of 0 skips the loop.
                    Blgdata.Jobuko.PC.Horo(Cnt).Np = Val(Mid$(s, 1, 8))
                    Blgdata.Jobuko.PC.Horo(Cnt).Set_PCK(Blgdata.Jobuko.PC.Horo(Cnt).Np)

                    'PCK
                    For n = 0 To Blgdata.Jobuko.PC.Horo(Cnt).Np - 1
                        ' Each point line holds three 8-column fields at columns 1, 9 and 17 for
                        ' Kei, X and Y; Aps is never read from the file.
                        Shift = 1
                        s = reader.ReadLine
                        ' Kei is stored and then used just below as the key into the strand table,
                        ' so a Kei that matches no table entry exactly leaves Aps at 0.
                        Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Kei = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).X = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Y = Val(Mid$(s, Shift, 8))
                        Shift += 8

                        '各軸力に対するPC鋼線が負担する引張力の変化量
                        Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Aps = Set_Horo_PCK_Aps_Data(Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Kei)

                    Next

                    'Ｐ～Ｃ曲線の勾配（微小区間の傾き）を求める
                    Blgdata.Jobuko.PC.Horo(Cnt).Set_Horo_PCK_Sunpo_Data()

                Next

                reader.Close()
            End Using

            Return 0

        Catch ex As Exception

            ' On failure HoroNumber keeps the header value, so later loops over the Horo array
            ' still use that count.
            Read_Horo_Data_PCK = 1

        End Try

    End Function

    ''' <summary>
    ''' Reads the custom entries in the Read_Horo_Data_PCK layout and places them after the built-in
    ''' block, so HoroNumber must already hold the built-in count.
    ''' </summary>
    Public Function Read_Horo_Data_PCK_Cstm(ByVal FileName As String) As Integer
        Dim s As String
        Dim I, n, Shift As Integer

        Read_Horo_Data_PCK_Cstm = 0

        Try

            Using reader As New System.IO.StreamReader(FileName, _
               System.Text.Encoding.GetEncoding("Shift-JIS"))

                '①　ローラ・ビーム個数
                s = reader.ReadLine

                ' The header sets only HoroCstmNm; HoroNumber stays as the built-in read left it.
                HoroCstmNm = Val(Mid$(s, 1, 11))
                ' With HoroNumber 5 and a header of 2 the array is sized for 7 entries, and the
                ' loop below fills indexes 5 and 6.
                Set_Horo_Array(HoroNumber + HoroCstmNm)

                ' Indexes start at HoroNumber, so a custom file's first record lands directly
                ' after the last built-in entry.
                For Cnt = HoroNumber To HoroNumber + HoroCstmNm - 1
                    '①　名称
                    s = reader.ReadLine
                    Blgdata.Jobuko.PC.Horo(Cnt).Name = s

                    For I = 0 To 1
                        '②　面積、断面2次モーメント、有効座屈軸の有効座屈長さ
                        Shift = 1
                        s = reader.ReadLine
                        Blgdata.Jobuko.PC.Horo(Cnt).Aa(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).yu(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).yl(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).ep(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        '③　断面2次モーメント、有効座屈軸の有効座屈長さ
                        Blgdata.Jobuko.PC.Horo(Cnt).Ii(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wu(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wl(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Jobuko.PC.Horo(Cnt).wp(I) = Val(Mid$(s, Shift, 11))
                    Next

                    '④　コンクリートの設計基準強度
                    For I = 0 To 3
                        Shift = 1
                        s = reader.ReadLine
                        Blgdata.Jobuko.PC.Horo(Cnt).PC(I * 8) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 1) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 2) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 3) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 4) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 5) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 6) = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PC((I * 8) + 7) = Val(Mid$(s, Shift, 8))
                    Next

                    'Ｐ～Ｃ曲線データ
                    'Sw_PCK,Np
                    s = reader.ReadLine
                    Blgdata.Jobuko.PC.Horo(Cnt).sw_Edt = Val(Mid$(s, 1, 8))

                    s = reader.ReadLine
                    Blgdata.Jobuko.PC.Horo(Cnt).Np = Val(Mid$(s, 1, 8))
                    Blgdata.Jobuko.PC.Horo(Cnt).Set_PCK(Blgdata.Jobuko.PC.Horo(Cnt).Np)

                    'PCK
                    For n = 0 To Blgdata.Jobuko.PC.Horo(Cnt).Np - 1
                        Shift = 1
                        s = reader.ReadLine
                        Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Kei = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).X = Val(Mid$(s, Shift, 8))
                        Shift += 8
                        Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Y = Val(Mid$(s, Shift, 8))
                        Shift += 8

                        '各軸力に対するPC鋼線が負担する引張力の変化量
                        Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Aps = Set_Horo_PCK_Aps_Data(Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Kei)

                    Next

                    'Ｐ～Ｃ曲線の勾配（微小区間の傾き）を求める
                    Blgdata.Jobuko.PC.Horo(Cnt).Set_Horo_PCK_Sunpo_Data()

                Next

                reader.Close()
            End Using

            Return 0

        Catch ex As Exception

            ' Resetting the custom count makes the combined loops, such as the combo fill and
            ' Save_Horo_Data_PCK, stop at the built-in entries after a failed custom read.
            HoroCstmNm = 0
            Read_Horo_Data_PCK_Cstm = 1

        End Try

    End Function

    ''' <summary>
    ''' Writes built-in and custom entries together in one file under their combined count, in the
    ''' layout Read_Horo_Data_PCK reads.
    ''' </summary>
    Public Function Save_Horo_Data_PCK(ByVal FileName As String) As Integer
        Dim s As String
        Dim n As Integer

        Save_Horo_Data_PCK = 0

        Try

            Using writer As New System.IO.StreamWriter(FileName, False, _
               System.Text.Encoding.GetEncoding("Shift-JIS"))

                '①　ローラ・ビーム個数

                s = StrTool.ValToStr(HoroNumber + HoroCstmNm, "##0", 11) & "     $ホロー桁の種類"


                writer.WriteLine(s)

                ' The range runs over both blocks, so custom entries follow the built-in ones in
                ' the same order as in memory.
                For Cnt = 0 To HoroNumber + HoroCstmNm - 1
                    '①　名称
                    s = Blgdata.Jobuko.PC.Horo(Cnt).Name
                    writer.WriteLine(s)

                    '②　面積、断面2次モーメント、有効座屈軸の有効座屈長さ
                    For n = 0 To 1
                        s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).Aa(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).yu(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).yl(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).ep(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).Ii(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wu(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wl(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wp(n), "######0.0", 11)
                        writer.WriteLine(s)
                    Next

                    '③　コンクリートの設計基準強度
                    For n = 0 To 3
                        If n = 1 Then
                            s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 0), "###0.00", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 1), "###0.0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 2), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 3), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 4), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 5), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 6), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 7), "###0", 8)
                        Else
                            s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC(n * 8), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 1), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 2), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 3), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 4), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 5), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 6), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 7), "###0", 8)
                        End If
                        writer.WriteLine(s)
                    Next

                    'Ｐ～Ｃ曲線データ


                    'Sw_PCK

                    s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).sw_Edt, "0", 8)
                    ' sw_Edt is written with no decimals in 8 columns, which is all the reader
                    ' parses for it.
                    writer.WriteLine(s)


                    'Np
                    s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).Np, "#0", 8)
                    ' Np is written before the points, since the reader needs it to know how many
                    ' point lines to take.
                    writer.WriteLine(s)


                    'PCK
                    For n = 0 To Blgdata.Jobuko.PC.Horo(Cnt).Np - 1
                        ' Kei keeps one decimal and X and Y two, each 8 columns wide; Aps is not
                        ' written, because the readers rebuild it from Kei through an
                        ' exact-equality lookup, so only the written Kei text decides the match on
                        ' reload.
                        s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Kei, "##0.0", 8) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).X, "##0.00", 8) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Y, "##0.00", 8)
                        writer.WriteLine(s)
                    Next

                Next

                writer.Close()
            End Using

            Return 0

        Catch ex As Exception

            Save_Horo_Data_PCK = 1

        End Try

    End Function

    ''' <summary>
    ''' Writes only the custom block under the HoroCstmNm count, the layout Read_Horo_Data_PCK_Cstm
    ''' reads back.
    ''' </summary>
    Public Function Save_Horo_Data_PCK_Cstm(ByVal FileName As String) As Integer
        Dim s As String
        Dim n As Integer

        Save_Horo_Data_PCK_Cstm = 0

        Try

            Using writer As New System.IO.StreamWriter(FileName, False, _
               System.Text.Encoding.GetEncoding("Shift-JIS"))

                '①　ローラ・ビーム個数

                s = StrTool.ValToStr(HoroCstmNm, "##0", 11) & "     $ホロー桁の種類"


                writer.WriteLine(s)

                ' With HoroCstmNm at 0 the loop does not run and the file holds only the count
                ' line.
                For Cnt = HoroNumber To HoroNumber + HoroCstmNm - 1
                    '①　名称
                    s = Blgdata.Jobuko.PC.Horo(Cnt).Name
                    writer.WriteLine(s)

                    '②　面積、断面2次モーメント、有効座屈軸の有効座屈長さ
                    For n = 0 To 1
                        s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).Aa(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).yu(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).yl(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).ep(n), "#####0.00", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).Ii(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wu(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wl(n), "######0.0", 11) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).wp(n), "######0.0", 11)
                        writer.WriteLine(s)
                    Next

                    '③　コンクリートの設計基準強度
                    For n = 0 To 3
                        If n = 1 Then
                            s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 0), "###0.00", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 1), "###0.0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 2), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 3), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 4), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 5), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 6), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 7), "###0", 8)
                        Else
                            s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC(n * 8), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 1), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 2), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 3), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 4), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 5), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 6), "###0", 8) & _
                                StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PC((n * 8) + 7), "###0", 8)
                        End If
                        writer.WriteLine(s)
                    Next

                    'Ｐ～Ｃ曲線データ


                    'Sw_PCK

                    s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).sw_Edt, "0", 8)
                    writer.WriteLine(s)


                    'Np
                    s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).Np, "#0", 8)
                    writer.WriteLine(s)


                    'PCK
                    For n = 0 To Blgdata.Jobuko.PC.Horo(Cnt).Np - 1
                        s = StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Kei, "##0.0", 8) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).X, "##0.00", 8) & _
                            StrTool.ValToStr(Blgdata.Jobuko.PC.Horo(Cnt).PCK(n).Y, "##0.00", 8)
                        writer.WriteLine(s)
                    Next

                Next

                writer.Close()
            End Using

            Return 0

        Catch ex As Exception

            Save_Horo_Data_PCK_Cstm = 1

        End Try

    End Function


    ''' <summary>
    ''' Loads the Kt_Kui records; the header line is parsed whole with Val, and any exception ends
    ''' the read with no report, leaving Kt_Num and the records read so far as they are.
    ''' </summary>
    Public Sub Read_KokanKui_Data(ByVal FileName As String)
        Dim s As String
        Dim I, Shift As Integer

        Try

            Using reader As New System.IO.StreamReader(FileName, _
               System.Text.Encoding.GetEncoding("Shift-JIS"))

                '①　個数
                s = reader.ReadLine
                Blgdata.Kt_Num = Val(s)

                For Cnt = 0 To Blgdata.Kt_Num
                    '②　鋼種
                    s = reader.ReadLine
                    ' The record header holds Kuikei in columns 1 to 11 and Ns in columns 12 to
                    ' 22.
                    Blgdata.Kt_Kui(Cnt).Kuikei = Val(Mid$(s, 1, 11))
                    Blgdata.Kt_Kui(Cnt).Ns = Val(Mid$(s, 12, 11))
                    ' ReDim without Preserve discards earlier contents and sizes each array to Ns
                    ' + 1 elements; with Ns = 3 indexes 0 to 3 exist, the loop fills 0 to 2 and
                    ' index 3 stays 0.
                    ReDim Blgdata.Kt_Kui(Cnt).Atsu(Blgdata.Kt_Kui(Cnt).Ns)
                    ReDim Blgdata.Kt_Kui(Cnt).a(Blgdata.Kt_Kui(Cnt).Ns)
                    ReDim Blgdata.Kt_Kui(Cnt).Im(Blgdata.Kt_Kui(Cnt).Ns)
                    ReDim Blgdata.Kt_Kui(Cnt).z(Blgdata.Kt_Kui(Cnt).Ns)
                    ReDim Blgdata.Kt_Kui(Cnt).r(Blgdata.Kt_Kui(Cnt).Ns)

                    ' Each of the Ns lines holds five 11-column fields at columns 1, 12, 23, 34
                    ' and 45, for Atsu, a, Im, z and r.
                    For I = 0 To Blgdata.Kt_Kui(Cnt).Ns - 1
                        Shift = 1
                        s = reader.ReadLine
                        Blgdata.Kt_Kui(Cnt).Atsu(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Kt_Kui(Cnt).a(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Kt_Kui(Cnt).Im(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Kt_Kui(Cnt).z(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.Kt_Kui(Cnt).r(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                    Next
                Next

                reader.Close()
            End Using

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Loads the strand table that Set_Horo_PCK_Aps_Data searches. A failed load is reported, as
    ''' it leaves every lookup returning 0.
    ''' </summary>
    Public Sub Read_PCKozai_Data(ByVal FileName As String)
        Dim s As String
        Dim I, Shift As Integer

        Try

            Using reader As New System.IO.StreamReader(FileName, _
               System.Text.Encoding.GetEncoding("Shift-JIS"))

                '①　個数
                s = reader.ReadLine
                ' The count is parsed from the whole line with Val, so it must lead the line.
                Blgdata.PC_Num = Val(s)

                For Cnt = 0 To Blgdata.PC_Num - 1
                    s = reader.ReadLine
                    ' The name is trimmed so the padding in its 11 columns does not stay in
                    ' PC_Kzi(Cnt).Name.
                    Blgdata.PC_Kzi(Cnt).Name = Trim(Mid$(s, 1, 11))
                    Blgdata.PC_Kzi(Cnt).Ns = Val(Mid$(s, 12, 11))

                    ' Both arrays get Ns + 1 elements with no Preserve; the loop fills indexes 0
                    ' to Ns - 1 and the last slot stays 0.
                    ReDim Blgdata.PC_Kzi(Cnt).Kei(Blgdata.PC_Kzi(Cnt).Ns)
                    ReDim Blgdata.PC_Kzi(Cnt).Aps(Blgdata.PC_Kzi(Cnt).Ns)

                    For I = 0 To Blgdata.PC_Kzi(Cnt).Ns - 1
                        s = reader.ReadLine
                        Shift = 1
                        ' Each line holds Kei in columns 1 to 11 and Aps in columns 12 to 22;
                        ' these Kei values are what Set_Horo_PCK_Aps_Data compares against.
                        Blgdata.PC_Kzi(Cnt).Kei(I) = Val(Mid$(s, Shift, 11))
                        Shift += 11
                        Blgdata.PC_Kzi(Cnt).Aps(I) = Val(Mid$(s, Shift, 11))
                    Next
                Next

                reader.Close()
            End Using

        Catch ex As Exception
            ' The message names the file; PC_Num and any records loaded before the failure keep
            ' their values.
            MsgBox(FileName & "の読み込みに失敗しました", MsgBoxStyle.Critical, "ファイルエラー")
        End Try
    End Sub


    ''' <summary>
    ''' Searches each table in PC_Kzi in order and each of its Ns entries in order for a Kei equal
    ''' to the argument, returning that entry's Aps or 0 when nothing matches or PC_Num is 0. If
    ''' tables 1 and 2 both list Kei 9.5, table 1's Aps is returned unless it is 0.
    ''' </summary>
    Public Function Set_Horo_PCK_Aps_Data(ByVal Kei As Double) As Double
        Dim i, n As Integer
        Dim Aps As Double

        Aps = 0
        For i = 0 To Blgdata.PC_Num - 1
            For n = 0 To Blgdata.PC_Kzi(i).Ns - 1
                ' The comparison is exact Double equality; both sides come from Val, so identical
                ' digits in the two files match, while 9.5 against 9.50001 does not.
                If Kei = Blgdata.PC_Kzi(i).Kei(n) Then
                    Aps = Blgdata.PC_Kzi(i).Aps(n)
                    ' Only the inner loop ends here; the outer loop stops just below, and only
                    ' when the Aps found is nonzero.
                    Exit For
                End If

            Next
            ' A match whose Aps is 0 does not stop the search, so a later table that lists the
            ' same Kei with a nonzero Aps supplies the result.
            If Aps <> 0 Then Exit For
        Next

        Return Aps

    End Function

End Module
End Namespace
