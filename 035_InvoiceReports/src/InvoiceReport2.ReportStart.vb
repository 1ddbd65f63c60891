' Sets up the invoice report when it starts, before any rows are read. It builds a Jet query that
' joins the detail temp table to the header temp table by OrderNo and hands the open reader to the
' report as its data source. It then picks the printer for the current paper type, sets A4
' portrait page margins, and binds each text box to a column by name. Grouping on a per-order,
' per-page key forces a page break at each change. It also resets the shared printed-order and
' line-count state, and shows a title label only for paper type 222.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class InvoiceReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '↓↓↓2014/03/23 ADD BEGIN 見積書対応
    '******************************************************************************
    '処  理  名：レポート開始時の処理
    'モジュール名：InvoiceReport2_ReportStart
    '機能      ：レポートがスタートした時に発生
    '返  り  値：ない
    '******************************************************************************
    Private Sub InvoiceReport2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Width and height are not assigned anywhere in this method except through the
        ' P_PrinterGetOfPaper call, so the top and left margins below depend on what that call
        ' leaves in them.
        Dim ObjIntSheetH, ObjIntSheetW As Double '幅と高さ
        Dim ObjCom As OleDb.OleDbCommand 'コマンドオブジェクト
        Dim ObjStrCnn As String '接続文字列
        Dim ObjReader As OleDb.OleDbDataReader '読み取り行セットオブジェクト

        Dim ObjStrSql As String

        '印刷方向と用紙の設定
        ObjIntPaperType = PubIntReportType
        ' The viewer toolbar on the main form is disabled while this report is being prepared.
        frm_Main.Viewer1.Toolbar.Enabled = False 'ツールバー使用不可

        'データ取得SQL
        ObjStrSql = "SELECT "
        ' Detail columns from the Sub table give one row per line item; the DataField bindings
        ' below refer to these column names, so renaming a column here means changing its binding
        ' too.
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.OrderNo, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.BlcNo, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.BlcNoSub, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.MfShohinIdKey, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.Grp1, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.Grp2, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.Grp3, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.Grp4, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.HINMEI, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.PRICE, "

        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.Suryo, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.Unit, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.BuhinMoney, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.GijutsuMoney, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.ShohiyoMoney, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.IkkatsuKazeiMoney, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.IkkatsuNebiki, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.IkkatsuHiKazeiMoney, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.IkkatsuKazeiTax, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.IkkatsuTaxKbn, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.IkkatsuTaxRitsu, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.IkkatsuSeikyuMem, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.IkkatsuNyukinMem, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.DateSaled, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.Tax, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.Pages, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.MaxPages, "

        ' The computed BrakeKey is the GroupHeader1 key, so any change in OrderNo or Pages between
        ' consecutive rows starts a new group.
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPSub.OrderNo + TmpRptHANA4WPSub.Pages as BrakeKey, "

        ' Header columns come from the Main table through the join, so their values repeat on
        ' every detail row of the same order.
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.TopRight1, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.TopRight2, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CarNameCarKindNm, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.GradeType, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.Katashiki, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.TorokuNo, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.ShadaiBango, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.SokoKyori, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.KatashikiRuibetsuNo, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.ShonenTorokuGEEMM, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.DateShaken, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.GendokiKatashiki, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.DateToroku, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CustomerCd, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CutomerName, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CustomerKana, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CustomerGroupName, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CustomerStaffName, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CutomerCityCd, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CutomerPostNo, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CutomerAddress1, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CutomerAddress2, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CutomerAddress3, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CutomerTelNoView, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CodeView, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.CustomerCarId, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.Notes, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.StaffName, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.StaffCd, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.BuhinMoneyTotal, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.GijutsuMoneyTotal, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.ShohiyoMoneyTotal, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.KazeiTotal, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.HikazeiTotal, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.ShohizeiMoney, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.TotalMoney, "

        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.Furikomi1, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.Furikomi2, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.Furikomi3, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.Furikomi4, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.Furikomi5, "

        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.TaxInfo, "

        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.JishaNm1, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.JishaNm2, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.JishaPostNo, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.JishaAdress1, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.JishaAdress2, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.JishaAdress3, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.JishaTelFax, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.UserNmTopInfo, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.HanbaiKbnNm, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.IkkatsuZenkai, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.IkkatsuNyukin, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.IkkatsuZan, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.IkkatsuUri, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.IkkatsuSeikyu, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.YobiMemo0, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.YobiMemo1, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.YobiMemo2, "
        ObjStrSql = ObjStrSql & "TmpRptHANA4WPMain.YobiMemo3 "
        ' A LEFT JOIN keeps every Sub row, but a Sub row with no Main match gets NULL in all Main
        ' columns.
        ObjStrSql = ObjStrSql & "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
        ' Only rows where at least one of the four Main totals is non-zero are kept; NULL <> 0 is
        ' not true in SQL, so rows with no matching Main row are also dropped here.
        ObjStrSql = ObjStrSql & "WHERE(IkkatsuSeikyu <> 0) or (IkkatsuNyukin <> 0) or (IkkatsuUri <> 0) or (IkkatsuZan <> 0) "
        ' Sorting by OrderNo and then Pages keeps rows with the same BrakeKey contiguous, which
        ' the group header needs; BlcNo then orders the lines within a page.
        ObjStrSql = ObjStrSql & "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.Pages, TmpRptHANA4WPSub.BlcNo;"

        'データベース名を含めた接続文字列の設定
        ObjStrCnn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"

        '作成時に接続オブジェクト生成
        Obj_m_cnn = New OleDb.OleDbConnection(ObjStrCnn)
        ' The command uses the class field Obj_m_cnn, which stays open after this method because
        ' the reader given to the report still needs it while rows are read.
        ObjCom = New OleDb.OleDbCommand(ObjStrSql, Obj_m_cnn)

        'データベース接続確立
        Obj_m_cnn.Open()

        'SQL実行
        ObjReader = ObjCom.ExecuteReader()

        '印刷データをセット
        Me.DataSource = ObjReader

        ' The printer for the current paper type is looked up here; the paper type is passed as a
        ' string.
        PubStrUsingPrinter = P_PrinterGetOfPaper(CStr(ObjIntPaperType), ObjIntSheetW, ObjIntSheetH, ObjBlnTopStirngUmu)

        ' The printer is switched only when the chosen printer differs from the default and a
        ' default printer name is known.
        If PubStrUsingPrinter <> PubStrDefaultPrinter Then
            If PubStrDefaultPrinter <> "" Then
                If Not P_PrinterSetUsing(PubStrUsingPrinter) Then
                    ' If switching fails, a message is shown and the name is cleared, so output
                    ' continues on the default printer.
                    S_MsgBox("プリンタ設定失敗" & vbCrLf & "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & "通常使うプリンタで処理を継続します。", "S", 1)
                    PubStrUsingPrinter = ""
                End If
            End If
        End If

        ' Paper size and orientation are fixed to A4 portrait whatever printer or paper type was
        ' chosen above.
        PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        ' The sheet values are scaled from millimetres to inches; for example, a value of 5 gives
        ' 0.19685 inches.
        PageSettings.Margins.Top = 0.03937 * ObjIntSheetW   '上部のマージン　0.03937=1/25.4
        PageSettings.Margins.Left = 0.03937 * ObjIntSheetH  '左のマージン


        ' 0.3937 inches is 10 mm and 0.19685 inches below is 5 mm, using 25.4 mm per inch.
        PageSettings.Margins.Bottom = 0.3937 '下部のマージン
        PageSettings.Margins.Right = 0.19685 '右のマージン

        'データおよびフィールドのバインド

        '明細のみのユーザー日付入力欄はマージンがあるため個別指定
        txtYobiMemo0.DataField = "YobiMemo0"
        ' Each binding must match a column name in the SELECT above exactly, including spellings
        ' such as CutomerName and JishaAdress1.
        txtYobiMemo1.DataField = "YobiMemo1"
        txtYobiMemo2.DataField = "YobiMemo2"
        txtYobiMemo3.DataField = "YobiMemo3"

        '１枚目のみ
        txtOrderNo.DataField = "OrderNo"
        ' These header fields come from Main columns, which repeat on every row of an order.
        txtTopRight1.DataField = "TopRight1"
        txtTopRight2.DataField = "TopRight2"
        txtCarNameCarKindNm.DataField = "CarNameCarKindNm"

        txtShadaiBango.DataField = "ShadaiBango"
        txtSokoKyori.DataField = "SokoKyori"
        txtKatashikiRuibetsuNo.DataField = "KatashikiRuibetsuNo"
        txtShonenTorokuGEEMM.DataField = "ShonenTorokuGEEMM"
        txtDateShaken.DataField = "DateShaken"
        txtGendokiKatashiki.DataField = "GendokiKatashiki"
        txtDateToroku.DataField = "DateToroku"

        txtCustomerCd.DataField = "CustomerCd"
        txtCutomerName.DataField = "CutomerName"
        txtCustomerGroupName.DataField = "CustomerGroupName"
        txtCustomerStaffName.DataField = "CustomerStaffName"
        txtCutomerPostNo.DataField = "CutomerPostNo"
        txtCutomerAddress1.DataField = "CutomerAddress1"
        txtCutomerAddress2.DataField = "CutomerAddress2"
        txtCutomerAddress3.DataField = "CutomerAddress3"
        txtCutomerTelNoView.DataField = "CutomerTelNoView"
        txtCodeView.DataField = "CodeView"
        txtStaffName.DataField = "StaffName"

        txtHanbaiKbnNm.DataField = "HanbaiKbnNm"
        txtJishaNm1.DataField = "JishaNm1"
        txtJishaNm2.DataField = "JishaNm2"
        txtJishaPostNo.DataField = "JishaPostNo"
        txtJishaAdress1.DataField = "JishaAdress1"
        txtJishaAdress2.DataField = "JishaAdress2"
        txtJishaAdress3.DataField = "JishaAdress3"
        txtJishaTelFax.DataField = "JishaTelFax"
        txtUserNmTopInfo.DataField = "UserNmTopInfo"
        ' Pages and MaxPages are bound separately in the page header, group header, detail and
        ' page footer, so each section shows the page values of its own current row.
        txtPagesPH.DataField = "Pages"
        txtMaxPagesPH.DataField = "MaxPages"

        txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"
        txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"
        txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"

        txtZenkai.DataField = "IkkatsuZenkai"
        txtNyukin.DataField = "IkkatsuNyukin"
        txtZan.DataField = "IkkatsuZan"
        txtSeikyu.DataField = "IkkatsuSeikyu"
        txtUri.DataField = "IkkatsuUri"
        txtTaxInfo.DataField = "TaxInfo"
        txtUriTax.DataField = "ShohizeiMoney"

        txtPagesGH.DataField = "Pages"
        txtGH_OrderNo.DataField = "OrderNo"

        ' With NewPage set to Before, each new OrderNo and Pages combination starts on a fresh
        ' page.
        GroupHeader1.DataField = "BrakeKey"
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        '2枚目以降
        txtBlcNo.DataField = "BlcNo"
        ' Detail controls take one line item per row from the Sub columns.
        txtNaiyo.DataField = "HINMEI"
        txtSuryo.DataField = "Suryo"
        txtUnit.DataField = "Unit"
        txtPrice.DataField = "PRICE"
        txtMemSeikyu.DataField = "IkkatsuSeikyuMem"
        txtTax.DataField = "Tax"
        txtPages.DataField = "Pages"
        txtMaxPages.DataField = "MaxPages"

        ' The Furikomi lines come from Main columns, so they show the same text on every row of an
        ' order.
        txtFurikomi1.DataField = "Furikomi1"
        txtFurikomi2.DataField = "Furikomi2"
        txtFurikomi3.DataField = "Furikomi3"
        txtFurikomi4.DataField = "Furikomi4"
        txtFurikomi5.DataField = "Furikomi5"

        'まとめ
        txtPagesPF.DataField = "Pages"
        ' The page footer shows the values of the row current when the footer prints.
        txtMaxPagesPF.DataField = "MaxPages"
        txtPF_Notes.DataField = "Notes"

        'グループフッター
        txtTaxInfoGF.DataField = "YobiMemo2"
        ' txtTaxInfoGF is bound to YobiMemo2, the same column as txtYobiMemo2, while txtTaxInfoGF2
        ' shows TaxInfo.
        txtTaxInfoGF2.DataField = "TaxInfo"

        '画面印刷の時はページが変わってもPrivt常にTure
        ReDim PubStrPrintedOrderNo(0)
        ' The ReDim above shrinks PubStrPrintedOrderNo to a single element, and clearing this
        ' value means each run starts with no order number recorded from a previous run.
        ObjStrPrintedOrderNoOld = ""

        ' The line counter starts at zero for each run of the report.
        ObjIntLineCnt = 0

        '印刷処理名をTrans_Tblから取得（車台番号を代用）
        If ObjIntPaperType = 222 Then
            ' Appending a space and then applying RTrim yields the looked-up text without trailing
            ' spaces, and gives an empty string if the call returns Nothing.
            lblBillTorokuNo.Text = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
            lblBillTorokuNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            lblBillTorokuNo.Visible = (True)
            ' Width and left position are in inches, so the label spans from 3.8 to 6.3 inches.
            lblBillTorokuNo.Width = 2.5
            lblBillTorokuNo.Left = 3.8
        Else
            ' For every other paper type, the label is hidden.
            lblBillTorokuNo.Visible = (False)
        End If

    End Sub
    '↑↑↑2014/03/23 ADD END

End Class
