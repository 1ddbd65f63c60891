' Converts a string to and from the decimal UTF-16 code values of its characters. P_StringEncode
' writes the codes comma-separated, P_StringDecode turns that form back into text, and
' P_StringEncodeNonComma writes the codes with no separator.
Option Compare Text
Module MjComUnicode
    '**************************************************************
    '*
    '* 機能：（機能コード）
    '* 　　：（機能説明）
    '*
    '* 戻値：　True.正常終了
    '* 　　：　False.例外エラー発生アプリケーション強制終了
    '*
    '* 備考：（備考）
    '*
    '**************************************************************

    Public Function P_StringEncode(ByVal inString As String) As String
        Dim lngIndex As Integer
        Dim strTmpArray() As String
        Dim strResult As String

        P_StringEncode = ""

        ' Slot 0 stays unused and each character's code goes into slot index+1, so "AB" yields 65
        ' and 66, joined as "65,66". Empty input leaves lngIndex at 0 and returns "".
        ReDim Preserve strTmpArray(0)
        For lngIndex = 0 To inString.Length - 1
            ReDim Preserve strTmpArray(lngIndex + 1)
            strTmpArray(lngIndex + 1) = AscW(P_GetStringMid(inString, (lngIndex + 1), 1))
        Next
        strResult = ""
        If lngIndex > 0 Then
            For lngIndex = 1 To strTmpArray.Length - 1
                If strResult <> "" Then
                    strResult = strResult & "," & strTmpArray(lngIndex)
                Else
                    strResult = strTmpArray(lngIndex)
                End If
            Next
        End If
        P_StringEncode = strResult

    End Function

    ''' <summary>
    ''' An empty input returns "". A non-numeric piece throws, the error is logged, and the
    ''' characters decoded before it are returned.
    ''' </summary>
    Public Function P_StringDecode(ByVal inString As String) As String
        Dim lngIndex As Integer
        Dim strTmpArray() As String
        Dim strResult As String

        strTmpArray = inString.Split(",")
        strResult = ""

        If String.Concat(inString, "") <> "" Then
            Try
                For lngIndex = 0 To strTmpArray.Length - 1
                    strResult = strResult & ChrW(CInt(strTmpArray(lngIndex)))
                Next
            Catch ex As Exception
                S_DebugPrintCommon(ex.Message.ToString & "P_StringDecode")
            End Try
        End If

        P_StringDecode = strResult
    End Function

    Public Function P_StringEncodeNonComma(ByVal inString As String) As String
        Dim lngIndex As Integer
        Dim strTmpArray() As String
        Dim strResult As String

        P_StringEncodeNonComma = ""

        ReDim Preserve strTmpArray(0)
        For lngIndex = 0 To inString.Length - 1
            ReDim Preserve strTmpArray(lngIndex + 1)
            strTmpArray(lngIndex + 1) = AscW(P_GetStringMid(inString, (lngIndex + 1), 1))
        Next
        strResult = ""
        ' "AB" gives "6566". Because codes differ in length, P_StringDecode cannot split this
        ' output back into characters.
        If lngIndex > 0 Then
            For lngIndex = 1 To strTmpArray.Length - 1
                strResult = strResult & strTmpArray(lngIndex)
            Next
        End If
        P_StringEncodeNonComma = strResult
    End Function

End Module
