' Stores nested numeric tables and per-node distance arrays, and exposes each level through
' indexed properties. Two parallel 2×2 tables, Tkm and Tks, are chosen by the sw argument: 0 picks
' Tkm and any other value picks Tks. Each level must be sized before it is used. RedimAg2 creates
' the Tp and Sp arrays of cell (j, k), then RedimTkp creates the tkp entries of Tp(m), and only
' then can the Nt, Qp, Rp, Dxx, DDx and Dpp properties be read or written. Separately, Th and Leng
' hold per-line node data, which Trans_Th mirrors end for end, and TKPos scans a filled Tp(m) for
' its strongest entry.
Namespace JBK_PC
Public Class CTKed

    ''処理区間データ 区間番号 -- 増幅係数 - シグマ シーケンス データ     
    Private Structure TkpData
        ''' <summary>
        ''' TKPos treats Nt as the count of Dpp entries to add up, so it must stay between 0 and 21,
        ''' the size Initialize gives the arrays.
        ''' </summary>
        Dim Nt As Short                  '処理区間データ 対象ノード の区間番号
        Dim Qp As Double                 '処理区間データ 対象ノード の増幅係数   
        Dim Rp As Short                  '処理区間データ 対象ノード の増幅シグマ 
        Dim Dxx() As Double
        Dim DDx() As Double              '処理区間データ 対象ノード の区間距離   
        Dim Dpp() As Double              '処理区間データ 対象ノード の累加距離   
        ''' <summary>
        ''' Gives each of the three arrays 21 entries, indices 0 to 20. RedimTkp treats Dxx being
        ''' Nothing as the sign that an entry still needs this call.
        ''' </summary>
        Sub Initialize()
            ReDim Dxx(20)
            ReDim DDx(20)
            ReDim Dpp(20)
        End Sub
    End Structure

    '針データ     
    Public Structure TK_HariData
        ''' <summary>
        ''' Trans_Th walks indices 1 to Ns, so Ns must not exceed 20, and index 0 of DDx and Dpp is
        ''' left out of the mirror.
        ''' </summary>
        Dim Ns As Short              'ノード数 
        Dim DDx() As Double          '区間距離       
        Dim Dpp() As Double          '累加距離       
        Sub Initialize()
            ReDim DDx(20)
            ReDim Dpp(20)
        End Sub
    End Structure
    ''' <summary>
    ''' Holds the tkp entries of one Tp slot. RedimTkp sets Np to the highest index it allocated, so
    ''' tkp has Np + 1 entries.
    ''' </summary>
    Private Structure Ag2Data
        Dim Np As Short                    '■ 第２引数(測点)の個数数
        Dim tkp() As TkpData                '構造体 TkpData の配列 (パラメータデータ配列)
    End Structure
    ''' <summary>
    ''' One cell of Tkm or Tks. RedimAg2 sets Na to the top index m and gives Tp and Sp m + 1
    ''' entries each, so both arrays share one index range.
    ''' </summary>
    Private Structure ArgData
        Dim Na As Short                    '■ 第１引数(シーケンス)の個数
        Dim Tp() As Ag2Data                    '構造体 Ag2Data の配列  (針データ配列)
        Dim Sp() As Double                     '増幅係数
    End Structure

    Private Sers As Short                    '処理連番号
    Private Name As String                   '処理測線名
    ''' <summary>
    ''' Sized 0 to 1 by the constructor, one length per line. Trans_Th measures the mirrored
    ''' distances back from Leng(j).
    ''' </summary>
    Private Leng() As Double                  '処理測線長
    ''' <summary>
    ''' Has four entries after construction. Trans_Th fills entry j + 2 as the reversed copy of
    ''' entry j, so entries 0 and 1 are the inputs and 2 and 3 are the mirrors.
    ''' </summary>
    Private Th() As TK_HariData               '構造体 TK_HariData の配列 (針配列)
    ''' <summary>
    ''' Fixed at indices 0 to 1 in both dimensions. The Tp and Sp arrays inside each cell stay
    ''' Nothing until RedimAg2 runs for that cell.
    ''' </summary>
    Private Tkm(1, 1) As ArgData           '構造体 ArgData の配列 (処理針データ配列)
    ''' <summary>
    ''' Same layout as Tkm, reached whenever sw is not 0.
    ''' </summary>
    Private Tks(1, 1) As ArgData


    '************************************************************************
    '*
    '* 解放配列再定義
    '*
    '*  name  : RedimAg2
    '*  input : j : 第１引数
    '*          k : 第２引数
    '*          m : 第２引数-->第３引数の個数
    '*          sw : 0 → DT_BLK     1 → DT_SUM
    '*  output: なし
    '*  return: なし
    '*
    '************************************************************************
    Public Sub RedimAg2(ByRef j As Short, ByRef k As Short, ByRef m As Short, ByRef sw As Short)
        ' ReDim Preserve keeps the existing Tp and Sp entries up to the new top index m and drops
        ' any above it. On a first call it creates the arrays, so this must run before any
        ' property touches cell (j, k).
        If (sw = 0) Then
            '面倒な引数データの設定
            Tkm(j, k).Na = m
            ReDim Preserve Tkm(j, k).Tp(m)
            ReDim Preserve Tkm(j, k).Sp(m)
        Else
            Tks(j, k).Na = m
            ReDim Preserve Tks(j, k).Tp(m)
            ReDim Preserve Tks(j, k).Sp(m)
        End If
    End Sub

#Region "プロパティ"
    '************************************************************************
    '*
    '* 第２引数・増幅係数の集合配列      
    '*
    '*  name  : tkpSp
    '*  input : j : 第１引数
    '*          k : 第２引数
    '*          m : 第３引数
    '*          sw : 0 → DT_BLK     1 → DT_SUM
    '*  output: なし
    '*  return: なし
    '*
    '************************************************************************
    Default Public Property tkpSp(ByVal j As Short, ByVal k As Short, ByVal m As Short, ByVal sw As Short) As Double
        Get
            ' Reading or writing before RedimAg2 has sized cell (j, k) raises an exception because
            ' Sp is still Nothing. m must lie between 0 and the cell's Na.
            If (sw = 0) Then
                Return (Tkm(j, k).Sp(m))
            Else
                Return (Tks(j, k).Sp(m))
            End If
        End Get
        Set(ByVal Value As Double)
            If (sw = 0) Then
                Tkm(j, k).Sp(m) = Value
            Else
                Tks(j, k).Sp(m) = Value
            End If
        End Set
    End Property

    '************************************************************************
    '*
    '* 第３引数・増幅加数の個数      
    '*
    '*  name  : tkpNp
    '*  input : j : 第１引数
    '*          k : 第２引数
    '*          m : 第３引数
    '*          sw : 0 → DT_BLK     1 → DT_SUM
    '*  output: なし
    '*  return: なし
    '*
    '************************************************************************
    Public Property tkpNp(ByVal j As Short, ByVal k As Short, ByVal m As Short, ByVal sw As Short) As Short
        Get
            If (sw = 0) Then
                ' Tp(m) must already exist. Setting Np here only changes the count and does not
                ' resize tkp, which is RedimTkp's job.
                Return (Tkm(j, k).Tp(m).Np)
            Else
                Return (Tks(j, k).Tp(m).Np)
            End If
        End Get
        Set(ByVal Value As Short)
            If (sw = 0) Then
                Tkm(j, k).Tp(m).Np = Value
            Else
                Tks(j, k).Tp(m).Np = Value
            End If
        End Set
    End Property

    '************************************************************************
    '* 測線長
    '* 
    '*  name  : tkpLng
    '*  input : n : 測線番号
    '*  output: なし
    '*  return: 測線長
    '*
    '************************************************************************
    Public Property tkpLng(ByVal n As Short) As Double
        Get
            ' n must be 0 or 1, the range the constructor gives Leng.
            Return (Leng(n))
        End Get

        Set(ByVal Value As Double)
            Leng(n) = Value
        End Set
    End Property

    Public Property tkpNm() As String            '処理名称 
        Get
            Return (Name)
        End Get

        Set(ByVal Value As String)          '処理名称 
            Name = Value
        End Set
    End Property

    Public Property tkpSrs() As Short
        Get
            Return (Sers)
        End Get

        Set(ByVal Value As Short)
            Sers = Value
        End Set
    End Property
    Public Property thNs(ByVal j As Short) As Short
        Get
            ' j may be 0 to 3, and entries 2 and 3 are filled by Trans_Th.
            Return (Th(j).Ns)
        End Get
        Set(ByVal value As Short)
            Th(j).Ns = value
        End Set
    End Property
    Public Property thDdx(ByVal j As Short, ByVal k As Short) As Double
        Get
            ' k may be 0 to 20, the range Initialize gives DDx.
            Return (Th(j).DDx(k))
        End Get
        Set(ByVal value As Double)
            Th(j).DDx(k) = value
        End Set
    End Property
    Public Property thDpp(ByVal j As Short, ByVal k As Short) As Double
        Get
            Return (Th(j).Dpp(k))
        End Get
        Set(ByVal value As Double)
            Th(j).Dpp(k) = value
        End Set
    End Property

    Public Property TkpNt(ByVal j As Short, ByVal k As Short, _
                          ByVal m As Short, ByVal n As Short, ByVal sw As Short) As Short     ' 処理区間番号 
        Get
            If (sw = 0) Then
                ' Needs RedimTkp for (j, k, m) first, or tkp is Nothing. TKPos reads this value as
                ' how many Dpp entries of entry n to add up.
                Return (Tkm(j, k).Tp(m).tkp(n).Nt)
            Else
                Return (Tks(j, k).Tp(m).tkp(n).Nt)
            End If
        End Get

        Set(ByVal Value As Short)
            If (sw = 0) Then
                Tkm(j, k).Tp(m).tkp(n).Nt = Value
            Else
                Tks(j, k).Tp(m).tkp(n).Nt = Value
            End If
        End Set
    End Property

    Public Property TkpQp(ByVal j As Short, ByVal k As Short, _
                             ByVal m As Short, ByVal n As Short, ByVal sw As Short) As Double    ' 増幅係数  
        Get
            If (sw = 0) Then
                ' TKPos returns this value for the entry whose Dpp sum has the largest magnitude.
                Return (Tkm(j, k).Tp(m).tkp(n).Qp)
            Else
                Return (Tks(j, k).Tp(m).tkp(n).Qp)
            End If
        End Get

        Set(ByVal Value As Double)
            If (sw = 0) Then
                Tkm(j, k).Tp(m).tkp(n).Qp = Value
            Else
                Tks(j, k).Tp(m).tkp(n).Qp = Value
            End If
        End Set
    End Property

    Public Property TkpRp(ByVal j As Short, ByVal k As Short, _
                          ByVal m As Short, ByVal n As Short, ByVal sw As Short) As Short     ' 増幅シグマ
        Get
            If (sw = 0) Then
                Return (Tkm(j, k).Tp(m).tkp(n).Rp)
            Else
                Return (Tks(j, k).Tp(m).tkp(n).Rp)
            End If
        End Get

        Set(ByVal Value As Short)
            If (sw = 0) Then
                Tkm(j, k).Tp(m).tkp(n).Rp = Value
            Else
                Tks(j, k).Tp(m).tkp(n).Rp = Value
            End If
        End Set
    End Property


    Public Property TkpDxx(ByVal j As Short, ByVal k As Short, _
                           ByVal m As Short, ByVal n As Short, ByVal p As Short, _
                           ByVal sw As Short) As Double              ' 区間距離   
        Get
            If (sw = 0) Then
                ' p may be 0 to 20, because RedimTkp calls Initialize, which gives Dxx, DDx and
                ' Dpp 21 entries each.
                Return (Tkm(j, k).Tp(m).tkp(n).Dxx(p))
            Else
                Return (Tks(j, k).Tp(m).tkp(n).Dxx(p))
            End If
        End Get

        Set(ByVal Value As Double)
            If (sw = 0) Then
                Tkm(j, k).Tp(m).tkp(n).Dxx(p) = Value
            Else
                Tks(j, k).Tp(m).tkp(n).Dxx(p) = Value
            End If
        End Set
    End Property


    Public Property TkpDdx(ByVal j As Short, ByVal k As Short, _
                           ByVal m As Short, ByVal n As Short, ByVal p As Short, _
                           ByVal sw As Short) As Double              ' 区間距離   
        Get
            If (sw = 0) Then
                Return (Tkm(j, k).Tp(m).tkp(n).DDx(p))
            Else
                Return (Tks(j, k).Tp(m).tkp(n).DDx(p))
            End If
        End Get

        Set(ByVal Value As Double)
            If (sw = 0) Then
                Tkm(j, k).Tp(m).tkp(n).DDx(p) = Value
            Else
                Tks(j, k).Tp(m).tkp(n).DDx(p) = Value
            End If
        End Set
    End Property


    ' 累加距離   
    Public Property TkpDpp(ByVal j As Short, ByVal k As Short, _
                           ByVal m As Short, ByVal n As Short, ByVal p As Short, _
                           ByVal sw As Short) As Double
        Get
            If (sw = 0) Then
                ' TKPos adds these values for p from 0 to Nt - 1.
                Return (Tkm(j, k).Tp(m).tkp(n).Dpp(p))
            Else
                Return (Tks(j, k).Tp(m).tkp(n).Dpp(p))
            End If
        End Get

        Set(ByVal Value As Double)
            If (sw = 0) Then
                Tkm(j, k).Tp(m).tkp(n).Dpp(p) = Value
            Else
                Tks(j, k).Tp(m).tkp(n).Dpp(p) = Value
            End If
        End Set
    End Property
#End Region

    '************************************************************************
    '*
    '* パラメータ配列再定義 
    '*
    '*  name  : RedimTkp
    '*  input : j : 第１引数
    '*          k : 第２引数
    '*          m : 第３引数
    '*          n : 第３引数-->第４引数の個数
    '*          sw : 0 → DT_BLK     1 → DT_SUM
    '*  output: なし
    '*  return: なし
    '*
    '************************************************************************

    Public Sub RedimTkp(ByRef j As Short, ByRef k As Short, _
                         ByRef m As Short, ByRef n As Short, ByRef sw As Short)
        Dim ii As Integer

        ' Tp(m) must already exist from RedimAg2. Np is set to n, the top index, so tkp ends up
        ' with n + 1 entries.
        If (sw = 0) Then

            ' Preserve keeps Nt, Qp and Rp of existing entries. The loop below runs Initialize
            ' only on entries that have no arrays yet, so existing Dxx/DDx/Dpp are kept.
            Tkm(j, k).Tp(m).Np = n
            ReDim Preserve Tkm(j, k).Tp(m).tkp(n)
            ' 処理区間データ 構造体の初期化
            For ii = 0 To n
                If Tkm(j, k).Tp(m).tkp(ii).Dxx Is Nothing Then Tkm(j, k).Tp(m).tkp(ii).Initialize()
            Next

        Else

            ' Same steps as the sw = 0 branch, applied to Tks.
            Tks(j, k).Tp(m).Np = n
            ReDim Preserve Tks(j, k).Tp(m).tkp(n)

            ' 処理区間データ 構造体の初期化
            For ii = 0 To n
                If Tks(j, k).Tp(m).tkp(ii).Dxx Is Nothing Then Tks(j, k).Tp(m).tkp(ii).Initialize()
            Next

        End If

    End Sub


    '************************************************************************
    '*
    '* 針データ―を反転して第ｊ＋２引数に退避するルーチン           
    '*
    '*  name  : Trans_Th
    '*  input : j : 第１引数
    '*  output: なし
    '*  return: 0 -> normal  Else -> error 
    '*
    '************************************************************************

    Public Function Trans_Th(ByRef j As Short) As Integer
        Dim n1, n2 As Short

        ' Worked example with Leng(0) = 10, Ns = 3 and DDx(1..3) = 2, 5, 9: n2 counts down from 3,
        ' giving mirrored DDx(1..3) = 1, 5, 8, and Dpp is copied in reverse order. j must be 0 or
        ' 1, because Th has entries 0 to 3 and Leng has entries 0 and 1.
        Th(j + 2).Ns = Th(j).Ns
        n2 = Th(j).Ns
        For n1 = 1 To Th(j).Ns
            Th(j + 2).DDx(n1) = Leng(j) - Th(j).DDx(n2)
            Th(j + 2).Dpp(n1) = Th(j).Dpp(n2)
            n2 = n2 - 1
        Next

        ' No path returns anything but 0; an out-of-range j raises an exception instead.
        Return (0)
    End Function

    '************************************************************************
    '*
    '* 載荷位置（T荷重の配列変化）
    '*
    '*  name  : TKPos
    '*  input : j : 第１引数
    '*          k : 第２引数
    '*          m : 第３引数
    '*          sw : 0 → DT_BLK     1 → DT_SUM
    '*  output: なし
    '*  return: 累加距離 Dpp の合計（E×P の合計）の絶対値が最大となる載荷位置 Qp
    '*          （載荷位置がなければ 0）
    '*
    '************************************************************************
    Public Function TKPos(ByVal j As Short, ByVal k As Short, ByVal m As Short, ByVal sw As Short) As Double
        Dim n, p As Integer
        Dim Sum, SumMax As Double
        Dim Pos As Double

        ' SumMax starts below any magnitude, so the first entry is taken. Later entries replace it
        ' only when strictly larger, so ties keep the earliest. When Np is 0 or less the loop does
        ' not run and 0 is returned.
        Pos = 0
        SumMax = -1
        ' Runs n from 0 to Np - 1. Example: Dpp sums of -5 and 3 give magnitudes 5 and 3, so the
        ' Qp of entry 0 is returned.
        For n = 0 To tkpNp(j, k, m, sw) - 1
            Sum = 0
            For p = 0 To TkpNt(j, k, m, n, sw) - 1
                Sum = Sum + TkpDpp(j, k, m, n, p, sw)
            Next p
            If Math.Abs(Sum) > SumMax Then
                SumMax = Math.Abs(Sum)
                Pos = TkpQp(j, k, m, n, sw)
            End If
        Next n

        Return (Pos)
    End Function


    Public Sub New()
        ' Th gets entries 0 to 3 so Trans_Th can write j + 2 for j = 0 or 1, and Leng gets entries
        ' 0 and 1.
        ReDim Th(3)
        ReDim Leng(1)
        Dim i As Integer
        For i = 0 To 3
            ' Each Th entry gets its 21-element DDx and Dpp arrays here. Tkm and Tks cells are not
            ' sized, so they wait for RedimAg2.
            Th(i).Initialize()
        Next
    End Sub
End Class

''' <summary>
''' CTKed のプロパティの読み出し get_～ 。プロパティ X はそれ自身で get_X を定義するので、同じ名前
''' をクラスの中に置けない。ここでは拡張メソッドとして置き、eTK(i).get_X(...) で X(...) の値を返す。
''' </summary>
Module CTKed_Get
    ''' <summary>
    ''' Each function in this module forwards straight to the CTKed property of the matching name
    ''' and adds no checks, so the same index ranges and sizing order apply.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_tkpNp(ByVal TK As CTKed, ByVal j As Short, ByVal k As Short, ByVal m As Short, ByVal sw As Short) As Short
        Return (TK.tkpNp(j, k, m, sw))              ' 載荷位置の個数
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_TkpNt(ByVal TK As CTKed, ByVal j As Short, ByVal k As Short, _
                              ByVal m As Short, ByVal n As Short, ByVal sw As Short) As Short
        Return (TK.TkpNt(j, k, m, n, sw))           ' 処理区間番号（作用数）
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_TkpQp(ByVal TK As CTKed, ByVal j As Short, ByVal k As Short, _
                              ByVal m As Short, ByVal n As Short, ByVal sw As Short) As Double
        Return (TK.TkpQp(j, k, m, n, sw))           ' 増幅係数（載荷位置）
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_TkpRp(ByVal TK As CTKed, ByVal j As Short, ByVal k As Short, _
                              ByVal m As Short, ByVal n As Short, ByVal sw As Short) As Short
        Return (TK.TkpRp(j, k, m, n, sw))           ' 増幅シグマ（針データの向き）
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_TkpDxx(ByVal TK As CTKed, ByVal j As Short, ByVal k As Short, _
                               ByVal m As Short, ByVal n As Short, ByVal p As Short, ByVal sw As Short) As Double
        Return (TK.TkpDxx(j, k, m, n, p, sw))       ' 区間距離（作用位置）
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_TkpDdx(ByVal TK As CTKed, ByVal j As Short, ByVal k As Short, _
                               ByVal m As Short, ByVal n As Short, ByVal p As Short, ByVal sw As Short) As Double
        Return (TK.TkpDdx(j, k, m, n, p, sw))       ' 区間距離（影響線値 E）
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_TkpDpp(ByVal TK As CTKed, ByVal j As Short, ByVal k As Short, _
                               ByVal m As Short, ByVal n As Short, ByVal p As Short, ByVal sw As Short) As Double
        Return (TK.TkpDpp(j, k, m, n, p, sw))       ' 累加距離（E×P）
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_thNs(ByVal TK As CTKed, ByVal j As Short) As Short
        Return (TK.thNs(j))                         ' 針データのノード数
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function get_thDpp(ByVal TK As CTKed, ByVal j As Short, ByVal k As Short) As Double
        Return (TK.thDpp(j, k))                     ' 針データの累加距離（作用荷重 P）
    End Function
End Module

End Namespace
