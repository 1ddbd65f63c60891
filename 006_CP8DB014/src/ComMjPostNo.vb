' Looks up a postal code and returns its formatted code, prefecture, city, area name and city code
' through ByRef parameters. The postal-code database is opened only if it is not already open, and
' closed afterwards only if this call opened it. One match is resolved directly. Several matches
' open a selection dialog, which exchanges data with this code through shared public fields. False
' means open failure, no match or no selection.
Option Compare Text
Module ComMjPostNo

    '==============================================================================
    '   機能：郵便番号入力後の処理
    ' 引数：IN        String　郵便番号
    '           OUT    String　郵便番号（整形後）
    '           OUT    String　都道府県名
    '           OUT    String　市区町村名
    '           OUT    String　地域名
    '           OUT    Integer　市区町村コード
    '   戻値：True=正常,False=異常
    '   備考：戻り値で異常と返ってきた場合は、NG・中止を選択した時
    '==============================================================================
    Public Function P_GetPostNoEntryAfterProc(ByVal InStrPostNo As String, ByRef OutStrPostNo As String, ByRef OutStrPrefName As String, ByRef OutStrCityName As String, ByRef OutStrChoikiName As String, ByRef OutIntCityCd As Integer) As Boolean

        'ローカル変数
        Dim LngCount As Integer            '件数
        Dim BlnReturn As Boolean           '戻り値
        Dim BlnOpenMDBFLG As Boolean       'MDBローカルオープンフラグ

        '初期処理
        BlnReturn = False
        BlnOpenMDBFLG = False

        '郵便番号ＣＶＳ_SYE はオープンしておく。
        If PubBlnOpenModePostNo = False Then
            ' On open failure the exit label is reached with the flag still False, so nothing is
            ' closed and the outputs keep the caller's values.
            If (P_JetMdbOpenPostNoMDB()) = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_GetPostNoEntryAfterProc_Exit
            End If
            ' Marks that this call owns the connection, so the close below leaves a connection
            ' opened elsewhere in place.
            BlnOpenMDBFLG = True
        End If

        '初期化
        OutStrPostNo = ""
        OutStrPrefName = ""
        OutStrCityName = ""
        OutStrChoikiName = ""
        OutIntCityCd = 0

        ' A count of zero skips both branches, leaving blank outputs and a False result.
        LngCount = P_GetTransPostNoCount(InStrPostNo)
        '件数を取得

        If LngCount = 0 Then
        Else
            '該当件数あり
            If LngCount > 1 Then

                '該当件数２件以上の場合、郵便番号検索画面を開いて選択する
                PubStrPostNo = InStrPostNo
                ' Clearing this field beforehand lets an empty value after the dialog mean nothing
                ' was chosen.
                PubStrResultPrefNm = ""
                ComFrmPostMultiResult.ShowDialog()
                '郵便番号検索画面を開く

                If PubStrResultPrefNm <> "" Then '検索画面で選択された場合

                    ' The shared postal-code field is read back as the output code after the
                    ' dialog.
                    OutStrPostNo = PubStrPostNo
                    '郵便番号
                    OutStrPrefName = PubStrResultPrefNm
                    '都道府県
                    OutStrCityName = PubStrResultCityNm
                    '市区町村
                    OutStrChoikiName = PubStrResultChoiki
                    '地区名
                    OutIntCityCd = Int(PubStrCITY_CD)
                    '市区町村コード

                    BlnReturn = True

                End If
            Else
                '該当件数１件の場合

                BlnReturn = P_GetTransPostNoOnlyPrefCityNm(InStrPostNo, OutStrPostNo, OutStrPrefName, OutStrCityName, OutStrChoikiName, OutIntCityCd)

            End If

        End If

        If BlnOpenMDBFLG = True Then
            S_JetMdbClosePostNoMdb() '郵便番号CVSクローズ（SYE）
        End If

P_GetPostNoEntryAfterProc_Exit:
        P_GetPostNoEntryAfterProc = BlnReturn
    End Function


End Module
