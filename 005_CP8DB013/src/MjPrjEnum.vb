Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' CP8DB013 の列挙（どこにも宣言がなかったもの）
'   eFunctionKey      : frm_Main_KeyDown が e.KeyCode と比べるファンクションキー（Keys.F1～F12 の値）
'   eProductOfKindNum : Load が PubIntProductOfKind に入れる製品種別。
'                       このフォームのメニュー（顧客車両・仕入車両設定）は P_GlobalMenuControlStart で
'                       PubIntProductOfKind = 4 のときだけ CP8DB009 を起動するので 4 とした（推定）。
'----------------------------------------------------------------------
Module MjPrjEnum

    Public Enum eFunctionKey As Integer
        F1_KEY = 112
        F2_KEY = 113
        F3_KEY = 114
        F4_KEY = 115
        F5_KEY = 116
        F6_KEY = 117
        F7_KEY = 118
        F8_KEY = 119
        F9_KEY = 120
        F10_KEY = 121
        F11_KEY = 122
        F12_KEY = 123
    End Enum

    Public Enum eProductOfKindNum As Integer
        eChgSyaken = 4
    End Enum

End Module
