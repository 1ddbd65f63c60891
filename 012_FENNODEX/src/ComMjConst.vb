Option Strict Off
Option Explicit On

''' <summary>
''' ComMjConst: the constants and enums the shared code and the programs read (written here; they stood
''' nowhere). Each value is worked out from how the code uses it; where the code compares with a literal, the
''' constant takes that literal (noted beside it).
''' </summary>
Module ComMjConst

    '--- ジョブモード（frm_Main の ObjIntJobMode / PubIntCtrl001）
    ' 入力チェックは「ObjIntJobMode = 2 Or 3」(追加・変更) の時だけ、一覧画面は「= 1」(照会) の時だけ値を返す
    Public Const C_JOBNON As Integer = 0        ' 未処理
    Public Const C_JOBINQ As Integer = 1        ' 照会
    Public Const C_JOBADO As Integer = 2        ' 追加
    Public Const C_JOBUPD As Integer = 3        ' 変更

    '--- フラグ・行
    Public Const C_FLGOFF As Integer = 0        ' OFF（行番号としても先頭行）
    Public Const C_FORMTOP As Integer = 0       ' グリッドの先頭行

    '--- 製品種別（PubIntProductOfKind: 2 = 販売管理 HHK, 4 = CarPrint8DB）
    Public Const C_JAN2 As Integer = 2
    Public Const C_PRSM4 As Integer = 4

    '--- レジストリ／Environ.ini のセクション名の後半（各メニューが "SKCP8DB" / "HHK" を入れる）
    Public PubStrRegKey2 As String = ""

    '--- 画面・SQLで表として使うビューの名前
    Public Const PubCnViewViewMfCarEtc5Staff As String = "ViewMfCarEtc5Staff"                 ' TblMfCarEtc GrpCd 5（担当者）
    Public Const PubCnViewViewMfCommon15KbnTraide As String = "ViewMfCommon15KbnTraide"       ' TblMfCommon 15（取引区分）
    Public Const PubCnViewViewMfCommon16KbnCustomer As String = "ViewMfCommon16KbnCustomer"   ' TblMfCommon 16（顧客区分）

    '--- 在庫入出庫区分（TblMfZaikoNyuShuKbn の IdKey と同じ値）
    Public Enum ProcMode
        ProcMode_1_Shiire = 1
        ProcMode_2_Shiire = 2
        ProcMode_3_Shiire = 3
        ProcMode_4_Shiire = 4
        ProcMode_10_Shiire = 10
        ProcMode_11_Shiire = 11
        ProcMode_12_Shiire = 12
        ProcMode_20_Shiire = 20
        ProcMode_21_Shiire = 21
        ProcMode_40_Shiire = 40
        ProcMode_501_Henpin = 501
        ProcMode_502_Konpo = 502
        ProcMode_503_Konpo = 503
        ProcMode_504_Konpo = 504
        ProcMode_511_Uriage = 511
        ProcMode_512_Uriage = 512
        ProcMode_520_Uriage = 520
    End Enum

    '--- 画面クリアの範囲（S_FormClear の引数。0 = 全部）
    Public Enum ClearMode
        ClearMode_0_All = 0
    End Enum

    '--- 製品種別（PubIntProductOfKind）: 中古(販売管理) は Han 表を使う = 2
    Public Enum ComUsrProdKind
        ProductUsed = 2
    End Enum

    '--- キーコード（VB6 の vbKey* と同じ値 = System.Windows.Forms.Keys）
    Public Enum ComNumKbrFkey
        vbKeyReturn = 13
        vbKeyF1 = 112
        vbKeyF2 = 113
        vbKeyF3 = 114
        vbKeyF4 = 115
        vbKeyF5 = 116
        vbKeyF6 = 117
        vbKeyF7 = 118
        vbKeyF8 = 119
        vbKeyF9 = 120
        vbKeyF10 = 121
        vbKeyF11 = 122
        vbKeyF12 = 123
    End Enum

    '--- 画面モード（ComConst.MODE.DEF_MODE_RETURN: 返品元の販売データ選択。029 の同じ画面はリテラル 1000）
    Public Class ComConst
        Public Enum MODE
            DEF_MODE_RETURN = 1000
        End Enum
    End Class

End Module
