Option Strict On
Option Explicit On

'******************************************************************************
' 代替：DateUtilities.CharacterCodec（ライセンスファイルの復号部。どこにも無い）
'       GETEV_Class1 が呼ぶ GetSlotWeight / DecodeWithKey の2つだけを置く。
'       復号は持たない：GetSlotWeight は鍵なし(0)を返し、DecodeWithKey は失敗する。
'       そのため GETEV_Class1 はライセンスファイルを読めず、評価版の既定値のままになる。
'******************************************************************************
Namespace DateUtilities
Module CharacterCodec

    '暗号の10番台の数値（鍵）：持たないので 0
    Public Function GetSlotWeight(ByVal InIntAngoMode As Integer) As Integer
        ' The mode argument is never read, so every mode gets the same key.
        GetSlotWeight = 0
    End Function

    '1項目の解読：持たないので失敗させる
    Public Function DecodeWithKey(ByVal InStrData As String, ByVal InIntPos As Integer, ByVal InIntKey As Integer) As String
        ' Each call throws before reading the data, position or key, so a caller that does not
        ' catch NotSupportedException stops at the first item.
        Throw New NotSupportedException("CharacterCodec: no decoder")
    End Function

End Module
End Namespace
