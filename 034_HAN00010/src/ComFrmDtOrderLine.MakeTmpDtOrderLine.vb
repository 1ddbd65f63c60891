' Fills the temporary report table TmpRptDtOrderLine with one row per order returned by the form's
' current query, followed by one total row. The temp database is opened if it is not already open,
' and the table is emptied first. Each record from the query becomes a literal INSERT value list
' whose values follow the fixed column list built below, and running sums are kept along the way.
' Those sums become the final total row. The method returns the number of detail rows written, or
' 0 when setup fails or the query returns nothing.
Imports MjComStringProc  '文字列加工クラス
Imports MjComTranslator

Partial Public Class ComFrmDtOrderLine
    Inherits Form

#Region " SQL文関連 "
#End Region

#Region " 一覧作成 "

    ''' <summary>
    ''' Reads from ComMjOLE.PubCnDat and writes to ComMjOLE.PubCnectTemp1, so the reader stays open
    ''' on one connection while each INSERT runs on the other. InIntMode only selects among
    ''' identical branches below, so every mode currently produces the same rows.
    ''' </summary>
    Private Function P_MakeTmpDtOrderLine(ByVal InIntMode As Integer) As Integer
        Dim CmCom As OleDb.OleDbCommand                 'コマンドオブジェクト
        Dim CmCom2 As OleDb.OleDbCommand                'コマンドオブジェクト 2011/09/16
        Dim DrDataReader As OleDb.OleDbDataReader       'データリーダー 2011/09/16
        Dim BlnOpenTemp As Boolean                      'TEMP再オープンフラグ
        Dim StrArray(2) As String
        Dim StrSql As String                            'SQL編集用
        Dim StrSqlTubu As String                        'SQL編集用
        Dim StrSqlValue As String
        Dim StrWorkDisp As String
        Dim IntRecordCount As Integer
        ' Running sums over all detail rows, reset before the read loop and written into the
        ' single total row after it.
        Dim DblWorkTotalNyukinGaku As Double                '入金額の計
        Dim DblWorkTotalGokeiGaku As Double                 '合計額の計
        Dim DblWorkTotalZeinukiGaku As Double               '税抜額の計 2013.02.13
        Dim DblWorkTotalKazeiTaishoGaku As Double           '課税対象額の計
        Dim DblWorkTotalHikazeiTaishoGaku As Double         '非課税対象額の計
        Dim DblWorkTotalKazeiTaishoGakuGenka As Double      '課税対象額(原価)の計
        Dim DblWorkTotalHikazeiTaishoGakuGenka As Double    '非課税対象額(原価)の計
        Dim DblWorkTotalKmkstTotalTax As Double             '消費税額の計
        Dim DblWorkTotalArariTax As Double                  '粗利額(課税)の計
        Dim DblWorkTotalArariNonTax As Double               '粗利額(非課税)の計
        Dim DblWorkTotalArariTotal As Double                '粗利額(合計)の計
        Dim DblWorkTotalMinyukinGaku As Double              '未入金額の計
        Dim DblWorkTotalGenkaSagaku As Double               '合計額と原価の差額の計
        ' These four sums are never added to inside this method, so the total row always writes 0
        ' for them.
        Dim DblWorkTotalZenkaiSeikyu As Double              '前回請求額(2)
        Dim DblWorkTotalKurikoshi As Double                 '繰越金額
        Dim DblWorkTotalNyukinGaku2 As Double               '入金額(2)
        Dim DblWorkTotalKaishu As Double                    '回収額
        Dim DblWorkTotalGenka As Double                     '原価の計
        ' Scratch value reused for each numeric column in turn; each block overwrites it before it
        ' is read, so no value carries from one column to the next.
        Dim DblTotalGaku As Double                          '計算用 合計金額等

        ' Both early Exit Function paths below leave this 0, the same value an empty result
        ' returns, so callers cannot tell a setup failure from no data by the return value alone.
        P_MakeTmpDtOrderLine = 0                                'リターン値(初期値 = 0)

        BlnOpenTemp = False                                     'TEMP再オープンフラグ (初期設定)

        '初期処理
        If ComMjOLE.PubBlnOpenModeTemp1 = False Then
            ' The temp database is opened only when ComMjOLE reports it closed; a failed open
            ' shows a message and ends the method before anything is deleted or inserted.
            If ComMjOLE.P_JetMdbOpenTempMdb1() <> True Then

                'データベース処理エラーメッセージ
                S_MsgBox("TEMP データベース OPEN エラー" & vbNewLine & "処理を継続できません。", "S", 1)
                Exit Function
            Else
                BlnOpenTemp = True
            End If
        End If

        '前処理
        If ComMjOLE.P_JetTempMdb1TableDelete("TmpRptDtOrderLine") <> True Then

            'データベース処理エラーメッセージ
            S_MsgBox("TEMP TABLE DELETE エラー" & vbNewLine & "処理を継続できません。", "S", 1)
            ' Ending here if the delete fails stops new rows from being appended to old ones from
            ' an earlier run.
            Exit Function
        End If

        'New INSERT構文設定
        StrSql = "INSERT INTO TmpRptDtOrderLine "
        ' This column list fixes the position of every value; each detail row and the total row
        ' must supply exactly one value per column, in this order, so adding or moving a column
        ' means changing the loop and the total row together.
        StrSql &= " (SortID, OrderNo, DateEstimate, DatePrintEstimate, DateOrder, DateSeikyu, " _
                 & "DateSaled, DatePrintNohinsho, DatePrintSeikyusho, NyukinKbn, DateNyukinYotei, " _
                 & "DateNyukinKanryo, ReportType, TotalNyukinGaku, TotalGokeiGaku, TotalZeinukiGaku, TotalKazeiTaishoGaku, TotalHikazeiTaishoGaku, " _
                 & "TotalKazeiTaishoGakuGenka, TotalHikazeiTaishoGakuGenka, TaxRitsu, TaxKbn, TaxHasuShori, " _
                 & "TotalTaxGaku, TotalGijutsu, TotalBuhin, TotalSonota, TotalZeiHoken, TotalNebiki, " _
                 & "TotalGenka, TotalGijutsuGenka, TotalBuhinGenka, TotalSonotaGenka, TotalZeiHokenGenka, " _
                 & "CustomerCd, CutomerName, CustomerKana, CustomerGroupName, CustomerStaffName, " _
                 & "CutomerCityCd, CutomerPostNo, CutomerPrefName, CutomerCityName, CutomerChoikiName, " _
                 & "CutomerBanchi, CutomerBuillName, CutomerRoomNo, CutomerTelNo, CutomerTel_InSideNo, " _
                 & "CutomerTel_CellNo, CutomerTel_FaxNo, CustomerCarId, Notes, NotesSecret, " _
                 & "StaffName, StaffCd, YushoMushoKbn, BillKubun, BlanchNo, " _
                 & "BillingCd, BillingName, BillingrKana, BillingGroupName, BillingStaffName, " _
                 & "BillingCityCd, BillingPostNo, BillingPrefName, BillingCityName, BillingChoikiName, " _
                 & "BillingBanchi, BillingBuillName, BillingRoomNo, BillingTelNo, BillingTel_InSideNo, " _
                 & "BillingTel_CellNo, Tel_FaxNo, BillShimeDay, BillKaishuMonth, BillKaishuDay, " _
                 & "BillYear, BillMonth, BillYyyyMm, MeisaiTankaShosu, HanbaiKbn, YobiNum1, YobiNum2, YobiNum3, " _
                 & "YobiText1, YobiText2, YobiText3, KbnCustomer, DateNoki, " _
                 & "DateYobi1, DateYobi2, DateYobi3, DateYobi4, DateYobi5, " _
                 & "ArariTax, ArariNonTax, ArariTotal, SeikyuKbnNm, UriageKbnNm, OutDate, " _
                 & "MinyukinGaku, YobiMoney1, YobiMoney2, YobiMoney3, YobiMoney4, YobiMoney5) "
        ' The same INSERT prefix is reused for every row; only the value list after it changes.
        StrSql &= "values ("

        '抽出SELECT文設定 2011/09/09
        StrSqlTubu = ObjNowSqlStringSel & ObjNowSqlStringFrm & ObjNowSqlStringWhr

        '売上一覧印刷指定時 2012/08/24
        Select Case InIntMode

            ' Both branches append the same ORDER BY and set PubStrCtrl003 to the same label, so
            ' rows are read in DateSaled order whatever InIntMode is.
            Case 2      '売上一覧時

                '並替え項目追加 売上日付順 2012/08/24
                StrSqlTubu &= "ORDER BY DateSaled;"
                PubStrCtrl003 = "売上日付"       'シート名指定

            Case Else

                '並替え項目追加 売上日付順 2012/08/24
                StrSqlTubu &= "ORDER BY DateSaled;"
                PubStrCtrl003 = "売上日付"       'シート名指定

        End Select

        '2011.09.11
        CmCom = New OleDb.OleDbCommand(StrSqlTubu, ComMjOLE.PubCnDat)
        ' The reader is opened before the Try, so the Finally below releases it only once the loop
        ' has begun.
        DrDataReader = CmCom.ExecuteReader()
        Try

        '一覧表用のデータ作成
        IntRecordCount = 0                          'レコード件数
        ' Every sum starts at zero, so a run with no records leaves them all at 0 and the total
        ' row is skipped.
        DblWorkTotalNyukinGaku = 0                  '入金額の計
        DblWorkTotalGokeiGaku = 0                   '合計額の計
        DblWorkTotalZeinukiGaku = 0                 '税抜額の計 2013.02.13
        DblWorkTotalKazeiTaishoGaku = 0             '課税対象額の計
        DblWorkTotalHikazeiTaishoGaku = 0           '非課税対象額の計
        DblWorkTotalKazeiTaishoGakuGenka = 0        '課税対象額(原価)の計
        DblWorkTotalHikazeiTaishoGakuGenka = 0      '非課税対象額(原価)の計
        DblWorkTotalKmkstTotalTax = 0               '消費税額の計
        DblWorkTotalArariTax = 0                    '粗利額(課税)の計
        DblWorkTotalArariNonTax = 0                 '粗利額(非課税)の計
        DblWorkTotalArariTotal = 0                  '粗利額(合計)の計
        DblWorkTotalMinyukinGaku = 0                '未入金額の計
        DblWorkTotalGenkaSagaku = 0                 '合計額と原価の差額の計
        DblWorkTotalZenkaiSeikyu = 0                '前回請求額(2)
        DblWorkTotalKurikoshi = 0                   '繰越金額
        DblWorkTotalNyukinGaku2 = 0                 '入金額(2)
        DblWorkTotalKaishu = 0                      '回収額
        DblWorkTotalGenka = 0                       '原価の計
        ' Each pass builds one comma-separated value list in StrWorkDisp, appends it to the column
        ' list and inserts it before reading the next record.
        While DrDataReader.Read() = True        'データ取得

            ' The counter doubles as SortID, so detail rows are numbered 1, 2, 3 in DateSaled
            ' order, while the total row uses 0.
            IntRecordCount = IntRecordCount + 1 '計算用レコード件数
            '**** ソートID (連番) ****
            StrWorkDisp = CStr(IntRecordCount) & ","
            '**** 発注No ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("OrderNo").ToString() & ","
            '**** 見積書出力日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DateEstimate").ToString() & "") & "', "
            '**** 見積書印刷日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DatePrintEstimate").ToString() & "") & "', "
            '**** 発注日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DateOrder").ToString() & "") & "', "
            '**** 請求日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DateSeikyu").ToString() & "") & "', "
            '**** 売上日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DateSaled").ToString() & "") & "', "
            '**** 納品書印刷日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DatePrintNohinsho").ToString() & "") & "', "
            '**** 請求書印刷日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DatePrintSeikyusho").ToString() & "") & "', "
            '**** 入金区分 ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("NyukinKbn").ToString() & ", "
            '**** 入金予定日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DateNyukinYotei").ToString() & "") & "', "
            '**** 入金完了日 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DateNyukinKanryo").ToString() & "") & "', "
            '**** 帳票種類 ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("ReportType").ToString() & ", "
            '**** 入金額 ****
            If IsNumeric(DrDataReader.Item("TotalNyukinGaku").ToString()) = True Then
                ' Numeric columns follow one pattern: a NULL reads as an empty string, IsNumeric
                ' rejects it and 0 is written, so the value and its running sum stay numeric; e.g.
                ' a NULL TotalNyukinGaku writes 0 and adds nothing.
                DblTotalGaku = CDbl(DrDataReader.Item("TotalNyukinGaku").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            '-- 入金額の計の計算
            DblWorkTotalNyukinGaku = DblWorkTotalNyukinGaku + DblTotalGaku
            '**** 合計額(税込) ****
            If IsNumeric(DrDataReader.Item("TotalGokeiGaku").ToString()) = True Then
                DblTotalGaku = CDbl(DrDataReader.Item("TotalGokeiGaku").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            '-- 合計額の計の計算
            DblWorkTotalGokeiGaku = DblWorkTotalGokeiGaku + DblTotalGaku
            '**** 合計額(税抜) ****
            If IsNumeric(DrDataReader.Item("TotalZeinukiGaku").ToString()) = True Then
                DblTotalGaku = CDbl(DrDataReader.Item("TotalZeinukiGaku").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            '-- 税抜額の計の計算
            DblWorkTotalZeinukiGaku = DblWorkTotalZeinukiGaku + DblTotalGaku

            '**** 課税対象額 ****
            If IsNumeric(DrDataReader.Item("TotalKazeiTaishoGaku").ToString()) = True Then
                DblTotalGaku = CDbl(DrDataReader.Item("TotalKazeiTaishoGaku").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            '-- 課税対象額の計の計算
            DblWorkTotalKazeiTaishoGaku = DblWorkTotalKazeiTaishoGaku + DblTotalGaku

            '**** 非課税対象額 ****
            If IsNumeric(DrDataReader.Item("TotalHikazeiTaishoGaku").ToString()) = True Then
                DblTotalGaku = CDbl(DrDataReader.Item("TotalHikazeiTaishoGaku").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            '-- 非課税対象額の計の計算
            DblWorkTotalHikazeiTaishoGaku = DblWorkTotalHikazeiTaishoGaku + DblTotalGaku

            '**** 課税対象額(原価) ****
            If IsNumeric(DrDataReader.Item("TotalKazeiTaishoGakuGenka").ToString()) = True Then
                DblTotalGaku = CDbl(DrDataReader.Item("TotalKazeiTaishoGakuGenka").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            '-- 課税対象額(原価)の計の計算
            DblWorkTotalKazeiTaishoGakuGenka = DblWorkTotalKazeiTaishoGakuGenka + DblTotalGaku

            '**** 非課税対象額(原価) ****
            If IsNumeric(DrDataReader.Item("TotalHikazeiTaishoGakuGenka").ToString()) = True Then
                DblTotalGaku = CDbl(DrDataReader.Item("TotalHikazeiTaishoGakuGenka").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            '-- 非課税対象額(原価)の計の計算
            DblWorkTotalHikazeiTaishoGakuGenka = DblWorkTotalHikazeiTaishoGakuGenka + DblTotalGaku

            '**** 税率 ****
            If IsNumeric(DrDataReader.Item("TaxRitsu").ToString()) = True Then
                DblTotalGaku = CDbl(DrDataReader.Item("TaxRitsu").ToString())
            Else
                DblTotalGaku = 0
            End If
            ' The tax rate is written for each row but not summed; the total row writes 0 in this
            ' position.
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "      '消費税率

            '**** 税区分 ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("TaxKbn").ToString() & ", "

            '**** 端数処理 ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("TaxHasuShori").ToString() & ", "

            '**** 消費税額 ****
            If IsNumeric(DrDataReader.Item("TotalTaxGaku").ToString()) = True Then
                DblTotalGaku = CDbl(DrDataReader.Item("TotalTaxGaku").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            ' The sum of tax amounts goes into the TotalTaxGaku position of the total row.
            DblWorkTotalKmkstTotalTax = DblWorkTotalKmkstTotalTax + DblTotalGaku


            '**** 合計額(技術料) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalGijutsu").ToString())) & ", "
            '**** 合計額(部品代) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalBuhin").ToString())) & ", "
            '**** 合計額(その他) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalSonota").ToString())) & ", "
            '**** 合計額(税金・保険) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalZeiHoken").ToString())) & ", "
            '**** 合計額(値引) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalNebiki").ToString())) & ", "

            '**** 合計額(原価計) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalGenka").ToString())) & ", "
            ' TotalGenka goes into the row as a number (0 when empty), but enters the cost total only
            ' when its trimmed text is numeric. Other values add nothing.
            If IsNumeric(Trim(DrDataReader.Item("TotalGenka").ToString() & "")) = True Then
                DblWorkTotalGenka = DblWorkTotalGenka + CDbl(Trim(DrDataReader.Item("TotalGenka").ToString() & ""))
            End If

            '**** 原価(技術料) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalGijutsuGenka").ToString())) & ", "
            '**** 原価(部品代) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalBuhinGenka").ToString())) & ", "
            '**** 原価(その他) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalSonotaGenka").ToString())) & ", "
            '**** 原価(税金・保険) ****
            StrWorkDisp = StrWorkDisp & CStr(Val(DrDataReader.Item("TotalZeiHokenGenka").ToString())) & ", "

            '**** 顧客コード ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("CustomerCd").ToString() & ", "
            '**** 顧客名 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("CutomerName").ToString() & "") & "', "
            '**** 顧客カナ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客グループ名 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客担当者名 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客市区町村コード ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 顧客郵便番号 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客住所１ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客住所２ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客住所３ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客住所４ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客住所５ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客住所６ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客ＴＥＬ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客ＴＥＬ社内 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客ＴＥＬ携帯 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客ＦＡＸ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客車両管理ID ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 顧客備考１ ****
            StrSqlValue = ""
            ' With PubIntProductOfKind = 2 the note comes from YobiText1. When YobiText1 is empty,
            ' or in any other mode, P_GetTransDtOrderMemberTopOneString is called with the order
            ' number converted to Integer.
            If PubIntProductOfKind = 2 Then
                StrSqlValue = DrDataReader.Item("YobiText1").ToString()
            End If
            If StrSqlValue = "" Then
                StrSqlValue = P_GetTransDtOrderMemberTopOneString(CInt(Trim(DrDataReader.Item("OrderNo").ToString() & "")))
            End If
            ' Text values go through P_GetForDbSetString before being wrapped in single quotes, as
            ' the other quoted fields do.
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(StrSqlValue) & "', "
            '**** 顧客備考２ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 担当者名 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 担当者ID ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 優良無効区分 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求区分 ****
            StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("BillKubun").ToString() & "") & "', "
            '**** 枝番 ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 請求先コード ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("BillingCd").ToString() & ", "
            '**** 請求先名 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先カナ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先グループ名 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先担当者名 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先市区町村コード ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 請求先郵便番号 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先住所１ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先住所２ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先住所３ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先住所４ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先住所５ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先住所６ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先ＴＥＬ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先ＴＥＬ社内 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先ＴＥＬ携帯 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求先ＦＡＸ ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 請求締日 ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 請求回収月 ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 請求回収日 ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 請求用変数年 ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 請求用変数月 ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 請求用変数年月 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 明細単価小数 ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 販売区分 ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("HanbaiKbn").ToString() & ", "
            '**** 請求区分(印字用) ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("BillKubun2").ToString() & ", "
            '**** 予備数値２ ****
            StrWorkDisp = StrWorkDisp & "0, "
            '**** 未入金額集約指定 ****
            StrWorkDisp = StrWorkDisp & DrDataReader.Item("YobiNum3").ToString() & ", "
            '**** 予備テキスト１～３ ****
            StrWorkDisp = StrWorkDisp & "'', "
            ' These three empty strings fill YobiText1 to YobiText3, so the note read from
            ' YobiText1 above is written only into Notes.
            StrWorkDisp = StrWorkDisp & "'', "
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 顧客区分 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 納期 ****
            StrWorkDisp = StrWorkDisp & "'', "
            '**** 日付予備１～５ ****
            StrWorkDisp = StrWorkDisp & "'', "
            ' The five empty strings fill DateYobi1 to DateYobi5; the next value written goes to
            ' ArariTax.
            StrWorkDisp = StrWorkDisp & "'', "
            StrWorkDisp = StrWorkDisp & "'', "
            StrWorkDisp = StrWorkDisp & "'', "
            StrWorkDisp = StrWorkDisp & "'', "

            '粗利額(課税) ************************************************************************************
            If IsNumeric(Trim(DrDataReader.Item("TotalKazeiTaishoGaku").ToString() & "")) And IsNumeric(Trim(DrDataReader.Item("TotalKazeiTaishoGakuGenka").ToString() & "")) Then
                ' Taxable gross profit is taken from TotalKazeiTaishoGaku and
                ' TotalKazeiTaishoGakuGenka only when both trimmed values are numeric; otherwise 0
                ' is written and added to the taxable-profit sum.
                DblTotalGaku = CDbl(CStr(CDbl(Trim(DrDataReader.Item("TotalKazeiTaishoGaku").ToString() & "")) - CDbl(Trim(DrDataReader.Item("TotalKazeiTaishoGakuGenka").ToString() & ""))) & ", ")
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            DblWorkTotalArariTax = DblWorkTotalArariTax + DblTotalGaku

            '粗利額(非課税) ************************************************************************************
            If IsNumeric(DrDataReader.Item("TotalHikazeiTaishoGaku").ToString()) And IsNumeric(DrDataReader.Item("TotalHikazeiTaishoGakuGenka").ToString()) Then
                ' Non-taxable gross profit is the non-taxable amount minus its cost; e.g. 3000 and
                ' 1000 give 2000. If either value is not numeric the row gets 0.
                DblTotalGaku = CDbl(DrDataReader.Item("TotalHikazeiTaishoGaku").ToString()) - CDbl(DrDataReader.Item("TotalHikazeiTaishoGakuGenka").ToString())
            Else
                DblTotalGaku = 0
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            DblWorkTotalArariNonTax = DblWorkTotalArariNonTax + DblTotalGaku

            '粗利額(合計) ************************************************************************************
            If IsNumeric(Trim(DrDataReader.Item("TotalKazeiTaishoGaku").ToString() & "")) And IsNumeric(Trim(DrDataReader.Item("TotalKazeiTaishoGakuGenka").ToString() & "")) Then
                DblTotalGaku = CDbl(CStr(CDbl(Trim(DrDataReader.Item("TotalKazeiTaishoGaku").ToString() & "")) - CDbl(Trim(DrDataReader.Item("TotalKazeiTaishoGakuGenka").ToString() & ""))) & ", ")
            Else
                DblTotalGaku = 0
            End If
            ' The combined profit adds the non-taxable difference to the taxable one only when
            ' that pair is numeric; e.g. a taxable part of 4000 plus non-taxable 3000 − 1000 gives
            ' 6000, while a non-numeric non-taxable pair leaves just 4000.
            If IsNumeric(DrDataReader.Item("TotalHikazeiTaishoGaku").ToString()) And IsNumeric(DrDataReader.Item("TotalHikazeiTaishoGakuGenka").ToString()) Then
                DblTotalGaku = DblTotalGaku + CDbl(DrDataReader.Item("TotalHikazeiTaishoGaku").ToString()) - CDbl(DrDataReader.Item("TotalHikazeiTaishoGakuGenka").ToString())
            End If
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            DblWorkTotalArariTotal = DblWorkTotalArariTotal + DblTotalGaku

            '****請求区分****
            Select Case Trim(DrDataReader.Item("BillKubun").ToString() & "")     '請求区分(帳票用)
                ' The SeikyuKbnNm label maps BillKubun "0" or "1" to '発' and "2" to '月'. For "3"
                ' the label follows BillKubun2 in the same way, with "3" or anything else giving
                ' an empty label. Any other BillKubun gives an empty label.
                Case "0", "1"       '発行済明細書
                    StrWorkDisp = StrWorkDisp & "'発', "
                Case "2"            '月別明細書
                    StrWorkDisp = StrWorkDisp & "'月', "
                Case "3"            '請求書
                    Select Case Trim(DrDataReader.Item("BillKubun2").ToString() & "")    '請求区分(印字用)
                        Case "0", "1"
                            StrWorkDisp = StrWorkDisp & "'発', "
                        Case "2"
                            StrWorkDisp = StrWorkDisp & "'月', "
                        Case "3"
                            StrWorkDisp = StrWorkDisp & "'', "
                        Case Else
                            StrWorkDisp = StrWorkDisp & "'', "
                    End Select
                Case Else
                    StrWorkDisp = StrWorkDisp & "'', "
            End Select

            '**** 未入金額集約指定 2013/11/11 ****
            If Trim(DrDataReader.Item("YobiNum3").ToString() & "") = "1" Then
                ' YobiNum3 = "1" puts '×' in UriageKbnNm, and the same flag blanks this row's
                ' unpaid amount further down.
                StrWorkDisp = StrWorkDisp & "'×', "
            Else
                StrWorkDisp = StrWorkDisp & "'', "
            End If

            '**** 売上日 ****
            Select Case InIntMode

                ' The value written here fills the OutDate column. It is the sale date when it
                ' parses as a date and '---' otherwise; both modes do the same.
                Case 2      '売上一覧時

                    If IsDate(Trim(DrDataReader.Item("DateSaled").ToString())) = True Then
                        StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DateSaled").ToString() & "") & "', "
                    Else
                        StrWorkDisp = StrWorkDisp & "'---', "
                    End If

                Case Else

                    If IsDate(Trim(DrDataReader.Item("DateSaled").ToString())) = True Then
                        StrWorkDisp = StrWorkDisp & "'" & P_GetForDbSetString(DrDataReader.Item("DateSaled").ToString() & "") & "', "
                    Else
                        StrWorkDisp = StrWorkDisp & "'---', "
                    End If

            End Select


            '**** 未入金額 ****

            '合計額差額 2014/04/25********************************************************************************
            If IsNumeric(DrDataReader.Item("TotalNyukinGaku").ToString()) And IsNumeric(DrDataReader.Item("TotalGokeiGaku").ToString()) Then
                ' The unpaid amount is the tax-included total minus the amount received, e.g.
                ' 11000 − 5000 = 6000, or 0 if either is not numeric. It is written only for the
                ' cases below.
                DblTotalGaku = CDbl(DrDataReader.Item("TotalGokeiGaku").ToString()) - CDbl(DrDataReader.Item("TotalNyukinGaku").ToString())
            Else
                DblTotalGaku = 0
            End If
            '***************************************************************************************************

            If Trim(DrDataReader.Item("YobiNum3").ToString() & "") = "1" Then
                ' Flagged rows show no unpaid amount and add nothing to the unpaid sum.
                StrWorkDisp = StrWorkDisp & "'', "
            Else
                Select Case Trim(DrDataReader.Item("BillKubun").ToString() & "")     '請求区分(帳票用)
                    ' Unpaid amounts are shown and summed for BillKubun "0" or "1", and for "3"
                    ' unless BillKubun2 is "2". Every other case leaves the column empty and adds
                    ' nothing.
                    Case "2"
                        StrWorkDisp = StrWorkDisp & "'', "
                    Case "0", "1"       '発行済明細書
                        ' Unlike the other amounts, MinyukinGaku is written as quoted text
                        ' formatted with "#,###", while the unformatted value feeds the sum.
                        StrWorkDisp = StrWorkDisp & "'" & MjComStringProc.P_NumFormatVB(DblTotalGaku.ToString, "#,###") & "', "   '未入金額 2014/04/02
                        DblWorkTotalMinyukinGaku = DblWorkTotalMinyukinGaku + DblTotalGaku
                    Case "3"
                        Select Case Trim(DrDataReader.Item("BillKubun2").ToString() & "")     '請求区分(印字用)
                            Case "2"
                                StrWorkDisp = StrWorkDisp & "'', "
                            Case Else
                                StrWorkDisp = StrWorkDisp & "'" & MjComStringProc.P_NumFormatVB(DblTotalGaku.ToString, "#,###") & "', "   '未入金額 2014/04/02
                                DblWorkTotalMinyukinGaku = DblWorkTotalMinyukinGaku + DblTotalGaku
                        End Select
                    Case Else
                        StrWorkDisp = StrWorkDisp & "'', "
                End Select
            End If

            '**** 合計額と原価の差額 ****
            If IsNumeric(Trim(DrDataReader.Item("TotalKazeiTaishoGakuGenka").ToString() & "")) Then
                ' The difference from cost is the tax-included total minus taxable cost and
                ' non-taxable cost; e.g. 11000 − (6000 + 1000) = 4000. A non-numeric cost part
                ' counts as 0.
                DblTotalGaku = CDbl(Trim(DrDataReader.Item("TotalKazeiTaishoGakuGenka").ToString() & ""))
            Else
                DblTotalGaku = 0
            End If
            If IsNumeric(DrDataReader.Item("TotalHikazeiTaishoGakuGenka").ToString()) Then
                DblTotalGaku = DblTotalGaku + CDbl(DrDataReader.Item("TotalHikazeiTaishoGakuGenka").ToString())
            End If
            '*****************************************************************************
            If IsNumeric(DrDataReader.Item("TotalGokeiGaku").ToString()) Then
                DblTotalGaku = CDbl(DrDataReader.Item("TotalGokeiGaku").ToString()) - DblTotalGaku
            Else
                ' When the total is not numeric, the result is the negated cost sum, e.g. −7000
                ' for the costs above.
                DblTotalGaku = 0 - DblTotalGaku
            End If
            '*****************************************************************************
            StrWorkDisp = StrWorkDisp & CStr(DblTotalGaku) & ", "
            ' This difference fills YobiMoney1, and its sum goes into the same position of the
            ' total row.
            DblWorkTotalGenkaSagaku = DblWorkTotalGenkaSagaku + DblTotalGaku
            ' The remaining four values fill YobiMoney2 to YobiMoney5 with 0, and the last one
            ' closes the value list.
            StrWorkDisp = StrWorkDisp & "0, "       '前回請求額(2)
            StrWorkDisp = StrWorkDisp & "0, "       '繰越金額
            StrWorkDisp = StrWorkDisp & "0, "       '入金額(2)
            StrWorkDisp = StrWorkDisp & "0) "       '回収額


            'INSERT実行
            CmCom2 = New OleDb.OleDbCommand(StrSql & StrWorkDisp, ComMjOLE.PubCnectTemp1)

            ' Each detail row is its own INSERT on the temp connection, run inside the loop while
            ' the source reader is still open.
            CmCom2.ExecuteNonQuery()
            '後処理
            CmCom2.Dispose()
        End While

        ' The total row is written only when at least one detail row was inserted, so an empty
        ' result leaves the temp table empty.
        If (IntRecordCount > 0) Then
            '-- 合計行 --'
            StrWorkDisp = "0, 0, '', '', '', '', '', '', '', 0, "
            StrWorkDisp = StrWorkDisp & "'', '', 0,"            '入金予定日・入金完了日・帳票種類
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalNyukinGaku) & ", "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalGokeiGaku) & ", "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalZeinukiGaku) & ", "              '合計額(税抜) 2013.02.13
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalKazeiTaishoGaku) & ", "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalHikazeiTaishoGaku) & ", "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalKazeiTaishoGakuGenka) & ", "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalHikazeiTaishoGakuGenka) & ", "
            ' These positions hold TaxRitsu, TaxKbn and TaxHasuShori, which are not summed.
            StrWorkDisp = StrWorkDisp & "0, 0, 0, "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalKmkstTotalTax) & ", "
            StrWorkDisp = StrWorkDisp & "0, 0, 0, 0, "
            StrWorkDisp = StrWorkDisp & "0, "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalGenka) & ", "
            ' The four cost breakdowns and CustomerCd are 0 in the total row.
            StrWorkDisp = StrWorkDisp & "0, 0, 0, 0, 0, "
            ' The fixed blanks and zeros from here to the gross-profit sums cover the customer,
            ' billing, spare and date columns, one per column in list order; changing their count
            ' shifts every later value into the wrong column.
            StrWorkDisp = StrWorkDisp & "'', '', '', '', 0, '', '', '', '', '', '', '', "
            StrWorkDisp = StrWorkDisp & "'', '', '', '', "
            StrWorkDisp = StrWorkDisp & "0, '',  '',  '', 0, '',0, "
            StrWorkDisp = StrWorkDisp & "0, 0, '', '', '', '', 0, "
            StrWorkDisp = StrWorkDisp & "'', '', '', '', '', '', '', '', '', '', '', 0, 0, 0, 0, 0, '', 0, "
            StrWorkDisp = StrWorkDisp & "0, 0, 0, 0, "
            StrWorkDisp = StrWorkDisp & "'', '', '', '', '', '', '', '', '', '', "
            '---粗利額(課税・非課税・合計)---'
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalArariTax) & ", "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalArariNonTax) & ", "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalArariTotal) & ", "
            StrWorkDisp = StrWorkDisp & "'', '', "
            StrWorkDisp = StrWorkDisp & "'合　計', "
            ' The unpaid sum is formatted with "#,###", as the per-row values are.
            StrWorkDisp = StrWorkDisp & "'" & MjComStringProc.P_NumFormatVB(DblWorkTotalMinyukinGaku.ToString, "#,###") & "', "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalGenkaSagaku) & ", "
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalZenkaiSeikyu) & ", "      '前回請求額(2)
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalKurikoshi) & ", "         '繰越金額
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalNyukinGaku2) & ", "       '入金額(2)
            StrWorkDisp = StrWorkDisp & CStr(DblWorkTotalKaishu) & ") "            '回収額

            ' 合計行をInsert
            CmCom2 = New OleDb.OleDbCommand(StrSql & StrWorkDisp, ComMjOLE.PubCnectTemp1)
            CmCom2.ExecuteNonQuery()
            '後処理
            CmCom2.Dispose()
        End If

        ' The result is the number of detail rows only; the total row is not counted.
        P_MakeTmpDtOrderLine = IntRecordCount

        ' The reader and its command are released after the total row is inserted, or when an insert fails.
        Finally
            DrDataReader.Close()
            CmCom.Dispose()
        End Try

    End Function

#End Region

End Class
