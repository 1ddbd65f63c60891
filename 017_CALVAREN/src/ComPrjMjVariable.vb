Option Strict Off
Option Explicit On

'' CALVAREN で使う定数 (ComMjMakeSql が読む。元のファイルには定義がない)
Module ComPrjMjVariable

    '' 売上掛金集計テーブル配列の得意先コードの位置 (InStrDataTbl(0) = CustomerCd)
    Public Const PubConConstZero As Integer = 0

    '' 金額項目の初期値 (SQL にそのまま埋め込む数値文字列)
    Public Const PubConZero As String = "0"

End Module
