' Prints an A4 portrait document from two temporary Jet tables. ReportStart opens an OLE DB
' connection to the file named by PubStrTmpFullName1 and runs a joined, ordered query, then hands
' the live data reader to the report as its data source. It also binds the text boxes to result
' columns and prepares the printer, margins and a few labels. ReportEnd closes and disposes the
' same connection, which both handlers share through Obj_m_cnn, so the reader stays open for the
' whole run. The viewer toolbar on frm_Main is disabled from ReportStart until ReportEnd, and the
' Pages column, not the layout, decides where pages break.
Partial Public Class RptHANA4WP
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Lines, text boxes, labels and rich text boxes used by the layout. Most text boxes get their
    ''' column in ReportStart through DataField, and the nine rich text boxes are also gathered into
    ''' ObjRT_JishaJoho there.
    ''' </summary>
    Friend WithEvents Line34 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineTotalV As DataDynamics.ActiveReports.Line
    Friend WithEvents txtTorokuNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtYobiMemoA As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTotalNyukinGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalNyukinGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents RtbCustomerTelEtc As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserTelFax As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbStaffNm As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserAdress4 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserAdress1 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserAdress2 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserAdress3 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserName1 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserName2 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserNmTopInfo As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents txtCutomerAddress4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfoPF As DataDynamics.ActiveReports.Label
    Friend WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

#Region "レポートイベント"

    ''' <summary>
    ''' レポート実行後に発生するイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RptHANA4WP_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        'DBのクローズ
        'リソースの解放
        Obj_m_cnn.Close()
        ' The connection has to stay open until here because the report pulls its rows from a data
        ' reader on it while it runs. Closing it earlier would cut the reader off before the last
        ' row is read.
        Obj_m_cnn.Dispose()

        ' Undoes the toolbar lock set in ReportStart, so the toolbar only comes back once a run
        ' reaches ReportEnd.
        frm_Main.Viewer1.Toolbar.Enabled = True

    End Sub

    ''' <summary>
    ''' レポート実行開始時に発生するイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RptHANA4WP_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Keeps a copy of the report type, which the bill-number label check near the end of this
        ' handler reads.
        ObjIntPaperType = PubIntReportType
        frm_Main.Viewer1.Toolbar.Enabled = False

        'SQLステートメント文の作成
        Dim strSQL As String = "SELECT "
        ' Detail columns come from TmpRptHANA4WPSub and header and footer columns from
        ' TmpRptHANA4WPMain, so every result row carries both its line item and its order's header
        ' values.
        strSQL = strSQL & "TmpRptHANA4WPSub.OrderNo, "
        strSQL = strSQL & "TmpRptHANA4WPSub.BlcNo, "
        strSQL = strSQL & "TmpRptHANA4WPSub.BlcNoSub, "
        strSQL = strSQL & "TmpRptHANA4WPSub.MfShohinIdKey, "
        strSQL = strSQL & "TmpRptHANA4WPSub.Grp1, "
        strSQL = strSQL & "TmpRptHANA4WPSub.Grp2, "
        strSQL = strSQL & "TmpRptHANA4WPSub.Grp3, "
        strSQL = strSQL & "TmpRptHANA4WPSub.Grp4, "
        strSQL = strSQL & "TmpRptHANA4WPSub.HINMEI, "
        strSQL = strSQL & "TmpRptHANA4WPSub.PRICE, "
        strSQL = strSQL & "TmpRptHANA4WPSub.Suryo, "
        strSQL = strSQL & "TmpRptHANA4WPSub.BuhinMoney, "
        strSQL = strSQL & "TmpRptHANA4WPSub.GijutsuMoney, "
        strSQL = strSQL & "TmpRptHANA4WPSub.ShohiyoMoney, "
        strSQL = strSQL & "TmpRptHANA4WPSub.Tax, "
        strSQL = strSQL & "TmpRptHANA4WPSub.Pages, "
        strSQL = strSQL & "TmpRptHANA4WPSub.MaxPages, "
        strSQL = strSQL & "TmpRptHANA4WPMain.TopRight1, "
        strSQL = strSQL & "TmpRptHANA4WPMain.TopRight2, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CarNameCarKindNm, "
        strSQL = strSQL & "TmpRptHANA4WPMain.GradeType, "
        strSQL = strSQL & "TmpRptHANA4WPMain.Katashiki, "
        strSQL = strSQL & "TmpRptHANA4WPMain.TorokuNo, "
        strSQL = strSQL & "TmpRptHANA4WPMain.ShadaiBango, "
        strSQL = strSQL & "TmpRptHANA4WPMain.SokoKyori, "
        strSQL = strSQL & "TmpRptHANA4WPMain.KatashikiRuibetsuNo, "
        strSQL = strSQL & "TmpRptHANA4WPMain.ShonenTorokuGEEMM, "
        strSQL = strSQL & "TmpRptHANA4WPMain.DateShaken, "
        strSQL = strSQL & "TmpRptHANA4WPMain.GendokiKatashiki, "
        strSQL = strSQL & "TmpRptHANA4WPMain.DateToroku, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CustomerCd, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerName, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CustomerKana, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CustomerGroupName, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CustomerStaffName, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerCityCd, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerPostNo, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerAddress1, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerAddress2, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerAddress3, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerAddress4, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerAddress5, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerAddress6, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerAddress7, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CutomerTelNoView, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CodeView, "
        strSQL = strSQL & "TmpRptHANA4WPMain.CustomerCarId, "
        strSQL = strSQL & "TmpRptHANA4WPMain.Notes, "
        strSQL = strSQL & "TmpRptHANA4WPMain.StaffName, "
        strSQL = strSQL & "TmpRptHANA4WPMain.StaffCd, "
        strSQL = strSQL & "TmpRptHANA4WPMain.BuhinMoneyTotal, "
        strSQL = strSQL & "TmpRptHANA4WPMain.GijutsuMoneyTotal, "
        strSQL = strSQL & "TmpRptHANA4WPMain.ShohiyoMoneyTotal, "
        strSQL = strSQL & "TmpRptHANA4WPMain.KazeiTotal, "
        strSQL = strSQL & "TmpRptHANA4WPMain.HikazeiTotal, "
        strSQL = strSQL & "TmpRptHANA4WPMain.ShohizeiMoney, "
        strSQL = strSQL & "TmpRptHANA4WPMain.TotalMoney, "
        strSQL = strSQL & "TmpRptHANA4WPMain.Furikomi1, "
        strSQL = strSQL & "TmpRptHANA4WPMain.Furikomi2, "
        strSQL = strSQL & "TmpRptHANA4WPMain.Furikomi3, "
        strSQL = strSQL & "TmpRptHANA4WPMain.Furikomi4, "
        strSQL = strSQL & "TmpRptHANA4WPMain.Furikomi5, "
        strSQL = strSQL & "TmpRptHANA4WPMain.TaxInfo, "
        strSQL = strSQL & "TmpRptHANA4WPMain.JishaNm1, "
        strSQL = strSQL & "TmpRptHANA4WPMain.JishaNm2, "
        strSQL = strSQL & "TmpRptHANA4WPMain.JishaPostNo, "
        strSQL = strSQL & "TmpRptHANA4WPMain.JishaAdress1, "
        strSQL = strSQL & "TmpRptHANA4WPMain.JishaAdress2, "
        strSQL = strSQL & "TmpRptHANA4WPMain.JishaAdress3, "
        strSQL = strSQL & "TmpRptHANA4WPMain.JishaTelFax, "
        strSQL = strSQL & "TmpRptHANA4WPMain.UserNmTopInfo, "
        strSQL = strSQL & "TmpRptHANA4WPMain.YobiMemo1, "
        strSQL = strSQL & "TmpRptHANA4WPMain.YobiMemoA, "
        strSQL = strSQL & "TmpRptHANA4WPMain.HanbaiKbnNm "
        ' With a LEFT JOIN every Sub row is kept. A detail row whose OrderNo has no Main row still
        ' prints, but all of its Main columns come back as nulls.
        strSQL = strSQL & "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
        ' Rows are read in this order, so it decides the detail order within an order. For
        ' example, block 2 sub 1 prints before block 2 sub 2, and both print before block 3.
        strSQL = strSQL & "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.BlcNo, TmpRptHANA4WPSub.BlcNoSub;"

        'データベース接続文字列の設定
        Dim swConnect As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"

        ' The connection is held in a field rather than a local so that ReportEnd can close it
        ' after the report has finished reading.
        Obj_m_cnn = New OleDb.OleDbConnection(swConnect)

        'データベース接続の実行
        Dim SelectCommand As New System.Data.OleDb.OleDbCommand(strSQL, Obj_m_cnn)
        ' The connection must be open before ExecuteReader runs, or the reader cannot be created.
        Obj_m_cnn.Open()

        '帳票事態にデータを取得する
        Dim drTmp As System.Data.OleDb.OleDbDataReader
        ' An OleDbDataReader is forward-only, and assigning it as DataSource lets the report
        ' consume rows one at a time from the open connection instead of from a filled table.
        drTmp = SelectCommand.ExecuteReader

        'データセット割り当て
        Me.DataSource = drTmp

        '用紙設定
        'プリンタの設定を帳票に適用
        P_PrinterGetOfSetting(PubIntReportType.ToString, False)

        '帳票に適用したプリンタが未インストール等で存在しておらず取得できなかった場合システムの既定のプリンタを設定する
        If PubStrUsingPrinter <> "" And PubStrDefaultPrinter <> "" Then
            ' Only tried when both a configured printer and a default printer are known. A False
            ' result means the configured printer could not be applied.
            Dim swRtn As Boolean = P_PrinterSetUsing(PubStrUsingPrinter)
            If swRtn = False Then
                Dim swErrMsg As String = "プリンタ設定失敗" & vbNewLine & "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbNewLine &
                                         "通常使うプリンタで処理を継続します。"
                ' Tells the user that printing continues on the normal printer, and does not stop
                ' the report.
                Call S_MsgBox(swErrMsg, "S", 1)
                ' Clears the configured printer name so it is no longer treated as the printer in
                ' use.
                PubStrUsingPrinter = ""
            End If
        End If

        ' Paper size and orientation are fixed here whatever the printer settings loaded above
        ' contain.
        PageSettings.PaperKind = Printing.PaperKind.A4
        PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        ' The top and left margins are the stored millimetre values times the per-millimetre
        ' factor; for example, 15 mm gives 15 * ObjCnDblOneMillimeter.
        PageSettings.Margins.Top = ObjCnDblOneMillimeter * PubDblTopMargine
        PageSettings.Margins.Left = ObjCnDblOneMillimeter * PubDblLeftMargine
        '■20140311
        PageSettings.Margins.Bottom = 0.3937!
        ' The bottom and right margins are fixed at 0.3937 and 0.19685, which are 10 mm and 5 mm
        ' in inches, the unit ActiveReports uses for margins.
        PageSettings.Margins.Right = 0.19685!

        '■20140324
        'ヘッダー  ＤＴ欄初期化
        txtOrderNo.DataField = "OrderNo"        '管理№
        ' Each DataField string must match a column name in the SELECT list above for the control
        ' to show that column's value.
        txtTopRight1.DataField = "TopRight1"    '管理№  先頭１
        txtTopRight2.DataField = "TopRight2"    '管理№  先頭２
        txtCarNameCarKindNm.DataField = "CarNameCarKindNm"  '車名/車種
        txtShadaiBango.DataField = "ShadaiBango"    '車台番号
        txtSokoKyori.DataField = "SokoKyori"        '走行距離
        txtKatashikiRuibetsuNo.DataField = "KatashikiRuibetsuNo"    '型式類別
        txtShonenTorokuGEEMM.DataField = "ShonenTorokuGEEMM"        '初年度登録 GEE MM
        txtDateShaken.DataField = "DateShaken"                      '車検
        txtGendokiKatashiki.DataField = "GendokiKatashiki"          '原動機型式
        txtDateToroku.DataField = "DateToroku"                      '登録（届出）
        ' TorokuNo is read from the Main table, so it repeats on every detail row of the same
        ' order.
        txtTorokuNo.DataField = "TorokuNo"                          '登録番号
        txtCustomerCd.DataField = "CustomerCd"                      '得意先コード
        txtCutomerName.DataField = "CutomerName"                    '得意先名
        txtCustomerGroupName.DataField = "CustomerGroupName"        'G名
        txtCustomerStaffName.DataField = "CustomerStaffName"        '担当者名

        '顧客
        txtCutomerPostNo.DataField = "CutomerPostNo"                '郵便番号
        txtCutomerAddress1.DataField = "CutomerAddress1"            '顧客住所１
        txtCutomerAddress2.DataField = "CutomerAddress2"            '顧客住所２
        txtCutomerAddress3.DataField = "CutomerAddress3"            '顧客住所３
        txtCutomerAddress4.DataField = "CutomerAddress4"            '顧客住所４
        txtCutomerAddress5.DataField = "CutomerAddress5"            '顧客住所５
        txtCutomerAddress6.DataField = "CutomerAddress6"            '顧客住所６
        txtCutomerAddress7.DataField = "CutomerAddress7"            '顧客住所７

        ' Customer contact, code, staff and sales-category fields are bound to the Main table
        ' columns in the same way as the address lines.
        txtCutomerTelNoView.DataField = "CutomerTelNoView"          '電話：
        txtCodeView.DataField = "CodeView"                          'フリーコード
        txtStaffName.DataField = "StaffName"                        '担当
        txtHanbaiKbnNm.DataField = "HanbaiKbnNm"                    '販売区分
        '自社
        txtJishaNm1.DataField = "JishaNm1"                          '自社名１
        txtJishaNm2.DataField = "JishaNm2"                          '自社名２
        txtJishaPostNo.DataField = "JishaPostNo"                    '郵便番号
        txtJishaAdress1.DataField = "JishaAdress1"                  '自社住所１
        txtJishaAdress2.DataField = "JishaAdress2"                  '自社住所２
        txtJishaAdress3.DataField = "JishaAdress3"                  '自社住所３
        txtJishaTelFax.DataField = "JishaTelFax"                    '自社電話、ファックス情報
        txtUserNmTopInfo.DataField = "UserNmTopInfo"                'ユーザー名（ヘッダー部）
        ' Pages and MaxPages are bound in the page header, group header, detail and page footer,
        ' so each section shows the values of the row current when it prints.
        txtPagesPH.DataField = "Pages"                              '頁(Ph)
        txtMaxPagesPH.DataField = "MaxPages"                        '頁数
        'グループヘッダー
        txtPagesGH.DataField = "Pages"                              'ヘッダー部の頁
        ' Groups on the Pages column, which starts a new group whenever a row's Pages differs from
        ' the previous row's. For example, rows with Pages 1, 1, 2 form two groups.
        GroupHeader1.DataField = "Pages"
        ' NewPage.Before puts each group on a fresh sheet, so the Pages values prepared in the
        ' temporary table decide the pagination, not how much fits on a page.
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        '明細
        '■20140405
        txtNaiyo.DataField = "HINMEI"                        '内容(品名)
        ' The detail text boxes show one line item each, with parts, technical and miscellaneous
        ' amounts in separate columns.
        txtSuryo.DataField = "Suryo"                        '数量
        txtBuhinMoney.DataField = "BuhinMoney"                       '金額
        txtGijutsuMoney.DataField = "GijutsuMoney"                   '金額
        txtShohiyoMoney.DataField = "ShohiyoMoney"                   '金額
        txtTax.DataField = "Tax"                          '税
        txtPages.DataField = "Pages"                        '頁(PD)
        txtMaxPages.DataField = "MaxPages"                    '頁数

        'フッター
        txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"                         '部品金額計
        ' The footer totals come from Main, so they are the same on every row of an order rather
        ' than summed by the report.
        txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"                     '技術料金額計
        txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"                     '諸費用計
        txtKazeiTotal.DataField = "KazeiTotal"                         '課税計
        txtHikazeiTotal.DataField = "HikazeiTotal"                         '非課計
        txtShohizeiMoney.DataField = "ShohizeiMoney"                         '消費税
        txtTotalMoney.DataField = "TotalMoney"                         '総合計
        txtFurikomi1.DataField = "Furikomi1"                         '振込先１
        txtFurikomi2.DataField = "Furikomi2"                         '振込先２
        txtFurikomi3.DataField = "Furikomi3"                         '振込先３
        txtFurikomi4.DataField = "Furikomi4"                         '振込先４
        txtFurikomi5.DataField = "Furikomi5"                         '振込先５
        txtTaxInfo.DataField = "TaxInfo"                           '表示金額に内消費税額を含む
        ' Footer page numbers come from the same Pages and MaxPages columns as the headers.
        txtPagesPF.DataField = "Pages"                         '頁(PF)
        txtMaxPagesPF.DataField = "MaxPages"                         '頁数
        txtYobiMemo1.DataField = "YobiMemo1"                         '備考
        txtYobiMemoA.DataField = "YobiMemoA"                         '備考2
        ' Notes is a Main column and is bound last, along with the memo fields.
        txtNotes.DataField = "Notes"                         '本体ヘッダー    自動車税名義：

        '****************************************
        '自社情報ユーザー設定
        '****************************************
        ObjIntCntJishaLine = 8
        ' ReDim with upper bound 8 creates nine slots, indexes 0 through 8, which matches the nine
        ' assignments below.
        ReDim ObjRT_JishaJoho(ObjIntCntJishaLine)
        ' The slot order here fixes which box each index refers to: the top info first, then the
        ' two name lines, four address lines, telephone and fax, and staff.
        ObjRT_JishaJoho(0) = RtbUserNmTopInfo
        ObjRT_JishaJoho(1) = RtbUserName1
        ObjRT_JishaJoho(2) = RtbUserName2
        ObjRT_JishaJoho(3) = RtbUserAdress1
        ObjRT_JishaJoho(4) = RtbUserAdress2
        ObjRT_JishaJoho(5) = RtbUserAdress3
        ObjRT_JishaJoho(6) = RtbUserAdress4
        ObjRT_JishaJoho(7) = RtbUserTelFax
        ObjRT_JishaJoho(8) = RtbStaffNm

        '■20180327//
        If ObjIntPaperType = 21 Or ObjIntPaperType = 22 Or ObjIntPaperType = 23 Then
            ' Adding a space and then calling RTrim removes the added space and any trailing
            ' spaces from the translated text, so "abc  " becomes "abc". Because of the
            ' concatenation the result is still a string if the call returns Nothing.
            lblBillTorokuNo.Text = RTrim(MjComTranslator.P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
            ' Left alignment and visibility are set only for paper types 21, 22 and 23.
            lblBillTorokuNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            lblBillTorokuNo.Visible = True
        Else
            ' For every other paper type the label is emptied and hidden, so it shows nothing even
            ' if the layout gives it text.
            lblBillTorokuNo.Text = ""
            lblBillTorokuNo.Visible = False
        End If

        '■20180510//
        If PubBlnPrjSelectRptHHkBtnOutPutCode Then
            ' The flag adds a "(CODE)" prefix to the detail heading; without it the heading lists
            ' only work, parts and breakdown.
            lblMeisai.Text = "(CODE)　・　作業　・　部品　・　内訳"
        Else
            lblMeisai.Text = "作業　・　部品　・　内訳"
        End If

    End Sub

#End Region

End Class
