Option Strict Off
Option Explicit On

Imports System.Windows.Forms

'******************************************************************************
' 代替：ClsComMjIMEcontrol.Furigana（テキストボックスにふりがな機能を付ける部品。どこにも無い）
'       本物は IME の確定を受けて、その読み（半角カナ）と結果を Converted で知らせる。
'       Mono の TextBox には IME の通知が無く、入力はキー入力の文字（KeyPress）として届くので、
'       ここでは利用者がかなを入力した時に、その文字の読み（ひらがな→半角カタカナ）を
'       Converted(テキストボックス, ConvertedEventArgs(読み, 入力した文字)) で知らせる。
'       かな以外（英数字・漢字など）の入力や、プログラムからの Text 設定では知らせない。
'       ConvertedEventArgs は同じフォルダの ConvertedEventArgs.vb を使う。
'******************************************************************************
Namespace ClsComMjIMEcontrol

Public Class Furigana

    Public Event Converted(ByVal sender As Object, ByVal e As ConvertedEventArgs)

    Private WithEvents ObjTextBox As TextBox

    Public Sub New(ByVal InTextBox As TextBox)
        ' Assigning the WithEvents field is what hooks KeyPress, so the handler follows this one
        ' text box from then on.
        ObjTextBox = InTextBox
    End Sub

    '入力された1文字がかななら、その読みを知らせる
    Private Sub ObjTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ObjTextBox.KeyPress
        Dim StrInput As String

        ' A key that an earlier handler has already marked Handled is not reported.
        If e.Handled Then Exit Sub
        StrInput = e.KeyChar.ToString()
        If Not P_IsKana(StrInput) Then Exit Sub

        ' Each keystroke is judged alone, so every Converted event carries exactly one typed
        ' character, and its sender is the text box rather than this object.
        RaiseEvent Converted(ObjTextBox, New ConvertedEventArgs(P_GetReading(StrInput), StrInput))
    End Sub

    'かな（ひらがな・全角カタカナ・長音・濁点・半角カタカナ）だけか
    Private Shared Function P_IsKana(ByVal InStr As String) As Boolean
        Dim IntCode As Integer

        P_IsKana = False
        If Len(InStr) = 0 Then Exit Function
        For Each ChrWork As Char In InStr
            IntCode = AscW(ChrWork)
            Select Case IntCode
                ' An empty Case keeps the loop going; a code point outside these ranges, such as
                ' U+30FB between two of them, returns False.
                Case &H3041 To &H3096, &H309B To &H309E, &H30A1 To &H30FA, &H30FC To &H30FE, &HFF66 To &HFF9F
                Case Else
                    Exit Function
            End Select
        Next
        P_IsKana = True
    End Function

    '読み：半角カタカナ（IME の読みと同じ形）
    Private Shared Function P_GetReading(ByVal InStr As String) As String
        ' Locale 1041 is Japanese; hiragana becomes katakana and then its narrow form, so "が"
        ' yields two characters, "ｶﾞ", and the reading can be longer than the input.
        P_GetReading = StrConv(InStr, VbStrConv.Katakana Or VbStrConv.Narrow, 1041)
    End Function

End Class

End Namespace
