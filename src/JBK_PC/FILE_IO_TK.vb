Namespace JBK_PC
''' <summary>
''' Moving-load records (TKData) outside the project file: a deep copy between two records, and the
''' load files of frmTKList. A .TKH file holds one whole record in the same lines as one record of
''' the project file's "$移動荷重" block. A .TKD file holds the cross-beam data of one direction.
''' Fields are 11 columns wide, written with ValToStr and read with Mid and Val.
''' </summary>
Module FILE_IO_TK

    ''' <summary>
    ''' The load direction whose rows GridofTKLst of frmTKList holds, as the item text of Cmb_gm001
    ''' ("全幅方向" or "全長方向"); empty until frmTKList fills the grid for the first time.
    ''' </summary>
    Public TKMoji As String                         '' 表示中の荷重方向

    '------------------------------------------------------------------------------------
    '	機能	: 移動荷重データのコピー
    '	返送値	:
    '	機能説明: TK2 を TK1 にコピーする（コピー先が先、コピー元が後）
    '	備考	: 
    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' Copies TK2 into TK1. TK1 gets arrays of its own, so later changes to either record do not
    ''' reach the other, and TK1 need not have been sized before.
    ''' </summary>
    Public Sub Copy_to_TK(ByRef TK1 As TKData, ByRef TK2 As TKData)
        Dim k As Integer

        TK1.sww = TK2.sww
        TK1.Sers = TK2.Sers
        TK1.KntJ = TK2.KntJ
        TK1.sw_CalB = TK2.sw_CalB
        TK1.sw_EKptnB = TK2.sw_EKptnB
        TK1.sw_TKptnB = TK2.sw_TKptnB
        TK1.Name = TK2.Name

        Call Redim_TK_Data(TK1)
        For k = 0 To 1
            TK1.TK_leng(k) = TK2.TK_leng(k)
            TK1.Sk_Ds_Et(k) = TK2.Sk_Ds_Et(k)
            TK1.Sk_Ds_Ek(k) = TK2.Sk_Ds_Ek(k)

            Call Copy_TK_Group(TK1.TKh(k), TK2.TKh(k))
            Call Copy_TK_Group(TK1.TKp(k), TK2.TKp(k))
        Next k
    End Sub

    ''' <summary>Copies one group of loads, G2, into G1, with arrays of G1's own.</summary>
    Private Sub Copy_TK_Group(ByRef G1 As TK_HariData, ByRef G2 As TK_HariData)
        Dim j As Integer

        G1.Ns = G2.Ns
        G1.Init(UBound(G2.DDx))
        For j = 0 To UBound(G2.DDx)
            G1.DDx(j) = G2.DDx(j)
            G1.Dpp(j) = G2.Dpp(j)
        Next j
    End Sub

    '------------------------------------------------------------------------------------
    '	機能	: 荷重データ(*.TKH)の読込
    '	返送値	: 0:正常 1:エラー
    '	機能説明: 読み込んだ荷重データを CTK に置く
    '	備考	: 
    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' Reads a .TKH file into CTK. On any error CTK is a copy of the entry Blgdata.TK(TKN) as it
    ''' stands, because frmTKList stores CTK into that entry whatever happens. A file that cannot be
    ''' opened gets the same message as OpenFileAs; a file of the wrong layout (it ends early, or
    ''' holds more than 20 loads in a group) is dropped without a message, as OpenFileAs does.
    ''' sww, the entry's check in the main form's load list, stays as the entry has it.
    ''' </summary>
    Public Function Open_TK_Data(ByVal FileName As String) As Integer
        Dim k As Integer
        Dim Open_Flag As Integer
        Dim OpenRec As String
        Dim TKK As TKData
        Dim Reads As System.IO.StreamReader

        Open_TK_Data = 0
        Open_Flag = 0
        '読込に失敗したときは今の荷重データのまま
        Call Copy_to_TK(CTK, Blgdata.TK(TKN))
        Call Redim_TK_Data(TKK)
        Try
            Reads = New System.IO.StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
            Using Reads
                Open_Flag = 1
                '名称
                TKK.Name = Read_TK_Line(Reads)
                OpenRec = Read_TK_Line(Reads)
                TKK.sww = CTK.sww
                '移動荷重種類
                OpenRec = Read_TK_Line(Reads)
                TKK.Sers = Val(Mid(OpenRec, 1, 11))
                '全幅、全長、検討条件
                OpenRec = Read_TK_Line(Reads)
                TKK.TK_leng(0) = Val(Mid(OpenRec, 1, 11))
                TKK.TK_leng(1) = Val(Mid(OpenRec, 12, 11))
                TKK.KntJ = Val(Mid(OpenRec, 23, 11))
                TKK.sw_CalB = Val(Mid(OpenRec, 34, 11))
                TKK.sw_TKptnB = Val(Mid(OpenRec, 45, 11))
                TKK.sw_EKptnB = Val(Mid(OpenRec, 56, 11))
                TKK.Sk_Ds_Et(0) = Val(Mid(OpenRec, 67, 11))
                TKK.Sk_Ds_Et(1) = Val(Mid(OpenRec, 78, 11))
                TKK.Sk_Ds_Ek(0) = Val(Mid(OpenRec, 89, 11))
                TKK.Sk_Ds_Ek(1) = Val(Mid(OpenRec, 100, 11))
                '受梁(全幅方向、全長方向)
                For k = 0 To 1
                    Call Read_TK_Group(Reads, TKK.TKh(k))
                Next k
                '主桁(正面方向、側面方向)
                For k = 0 To 1
                    Call Read_TK_Group(Reads, TKK.TKp(k))
                Next k
                Reads.Close()
            End Using
            CTK = TKK
        Catch ex As Exception
            If Open_Flag = 0 Then
                MsgBox("ファイルが見つかりません", MsgBoxStyle.OkOnly, "エラー")
            End If
            Open_TK_Data = 1
        End Try
    End Function

    '------------------------------------------------------------------------------------
    '	機能	: 荷重データ(*.TKD)の読込
    '	返送値	: 0:正常 1:エラー
    '	機能説明: 表示中の荷重方向（TKMoji）の受梁の荷重データを読み込み、CTK に置く
    '	備考	: 
    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' Reads a .TKD file, which holds one direction's cross-beam data: the vehicle's size in that
    ''' direction, then the number of loads and one position/load line per load. CTK becomes a copy
    ''' of the entry Blgdata.TK(TKN) with TK_leng and TKh of the direction named by TKMoji replaced
    ''' (全幅方向 0, 全長方向 1). Errors are handled as in Open_TK_Data, leaving CTK an unchanged copy.
    ''' </summary>
    Public Function Open_TK_Data_TKD(ByVal FileName As String) As Integer
        Dim ii As Integer
        Dim Open_Flag As Integer
        Dim OpenRec As String
        Dim TKK As TKData
        Dim Reads As System.IO.StreamReader

        Open_TK_Data_TKD = 0
        Open_Flag = 0
        '読込に失敗したときは今の荷重データのまま
        Call Copy_to_TK(CTK, Blgdata.TK(TKN))
        Call Copy_to_TK(TKK, Blgdata.TK(TKN))
        ' The item order of frmTKList's Set_Cmb_HL.
        If TKMoji = "全長方向" Then
            ii = 1
        Else
            ii = 0
        End If
        Try
            Reads = New System.IO.StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
            Using Reads
                Open_Flag = 1
                '全幅または全長
                OpenRec = Read_TK_Line(Reads)
                TKK.TK_leng(ii) = Val(Mid(OpenRec, 1, 11))
                TKK.TKh(ii).Init(20)
                Call Read_TK_Group(Reads, TKK.TKh(ii))
                Reads.Close()
            End Using
            CTK = TKK
        Catch ex As Exception
            If Open_Flag = 0 Then
                MsgBox("ファイルが見つかりません", MsgBoxStyle.OkOnly, "エラー")
            End If
            Open_TK_Data_TKD = 1
        End Try
    End Function

    '------------------------------------------------------------------------------------
    '	機能	: 荷重データ(*.TKH)の書込
    '	返送値	: 0:正常 1:エラー
    '	機能説明: CTK を書き込む
    '	備考	: 
    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' Writes CTK to a .TKH file in the lines of one record of the project file's "$移動荷重"
    ''' block (SaveFileAs), except that the first main-girder group keeps its loads. Errors are
    ''' dropped without a message, as SaveFileAs and Save_Horo_Data do.
    ''' </summary>
    Public Function Save_TK_Data(ByVal FileName As String) As Integer
        Dim msg As String
        Dim i, j As Integer

        Save_TK_Data = 0
        Try
            Using fw As New System.IO.StreamWriter(FileName, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                '名称
                fw.WriteLine(CTK.Name)
                msg = ValToStr(CTK.sww, "0", 11)
                fw.WriteLine(msg)
                msg = ValToStr(CTK.Sers, "0", 11) & "     $移動荷重種類"
                fw.WriteLine(msg)
                msg = ValToStr(CTK.TK_leng(0), "#0.000", 11) & ValToStr(CTK.TK_leng(1), "#0.000", 11) & ValToStr(CTK.KntJ, "0", 11) & ValToStr(CTK.sw_CalB, "0", 11) & ValToStr(CTK.sw_TKptnB, "0", 11) & ValToStr(CTK.sw_EKptnB, "0", 11) & ValToStr(CTK.Sk_Ds_Et(0), "#0", 11) & ValToStr(CTK.Sk_Ds_Et(1), "#0", 11) & ValToStr(CTK.Sk_Ds_Ek(0), "#0", 11) & ValToStr(CTK.Sk_Ds_Ek(1), "#0", 11)
                fw.WriteLine(msg)
                '   受梁
                '------------
                For i = 0 To 1
                    msg = ValToStr(CTK.TKh(i).Ns, "#0", 11) & "     $作用荷重数"
                    fw.WriteLine(msg)
                    For j = 1 To CTK.TKh(i).Ns
                        msg = ValToStr(CTK.TKh(i).DDx(j), "##0.000", 11) & ValToStr(CTK.TKh(i).Dpp(j), "##0.000", 11)
                        fw.WriteLine(msg)
                    Next j
                Next i
                '   主桁
                '------------
                For i = 0 To 1
                    msg = ValToStr(CTK.TKp(i).Ns, "#0", 11) & "     $作用荷重数"
                    fw.WriteLine(msg)
                    For j = 1 To CTK.TKp(i).Ns
                        msg = ValToStr(CTK.TKp(i).DDx(j), "##0.000", 11) & ValToStr(CTK.TKp(i).Dpp(j), "##0.000", 11)
                        fw.WriteLine(msg)
                    Next j
                Next i
                fw.Close()
            End Using
        Catch ex As Exception
            Save_TK_Data = 1
        End Try
    End Function

    ''' <summary>
    ''' Reads one group of loads: the line of the number of loads, then one position/load line per
    ''' load. More loads than Grp has room for is a wrong layout.
    ''' </summary>
    Private Sub Read_TK_Group(ByVal Reads As System.IO.StreamReader, ByRef Grp As TK_HariData)
        Dim j As Integer
        Dim OpenRec As String

        '作用荷重数
        OpenRec = Read_TK_Line(Reads)
        Grp.Ns = Val(Mid(OpenRec, 1, 11))
        For j = 1 To Grp.Ns
            OpenRec = Read_TK_Line(Reads)
            Grp.DDx(j) = Val(Mid(OpenRec, 1, 11))
            Grp.Dpp(j) = Val(Mid(OpenRec, 12, 11))
        Next j
    End Sub

    ''' <summary>
    ''' ReadLine that treats the end of the file as a wrong layout, so a file that stops before the
    ''' record ends is not read as zeros.
    ''' </summary>
    Private Function Read_TK_Line(ByVal Reads As System.IO.StreamReader) As String
        Read_TK_Line = Reads.ReadLine()
        If Read_TK_Line Is Nothing Then Throw New System.IO.EndOfStreamException()
    End Function

End Module
End Namespace
