''' <summary>
''' このプログラム(HAN00030)固有の共通変数
''' </summary>
Module MjMyPrj

    '出力済みオーダーＮｏ（最後に出力した伝票のオーダーＮｏ、印刷日付の書き戻し用）
    Public PubStrPrintedOrderNo As String = ""

    '明細にコードを出力する（引数7 "TRUE"）
    Public PubBlnPrjSelectRptHHkBtnOutPutCode As Boolean

End Module
