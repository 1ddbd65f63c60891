' Runs when the estimate report starts. It reads detail rows joined to their header rows from a
' temporary Jet database and hands the open reader to the report as its data source. It then picks
' a printer and page margins for the paper type, binds each report control to a column of that
' query, and resets the per-run fields. The paper type copied from PubIntReportType drives both
' the printer lookup and whether the registration-number label is shown. The SQL aliases BrakeKey
' and TotalMem must keep matching the DataField names set further down.
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document


Partial Public Class EstimateReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'レポートスタート時
    Private Sub EstimateReport2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' These locals serve the single query that feeds the report. The connection itself is
        ' Obj_m_cnn, which is declared outside this method, so it is not released when this method
        ' returns.
        Dim StrSQL As String
        Dim StrOLEDBConnection As String
        Dim Obj_m_cmd As System.Data.OleDb.OleDbCommand
        Dim Obj_m_rd As System.Data.OleDb.OleDbDataReader

        '用紙タイプ取得
        ObjIntPaperType = PubIntReportType

        'レポート起動時、工程、開閉ツールバー非表示
        frm_Main.Viewer1.Toolbar.Enabled = False

        ' Margin values in millimetres used by the page setup below. They get no value here before
        ' being passed to P_PrinterGetOfPaper, so the margins use whatever they hold after that
        ' call.
        Dim DoubSp_X As Double
        Dim DoubSp_Y As Double

        'SQLの作成
        StrSQL = ""
        ' The first columns come from the sub table, one row per printed detail line. The rest
        ' come from the main table row that shares the same OrderNo.
        StrSQL = StrSQL & "SELECT "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.OrderNo, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.BlcNo, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.BlcNoSub, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.MfShohinIdKey, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.Grp1, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.Grp2, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.Grp3, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.Grp4, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.HINMEI, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.PRICE, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.Suryo, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.Unit, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.BuhinMoney, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.GijutsuMoney, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.ShohiyoMoney, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.Tax, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.Pages, "
        ' In Jet SQL, & joins values as text, so OrderNo "A100" with Pages 2 gives the key
        ' "A1002". GroupHeader1 breaks on this key, which changes on every new order and on every
        ' new page within an order.
        StrSQL = StrSQL & "TmpRptHANA4WPSub.OrderNo & TmpRptHANA4WPSub.Pages as BrakeKey, "
        StrSQL = StrSQL & "TmpRptHANA4WPSub.MaxPages, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.TopRight1, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.TopRight2, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CarNameCarKindNm, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.GradeType, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.Katashiki, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.TorokuNo, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.ShadaiBango, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.SokoKyori, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.KatashikiRuibetsuNo, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.ShonenTorokuGEEMM, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.DateShaken, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.GendokiKatashiki, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.DateToroku, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CustomerCd, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CutomerName, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CustomerKana, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CustomerGroupName, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CustomerStaffName, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CutomerCityCd, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CutomerPostNo, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CutomerAddress1, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CutomerAddress2, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CutomerAddress3, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CutomerTelNoView, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CodeView, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.CustomerCarId, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.Notes, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.StaffName, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.StaffCd, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.BuhinMoneyTotal, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.GijutsuMoneyTotal, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.ShohiyoMoneyTotal, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.KazeiTotal, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.HikazeiTotal, "
        ' Derived total that txtTotal shows. For example, KazeiTotal 1000 and HikazeiTotal 200
        ' give TotalMem 1200.
        StrSQL = StrSQL & "TmpRptHANA4WPMain.KazeiTotal + TmpRptHANA4WPMain.HikazeiTotal as TotalMem, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.ShohizeiMoney, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.TotalMoney, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.Furikomi1, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.Furikomi2, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.Furikomi3, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.Furikomi4, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.Furikomi5, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.TaxInfo, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.JishaNm1, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.JishaNm2, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.JishaPostNo, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.JishaAdress1, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.JishaAdress2, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.JishaAdress3, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.JishaTelFax, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.UserNmTopInfo, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.HanbaiKbnNm, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo0, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo1, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo2, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo3, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo4, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo5, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo6, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo7, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo8, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.TaxRitsu, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.TaxKbn, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.TaxHasuShori, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemo9, "
        StrSQL = StrSQL & "TmpRptHANA4WPMain.YobiMemoA "
        StrSQL = StrSQL & "FROM TmpRptHANA4WPSub "
        ' With LEFT JOIN, sub rows that have no matching main row are still returned, and their
        ' main-table columns come back null.
        StrSQL = StrSQL & "LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
        ' This ordering keeps all lines of one order together, in block and sub-block order, which
        ' the group break on BrakeKey depends on.
        StrSQL = StrSQL & "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.BlcNo, TmpRptHANA4WPSub.BlcNoSub;"

        '接続文字列
        StrOLEDBConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"
        'データベース接続
        Obj_m_cnn = New System.Data.OleDb.OleDbConnection(StrOLEDBConnection)
        'コマンドオブジェクトの生成
        Obj_m_cmd = New System.Data.OleDb.OleDbCommand(StrSQL, Obj_m_cnn)
        'データベースオープン
        Obj_m_cnn.Open()
        'リーダーオブジェクト生成
        Obj_m_rd = Obj_m_cmd.ExecuteReader()
        ' The report pulls its rows from this reader as it runs, so the reader and Obj_m_cnn must
        ' stay open until the report finishes.
        DataSource = Obj_m_rd

        '使用するプリンタを取得&使用するプリンタの選択
        PubStrUsingPrinter = P_PrinterGetOfPaper(ObjIntPaperType, DoubSp_Y, DoubSp_X, ObjBlnTopStirngUmu)
        ' The printer is switched only when the chosen printer differs from the default and a
        ' default name is known. Otherwise the report prints on the default.
        If PubStrUsingPrinter <> PubStrDefaultPrinter AndAlso PubStrDefaultPrinter <> "" Then
            If P_PrinterSetUsing(PubStrUsingPrinter) = False Then
                S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                         "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                         "通常使うプリンタで処理を継続します。", "S", 1)
                ' When switching fails, the message says printing goes on with the usual printer,
                ' and the chosen printer name is cleared.
                PubStrUsingPrinter = ""
            End If
        End If

        'ﾍﾟｰｼﾞｾｯﾄｱｯﾌﾟ
        With Me.PageSettings
            ' Paper size and orientation are fixed to A4 portrait whatever printer was chosen.
            ' Only the top and left margins vary.
            .PaperKind = PaperKind.A4
            .Orientation = PageOrientation.Portrait
            ' 0.03937 converts millimetres to inches, so a DoubSp_Y of 10 gives a top margin of
            ' 0.3937 inch.
            .Margins.Top = CSng(0.03937 * DoubSp_Y)
            .Margins.Left = CSng(0.03937 * DoubSp_X)
            ' The fixed bottom and right margins equal 10 mm and 5 mm in inches.
            .Margins.Bottom = 0.3937F
            .Margins.Right = 0.19685F
        End With

        'データフィールドを設定
        Me.txtYobiMemo0.DataField = "YobiMemo0"
        ' Each DataField must equal a column name or alias in the SELECT above. If a name is
        ' missing from the query, that control has no column to bind to.
        Me.txtYobiMemo1.DataField = "YobiMemo1"
        Me.txtYobiMemo2.DataField = "YobiMemo2"
        Me.txtYobiMemo3.DataField = "YobiMemo3"
        Me.txtYobiMemo4.DataField = "YobiMemo4"
        Me.txtYobiMemo5.DataField = "YobiMemo5"
        Me.txtYobiMemo6.DataField = "YobiMemo6"
        Me.txtYobiMemo7.DataField = "YobiMemo7"
        Me.txtYobiMemo8.DataField = "YobiMemo8"
        Me.txtYobiMemo9.DataField = "YobiMemo9"
        Me.txtOrderNo.DataField = "OrderNo"
        Me.txtTopRight1.DataField = "TopRight1"
        Me.txtTopRight2.DataField = "TopRight2"
        Me.txtCarNameCarKindNm.DataField = "CarNameCarKindNm"
        Me.txtShadaiBango.DataField = "ShadaiBango"
        Me.txtSokoKyori.DataField = "SokoKyori"
        Me.txtKatashikiRuibetsuNo.DataField = "KatashikiRuibetsuNo"
        Me.txtShonenTorokuGEEMM.DataField = "ShonenTorokuGEEMM"
        Me.txtDateShaken.DataField = "DateShaken"
        Me.txtGendokiKatashiki.DataField = "GendokiKatashiki"
        Me.txtDateToroku.DataField = "DateToroku"
        Me.txtCustomerCd.DataField = "CustomerCd"
        Me.txtCutomerName.DataField = "CutomerName"
        Me.txtCustomerGroupName.DataField = "CustomerGroupName"
        Me.txtCustomerStaffName.DataField = "CustomerStaffName"
        Me.txtCutomerPostNo.DataField = "CutomerPostNo"
        Me.txtCutomerAddress1.DataField = "CutomerAddress1"
        Me.txtCutomerAddress2.DataField = "CutomerAddress2"
        Me.txtCutomerAddress3.DataField = "CutomerAddress3"
        Me.txtCutomerTelNoView.DataField = "CutomerTelNoView"
        Me.txtCodeView.DataField = "CodeView"
        Me.txtStaffName.DataField = "StaffName"
        Me.txtHanbaiKbnNm.DataField = "HanbaiKbnNm"
        Me.txtJishaNm1.DataField = "JishaNm1"
        Me.txtJishaNm2.DataField = "JishaNm2"
        Me.txtJishaPostNo.DataField = "JishaPostNo"
        Me.txtJishaAdress1.DataField = "JishaAdress1"
        Me.txtJishaAdress2.DataField = "JishaAdress2"
        Me.txtJishaAdress3.DataField = "JishaAdress3"
        Me.txtJishaTelFax.DataField = "JishaTelFax"
        Me.txtUserNmTopInfo.DataField = "UserNmTopInfo"
        ' Pages and MaxPages are bound separately in the page header, group header, detail and
        ' page footer, so each section shows the stored page values instead of a running count.
        Me.txtPagesPH.DataField = "Pages"
        Me.txtMaxPagesPH.DataField = "MaxPages"
        Me.txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"
        Me.txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"
        Me.txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"
        Me.txtKazeiTotal.DataField = "KazeiTotal"
        Me.txtHikazeiTotal.DataField = "HikazeiTotal"
        Me.txtShohizeiMoney.DataField = "ShohizeiMoney"
        Me.txtTotal.DataField = "TotalMem"
        Me.txtTotalMoney.DataField = "TotalMoney"
        Me.txtTaxInfo.DataField = "TaxInfo"
        Me.TaxKindBox.DataField = "TaxKbn"
        Me.txtPagesGH.DataField = "Pages"
        Me.txtGH_OrderNo.DataField = "OrderNo"
        Me.txtBrakeKey.DataField = "BrakeKey"
        ' The group header breaks whenever BrakeKey changes between consecutive rows, which is why
        ' the ORDER BY must keep each order's lines contiguous.
        Me.GroupHeader1.DataField = "BrakeKey"
        ' NewPage.Before starts each order/page group on a fresh sheet, so the stored Pages value
        ' lines up with the physical page.
        Me.GroupHeader1.NewPage = NewPage.Before
        Me.BlcNoBox.DataField = "BlcNo"
        Me.DescriptionBox.DataField = "HINMEI"
        Me.txtSuryo.DataField = "Suryo"
        Me.txtUnit.DataField = "Unit"
        Me.txtPrice.DataField = "PRICE"
        ' The line amount column shows ShohiyoMoney from the sub row.
        Me.txtLineTotalMoney.DataField = "ShohiyoMoney"
        Me.txtTax.DataField = "Tax"
        Me.txtPages.DataField = "Pages"
        Me.txtMaxPages.DataField = "MaxPages"
        Me.txtDtlGhBrake.DataField = "BrakeKey"
        Me.txtFurikomi1.DataField = "Furikomi1"
        Me.txtFurikomi2.DataField = "Furikomi2"
        Me.txtFurikomi3.DataField = "Furikomi3"
        Me.txtFurikomi4.DataField = "Furikomi4"
        Me.txtFurikomi5.DataField = "Furikomi5"
        Me.txtPagesPF.DataField = "Pages"
        Me.txtMaxPagesPF.DataField = "MaxPages"
        Me.txtPF_Notes.DataField = "Notes"
        Me.txtYobiMemoA.DataField = "YobiMemoA"

        'YEN見積全角文字化け対応
        ReDim PubStrPrintedOrderNo(0)
        ' These fields carry state between rows while the report is printing. They are cleared
        ' here so that a second run of the report does not start from the previous run's order
        ' number, line count or group key.
        ObjStrPrintedOrderNoOld = ""
        ObjIntLineCnt = 0
        ObjStrGH_BrakeOld = ""
        ObjBlnTaxNonPrint = False

        ' Only paper type 122 shows the registration-number label. For any other type it is
        ' hidden.
        If ObjIntPaperType = 122 Then
            ' Appending a space before RTrim means a Nothing result still yields an empty string
            ' rather than Nothing. Any trailing spaces from the lookup are removed.
            Me.lblBillTorokuNo.Text = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
            Me.lblBillTorokuNo.Alignment = TextAlignment.Left
            Me.lblBillTorokuNo.Visible = True
            ' Width and position are set in report units so the left-aligned label fits beside the
            ' other header fields on this paper type.
            Me.lblBillTorokuNo.Width = 2.5
            Me.lblBillTorokuNo.Left = 3.8
        Else
            ' Hiding the label is enough for other paper types, since its text is never set for
            ' them.
            Me.lblBillTorokuNo.Visible = False
        End If

    End Sub

End Class
