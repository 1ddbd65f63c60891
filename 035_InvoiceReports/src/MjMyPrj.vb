''' <summary>
''' このプログラム(HAN00040)固有の共通変数
''' </summary>
Module MjMyPrj

    '出力済みオーダーＮｏ(ワーク)　要素0は未使用、1から印刷した伝票のオーダーＮｏ（印刷日付の書き戻し用）
    Public PubStrPrintedOrderNo(0) As String

    '明細にコードを出力する（引数7 "TRUE"）
    Public PubBlnPrjSelectRptHHkBtnOutPutCode As Boolean

End Module
