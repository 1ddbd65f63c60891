'------------------------------------------------------------------------------
' CTM00010 の列挙体（元のコードが使い、どこにも定義の無いもの）
'   EnmPubProductType : PubIntProductOfKind の値（引数 Ctrl003 "2"=販売管理 HAN / それ以外 4=CP8DB TCS）
'   EnmYesOrNo        : ComMjMsgBox.P_MsgYorN の既定ボタン（0=はい, それ以外=いいえ）
'   EnmMB             : メッセージボックスの既定ボタン定数（Win32 MB_DEFBUTTON*）
'------------------------------------------------------------------------------
Module MjPrjEnum

    Public Enum EnmPubProductType As Integer
        HAN = 2
        TCS = 4
    End Enum

    Public Enum EnmYesOrNo As Integer
        Yes = 0
        No = 1
    End Enum

    Public Enum EnmMB As Integer
        MB_DEFBUTTON1 = &H0
        MB_DEFBUTTON2 = &H100
        MB_DEFBUTTON3 = &H200
    End Enum

End Module
