' Builds an invoice report from a temporary Jet database and lays out its company-information
' block. ReportStart opens a connection and stores it in the shared field Obj_m_cnn. It hands an
' open data reader to the report as its DataSource, binds each control to a column alias from the
' query, sets the printer, paper and margins, and fills ObjRT_JishaJoho with the nine
' company-information boxes. PageHeader_BeforePrint reads that array and ObjIntCntJishaLine on
' every page to stack the boxes, so it depends on ReportStart having run first. ReportEnd closes
' and disposes the connection the reader was using and re-enables the viewer toolbar that
' ReportStart disabled.
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports

Partial Public Class InvoiceReport3
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Runs once rendering is finished; the data reader was the DataSource throughout, so the
    ''' connection must stay open until this point and is released only here.
    ''' </summary>
    Private Sub InvoiceReport3_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        '閉じる
        Obj_m_cnn.Close()
        'オブジェクト解放
        Obj_m_cnn.Dispose()

        ' Undoes the toolbar lock set at the start of ReportStart, so the user can print or export
        ' only after all pages exist.
        frm_Main.Viewer1.Toolbar.Enabled = True
    End Sub

    ''' <summary>
    ''' Prepares everything the report engine needs before the first record is read: query,
    ''' connection, printer, page layout, field bindings and the company-information box array.
    ''' </summary>
    Private Sub InvoiceReport3_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim Sql As String
        Dim ObjOleDbCommand As OleDb.OleDbCommand
        Dim ObjStrCnt As String
        Dim ObjReader As OleDb.OleDbDataReader

        ' Kept in ObjIntPaperType so the check at the end of this method can decide whether the
        ' registration-number label appears (type 202 only).
        ObjIntPaperType = PubIntReportType

        ' Disabled while pages are still being generated; ReportEnd turns it back on.
        frm_Main.Viewer1.Toolbar.Enabled = False    '' フォーム初期表示時にツールバー無効

        ' Each result row is one detail line from TmpRptHANA4WPSub, carrying the header columns of
        ' its order from TmpRptHANA4WPMain through the join on OrderNo.
        Sql = "SELECT "
        Sql = Sql & "TmpRptHANA4WPSub.OrderNo, "
        Sql = Sql & "TmpRptHANA4WPSub.BlcNo, "
        Sql = Sql & "TmpRptHANA4WPSub.BlcNoSub, "
        Sql = Sql & "TmpRptHANA4WPSub.MfShohinIdKey, "
        Sql = Sql & "TmpRptHANA4WPSub.Grp1, "
        Sql = Sql & "TmpRptHANA4WPSub.Grp2, "
        Sql = Sql & "TmpRptHANA4WPSub.Grp3, "
        Sql = Sql & "TmpRptHANA4WPSub.Grp4, "
        Sql = Sql & "TmpRptHANA4WPSub.HINMEI, "
        Sql = Sql & "TmpRptHANA4WPSub.PRICE, "
        Sql = Sql & "TmpRptHANA4WPSub.Suryo, "
        Sql = Sql & "TmpRptHANA4WPSub.Unit, "
        ' Merged into the single column SuryoUnit with Jet's + operator, which yields Null when
        ' either side is Null, so such a row shows an empty quantity box.
        Sql = Sql & "TmpRptHANA4WPSub.Suryo + TmpRptHANA4WPSub.Unit as SuryoUnit, "
        Sql = Sql & "TmpRptHANA4WPSub.BuhinMoney, "
        Sql = Sql & "TmpRptHANA4WPSub.GijutsuMoney, "
        Sql = Sql & "TmpRptHANA4WPSub.ShohiyoMoney, "
        Sql = Sql & "TmpRptHANA4WPSub.IkkatsuKazeiMoney, "
        Sql = Sql & "TmpRptHANA4WPSub.IkkatsuNebiki, "
        Sql = Sql & "TmpRptHANA4WPSub.IkkatsuHiKazeiMoney, "
        Sql = Sql & "TmpRptHANA4WPSub.IkkatsuKazeiTax, "
        Sql = Sql & "TmpRptHANA4WPSub.IkkatsuTaxKbn, "
        Sql = Sql & "TmpRptHANA4WPSub.IkkatsuTaxRitsu, "
        Sql = Sql & "TmpRptHANA4WPSub.IkkatsuSeikyuMem, "
        Sql = Sql & "TmpRptHANA4WPSub.IkkatsuNyukinMem, "
        Sql = Sql & "TmpRptHANA4WPSub.DateSaled, "
        Sql = Sql & "TmpRptHANA4WPSub.Tax, "
        Sql = Sql & "TmpRptHANA4WPSub.Pages, "
        Sql = Sql & "TmpRptHANA4WPSub.MaxPages, "
        ' BrakeKey is the value GroupHeader1 groups on, tying page breaks to the stored OrderNo
        ' and Pages columns rather than to the report's own page count.
        Sql = Sql & "TmpRptHANA4WPSub.OrderNo + TmpRptHANA4WPSub.Pages as BrakeKey, "
        '
        Sql = Sql & "TmpRptHANA4WPMain.TopRight1, "
        Sql = Sql & "TmpRptHANA4WPMain.TopRight2, "
        Sql = Sql & "TmpRptHANA4WPMain.CarNameCarKindNm, "
        Sql = Sql & "TmpRptHANA4WPMain.GradeType, "
        Sql = Sql & "TmpRptHANA4WPMain.Katashiki, "
        Sql = Sql & "TmpRptHANA4WPMain.TorokuNo, "
        Sql = Sql & "TmpRptHANA4WPMain.ShadaiBango, "
        Sql = Sql & "TmpRptHANA4WPMain.SokoKyori, "
        Sql = Sql & "TmpRptHANA4WPMain.KatashikiRuibetsuNo, "
        Sql = Sql & "TmpRptHANA4WPMain.ShonenTorokuGEEMM, "
        Sql = Sql & "TmpRptHANA4WPMain.DateShaken, "
        Sql = Sql & "TmpRptHANA4WPMain.GendokiKatashiki, "
        Sql = Sql & "TmpRptHANA4WPMain.DateToroku, "
        Sql = Sql & "TmpRptHANA4WPMain.CustomerCd, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerName, "
        Sql = Sql & "TmpRptHANA4WPMain.CustomerKana, "
        Sql = Sql & "TmpRptHANA4WPMain.CustomerGroupName, "
        Sql = Sql & "TmpRptHANA4WPMain.CustomerStaffName, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerCityCd, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerPostNo, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerAddress1, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerAddress2, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerAddress3, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerAddress4, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerAddress5, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerAddress6, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerAddress7, "
        Sql = Sql & "TmpRptHANA4WPMain.CutomerTelNoView, "
        Sql = Sql & "TmpRptHANA4WPMain.CodeView, "
        Sql = Sql & "TmpRptHANA4WPMain.CustomerCarId, "
        Sql = Sql & "TmpRptHANA4WPMain.Notes, "
        Sql = Sql & "TmpRptHANA4WPMain.StaffName, "
        Sql = Sql & "TmpRptHANA4WPMain.StaffCd, "
        Sql = Sql & "TmpRptHANA4WPMain.BuhinMoneyTotal, "
        Sql = Sql & "TmpRptHANA4WPMain.GijutsuMoneyTotal, "
        Sql = Sql & "TmpRptHANA4WPMain.ShohiyoMoneyTotal, "
        Sql = Sql & "TmpRptHANA4WPMain.KazeiTotal, "
        Sql = Sql & "TmpRptHANA4WPMain.HikazeiTotal, "
        Sql = Sql & "TmpRptHANA4WPMain.ShohizeiMoney, "
        Sql = Sql & "TmpRptHANA4WPMain.TotalMoney, "
        Sql = Sql & "TmpRptHANA4WPMain.Furikomi1, "
        Sql = Sql & "TmpRptHANA4WPMain.Furikomi2, "
        Sql = Sql & "TmpRptHANA4WPMain.Furikomi3, "
        Sql = Sql & "TmpRptHANA4WPMain.Furikomi4, "
        Sql = Sql & "TmpRptHANA4WPMain.Furikomi5, "
        Sql = Sql & "TmpRptHANA4WPMain.TaxInfo, "
        Sql = Sql & "TmpRptHANA4WPMain.JishaNm1, "
        Sql = Sql & "TmpRptHANA4WPMain.JishaNm2, "
        Sql = Sql & "TmpRptHANA4WPMain.JishaPostNo, "
        Sql = Sql & "TmpRptHANA4WPMain.JishaAdress1, "
        Sql = Sql & "TmpRptHANA4WPMain.JishaAdress2, "
        Sql = Sql & "TmpRptHANA4WPMain.JishaAdress3, "
        Sql = Sql & "TmpRptHANA4WPMain.JishaTelFax, "
        Sql = Sql & "TmpRptHANA4WPMain.UserNmTopInfo, "
        Sql = Sql & "TmpRptHANA4WPMain.HanbaiKbnNm, "
        Sql = Sql & "TmpRptHANA4WPMain.IkkatsuZenkai, "
        Sql = Sql & "TmpRptHANA4WPMain.IkkatsuNyukin, "
        Sql = Sql & "TmpRptHANA4WPMain.IkkatsuZan, "
        Sql = Sql & "TmpRptHANA4WPMain.IkkatsuUri, "
        Sql = Sql & "TmpRptHANA4WPMain.IkkatsuSeikyu, "
        Sql = Sql & "TmpRptHANA4WPMain.YobiMemo0, "
        Sql = Sql & "TmpRptHANA4WPMain.YobiMemo1, "
        Sql = Sql & "TmpRptHANA4WPMain.YobiMemo2, "
        Sql = Sql & "TmpRptHANA4WPMain.YobiMemo3 "
        '
        Sql = Sql & "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
        '
        Sql = Sql & "WHERE(IkkatsuSeikyu <> 0) or (IkkatsuNyukin <> 0) or (IkkatsuUri <> 0) or (IkkatsuZan <> 0) "
        ' The WHERE keeps rows where any of the four lump-sum amounts is nonzero; with the LEFT
        ' JOIN, a detail row without a matching header has Null there, no comparison is true, and
        ' the row drops out. Sorting by order, page and block keeps rows with the same BrakeKey
        ' next to each other, which the grouping needs.
        Sql = Sql & "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.Pages, TmpRptHANA4WPSub.BlcNo;"
        ''
        ObjStrCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"
        ' Stored in the field, not a local, because ReportEnd must close the same connection after
        ' the report has finished reading from it.
        Obj_m_cnn = New OleDb.OleDbConnection(ObjStrCnt)
        ObjOleDbCommand = New OleDb.OleDbCommand(Sql, Obj_m_cnn)
        Obj_m_cnn.Open()
        ' The forward-only reader is consumed row by row by the report engine; it is not read
        ' here.
        ObjReader = ObjOleDbCommand.ExecuteReader()
        '' データソース設定
        Me.DataSource = ObjReader

        '用紙設定
        MjComPrinter.P_PrinterGetOfSetting(PubIntReportType.ToString, False)

        ' AndAlso short-circuits, so P_PrinterSetUsing is attempted only when the chosen printer
        ' differs from a known default; a False result means the switch failed.
        If PubStrUsingPrinter <> PubStrDefaultPrinter AndAlso
            PubStrDefaultPrinter <> "" AndAlso P_PrinterSetUsing(PubStrUsingPrinter) = False Then

            S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                        "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                        "通常使うプリンタで処理を継続します。", "S", 1)
            ' Clearing the chosen printer name matches the message: output continues on the
            ' default printer.
            PubStrUsingPrinter = ""
        End If

        ' Margins are in units of ObjCnDblOneMillimeter: top and left come from the settings, e.g.
        ' PubDblTopMargine = 15 gives 15 × ObjCnDblOneMillimeter, while bottom and right are fixed
        ' at 10 and 5 millimetres.
        PageSettings.PaperKind = Printing.PaperKind.A4
        PageSettings.Orientation = PageOrientation.Portrait
        PageSettings.Margins.Top = ObjCnDblOneMillimeter * PubDblTopMargine
        PageSettings.Margins.Left = ObjCnDblOneMillimeter * PubDblLeftMargine
        PageSettings.Margins.Bottom = ObjCnDblOneMillimeter * 10 ' 10ミリ 
        PageSettings.Margins.Right = ObjCnDblOneMillimeter * 5 ' 5ミリ 
        '
        '
        txtYobiMemo0.DataField = "YobiMemo0"
        ' Each DataField must match a column name or alias in the SELECT above; renaming a column
        ' there means changing the matching binding here.
        txtYobiMemo1.DataField = "YobiMemo1"
        txtYobiMemo2.DataField = "YobiMemo2"
        txtYobiMemo3.DataField = "YobiMemo3"
        txtOrderNo.DataField = "OrderNo"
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
        txtCutomerAddress4.DataField = "CutomerAddress4"
        txtCutomerAddress5.DataField = "CutomerAddress5"
        txtCutomerAddress6.DataField = "CutomerAddress6"
        txtCutomerAddress7.DataField = "CutomerAddress7"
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
        ' Page numbers are shown from the Pages and MaxPages columns in the page header, group
        ' header, detail and group footer, so numbering follows the data, not the engine's page
        ' counter.
        txtPagesPH.DataField = "Pages"
        txtMaxPagesPH.DataField = "MaxPages"
        txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"
        txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"
        txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"
        txtZenkai.DataField = "IkkatsuZenkai"
        txtNyukin.DataField = "IkkatsuNyukin"
        txtZan.DataField = "IkkatsuZan"
        ' Shows IkkatsuSeikyu, one of the four amounts the WHERE clause tests, so every printed
        ' row has a billed, paid, sales or balance amount that is not zero.
        BilledAmountBox.DataField = "IkkatsuSeikyu"
        txtUri.DataField = "IkkatsuUri"
        txtTaxInfo.DataField = "TaxInfo"

        txtUriTax.DataField = "ShohizeiMoney"

        'グループヘッダエリア
        txtPagesGH.DataField = "Pages"
        txtGH_OrderNo.DataField = "OrderNo"
        '
        GroupHeader1.DataField = "BrakeKey"
        ' With BrakeKey as the group field, each distinct order-and-page value starts on a fresh
        ' sheet, so the Pages column decides where sheets break.
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before    ' On Each Group
        '

        '明細エリア
        BalanceNumberBox.DataField = "BlcNo"
        ' Detail rows print in BlcNo order within each page because of the ORDER BY.
        txtNaiyo.DataField = "HINMEI"
        txtSuryo.DataField = "SuryoUnit"
        txtPrice.DataField = "PRICE"
        txtMemSeikyu.DataField = "IkkatsuSeikyuMem"
        txtTax.DataField = "Tax"
        txtPages.DataField = "Pages"
        txtMaxPages.DataField = "MaxPages"

        ''グループフッタエリア
        txtFurikomi1.DataField = "Furikomi1"
        txtFurikomi2.DataField = "Furikomi2"
        txtFurikomi3.DataField = "Furikomi3"
        txtFurikomi4.DataField = "Furikomi4"
        txtFurikomi5.DataField = "Furikomi5"
        txtPagesPF.DataField = "Pages"
        txtMaxPagesPF.DataField = "MaxPages"

        '
        'フッタエリア
        txtPF_Notes.DataField = "Notes"
        '
        txtTaxInfoGF.DataField = "YobiMemo2"
        ' The two group-footer boxes read different columns: the first shows YobiMemo2, the second
        ' TaxInfo.
        txtTaxInfoGF2.DataField = "TaxInfo"
        '
        ReDim PubStrPrintedOrderNo(0)             '' 出力済みオーダーＮｏ(ワーク)
        ObjStrPrintedOrderNoOld = ""
        ' ''ページ制御
        ObjIntLineCnt = 0
        '
        ObjIntCntJishaLine = 8
        ' ReDim with upper bound 8 gives nine slots. Their index order (top info, two name lines,
        ' four address lines, tel/fax, staff) is the stacking order used in
        ' PageHeader_BeforePrint, which treats indexes 3, 7 and 8 specially.
        ReDim ObjRT_JishaJoho(ObjIntCntJishaLine) '' 自社情報
        ObjRT_JishaJoho(0) = RtbUserNmTopInfo
        ObjRT_JishaJoho(1) = RtbUserName1
        ObjRT_JishaJoho(2) = RtbUserName2
        ObjRT_JishaJoho(3) = RtbUserAdress1
        ObjRT_JishaJoho(4) = RtbUserAdress2
        ObjRT_JishaJoho(5) = RtbUserAdress3
        ObjRT_JishaJoho(6) = RtbUserAdress4
        ObjRT_JishaJoho(7) = RtbUserTelFax
        ObjRT_JishaJoho(8) = RtbStaffNm
        Dim ObjIntIdx As Integer
        ' Only indexes 0 to 7 are widened; the staff box at index 8 keeps its designed left and
        ' width. Each box runs from 3.8 to the printable width, e.g. PrintWidth 7.5 gives width
        ' 3.7.
        For ObjIntIdx = 0 To 7
            ObjRT_JishaJoho(ObjIntIdx).Left = 3.8
            ObjRT_JishaJoho(ObjIntIdx).Width = PrintWidth - ObjRT_JishaJoho(ObjIntIdx).Left
        Next

        ' Only paper type 202 shows the registration-number label, in the same left column (3.8)
        ' as the company block. Appending a space and then RTrim turns a Nothing lookup result
        ' into an empty string and strips trailing blanks.
        If ObjIntPaperType = 202 Then
            lblBillTorokuNo.Text = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
            lblBillTorokuNo.Alignment = TextAlignment.Left
            lblBillTorokuNo.Visible = True
            lblBillTorokuNo.Width = 2.5
            lblBillTorokuNo.Left = 3.8
        Else
            lblBillTorokuNo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the vertical positions of the company boxes before every page header prints.
    ''' Hidden boxes take no space, so the block closes up around missing lines. Nothing moves when
    ''' the company name is printed as an image.
    ''' </summary>
    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint
        '-----------------------------------------
        '自社名印刷でイメージ貼付の場合 何もしない
        '-----------------------------------------
        If PubBlnJishaNmPrintPicture = True Then
            Exit Sub
        End If
        '
        Dim ObjDecTemp As Double
        Dim ObjIntIdx As Integer
        '自社情報
        If PubIntStartPositionKbn = 1 Then      ' 固定
            '開始位置指定（オフセット値）
            ObjDecTemp = PubDblStrrtPositonMM * ObjCnDblOneMillimeter
            For ObjIntIdx = 0 To ObjIntCntJishaLine
                If ObjRT_JishaJoho(ObjIntIdx).Visible Then
                    Select Case ObjIntIdx
                        ' The staff box shares the tel/fax row when that row is visible, instead
                        ' of going below it.
                        Case 8
                            If RtbUserTelFax.Visible Then
                                RtbStaffNm.Top = RtbUserTelFax.Top
                            Else
                                ObjRT_JishaJoho(ObjIntIdx).Top = ObjDecTemp
                            End If
                        Case 3
                            ObjDecTemp = ObjDecTemp + 0.059055
                            ObjRT_JishaJoho(ObjIntIdx).Top = ObjDecTemp
                        Case 7
                            ObjRT_JishaJoho(ObjIntIdx).Top = ObjDecTemp
                        Case Else
                            ObjRT_JishaJoho(ObjIntIdx).Top = ObjDecTemp
                    End Select
                    ObjDecTemp = ObjDecTemp + ObjRT_JishaJoho(ObjIntIdx).Height + 0
                End If
            Next
        Else
            ' Bottom-up mode starts the configured offset above lblTotalMoneyInfo and walks 8 down
            ' to 0, so each box's bottom edge sits at the running position. Example with start 3.0
            ' and heights 0.2: box 8 top 2.8, box 6 2.6, box 3 2.0, then the gap lifts box 2 to
            ' 1.740945.
            ObjDecTemp = (lblTotalMoneyInfo.Top - (PubDblStrrtPositonMM * ObjCnDblOneMillimeter))
            For ObjIntIdx = ObjIntCntJishaLine To 0 Step -1
                If ObjRT_JishaJoho(ObjIntIdx).Visible Then
                    Select Case ObjIntIdx
                        Case 7
                            ' When the staff box is shown, tel/fax takes the same top as the staff
                            ' box and consumes no extra height, mirroring case 8 in fixed mode.
                            If RtbStaffNm.Visible Then  ' 有り
                                RtbUserTelFax.Top = RtbStaffNm.Top
                            Else
                                ObjDecTemp = ObjDecTemp - ObjRT_JishaJoho(ObjIntIdx).Height - 0
                                ObjRT_JishaJoho(ObjIntIdx).Top = ObjDecTemp
                            End If
                        Case Else
                            ObjDecTemp = ObjDecTemp - ObjRT_JishaJoho(ObjIntIdx).Height - 0
                            ObjRT_JishaJoho(ObjIntIdx).Top = ObjDecTemp
                    End Select
                    Select Case ObjIntIdx
                        Case 3
                            ' The gap is subtracted after placing box 3, so it sits between the
                            ' address lines and the name lines above them, the same place fixed
                            ' mode adds it.
                            ObjDecTemp = ObjDecTemp - 0.059055
                    End Select
                End If
            Next
        End If
    End Sub
End Class
