' Prints a report from detail rows joined to order header data, laid out on A4 portrait pages. The
' data comes from an Access temp database file named by PubStrTmpFullName1, opened through Jet OLE
' DB. ReportStart opens the connection in Obj_m_cnn, hands a data reader to the report and
' switches the printer if one is configured. It then binds every control to a query column and
' collects the company-info boxes into ObjRT_JishaJoho. PageHeader_BeforePrint restacks those
' boxes on each page, either from the top or from the bottom. ReportEnd closes the shared
' connection and re-enables the viewer toolbar that ReportStart disabled, so the two must run as a
' pair.
Imports System.Data.OleDb

Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports
Imports System.Drawing.Printing


'****************************************************
'　（見積書　代表者コピーＡ４－３版）
'****************************************************
Partial Public Class RptHANA4WP3
    Inherits DataDynamics.ActiveReports.ActiveReport3


#Region "プリンタコントロール"


    '------------------------------------------------
    '　終了処理（プリンタコントロール）
    '------------------------------------------------
    Private Sub RptHANA4WP3_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        '****************************************************************
        '　終了処理（プリンタコントロール）
        '****************************************************************

        'ADOリソースの解放
        Obj_m_cnn.Close()
        ' The connection is released only here, at report end, because the data reader given to
        ' DataSource in ReportStart needs it open while the report still pulls rows; closing it
        ' sooner would cut off the data.
        Obj_m_cnn.Dispose()

        '[ Viewer1 ] のツールバーを使用可能にもどす 
        frm_Main.Viewer1.Toolbar.Enabled = True

    End Sub

    '------------------------------------------------
    '　初期処理（プリンタコントロール）
    '------------------------------------------------
    Private Sub RptHANA4WP3_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' SqlStr1 is built piece by piece, and each column appended must keep its trailing ", "
        ' except the last, which ends in a space before FROM.
        Dim SqlStr1 As String                            'Sql ステートメント用
        Dim Obj_Ole_Cmd As OleDbCommand                  'ADO Command オブジェクト
        Dim Obj_OleConnectionString As String            'ADO ConnectionString オブジェクト
        Dim OleDr As OleDbDataReader                     'ADO Recordset オブジェクト

        'イメージ種別の設定 
        ObjIntPaperType = PubIntReportType

        '[ Viewer1 ] のツールバーを使用不可にする 
        frm_Main.Viewer1.Toolbar.Enabled = False

        'プリンタ情報取得用 ＳＱＬステートメントの設定 
        SqlStr1 = ""
        SqlStr1 = SqlStr1 & "SELECT "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.OrderNo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.BlcNo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.BlcNoSub, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.MfShohinIdKey, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.Grp1, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.Grp2, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.Grp3, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.Grp4, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.HINMEI, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.PRICE, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.Suryo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.BuhinMoney, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.GijutsuMoney, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.ShohiyoMoney, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.Tax, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.Pages, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPSub.MaxPages, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.TopRight1, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.TopRight2, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CarNameCarKindNm, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.GradeType, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.Katashiki, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.TorokuNo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.ShadaiBango, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.SokoKyori, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.KatashikiRuibetsuNo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.ShonenTorokuGEEMM, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.DateShaken, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.GendokiKatashiki, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.DateToroku, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CustomerCd, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerName, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CustomerKana, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CustomerGroupName, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CustomerStaffName, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerCityCd, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerPostNo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerAddress1, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerAddress2, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerAddress3, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerAddress4, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerAddress5, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerAddress6, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerAddress7, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CutomerTelNoView, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CodeView, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.CustomerCarId, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.Notes, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.StaffName, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.StaffCd, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.BuhinMoneyTotal, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.GijutsuMoneyTotal, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.ShohiyoMoneyTotal, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.KazeiTotal, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.HikazeiTotal, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.ShohizeiMoney, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.TotalMoney, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.Furikomi1, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.Furikomi2, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.Furikomi3, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.Furikomi4, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.Furikomi5, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.TaxInfo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.JishaNm1, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.JishaNm2, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.JishaPostNo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.JishaAdress1, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.JishaAdress2, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.JishaAdress3, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.JishaTelFax, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.UserNmTopInfo, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.YobiMemo1, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.YobiMemoA, "
        SqlStr1 = SqlStr1 & "TmpRptHANA4WPMain.HanbaiKbnNm "
        ' The LEFT JOIN keeps every detail row even when no header row has its OrderNo; the header
        ' columns for such a row come back null, and the bound controls show nothing for them.
        SqlStr1 = SqlStr1 & "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
        ' Rows arrive in OrderNo, BlcNo, BlcNoSub order. Page breaks come from changes in the
        ' Pages value between consecutive rows (see GroupHeader1), so this ordering decides which
        ' rows share a page.
        SqlStr1 = SqlStr1 & "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.BlcNo, TmpRptHANA4WPSub.BlcNoSub;"

        '------------------------------------------------
        '　ＡＤＯ接続 （レコードセット定義）
        '------------------------------------------------

        'ＯＬＥＤＢ接続文字列設定
        Obj_OleConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"

        'ADO （コネクション）生成
        Obj_m_cnn = New OleDbConnection(Obj_OleConnectionString)

        'ADO （コマンド）生成
        Obj_Ole_Cmd = New OleDbCommand(SqlStr1, Obj_m_cnn)

        'ADO （コネクション）オープン
        Obj_m_cnn.Open()

        'レコードセットの生成
        OleDr = Obj_Ole_Cmd.ExecuteReader()
        ' The reader is forward-only: the report reads each row once, in query order, while
        ' Obj_m_cnn stays open until ReportEnd.
        DataSource = OleDr

        '*******************************************************
        '　プリンタコントロール(第２引数)  'True:Dialog表示    '
        '  レポート印刷に際し印刷 Dialog を表示するか否か    '
        '*******************************************************
        P_PrinterGetOfSetting(PubIntReportType.ToString, False)

        ' A switch is attempted only when PubStrUsingPrinter holds a name and the current printer
        ' name read into PubStrDefaultPrinter is non-empty; otherwise printing stays on the
        ' current printer and no message appears.
        If PubStrUsingPrinter <> "" Then
            PubStrDefaultPrinter = P_PrinterGetUsing()
            If PubStrDefaultPrinter <> "" Then
                If Not P_PrinterSetUsing(PubStrUsingPrinter) Then
                    Call S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                                  "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                                  "通常使うプリンタで処理を継続します。", "S", 1)
                    ' After a failed switch the configured name is cleared, so the report carries
                    ' on with the current printer, as the message tells the user.
                    PubStrUsingPrinter = ""
                End If
            End If
        End If


        '------------------------------------------------
        'ページ物理規定①（用紙サイズ・印刷向き・余白）
        '------------------------------------------------

        '用紙サイズ A4 をセット
        PageSettings.PaperKind = Printing.PaperKind.A4

        '印刷向き( Portrait:縦  Landscape:横 )
        PageSettings.Orientation = PageOrientation.Portrait

        '余白(上)
        PageSettings.Margins.Top = ObjCnDblOneMillimeter * PubDblTopMargine

        '余白(左)
        PageSettings.Margins.Left = ObjCnDblOneMillimeter * PubDblLeftMargine

        '余白(下)
        PageSettings.Margins.Bottom = 0.3937

        '余白(右)
        PageSettings.Margins.Right = 0.19685

        '------------------------------------------------
        'フィールドセット
        '------------------------------------------------
        Me.txtOrderNo.DataField = "OrderNo"
        ' Each DataField must match a column name in SqlStr1 exactly; a misspelled name leaves
        ' that control blank rather than raising an error.
        Me.txtTopRight1.DataField = "TopRight1"
        Me.txtTopRight2.DataField = "TopRight2"

        ' Vehicle details from the header table repeat on every detail row of an order, so these
        ' controls show the same values on each page of that order.
        Me.txtCarNameCarKindNm.DataField = "CarNameCarKindNm"
        Me.txtShadaiBango.DataField = "ShadaiBango"
        Me.txtSokoKyori.DataField = "SokoKyori"
        Me.txtKatashikiRuibetsuNo.DataField = "KatashikiRuibetsuNo"
        Me.txtShonenTorokuGEEMM.DataField = "ShonenTorokuGEEMM"
        Me.txtDateShaken.DataField = "DateShaken"
        Me.txtGendokiKatashiki.DataField = "GendokiKatashiki"
        Me.txtDateToroku.DataField = "DateToroku"
        Me.txtTorokuNo.DataField = "TorokuNo"

        Me.txtCustomerCd.DataField = "CustomerCd"
        ' Column names such as CutomerName and JishaAdress1 are used as spelled in the temp
        ' tables; correcting the spelling here alone would break the binding.
        Me.txtCutomerName.DataField = "CutomerName"
        Me.txtCustomerGroupName.DataField = "CustomerGroupName"
        Me.txtCustomerStaffName.DataField = "CustomerStaffName"
        Me.txtCutomerPostNo.DataField = "CutomerPostNo"
        Me.txtCutomerAddress1.DataField = "CutomerAddress1"
        Me.txtCutomerAddress2.DataField = "CutomerAddress2"
        Me.txtCutomerAddress3.DataField = "CutomerAddress3"
        Me.txtCutomerAddress4.DataField = "CutomerAddress4"
        Me.txtCutomerAddress5.DataField = "CutomerAddress5"
        Me.txtCutomerAddress6.DataField = "CutomerAddress6"
        Me.txtCutomerAddress7.DataField = "CutomerAddress7"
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

        ' The same Pages and MaxPages columns feed separate page-header, group-header, detail and
        ' page-footer controls, so each section can show the page numbers.
        Me.txtPagesPH.DataField = "Pages"
        Me.txtMaxPagesPH.DataField = "MaxPages"

        Me.txtPagesGH.DataField = "Pages"

        ' Grouping on Pages with NewPage.Before starts a new printed page whenever the Pages value
        ' changes. For example, rows with Pages 1, 1, 2 print two detail lines on the first page
        ' and one on the second.
        Me.GroupHeader1.DataField = "Pages"
        Me.GroupHeader1.NewPage = NewPage.Before

        Me.txtNaiyo.DataField = "HINMEI"
        Me.txtSuryo.DataField = "Suryo"
        Me.txtPrice.DataField = "PRICE"
        ' The line amount column shows the ShohiyoMoney value of each detail row.
        Me.txtLineTotalMoney.DataField = "ShohiyoMoney"
        Me.txtTax.DataField = "Tax"
        Me.txtPages.DataField = "Pages"
        Me.txtMaxPages.DataField = "MaxPages"
        '-------------------------------------------------
        '　フィールドセット 
        '-------------------------------------------------

        Me.txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"
        ' The totals come from the header table, so they repeat on every row of an order rather
        ' than being summed by the report.
        Me.txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"
        Me.txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"
        Me.txtKazeiTotal.DataField = "KazeiTotal"
        Me.txtHikazeiTotal.DataField = "HikazeiTotal"
        Me.txtShohizeiMoney.DataField = "ShohizeiMoney"
        Me.txtTotalMoney.DataField = "TotalMoney"


        ' The five Furikomi lines and TaxInfo are bound straight from header columns, with no
        ' formatting applied here.
        Me.txtFurikomi1.DataField = "Furikomi1"
        Me.txtFurikomi2.DataField = "Furikomi2"
        Me.txtFurikomi3.DataField = "Furikomi3"
        Me.txtFurikomi4.DataField = "Furikomi4"
        Me.txtFurikomi5.DataField = "Furikomi5"
        Me.txtTaxInfo.DataField = "TaxInfo"

        '-------------------------------------------------
        '合計・振込案内
        Me.txtPagesPF.DataField = "Pages"
        ' Page footer counters use the same Pages and MaxPages columns as the header, so both show
        ' the same numbers for a page.
        Me.txtMaxPagesPF.DataField = "MaxPages"

        '-------------------------------------------------
        Me.txtYobiMemo1.DataField = "YobiMemo1"
        ' YobiMemo1, YobiMemoA and Notes are bound like the other header fields, with no layout
        ' adjustment.
        Me.txtYobiMemoA.DataField = "YobiMemoA"
        Me.txtNotes.DataField = "Notes"

        '自社情報開始行設定
        ObjIntCntJishaLine = 8

        '行政書士の場合
        ReDim ObjRT_JishaJoho(ObjIntCntJishaLine)
        ' ObjIntCntJishaLine is the upper bound, so ReDim gives nine slots, 0 to 8. Their index
        ' order is the vertical stacking order used in PageHeader_BeforePrint. There, index 3 gets
        ' an extra 1.5 mm gap, and indexes 7 (tel/fax) and 8 (staff name) may share one line.
        ObjRT_JishaJoho(0) = Me.RtbUserNmTopInfo
        ObjRT_JishaJoho(1) = Me.RtbUserName1
        ObjRT_JishaJoho(2) = Me.RtbUserName2
        ObjRT_JishaJoho(3) = Me.RtbUserAdress1
        ObjRT_JishaJoho(4) = Me.RtbUserAdress2
        ObjRT_JishaJoho(5) = Me.RtbUserAdress3
        ObjRT_JishaJoho(6) = Me.RtbUserAdress4
        ObjRT_JishaJoho(7) = Me.RtbUserTelFax
        ObjRT_JishaJoho(8) = Me.RtbStaffNm

        'ＢＩＬＬ公証の場合
        If ObjIntPaperType = 21 Or _
            ObjIntPaperType = 22 Or _
            ObjIntPaperType = 23 Then
            ' For paper types 21, 22 and 23 the label takes the looked-up text. Appending a space
            ' before RTrim turns a Nothing result into "" instead of failing, and any trailing
            ' blanks are removed. For every other type the text is emptied, which also makes
            ' PageHeader_BeforePrint skip positioning the label.
            Me.lblBillTorokuNo.Text = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
            Me.lblBillTorokuNo.Alignment = TextAlignment.Left
            Me.lblBillTorokuNo.Visible = True
        Else
            Me.lblBillTorokuNo.Text = ""
            Me.lblBillTorokuNo.Visible = False
        End If

        If PubBlnPrjSelectRptHHkBtnOutPutCode Then
            ' The detail heading text depends on PubBlnPrjSelectRptHHkBtnOutPutCode; when it is
            ' true, the heading also shows "(CODE)".
            Me.lblMeisai.Text = "(CODE)   ・   内  訳"
        Else
            Me.lblMeisai.Text = "内　　  訳"
        End If

    End Sub

    '------------------------------------------------
    '　ヘッダー部（プリンタコントロール）
    '------------------------------------------------
    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint

        ' ObjTopEtc is the running vertical position used to stack the company-info boxes; ObjI
        ' walks ObjRT_JishaJoho.
        Dim ObjTopEtc As Double
        Dim ObjI As Integer

        '自社連絡先情報の位置を調整

        If RtbCustomerTelEtc.Visible Then
            ' The visible customer tel box sits so that its bottom is 1 mm above LineTop. When the
            ' box is hidden, its Top is set to 1 mm above LineTop, so it takes no height and the
            ' bottom-up stacking below anchors just above the line.
            Me.RtbCustomerTelEtc.Top = LineTop.Top - Me.RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter

            If Trim(Me.lblBillTorokuNo.Text & "") <> "" Then
                ' The label's vertical position depends on the tel box height in both branches.
                ' Only its horizontal placement and alignment differ: centered at Left 5 when the
                ' box shows, left-aligned at Left 3.8 when it is hidden.
                Me.lblBillTorokuNo.Top = LineTop.Top - Me.RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter
                Me.lblBillTorokuNo.Left = 5
                Me.lblBillTorokuNo.Alignment = TextAlignment.Center
            End If
        Else
            Me.RtbCustomerTelEtc.Top = LineTop.Top - ObjCnDblOneMillimeter

            If Trim(Me.lblBillTorokuNo.Text & "") <> "" Then
                Me.lblBillTorokuNo.Top = LineTop.Top - Me.RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter
                Me.lblBillTorokuNo.Left = 3.8
                Me.lblBillTorokuNo.Alignment = TextAlignment.Left
            End If
        End If

        '------------------------------------------------
        '　自社情報部
        '------------------------------------------------

        If PubIntStartPositionKbn = 1 Then
            ' 自社情報を上に詰める
            ObjTopEtc = PubDblStrrtPositonMM * ObjCnDblOneMillimeter

            ' Top-down stacking starts PubDblStrrtPositonMM millimetres down and places each
            ' visible box at the running position, then advances by its height; hidden boxes take
            ' no space. Example: start 10 mm with boxes 0 to 2 each 5 mm tall gives tops of 10, 15
            ' and 20 mm, and box 3 then goes at 25 + 1.5 = 26.5 mm.
            For ObjI = 0 To ObjIntCntJishaLine
                If ObjRT_JishaJoho(ObjI).Visible Then
                    Select Case ObjI
                            '-----------------------------------------------------------------
                        Case 8
                            ' When tel/fax is visible, the staff name is placed on the same line
                            ' as tel/fax instead of below it. The running position still advances
                            ' afterwards, but nothing is placed after index 8.
                            If RtbUserTelFax.Visible Then
                                RtbStaffNm.Top = RtbUserTelFax.Top
                            Else
                                ObjRT_JishaJoho(ObjI).Top = ObjTopEtc
                            End If
                            '-----------------------------------------------------------------
                        Case 3
                            ObjTopEtc = ObjTopEtc + ObjCnDblOneMillimeter * 1.5
                            ObjRT_JishaJoho(ObjI).Top = ObjTopEtc
                            '-----------------------------------------------------------------
                        Case Else
                            ObjRT_JishaJoho(ObjI).Top = ObjTopEtc
                    End Select

                    ObjTopEtc = ObjTopEtc + ObjRT_JishaJoho(ObjI).Height + 0
                End If

            Next
        Else
            ' 自社情報を下に詰める
            ObjTopEtc = RtbCustomerTelEtc.Top - PubDblStrrtPositonMM * ObjCnDblOneMillimeter

            ' Bottom-up stacking starts PubDblStrrtPositonMM millimetres above the customer tel
            ' box and walks from index 8 down to 0. It subtracts each visible box's height before
            ' placing it, so each box's bottom touches the top of the box placed before it.
            For ObjI = ObjIntCntJishaLine To 0 Step -1
                If ObjRT_JishaJoho(ObjI).Visible Then
                    Select Case ObjI
                        '-----------------------------------------------------------------
                        Case 7
                            ' When the staff name is visible, tel/fax takes the staff name's Top
                            ' and the running position is left unchanged, so both share the lowest
                            ' line.
                            If RtbStaffNm.Visible Then
                                RtbUserTelFax.Top = RtbStaffNm.Top
                            Else
                                ObjTopEtc = ObjTopEtc - ObjRT_JishaJoho(ObjI).Height - 0
                                ObjRT_JishaJoho(ObjI).Top = ObjTopEtc
                            End If
                            '-----------------------------------------------------------------
                        Case Else
                            ObjTopEtc = ObjTopEtc - ObjRT_JishaJoho(ObjI).Height - 0
                            ObjRT_JishaJoho(ObjI).Top = ObjTopEtc
                    End Select

                    ' The 1.5 mm gap is taken after placing index 3, so it falls between boxes 2
                    ' and 3, the same place the top-down branch puts it.
                    If ObjI = 3 Then
                        ObjTopEtc = ObjTopEtc - ObjCnDblOneMillimeter * 1.5
                    End If
                End If

            Next
        End If
    End Sub

#End Region

End Class
