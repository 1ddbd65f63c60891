' Converts text to and from decimal UTF-16 code-unit numbers. One function writes the codes
' comma-separated, one reads such a list back into text, and one writes the codes with no
' separator. The comma form round-trips: "AB" becomes "65,66" and back.
Option Compare Text
Option Explicit On

Imports System.Data.OleDb

Module MjComUnicode
    '########################################################################################
    '##
    '##  文字列のUnicode文字の配列をカンマ区切りの整数リストへ変換
    '##    引数　⇒ 変換元文字列
    '##
    '########################################################################################
    Public Function P_StringEncode(ByVal inString As String) As String

        Dim PmIntL As Integer
        Dim PmStrReturn As String
        Dim PmStrWork() As String
        '
        P_StringEncode = ""

        '1文字毎に判定
        ReDim PmStrWork(0)
        ' Slot 0 of PmStrWork stays unused. Character i goes to slot i+1, read with a 1-based
        ' P_GetStringMid position, and the array grows one element per character. AscW gives the
        ' code unit, stored as decimal text.
        For PmIntL = 0 To inString.Length - 1

            ReDim Preserve PmStrWork(PmIntL + 1)
            PmStrWork(PmIntL + 1) = AscW(P_GetStringMid(inString, PmIntL + 1, 1))

        Next PmIntL
        '
        PmStrReturn = ""
        ' After the loop PmIntL equals the input length, so an empty string skips the join and
        ' returns "".
        If PmIntL > 0 Then
            For PmIntL = 1 To PmStrWork.Length - 1
                If PmStrReturn = "" Then
                    PmStrReturn = PmStrWork(PmIntL)
                Else
                    PmStrReturn = PmStrReturn & "," & PmStrWork(PmIntL)
                End If
            Next PmIntL
        End If
        '
        P_StringEncode = PmStrReturn
        '
    End Function

    '########################################################################################
    '##
    '##  カンマ区切の整数リストの各要素をUnicode文字に変換し連結して文字列にする
    '##    引数　⇒ 変換元文字列
    '##
    '########################################################################################
    Public Function P_StringDecode(ByVal inString As String) As String

        Dim PmIntL As Integer
        Dim PmStrReturn As String
        Dim PmStrWork() As String
        Dim SplitOptions() As Char = {","}
        'カンマ区切の文字列を配列にする
        PmStrWork = inString.Split(SplitOptions)
        '
        PmStrReturn = ""
        ' Empty input returns "" without converting. A bad element, such as the empty one in
        ' "65,,66", raises an error that is logged, and the characters decoded before it are
        ' returned, here "A".
        If inString & "" <> "" Then
            Try
                For PmIntL = 0 To PmStrWork.Length - 1
                    PmStrReturn = PmStrReturn & ChrW(CInt(PmStrWork(PmIntL)))
                Next PmIntL
            Catch ex As Exception
                S_DebugPrintCommon(ex.Message.ToString & "P_StringDecode")
            End Try
        End If
        '
        P_StringDecode = PmStrReturn
    End Function

    '########################################################################################
    '##
    '##  文字列のUnicode文字の配列をカンマ区切なしの整数リストへ変換
    '##    引数　⇒ 変換元文字列
    '##
    '########################################################################################
    Public Function P_StringEncodeNonComma(ByVal inString As String) As String
        Dim PmIntL As Integer
        Dim PmStrReturn As String
        Dim PmStrWork() As String
        '
        P_StringEncodeNonComma = ""

        '1文字毎に判定
        ReDim PmStrWork(0)
        For PmIntL = 0 To inString.Length - 1

            ReDim Preserve PmStrWork(PmIntL + 1)
            PmStrWork(PmIntL + 1) = AscW(P_GetStringMid(inString, PmIntL + 1, 1))

        Next PmIntL
        '
        PmStrReturn = ""
        ' Codes are concatenated without a separator, so "AB" gives "6566" and the character
        ' boundaries cannot be recovered from the result.
        If PmIntL > 0 Then
            For PmIntL = 1 To PmStrWork.Length - 1
                PmStrReturn = PmStrReturn & PmStrWork(PmIntL)
            Next PmIntL
        End If
        '
        P_StringEncodeNonComma = PmStrReturn
        '
    End Function

End Module
