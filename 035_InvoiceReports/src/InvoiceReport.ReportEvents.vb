' Builds and lays out a printed invoice-style report from two temporary tables. ReportStart runs
' first: it queries the tables through the Jet OLE DB provider and hands the open data reader to
' the report as its data source. It then applies printer and A4 page settings, binds the text
' boxes to columns, clears the per-run buffers and fills the ten-slot company-information array.
' PageHeader_BeforePrint uses that array and its row count to stack the visible company rows,
' either downward from a set start or upward from the customer block. ReportEnd closes the
' connection that ReportStart left open and turns the viewer toolbar back on.
Imports System.Data.OleDb
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class InvoiceReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "変数の定義"

    '各行高さ

    '自社情報の行数

#End Region

    ''' <summary>
    ''' Runs once the report has finished. It closes the connection that ReportStart opened and kept
    ''' open for the data reader, and it re-enables the viewer toolbar that ReportStart disabled.
    ''' </summary>
    Private Sub InvoiceReport_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        'PJ001 Add Start *****
        ''DBの開放
        Obj_m_cnn.Close()
        ' The connection field is assigned only in ReportStart, so this handler depends on
        ' ReportStart having run first.
        Obj_m_cnn.Dispose()

        'ツールバイン有効化
        frm_Main.Viewer1.Toolbar.Enabled = True

    End Sub

    ''' <summary>
    ''' Prepares the whole run before any section prints: query, data source, printer, page
    ''' geometry, field bindings, buffer resets, and the company-row array that
    ''' PageHeader_BeforePrint relies on.
    ''' </summary>
    Private Sub InvoiceReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        '******************************************************
        '@Description
        'レポートスタート
        '以下の処理についてはレポートサイズ及び、対象となる帳票の制御を行う
        '   ・列幅等の設定
        '
        '引数 : 
        '   sender ： オブジェクトが発生した動作の呼び出し元アドレス
        '   e : イベントの詳細情報を格納

        ObjIntPaperType = PubIntReportType      'PJ005

        'ツールバーの使用不可処理
        frm_Main.Viewer1.Toolbar.Enabled = False        'PJ005

        '***************************************************************
        'レポート製作部(SQL,DBパス確認,レポートタイトル)
        '***************************************************************
        'SQ文作成
        Dim ObjStrSql As String     'PJ001
        ' The SELECT is built by plain concatenation, and each fragment ends with a comma and a
        ' space. Column lists added or removed must keep that pattern, and the final column must
        ' have no comma before FROM.
        ObjStrSql = "SELECT "

        ObjStrSql &= "TmpRptHANA4WPSub.OrderNo, "       '注文書No
        ObjStrSql &= "TmpRptHANA4WPSub.BlcNo, "         'ブロックNo
        ObjStrSql &= "TmpRptHANA4WPSub.BlcNoSub, "      'ブロックNo枝番
        ObjStrSql &= "TmpRptHANA4WPSub.MfShohinIdKey, "     'メーカー商品ID KEY 
        ObjStrSql &= "TmpRptHANA4WPSub.Grp1, "          'GROUPヘッダー1
        ObjStrSql &= "TmpRptHANA4WPSub.Grp2, "          'GROUPヘッダー2
        ObjStrSql &= "TmpRptHANA4WPSub.Grp3, "          'GROUPヘッダー3
        ObjStrSql &= "TmpRptHANA4WPSub.Grp4, "          'GROUPヘッダー4()
        ObjStrSql &= "TmpRptHANA4WPSub.HINMEI, "            '品名詳細
        ObjStrSql &= "TmpRptHANA4WPSub.PRICE, "             '単価
        ObjStrSql &= "TmpRptHANA4WPSub.Suryo, "             '数量
        ObjStrSql &= "TmpRptHANA4WPSub.BuhinMoney, "            '部品合計
        ObjStrSql &= "TmpRptHANA4WPSub.GijutsuMoney, "          '技術合計
        ObjStrSql &= "TmpRptHANA4WPSub.ShohiyoMoney, "              '消費用品合計
        ObjStrSql &= "TmpRptHANA4WPSub.Tax, "               '税区分
        ObjStrSql &= "TmpRptHANA4WPSub.Pages, "             '伝票頁
        ' In Jet SQL, & concatenates as text, so an order number A1 on page 2 gives A12.
        ' GroupHeader1 groups on this value, so each change of order number or page starts a new
        ' group.
        ObjStrSql &= "TmpRptHANA4WPSub.OrderNo & TmpRptHANA4WPSub.Pages as GH_Brake, "  'PJ005 '注文書No+頁(GH_Brake判定用)
        ObjStrSql &= "TmpRptHANA4WPSub.MaxPages, "          '伝票頁
        ObjStrSql &= "TmpRptHANA4WPMain.TopRight1, "        '用紙TOP右側その1
        ObjStrSql &= "TmpRptHANA4WPMain.TopRight2, "        '用紙TOP右側その2
        ObjStrSql &= "TmpRptHANA4WPMain.CarNameCarKindNm, " '車種名+車種区分名称
        ObjStrSql &= "TmpRptHANA4WPMain.GradeType, "        '車種区分
        ObjStrSql &= "TmpRptHANA4WPMain.Katashiki, "        '型式
        ObjStrSql &= "TmpRptHANA4WPMain.TorokuNo, "         '登録№
        ObjStrSql &= "TmpRptHANA4WPMain.ShadaiBango, "      '車台番号
        ObjStrSql &= "TmpRptHANA4WPMain.SokoKyori, "        '走行距離
        ObjStrSql &= "TmpRptHANA4WPMain.KatashikiRuibetsuNo, "      '型式類別№
        ObjStrSql &= "TmpRptHANA4WPMain.ShonenTorokuGEEMM, "        '初年度登録年
        ObjStrSql &= "TmpRptHANA4WPMain.DateShaken, "       '車検
        ObjStrSql &= "TmpRptHANA4WPMain.GendokiKatashiki, "     '原動機型式
        ObjStrSql &= "TmpRptHANA4WPMain.DateToroku, "       '登録日付
        ObjStrSql &= "TmpRptHANA4WPMain.CustomerCd, "       '顧客No
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerName, "          '顧客名
        ObjStrSql &= "TmpRptHANA4WPMain.CustomerKana, "         '顧客名カナ
        ObjStrSql &= "TmpRptHANA4WPMain.CustomerGroupName, "    '部課名
        ObjStrSql &= "TmpRptHANA4WPMain.CustomerStaffName, "    '顧客担当者名
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerCityCd, "        '顧客市区町村コード
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerPostNo, "        '顧客郵便 NO
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerAddress1, "      '顧客住所1
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerAddress2, "      '顧客住所2
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerAddress3, "      '顧客住所3
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerAddress4, "      '顧客住所4
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerAddress5, "      '顧客住所5
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerAddress6, "      '顧客住所6
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerAddress7, "      '顧客住所7
        ObjStrSql &= "TmpRptHANA4WPMain.CutomerTelNoView, "     '顧客TelNoView
        ObjStrSql &= "TmpRptHANA4WPMain.CodeView, "             'CODEVIEW
        ObjStrSql &= "TmpRptHANA4WPMain.CustomerCarId, "     '顧客車両ID
        ObjStrSql &= "TmpRptHANA4WPMain.Notes, "                'NOTES
        ObjStrSql &= "TmpRptHANA4WPMain.StaffName, "        '作成者名
        ObjStrSql &= "TmpRptHANA4WPMain.StaffCd, "          '作成者CD
        ObjStrSql &= "TmpRptHANA4WPMain.BuhinMoneyTotal, "      '部品計
        ObjStrSql &= "TmpRptHANA4WPMain.GijutsuMoneyTotal, "    '技術料計
        ObjStrSql &= "TmpRptHANA4WPMain.ShohiyoMoneyTotal, "    '消費用品合計
        ObjStrSql &= "TmpRptHANA4WPMain.KazeiTotal, "           '課税計
        ObjStrSql &= "TmpRptHANA4WPMain.HikazeiTotal, "         '非課税計
        ObjStrSql &= "TmpRptHANA4WPMain.ShohizeiMoney, "        '消費税
        ObjStrSql &= "TmpRptHANA4WPMain.TotalMoney, "           '総計
        ObjStrSql &= "TmpRptHANA4WPMain.Furikomi1, "            '振込情報
        ObjStrSql &= "TmpRptHANA4WPMain.Furikomi2, "            '振込情報
        ObjStrSql &= "TmpRptHANA4WPMain.Furikomi3, "            '振込情報
        ObjStrSql &= "TmpRptHANA4WPMain.Furikomi4, "            '振込情報
        ObjStrSql &= "TmpRptHANA4WPMain.Furikomi5, "            '振込情報
        ObjStrSql &= "TmpRptHANA4WPMain.TaxInfo, "              '総額
        ObjStrSql &= "TmpRptHANA4WPMain.JishaNm1, "             '自社名1
        ObjStrSql &= "TmpRptHANA4WPMain.JishaNm2, "             '自社名2
        ObjStrSql &= "TmpRptHANA4WPMain.JishaPostNo, "          '自社郵便番号
        ObjStrSql &= "TmpRptHANA4WPMain.JishaAdress1, "         '自社住所1
        ObjStrSql &= "TmpRptHANA4WPMain.JishaAdress2, "         '自社住所2
        ObjStrSql &= "TmpRptHANA4WPMain.JishaAdress3, "         '自社住所3
        ObjStrSql &= "TmpRptHANA4WPMain.JishaTelFax, "          '自社TEL・FAX
        ObjStrSql &= "TmpRptHANA4WPMain.UserNmTopInfo, "        '会社名(上)
        ObjStrSql &= "TmpRptHANA4WPMain.HanbaiKbnNm, "      '見出し 販売区分名称
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo0, "        '予備メモ0
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo1, "        '予備メモ1
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo2, "        '予備メモ2
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo3, "        '予備メモ3
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo4, "        '予備メモ4
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo5, "        '予備メモ5
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo6, "        '予備メモ6
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo7, "        '予備メモ7
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo8, "        '予備メモ8
        ObjStrSql &= "TmpRptHANA4WPMain.TaxRitsu, "
        ObjStrSql &= "TmpRptHANA4WPMain.TaxKbn, "
        ObjStrSql &= "TmpRptHANA4WPMain.TaxHasuShori, "
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemo9, "        '予備メモ9
        ' As the last column, this has no trailing comma. The space before FROM is carried by this
        ' fragment.
        ObjStrSql &= "TmpRptHANA4WPMain.YobiMemoA "     'PJ011 予備領域A

        ' The LEFT JOIN keeps every Sub detail row even when no Main row matches its OrderNo. In
        ' that case all the Main columns for that row come back null.
        ObjStrSql &= "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
        ' Rows come out ordered by order, then block, then block sub-number, so detail lines of
        ' one order stay together for the GH_Brake grouping.
        ObjStrSql &= "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.BlcNo, TmpRptHANA4WPSub.BlcNoSub;"

        'OleDbデータ・アダプタの作成
        Dim ObjStr_ConName As String        'PJ001
        ' The database path comes from PubStrTmpFullName1, so that temporary file must exist
        ' before the report starts.
        ObjStr_ConName = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"
        ' The connection is kept in a field rather than a local, because the reader below needs it
        ' open until ReportEnd closes it.
        Obj_m_cnn = New OleDbConnection(ObjStr_ConName)       'PJ001

        Dim obj_cmd As New OleDbCommand(ObjStrSql, Obj_m_cnn)     'PJ001
        ' The connection is opened here and is not closed in this method. The data reader streams
        ' rows while the report runs.
        Obj_m_cnn.Open()
        ' SQL文の実行
        Dim obj_dr As OleDbDataReader = obj_cmd.ExecuteReader()
        ' A data reader is forward-only, so the report engine reads each row once, in the ORDER BY
        ' sequence.
        Me.DataSource = obj_dr

        'プリンタ設定を読込む
        P_PrinterGetOfSetting(PubIntReportType.ToString, False)

        '設定したプリンタが現在利用可能でない場合、利用可能なプリンタを使う
        If PubStrUsingPrinter <> PubStrDefaultPrinter _
            AndAlso PubStrDefaultPrinter <> "" _
            AndAlso Not P_PrinterSetUsing(PubStrUsingPrinter) Then

            ' Because AndAlso short-circuits, P_PrinterSetUsing is only attempted when the saved
            ' printer differs from a non-empty default. This message appears only when that
            ' attempt returns False.
            S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                     "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                     "通常使うプリンタで処理を継続します。", "S", 1)
            ' Clearing the chosen printer name lets the run go on, as the message says, without
            ' the printer that failed.
            PubStrUsingPrinter = ""
        End If

        '用紙設定情報の定義

        'A4 210 mm 〜 8.3 inch
        '15mm  =0.59"
        'B5 187 mm 〜 7.33 inch
        '注意! B5は用紙が小さいため、プリンタ側でA4と誤解しないよう指定して印刷しないと、
        'あふれる部分が印刷されない。

        '用紙サイズ設定
        PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        '横印刷の場合 Landscape
        PageSettings.Orientation = PageOrientation.Portrait

        'Ver0.0.1 2005/10/05 ADD START
        PageSettings.Margins.Top = ObjCnDblOneMillimeter * PubDblTopMargine             '○ｍｍ
        ''2005.06.24
        PageSettings.Margins.Left = ObjCnDblOneMillimeter * PubDblLeftMargine           '○ｍｍ
        'Ver0.0.1 2005/10/05 ADD END

        PageSettings.Margins.Bottom = 0.3937   '10mm
        ' Bottom and right margins are fixed in inches, 0.3937 for 10 mm and 0.19685 for 5 mm. The
        ' top and left margins above scale millimetre settings by ObjCnDblOneMillimeter.
        PageSettings.Margins.Right = 0.19685    '5mm

        '各レイアウトの形式はDDキャラ管理上でセット
        '1inch=25.4mmである

        '1mm = 0.0394 inch
        '18mm = 0.7087 inch
        '23mm = 0.9055 inch

        'フィールドの結び付け

        '税区分
        Me.txtTaxKbn.DataField = "TaxKbn"

        '予備メモ
        Me.txtYobiMemo0.DataField = "YobiMemo0"
        ' Each DataField name must match a column alias in the SELECT above exactly. A misspelt
        ' name leaves the box unfilled rather than stopping the query.
        Me.txtYobiMemo1.DataField = "YobiMemo1"
        Me.txtYobiMemo2.DataField = "YobiMemo2"
        Me.txtYobiMemo3.DataField = "YobiMemo3"
        Me.txtYobiMemo4.DataField = "YobiMemo4"
        Me.txtYobiMemo5.DataField = "YobiMemo5"
        Me.txtYobiMemo6.DataField = "YobiMemo6"
        Me.txtYobiMemo7.DataField = "YobiMemo7"
        Me.txtYobiMemo8.DataField = "YobiMemo8"
        Me.txtYobiMemo9.DataField = "YobiMemo9"

        '注文書No
        Me.txtOrderNo.DataField = "OrderNo"
        '用紙TOP右側その1 (上書き用伝票No)
        Me.txtTopRight1.DataField = "TopRight1"
        '用紙TOP右側その2 (ALCNo)
        Me.txtTopRight2.DataField = "TopRight2"

        '車種名+車種区分名称(「直接入力(入庫)」or「根拠入庫」)
        Me.txtCarNameCarKindNm.DataField = "CarNameCarKindNm"
        '車台番号
        Me.txtShadaiBango.DataField = "ShadaiBango"
        '走行距離
        Me.txtSokoKyori.DataField = "SokoKyori"
        '型式類別№
        Me.txtKatashikiRuibetsuNo.DataField = "KatashikiRuibetsuNo"
        '初年度登録年
        Me.txtShonenTorokuGEEMM.DataField = "ShonenTorokuGEEMM"
        '車検
        Me.txtDateShaken.DataField = "DateShaken"
        '原動機型式
        Me.txtGendokiKatashiki.DataField = "GendokiKatashiki"
        '登録日付
        Me.txtDateToroku.DataField = "DateToroku"
        '顧客No
        Me.txtCustomerCd.DataField = "CustomerCd"

        '顧客名
        Me.txtCutomerName.DataField = "CutomerName"
        '部課名
        Me.txtCustomerGroupName.DataField = "CustomerGroupName"
        '顧客担当者名
        Me.txtCustomerStaffName.DataField = "CustomerStaffName"
        '顧客住所関連情報
        Me.txtCutomerPostNo.DataField = "CutomerPostNo"
        ' Column names here keep the table's own spelling, Cutomer, and must stay matched to the
        ' SELECT.
        Me.txtCutomerAddress1.DataField = "CutomerAddress1"
        Me.txtCutomerAddress2.DataField = "CutomerAddress2"
        Me.txtCutomerAddress3.DataField = "CutomerAddress3"
        Me.txtCutomerAddress4.DataField = "CutomerAddress4"
        Me.txtCutomerAddress5.DataField = "CutomerAddress5"
        Me.txtCutomerAddress6.DataField = "CutomerAddress6"
        Me.txtCutomerAddress7.DataField = "CutomerAddress7"
        Me.txtCutomerTelNoView.DataField = "CutomerTelNoView"
        '調査部用出力コード
        Me.txtCodeView.DataField = "CodeView"

        '作成者名
        Me.txtStaffName.DataField = "StaffName"
        '見出し 販売区分名称
        Me.txtHanbaiKbnNm.DataField = "HanbaiKbnNm"
        '自社関連
        Me.txtJishaNm1.DataField = "JishaNm1"
        ' These bindings are also spelt as in the SELECT, with Adress, so they must not be
        ' corrected on one side only.
        Me.txtJishaNm2.DataField = "JishaNm2"
        Me.txtJishaPostNo.DataField = "JishaPostNo"
        Me.txtJishaAdress1.DataField = "JishaAdress1"
        Me.txtJishaAdress2.DataField = "JishaAdress2"
        Me.txtJishaAdress3.DataField = "JishaAdress3"
        Me.txtJishaTelFax.DataField = "JishaTelFax"
        '会社名(上)
        Me.txtUserNmTopInfo.DataField = "UserNmTopInfo"

        'Page
        Me.txtPagesPH.DataField = "Pages"                       '伝票頁
        ' The page header and page footer both bind Pages and MaxPages, so current and total slip
        ' pages show at the top and bottom.
        Me.txtMaxPagesPH.DataField = "MaxPages"                 '最大伝票頁(2/2 等)

        '部品計
        Me.txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"          'PJ005
        '技術料計
        Me.txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"      'PJ005
        '消費用品合計
        Me.txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"      'PJ005

        '課税計
        Me.txtKazeiTotal.DataField = "KazeiTotal"
        '非課税計
        Me.txtHikazeiTotal.DataField = "HikazeiTotal"
        '消費税
        Me.txtShohizeiMoney.DataField = "ShohizeiMoney"
        '総計
        Me.txtTotalMoney.DataField = "TotalMoney"
        '振込情報
        '       総額
        Me.txtTaxInfo.DataField = "TaxInfo"

        'GROUPヘッダー項目
        Me.txtPagesGH.DataField = "Pages"                       '伝票頁
        ' The group header repeats the page and order number, which is refreshed each time
        ' GH_Brake changes.
        Me.txtGH_OrderNo.DataField = "OrderNo"

        '改頁順及び印刷順に対するコード　PJ005
        Me.GroupHeader1.DataField = "GH_Brake"
        ' NewPage.Before forces a page break ahead of every group. Combined with GH_Brake, each
        ' order-and-page pair starts on a fresh printed page.
        Me.GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before       '2005.09.27 PJ002<追加>

        '詳細
        'OrderNo は Group制御用として設定する
        'ブロックNoは 配置用として定義する
        Me.txtBlcNo.DataField = "BlcNo"
        '品名詳細(全て詳細情報)
        Me.txtNaiyo.DataField = "HINMEI"

        '数量関連(単価、数量、合計金額)
        Me.txtSuryo.DataField = "Suryo"
        ' Price and quantity are bound separately. The line total box reads the ShohiyoMoney
        ' column directly, so it does no calculation of its own.
        Me.txtPrice.DataField = "PRICE"
        ' Tax holds 1 for taxable and 0 for non-taxable, according to the comment below.
        Me.txtLineTotalMoney.DataField = "ShohiyoMoney"

        '税区分 1:課税 0:非課税
        Me.txtTax.DataField = "Tax"

        'P/F関連
        '伝票頁
        Me.txtPages.DataField = "Pages"
        '伝票枚数(最大ページNo)
        Me.txtMaxPages.DataField = "MaxPages"

        '改ページ順を追うコード
        Me.txtDtlGhBrake.DataField = "GH_Brake"                 '改ページ順を追うコード PJ005

        '振込先情報
        Me.txtFurikomi1.DataField = "Furikomi1"
        ' Five transfer-information lines are bound one to one to Furikomi1 through Furikomi5.
        Me.txtFurikomi2.DataField = "Furikomi2"
        Me.txtFurikomi3.DataField = "Furikomi3"
        Me.txtFurikomi4.DataField = "Furikomi4"
        Me.txtFurikomi5.DataField = "Furikomi5"
        'Page
        Me.txtPagesPF.DataField = "Pages"                       '伝票頁
        ' This is the same pair of page columns as in the page header, repeated for the page
        ' footer.
        Me.txtMaxPagesPF.DataField = "MaxPages"                 '最大伝票頁(2/2 等)

        'PF番頭
        Me.txtPF_Notes.DataField = "Notes"
        ' Notes and YobiMemoA are bound to footer boxes and come from the Main table, so they can
        ' be null for rows with no matching Main record.
        Me.txtYobiMemoA.DataField = "YobiMemoA"  'PJ011 予備領域A

        'PrjMainで定義された印刷済伝票No印刷域の初期化
        ReDim PubStrPrintedOrderNo(0)

        'GH最終部品注文コードのバッファクリア
        ObjStrPrintedOrderNoOld = ""
        ' The last-order buffer, the line counter and the GH_Brake buffer are reset here. Values
        ' left from an earlier run would otherwise carry into the first group.
        ObjIntLineCnt = 0
        'GH改頁順を追うコードのバッファクリア PJ005
        ObjStrGH_BrakeOld = ""

        '自社情報の行数個数
        ObjIntCntJishaLine = 9

        'RichTextBox領域の定義
        '自社情報域領域
        ReDim ObjRT_JishaJoho(ObjIntCntJishaLine)
        ' ReDim with an upper bound of 9 gives ten slots, 0 through 9. Each slot refers to an
        ' existing rich text box, so later position changes move the boxes themselves.
        ObjRT_JishaJoho(0) = RtbUserNmTopInfo       'PJ006
        ObjRT_JishaJoho(1) = RtbUserName1           'PJ006
        ObjRT_JishaJoho(2) = RtbUserName2           'PJ006
        ObjRT_JishaJoho(3) = RtbUserAdress1         'PJ006
        ObjRT_JishaJoho(4) = RtbUserAdress2         'PJ006
        ObjRT_JishaJoho(5) = RtbUserAdress3         'PJ006
        ObjRT_JishaJoho(6) = RtbUserAdress4
        ObjRT_JishaJoho(7) = RtbUserTelFax          'PJ006
        ObjRT_JishaJoho(8) = RtbStaffNm             'PJ006
        ' Slot 9 is last in the array. In the top-down layout it keeps its designed Top and only
        ' moves the running Y position down.
        ObjRT_JishaJoho(9) = RtbUserBillTorokuNo    'PJ009

        '登録番号
        If ObjIntPaperType = 102 Or ObjIntPaperType = 202 Then
            ' Appending a space and then RTrim drops any trailing spaces from the looked-up text
            ' before it is shown.
            Me.lblBillTorokuNo.Text = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
            Me.lblBillTorokuNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left        'PJ012
            Me.lblBillTorokuNo.Visible = True       'PJ012
            'PJ012 ↓↓
            Me.lblBillTorokuNo.Top = Me.lblTaxNoneInfo.Top
            ' The label is placed on the lblTaxNoneInfo line at a left of 3.8, the same left edge
            ' used for the company rows below.
            Me.lblBillTorokuNo.Width = 2.5
            Me.lblBillTorokuNo.Left = 3.8
            'PJ012 ↑↑
        Else
            ' For every other paper type the label is hidden, so nothing occupies its slot.
            Me.lblBillTorokuNo.Visible = False      'PJ012
        End If

        '項目行部分の文字列開始位置及び幅を設定
        Dim ObjIntCnt As Integer
        ' The bound 9 matches ObjIntCntJishaLine as set above. If the row count changes, this loop
        ' and the array would both have to follow it.
        For ObjIntCnt = 0 To 9

            ' Every company row starts 3.8 from the printable left edge.
            ObjRT_JishaJoho(ObjIntCnt).Left = 3.8        'PJ009
            ' Each width runs to the right printable edge. With a print width of 7.5, for example,
            ' each row is 7.5 - 3.8 = 3.7 wide.
            ObjRT_JishaJoho(ObjIntCnt).Width = Me.PrintWidth - ObjRT_JishaJoho(ObjIntCnt).Left 'PJ009
        Next

        '明細見出し
        If PubBlnPrjSelectRptHHkBtnOutPutCode Then
            ' The heading is switched by the output-code flag, so the column heading matches
            ' whether code values are being printed.
            Me.lblMeisai.Text = "(CODE)   ・   内  訳"
        Else
            Me.lblMeisai.Text = "内　　  訳"
        End If

    End Sub

    ''' <summary>
    ''' Re-stacks the visible company rows each time the page header prints, so hidden rows leave no
    ''' gaps. When the picture flag is set, every box keeps its designed position.
    ''' </summary>
    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint
        '自社情報出力行の補正

        If PubBlnJishaNmPrintPicture Then Exit Sub  'PJ013

        'PJ006 ↓↓
        'Ｙ軸開始位置を調整する
        Me.RtbCustomerTelEtc.Top = _
                Me.lblTaxNoneInfo.Top - Me.RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter

        ' Mode 1 stacks rows downward from a fixed start. Any other value stacks them upward from
        ' just above the customer block.
        If PubIntStartPositionKbn = 1 Then

            ' Y is measured from the top of the page header section in report units.
            ' PubDblStrrtPositonMM converts to those units through ObjCnDblOneMillimeter.
            Dim ObjDblYs1 As Double
            Dim ObjIntRtCnt As Integer
            ObjDblYs1 = PubDblStrrtPositonMM * ObjCnDblOneMillimeter


            ' Only visible rows are placed and advance Y. For example, starting at Y0 with rows 0,
            ' 1 and 2 each 0.2 high, row 3 lands at Y0 + 0.6 + 1.5 mm.
            For ObjIntRtCnt = 0 To ObjIntCntJishaLine
                'データ出力されている場合
                If ObjRT_JishaJoho(ObjIntRtCnt).Visible Then
                    '何もなくなった場合の補正
                    Select Case ObjIntRtCnt
                        ' The staff name shares the TEL/FAX row's Top when that row is shown. Y
                        ' still moves down by its height afterward at the end of the loop body.
                        Case 8      '担当者名
                            If RtbUserTelFax.Visible Then
                                RtbStaffNm.Top = RtbUserTelFax.Top
                            Else
                                ObjRT_JishaJoho(ObjIntRtCnt).Top = ObjDblYs1
                            End If
                        ' This adds an extra 1.5 mm gap between the first three rows and the
                        ' address rows, applied only when row 3 is visible.
                        Case 3
                            ObjDblYs1 = ObjDblYs1 + ObjCnDblOneMillimeter * 1.5
                            ObjRT_JishaJoho(ObjIntRtCnt).Top = ObjDblYs1
                        ' Slot 9 is not moved here. It keeps its designed Top, yet still advances
                        ' Y by its height.
                        Case 9      '伝票NO追加のため補正　'PJ009
                        Case 4, 6, 7
                            ObjRT_JishaJoho(ObjIntRtCnt).Top = ObjDblYs1
                        Case Else
                            ObjRT_JishaJoho(ObjIntRtCnt).Top = ObjDblYs1
                    End Select

                    ' Row spacing is zero, so rows touch. Changing the 0 here would add space
                    ' after every visible row in the top-down mode.
                    ObjDblYs1 = ObjDblYs1 + ObjRT_JishaJoho(ObjIntRtCnt).Height + 0 'Row_Space

                End If

            Next        '3行目以降 改行領域補正ループ

        Else

            '開始Y座標指定がBuhinLavelの上に設定した値から上へ向かって設定する
            Dim ObjDblYs1 As Double
            ' Upward mode anchors on the customer TEL box, which was positioned just above
            ' lblTaxNoneInfo with a 1 mm gap. Rows are stacked above it, starting
            ' PubDblStrrtPositonMM millimetres higher.
            Dim ObjIntRtCnt As Integer

            'Ｙ軸開始位置を調整する
            ObjDblYs1 = Me.RtbCustomerTelEtc.Top
            ' The loop runs from the last slot down to 0. Each visible row is placed above the
            ' previous one, so slot 0 ends up highest.
            ObjDblYs1 = ObjDblYs1 - (PubDblStrrtPositonMM * ObjCnDblOneMillimeter)

            '改行のためのY軸位置を特定する
            For ObjIntRtCnt = ObjIntCntJishaLine To 0 Step -1
                'データ出力されている場合
                If ObjRT_JishaJoho(ObjIntRtCnt).Visible Then
                    '何もなくなった場合の補正
                    Select Case ObjIntRtCnt
                        ' Slot 8 is handled before slot 7 in this direction. When the staff name
                        ' is visible, TEL/FAX takes the staff row's Top and Y is not moved, so the
                        ' next row goes directly above that shared line.
                        Case 7
                            If RtbStaffNm.Visible Then
                                RtbUserTelFax.Top = RtbStaffNm.Top
                            Else
                                ' When the staff name is hidden, TEL/FAX is stacked like any other
                                ' row.
                                ObjDblYs1 = ObjDblYs1 - ObjRT_JishaJoho(ObjIntRtCnt).Height - 0     'Row_Space
                                ObjRT_JishaJoho(ObjIntRtCnt).Top = ObjDblYs1
                            End If
                        ' For example, an anchor Y of 2.0 and a row 0.2 high gives that row a Top
                        ' of 1.8, and the next visible row is measured up from 1.8.
                        Case Else
                            'Y位置の特定
                            ObjDblYs1 = ObjDblYs1 - ObjRT_JishaJoho(ObjIntRtCnt).Height - 0     'Row_Space
                            ObjRT_JishaJoho(ObjIntRtCnt).Top = ObjDblYs1
                    End Select

                    '2行目の上に改行を入れる
                    If ObjIntRtCnt = 3 Then
                        ' After row 3 is placed, Y moves up a further 1.5 mm. This gives the same
                        ' gap as the downward mode between rows 0 to 2 and the address rows, again
                        ' only when row 3 is visible.
                        ObjDblYs1 = ObjDblYs1 - ObjCnDblOneMillimeter * 1.5
                    End If
                End If
            Next        '3行目以降 改行領域補正ループ

        End If
        'PJ006 ↑↑

    End Sub

End Class
