Namespace JBK_PC
    ' 入力画面のオプションボタンの選択値。値は GetTabData (frmMain.12.vb) が Blgdata に入れ、
    ' SaveFileAs が "0" の書式でファイルに書く値と同じにすること（ChkTabData が比較する）。

    ''' <summary>検討方向 Kihon.S_Hoko（Op_gm0(1) → 0、他 → 1）</summary>
    Public Enum enmHoko
        KODA = 0
        SHTA = 1
    End Enum

    ''' <summary>Kihon.W_Cnd（Op_gm1(0) → 0、他 → 1）</summary>
    Public Enum enmWhg
        Wcon = 0
        Wfrp = 1
    End Enum

    ''' <summary>Jobuko.PC.C_KTKn（Op_gm20(0) → 0、他 → 1）</summary>
    Public Enum CTKn
        KAITBR = 0
        YAERI = 1
    End Enum

    ''' <summary>GPow.sw_yat（Op_gm60(0) → 1、Op_gm60(1) → 0：この組だけ逆）</summary>
    Public Enum enmT_Heng
        HYAKU = 0
        TEKKO = 1
    End Enum

    ''' <summary>GPow.sw_ycl（Op_gm60(2) → 0、Op_gm60(3) → 1、他 → 2）</summary>
    Public Enum enmJO_U
        FIXCL = 0
        FinCL = 1
        FRE = 2
    End Enum

    ''' <summary>KuiSun.KuiBne（Op_gm40(0) → 0、他 → 1）</summary>
    Public Enum enmBnkiu
        ryoutan = 0
        ittan = 1
    End Enum

    ''' <summary>SekoHoHo（Op_gm40(2) → 0、Op_gm40(3) → 3、他 → 1）</summary>
    Public Enum enmSekoH
        HYOUJUN = 0
        NAKANI = 1
        HAISO = 3
    End Enum

    ''' <summary>KuiSun.KuiTop（Op_gm40(9) → 0、Op_gm40(10) → 1、他 → 2）</summary>
    Public Enum enmKtp
        KuiJiku = 0
        JikUpDwB = 1
        UeDwB2c = 2
    End Enum

    ''' <summary>Kihon.sw_jKptn（Op_gm0(9) → 0、他 → 1）</summary>
    Public Enum enmFAKarI
        ryokei = 0
        jiban = 1
    End Enum

    ''' <summary>Kihon.sw_GShgn（Op_gm0(11) → 0、他 → 1）</summary>
    Public Enum enmKMO
        motoD = 0
        sokot = 1
    End Enum

    ''' <summary>Kihon.sw_GRptn（Op_gm0(13) → 0、他方は ChkTabData が 1 と直接比べる）</summary>
    Public Enum Sen_KEY
        Keiji = 0
    End Enum

    ''' <summary>Kihon.sw_CAL_TKK（Op_gm0800 同じ径の鉄筋 → 0、他 → 1）</summary>
    Public Enum enmKUI
        Kikan = 0
        sitei = 1
    End Enum

    ''' <summary>照査方法 Kihon.sw_EDIT_HR（Op_gm0802 梁全体 → 0、Op_gm0803 支点部・支間部 → 1、他 → 2。frmBmEdit の khn.sw_EDIT_HR と同じ値）</summary>
    Public Enum Hr_type
        Big_Sml = 0
        Sml_Big = 1
        NKK4 = 2
    End Enum

    ''' <summary>Kihon.Keta（Op_gm0(3) → 0、他 → 1）</summary>
    Public Enum enmKeta
        TIDORI = 0
        KABEAT = 1
    End Enum

    ''' <summary>Kihon.sw_EKptn（Op_gm0(6) → 0、Op_gm0(7) → 1、他 → 2）</summary>
    Public Enum enmEKH
        NARI = 0
        BLEND_ONE = 1
        BLEND_TWO = 2
    End Enum

    ''' <summary>Kihon.sw_TKptn（Op_gm0(4) → 0、他 → 1）</summary>
    Public Enum enmTkp
        KAZU = 0
        BAIRITU = 1
    End Enum

    ''' <summary>Kihon.sw_Wlim（Op_gm4(0) 一般の場合 → 0、他 特に厳しい場合 → 1）</summary>
    Public Enum enmQcras
        P1 = 0
        P2 = 1
    End Enum
End Namespace
