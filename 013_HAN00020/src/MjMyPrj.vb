Option Strict Off
Option Explicit On

'***************************************************************************
'   HAN00020 固有の変数・定数（元のリポジトリに宣言が無いもの）
'   入力モード：frm_Main.ObjShtEntryMode（P_Update：2=新規 3=変更 4=削除）
'   消費税率 PubDblZeiritsu は ComMjVariable（NORRIDOR と共用）
'***************************************************************************
Module MjMyPrj

    Public Const PubConEntryIppan As Short = 1      '一般（照会）
    Public Const PubConEntryShinki As Short = 2     '新規
    Public Const PubConEntryHenko As Short = 3      '変更

    Public PubIntTargetMode As Integer              '0=CarPrint8DB(TblMfShohin) 1=販売管理(TblMfShohinHan)

End Module
