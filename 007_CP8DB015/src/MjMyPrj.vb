''' <summary>
''' Holds program-wide state as public module fields, so any form or routine in the project can read
''' and write the same values without passing them around. Nothing here initialises, resets or
''' validates them, so each value stays as the last writer left it until another assignment. Almost
''' all values are strings, so dates, distances, amounts and rates must be converted by whoever uses
''' them.
''' </summary>
Module MjMyPrj
    ''' <summary>
    ''' A bound of 5 gives six slots, indices 0 to 5, and string elements start as Nothing rather
    ''' than empty text. The NEW and OLD directory and name arrays share this bound, so one index
    ''' can address all four.
    ''' </summary>
    Public PubStrPictureDirNEW(5) As String
    Public PubStrPictureNameNEW(5) As String
	Public PubStrPictureDirOLD(5) As String
    Public PubStrPictureNameOLD(5) As String
    ''' <summary>
    ''' A bound of 9 gives ten slots, indices 0 to 9, and the six arrays from here down share it, so
    ''' a single loop from 0 to 9 covers each of them.
    ''' </summary>
    Public PubStrTxtTaShireDate(9) As String
    Public PubStrLblTaShiresakiCd(9) As String
    Public PubStrLblTaShiresakiName(9) As String
    Public PubStrCmbTaShireNaiyo(9) As String
    Public PubStrTxtTaShireMoney(9) As String
    Public PubStrCmbTaShireTaxKbn(9) As String

    ''' <summary>
    ''' Starts at 0 until some caller assigns it.
    ''' </summary>
    Public PubIntTargetData As Integer
    ''' <summary>
    ''' Unassigned String fields are Nothing, so readers must handle Nothing as well as empty text.
    ''' </summary>
    Public PubStrOrderNo As String
    Public PubStrShireSharyoKey As String
    Public PubStrShiyoKbn As String
    Public PubStrTenknboUmu As String
    Public PubStrDateNosha As String
    Public PubStrSokoKyoriNosha As String
    Public PubStrHoshoMonths As String
    Public PubStrHoshoKyori As String

    Public PubStrNiniHokenCompany As String
    Public PubStrNiniHokenSta As String
    Public PubStrNiniHokenEnd As String
    Public PubStrNiniHokenShoshoNo As String
    Public PubStrNiniHokenSharyoMensekiKin As String
    Public PubStrNiniHokenSharyoShurui As String
    Public PubStrNiniHokenSharyoKin As String
    Public PubStrNiniHokenTaijinShurui As String
    Public PubStrNiniHokenTaibutsuShurui As String
    Public PubStrNiniHokenTojoshaShurui As String
    Public PubStrNiniHokenTojoshaKin As String

    Public PubStrJibaisekiCompany As String
    Public PubStrJibaisekiSta As String
    Public PubStrJibaisekiEnd As String
    Public PubStrJibaisekiShoshoNo As String

    Public PubStrSecretNotes As String
    Public PubStrNoshaKbn As String
    Public PubStrHoshoKbn As String

    Public PubStrNiniHokenShurui As String
    Public PubStrNiniHokenGenteiShurui As String
    Public PubStrNiniHokenTaijinKbn As String
    Public PubStrNiniHokenTaibutsuKbn As String
    Public PubStrNiniHokenKin As String

    ''' <summary>
    ''' The 1 and 2 amounts and units are kept as separate strings, so nothing here ties each amount
    ''' to its unit.
    ''' </summary>
    Public PubStrSoHaikiryo1 As String
    Public PubStrSoHaikiryo2 As String
    Public PubStrHaikiryoUnit1 As String
    Public PubStrHaikiryoUnit2 As String
    Public PubStrHensokuki As String

    Public PubStrJidoshaShubetsu As String
    Public PubStrYouto As String
    Public PubStrJikaJigyoKbn As String
    Public PubStrShataiKeijo As String
    Public PubStrNenryoShurui As String
    Public PubStrShonenGengo As String
    Public PubStrRikuunKyoku As String

    ''' <summary>
    ''' Amounts, rates and distances from here on are strings too, so they must be parsed before any
    ''' arithmetic, and the caller must handle text that fails to parse.
    ''' </summary>
    Public PubStrLblShirePrice As String
    Public PubStrTxtHontaiShirePrice As String
    Public PubStrCmbTenkenboUmu As String
    Public PubStrCmbShuriRekiUmu As String
    Public PubStrCmbManualUmu As String
    Public PubStrCmbHoshoDocUmu As String
    Public PubStrLblShiresakiCd As String
    Public PubStrLblShiresakiName As String
    Public PubStrTxtSokoKyoriShiire As String
    Public PubStrTxtShireTaxRitsu As String
    Public PubStrLblShireTax As String
    Public PubStrCmbShireKbn As String
    Public PubStrCmbHontaiPriceTaxKbn As String
    Public PubStrTxtMichokaJidoshaZei As String
    Public PubStrTxtUnpanHiyo As String
    Public PubStrCmbUnpanHiyoTaxKbn As String
    Public PubStrTxtRakusatsuRyo As String
    Public PubStrCmbRakusatsuRyoTaxKbn As String
    Public PubStrTxtHokenRyo As String
    Public PubStrTxtRecycleDepoMoney As String
    Public PubStrTxtSalePrice As String
    Public PubStrTxtSalePrice2 As String
    Public PubStrTxtJidoshaShutokuZei As String
    Public PubStrCmbShiyoKbn As String
    Public PubStrTxtSeibiHiyo As String
    Public PubStrCmbCarPrice As String
    ''' <summary>
    ''' Staff name and code are stored separately, and nothing in this module keeps the two
    ''' consistent.
    ''' </summary>
    Public PubStrCmbStaffName As String
    Public PubStrCmbStaffCd As String
    Public PubStrCmbConfirmDoc As String
    Public PubStrTxtDateEstimate As String
    Public PubStrTxtDateOrder As String
    Public PubStrTxtDateSaled As String
    ' 入力モード（1:照会 2:新規 3:修正 4:削除）: CP8DB009 の frm_Main が使う（宣言がどこにもなかった）
    Public PubIntEntryMode As Integer

End Module
