Option Strict Off
Option Explicit On

' 001 (CarPrint8DB) だけが呼ぶ変換関数で、どこにもないもの。
Partial Module MjComTranslator

    ''' <summary>自動車取得税の名称（InBlnKankyo = True のとき 2019/10 以降の環境性能割）</summary>
    Public Function P_GetTransTblShutokuzeiName(ByVal InBlnKankyo As Boolean) As String
        If InBlnKankyo = True Then
            Return "環境性能割"
        End If
        Return "自動車取得税"
    End Function

    ''' <summary>インボイス登録番号（自社ＴＥＬ欄）を印字するか（InIntKind 1:自動車注文書 2:自動車見積書）。
    ''' 社名住所設定（CP8DB004）が TblMfCarEtc GrpCd=10, DtlKey=18 の Name2 に帳票ごとに 1 文字ずつ保存する（"0" = 印字しない）。</summary>
    Public Function P_GetTransTblMfCarEtcInvoiceNo(ByVal InIntKind As Integer) As Boolean
        ' Name2 is padded with 10 spaces so Mid finds a character for kinds up to 10, and a short
        ' or empty setting reads as a space, which is not "0", so printing stays on. Example: "01"
        ' gives False for kind 1 and True for kind 2.
        Return Mid(P_GetTransTblMfCarEtc(10, 18, 1) & Space(10), InIntKind, 1) <> "0"
    End Function

End Module

' 文字列の各文字の間にスペースを入れる（025 の MjComStringProc にあるもの。共通の版にはないので 001 で足す）。
Partial Module MjComStringProc

    Public Function P_SetSpaceString(ByVal InStrString As String, ByVal InIntSpaceMode As Integer) As String
        Dim strTmp As String
        Dim intCnt As Integer
        Dim intL As Integer

        intL = Len(InStrString)
        P_SetSpaceString = InStrString
        ' Strings of zero or one character come back unchanged, since there is no gap to fill.
        If intL <= 1 Then Exit Function

        If InIntSpaceMode = 0 Then
            strTmp = Space(1)
        Else
            ' Mode 0 inserts a half-width space and any other value inserts a full-width one.
            ' Example: "ABC" in mode 0 becomes "A B C".
            strTmp = StrConv(Space(1), VbStrConv.Wide)
        End If
        P_SetSpaceString = P_GetStringLeft(InStrString, 1)
        For intCnt = 2 To intL
            P_SetSpaceString = P_SetSpaceString & strTmp & P_GetStringMid(InStrString, intCnt, 1)
        Next intCnt
    End Function

End Module

' 入力画面の処理モード（PubIntJobMode: 2 = 新規, 3 = 変更。入力可はこの二つ）
Public Enum EnumJobMode
    visibleJob = 2
    ChangeJob = 3
End Enum
