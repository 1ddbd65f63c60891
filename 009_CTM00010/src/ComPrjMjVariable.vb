' Declares public fields shared program-wide and has no logic of its own; Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Module ComPrjMjVariable

    '--------------------------------------------------
    ' モジュール内定数
    '--------------------------------------------------
    Public Const PubBlnDeveloper As Boolean = False
    Public PubStrEntryMode As String   '①入力モード＝値
    Public PubStrReadFileName As String

    ''' <summary>
    ''' These two save flags are separate fields, so setting one leaves the other unchanged.
    ''' </summary>
    Public PubInt_FlgSave As Integer                  'データセーブのフラグ
    Public PubBlnChangeFlg As Boolean                 'データセーブのフラグ
    Public PubIntReportType As Integer                 '画面からレポート（プレビュー）を呼ぶ際のフラグ
    Public PubBlnCashJunbi As Boolean                  '現金出納帳キャッシュ準備のフラグ
    Public PubBlnRightDate As Boolean                  '現金出納帳フォームより
    Public PubStrSagakuOver As String
    Public PubStrSagakuMinus As String
    Public PubStrTaxStringSoto As String
    Public PubStrTaxStringNaka As String
    Public PubCDbl税率 As Double
    Public PubIntPubIntC端数処理 As Integer
    Public PubPubIntC税処理 As Integer
    Public PubIntCurrentIndex As Integer

    ''' <summary>
    ''' Any code can overwrite these public strings, so their values depend on the order of
    ''' assignments elsewhere.
    ''' </summary>
    Public PubStrJobControl1 As String
    Public PubStrJobControl2 As String

End Module
