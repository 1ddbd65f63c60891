' Lays out a paged A4 portrait document in ActiveReports. At report start it reads joined detail
' and header rows from a temporary Jet database, binds them to the report's controls, switches to
' a configured printer and sets the margins. Each detail row carries its header columns through a
' left join on OrderNo, and a group on the Pages column starts a new page whenever that stored
' value changes. Before each page header prints, a second handler moves a customer contact box and
' a label above a fixed line. It then stacks the visible rows of a nine-slot company information
' block, either downward from a configured offset or upward from that contact box. The start
' handler must run first, because it fills the slot array and the row count that the header
' handler walks.
Imports System.Drawing.Printing

Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3


    'Leftの開始位置・Topの開始位置のミリセット用（0・859とかのセット用

#Region "レポートスタート"

    ''' <summary>
    ''' Runs once before any section is processed. The data source must be assigned here, before
    ''' records are read, and the slot array must be filled before the first page header fires.
    ''' </summary>
    Private Sub RptHANA4WP2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ObjIntPaperType = ComMjVariable.PubIntReportType       ' 帳票種別(用紙種別)
        My.Forms.frm_Main.Viewer1.Toolbar.Enabled = False

        ' ** ** 2015/01/04 Ver8.2 ** ** START
        Dim Strsql As String
        Dim cmdSel As OleDb.OleDbCommand
        Dim dtrSel As OleDb.OleDbDataReader
        Dim strDBNm As String

        ' Ver8.2 項目追加
        Strsql = "SELECT "
        Strsql = Strsql & "TmpRptHANA4WPSub.OrderNo, "
        Strsql = Strsql & "TmpRptHANA4WPSub.BlcNo, "
        Strsql = Strsql & "TmpRptHANA4WPSub.BlcNoSub, "
        Strsql = Strsql & "TmpRptHANA4WPSub.MfShohinIdKey, "
        Strsql = Strsql & "TmpRptHANA4WPSub.Grp1, "
        Strsql = Strsql & "TmpRptHANA4WPSub.Grp2, "
        Strsql = Strsql & "TmpRptHANA4WPSub.Grp3, "
        Strsql = Strsql & "TmpRptHANA4WPSub.Grp4, "
        Strsql = Strsql & "TmpRptHANA4WPSub.HINMEI, "
        Strsql = Strsql & "TmpRptHANA4WPSub.PRICE, "
        Strsql = Strsql & "TmpRptHANA4WPSub.Suryo, "
        Strsql = Strsql & "TmpRptHANA4WPSub.BuhinMoney, "
        Strsql = Strsql & "TmpRptHANA4WPSub.GijutsuMoney, "
        Strsql = Strsql & "TmpRptHANA4WPSub.ShohiyoMoney, "
        Strsql = Strsql & "TmpRptHANA4WPSub.Tax, "
        Strsql = Strsql & "TmpRptHANA4WPSub.Pages, "
        Strsql = Strsql & "TmpRptHANA4WPSub.MaxPages, "
        Strsql = Strsql & "TmpRptHANA4WPMain.TopRight1, "
        Strsql = Strsql & "TmpRptHANA4WPMain.TopRight2, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CarNameCarKindNm, "
        Strsql = Strsql & "TmpRptHANA4WPMain.GradeType, "
        Strsql = Strsql & "TmpRptHANA4WPMain.Katashiki, "
        Strsql = Strsql & "TmpRptHANA4WPMain.TorokuNo, "
        Strsql = Strsql & "TmpRptHANA4WPMain.ShadaiBango, "
        Strsql = Strsql & "TmpRptHANA4WPMain.SokoKyori, "
        Strsql = Strsql & "TmpRptHANA4WPMain.KatashikiRuibetsuNo, "
        Strsql = Strsql & "TmpRptHANA4WPMain.ShonenTorokuGEEMM, "
        Strsql = Strsql & "TmpRptHANA4WPMain.DateShaken, "
        Strsql = Strsql & "TmpRptHANA4WPMain.GendokiKatashiki, "
        Strsql = Strsql & "TmpRptHANA4WPMain.DateToroku, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CustomerCd, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerName, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CustomerKana, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CustomerGroupName, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CustomerStaffName, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerCityCd, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerPostNo, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerAddress1, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerAddress2, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerAddress3, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerAddress4, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerAddress5, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerAddress6, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerAddress7, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CutomerTelNoView, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CodeView, "
        Strsql = Strsql & "TmpRptHANA4WPMain.CustomerCarId, "
        Strsql = Strsql & "TmpRptHANA4WPMain.Notes, "
        Strsql = Strsql & "TmpRptHANA4WPMain.StaffName, "
        Strsql = Strsql & "TmpRptHANA4WPMain.StaffCd, "
        Strsql = Strsql & "TmpRptHANA4WPMain.BuhinMoneyTotal, "
        Strsql = Strsql & "TmpRptHANA4WPMain.GijutsuMoneyTotal, "
        Strsql = Strsql & "TmpRptHANA4WPMain.ShohiyoMoneyTotal, "
        Strsql = Strsql & "TmpRptHANA4WPMain.KazeiTotal, "
        Strsql = Strsql & "TmpRptHANA4WPMain.HikazeiTotal, "
        Strsql = Strsql & "TmpRptHANA4WPMain.ShohizeiMoney, "
        Strsql = Strsql & "TmpRptHANA4WPMain.TotalMoney, "
        Strsql = Strsql & "TmpRptHANA4WPMain.Furikomi1, "
        Strsql = Strsql & "TmpRptHANA4WPMain.Furikomi2, "
        Strsql = Strsql & "TmpRptHANA4WPMain.Furikomi3, "
        Strsql = Strsql & "TmpRptHANA4WPMain.Furikomi4, "
        Strsql = Strsql & "TmpRptHANA4WPMain.Furikomi5, "
        Strsql = Strsql & "TmpRptHANA4WPMain.TaxInfo, "
        Strsql = Strsql & "TmpRptHANA4WPMain.JishaNm1, "
        Strsql = Strsql & "TmpRptHANA4WPMain.JishaNm2, "
        Strsql = Strsql & "TmpRptHANA4WPMain.JishaPostNo, "
        Strsql = Strsql & "TmpRptHANA4WPMain.JishaAdress1, "
        Strsql = Strsql & "TmpRptHANA4WPMain.JishaAdress2, "
        Strsql = Strsql & "TmpRptHANA4WPMain.JishaAdress3, "
        Strsql = Strsql & "TmpRptHANA4WPMain.JishaTelFax, "
        Strsql = Strsql & "TmpRptHANA4WPMain.UserNmTopInfo, "
        Strsql = Strsql & "TmpRptHANA4WPMain.YobiMemo1, "
        Strsql = Strsql & "TmpRptHANA4WPMain.YobiMemoA, "
        Strsql = Strsql & "TmpRptHANA4WPMain.HanbaiKbnNm "
        ' The sub table drives the join, so every detail line appears even with no matching main
        ' row, and then all main columns come back as DBNull. A main row's values are repeated on
        ' each of its detail lines.
        Strsql = Strsql & "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
        ' Ordering by order, block and sub-block keeps each order's lines together and in print
        ' sequence, which the Pages grouping below relies on.
        Strsql = Strsql & "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.BlcNo, TmpRptHANA4WPSub.BlcNoSub;"

        ' DBパス名およびﾌｧｲﾙ名の編集
        strDBNm = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

        ' The temporary database path comes from shared settings. The file and both tables must
        ' exist when the report starts, or Open or ExecuteReader throws, and no handler here
        ' catches it.
        strDBNm = strDBNm & ComMjVariable.PubStrTmpFullName1
        strDBNm = strDBNm & ";"
        strDBNm = strDBNm & "Jet OLEDB:Database Password=" & ""
        strDBNm = strDBNm & ";"
        ' データベースへ接続
        Obj_m_cnn = New OleDb.OleDbConnection(strDBNm)

        ' データリーダー作成
        cmdSel = New OleDb.OleDbCommand(Strsql, Obj_m_cnn)
        ' Ｍ＿ｃｎｎ．Open()
        Obj_m_cnn.Open()
        dtrSel = cmdSel.ExecuteReader()

        ' The reader is forward-only and stays open while the report pulls records from it, so the
        ' connection held in Obj_m_cnn has to stay open until the run ends.
        Me.DataSource = dtrSel

        '２１(請求書） ２２（領収書） ２３（擬似作業依頼書）
        Call MjComPrinter.P_PrinterGetOfSetting(ComMjVariable.PubIntReportType.ToString, False)
        ' The switch is attempted only when a printer is configured for this report type and the
        ' current default could be read first. On failure the user is told printing continues on
        ' the normal printer, and the configured name is cleared to empty.
        If ComMjVariable.PubStrUsingPrinter <> "" Then
            ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing
            If ComMjVariable.PubStrDefaultPrinter <> "" Then
                If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then
                    ComMjMsgBox.S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                                        "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                                        "通常使うプリンタで処理を継続します。", "S", 1)
                    ComMjVariable.PubStrUsingPrinter = ""
                End If
            End If
        End If

        '----- 用紙の設定を行う ----->
        'プリンタの設定
        Me.PageSettings.PaperKind = PaperKind.A4           'Ａ４サイズ指定
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait '１＝Portrait(縦方向)を設定
        ' Top and left margins are configured in millimetres and scaled by the one-millimetre
        ' constant, so a configured top of 5 becomes 5 times ObjCnDblOneMillimeter. Bottom and
        ' right are fixed values.
        Me.PageSettings.Margins.Top = ObjCnDblOneMillimeter * ComMjVariable.PubDblTopMargine
        Me.PageSettings.Margins.Left = ObjCnDblOneMillimeter * ComMjVariable.PubDblLeftMargine

        Me.PageSettings.Margins.Bottom = 0.3937                         'Ｆｏｏｔマージンを設定[Bottom]
        Me.PageSettings.Margins.Right = 0.19685                         'Ｒｉｇｈｔマージンを設定
        '<-----　用紙の設定を行う　-----

        txtOrderNo.DataField = "OrderNo"
        ' Each DataField must match a column name in the SELECT list above.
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

        '自社情報
        txtJishaNm1.DataField = "JishaNm1"
        txtJishaNm2.DataField = "JishaNm2"
        txtJishaPostNo.DataField = "JishaPostNo"
        txtJishaAdress1.DataField = "JishaAdress1"
        txtJishaAdress2.DataField = "JishaAdress2"
        txtJishaAdress3.DataField = "JishaAdress3"
        txtJishaTelFax.DataField = "JishaTelFax"

        txtUserNmTopInfo.DataField = "UserNmTopInfo"

        '見積明細・請求明細・領収書明細
        txtPagesPH.DataField = "Pages"
        txtMaxPagesPH.DataField = "MaxPages"
        txtPagesGH.DataField = "Pages"

        ' A break before each group means a new page starts whenever Pages differs between
        ' consecutive rows. Pagination therefore follows the values stored in the table, not how
        ' much fits on a page.
        GroupHeader1.DataField = "Pages"
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        txtNaiyo.DataField = "HINMEI"
        txtSuryo.DataField = "Suryo"
        txtPrice.DataField = "PRICE"

        txtLineTotalMoney.DataField = "ShohiyoMoney"
        txtTax.DataField = "Tax"
        txtPages.DataField = "Pages"
        txtMaxPages.DataField = "MaxPages"

        txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"
        txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"
        txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"
        txtKazeiTotal.DataField = "KazeiTotal"
        txtHikazeiTotal.DataField = "HikazeiTotal"
        txtShohizeiMoney.DataField = "ShohizeiMoney"
        txtTotalMoney.DataField = "TotalMoney"

        txtFurikomi1.DataField = "Furikomi1"
        txtFurikomi2.DataField = "Furikomi2"
        txtFurikomi3.DataField = "Furikomi3"
        txtFurikomi4.DataField = "Furikomi4"
        txtFurikomi5.DataField = "Furikomi5"
        txtTaxInfo.DataField = "TaxInfo"
        txtPagesPF.DataField = "Pages"
        txtMaxPagesPF.DataField = "MaxPages"

        txtYobiMemo1.DataField = "YobiMemo1"
        txtYobiMemoA.DataField = "YobiMemoA"
        txtNotes.DataField = "Notes"


        '自社情報枠の印字行コントロールの配列の設定
        ' 連番の０は、１行目なので TopRight2が１行目にかかった場合の２行目
        '2014/02/03/ add/START/
        ObjIntCntJishaLine = 8
        '2014/02/03/ add/End/
        ReDim ObjRT_JishaJoho(ObjIntCntJishaLine)
        ' Slot order is the vertical print order the header handler uses. The indexes run 0 to 8
        ' with ObjIntCntJishaLine as the upper bound, so adding a row means raising that count and
        ' filling the new slot.
        ObjRT_JishaJoho(0) = RtbUserNmTopInfo
        ObjRT_JishaJoho(1) = RtbUserName1
        ObjRT_JishaJoho(2) = RtbUserName2
        ObjRT_JishaJoho(3) = RtbUserAdress1
        ObjRT_JishaJoho(4) = RtbUserAdress2
        ObjRT_JishaJoho(5) = RtbUserAdress3
        ObjRT_JishaJoho(6) = RtbUserAdress4
        '2014/01/08/ add/START/
        ObjRT_JishaJoho(7) = RtbUserTelFax
        '2014/01/08/ add/End/
        '2014/02/03/ add/START/
        ObjRT_JishaJoho(8) = RtbStaffNm
        '2014/02/03/ add/End/

        ''20151125''
        If ObjIntPaperType = 21 Or ObjIntPaperType = 22 Or ObjIntPaperType = 23 Then
            ' Appending a space and then trimming returns the translated text without trailing
            ' blanks. If the translator returns Nothing, the result is an empty string instead.
            lblBillTorokuNo.Text = RTrim(MjComTranslator.P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
            lblBillTorokuNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            lblBillTorokuNo.Visible = True
        Else
            lblBillTorokuNo.Text = ""
            lblBillTorokuNo.Visible = False
        End If

        ' A project-level flag decides whether the details heading also announces a code column.
        If MjMyPrj.PubBlnPrjSelectRptHHkBtnOutPutCode = True Then
            lblMeisai.Text = "(CODE)   ・   内  訳"
        Else
            lblMeisai.Text = "内　　  訳"
        End If
    End Sub
#End Region
#Region "ページヘッダー"

    ''' <summary>
    ''' Runs before every page header is rendered, so positions are recomputed on each page from the
    ''' controls' current Visible and Height values.
    ''' </summary>
    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint
        If RtbCustomerTelEtc.Visible = True Then
            ' When the contact box is visible, it sits directly above LinePH1 with a
            ' one-millimetre gap. The label gets the same top, a left of 5, and right alignment so
            ' both share the row.
            RtbCustomerTelEtc.Top = LinePH1.Top - RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter
            If Trim(lblBillTorokuNo.Text & "<") <> "" Then
                lblBillTorokuNo.Top = LinePH1.Top - RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter
                lblBillTorokuNo.Left = 5
                lblBillTorokuNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
            End If
        Else
            ' When the box is hidden, its Top still moves to just above the line, because the
            ' upward stacking below anchors to it. The label keeps the same top, moves to a left
            ' of 3.8 and is left-aligned.
            RtbCustomerTelEtc.Top = LinePH1.Top - ObjCnDblOneMillimeter
            If Trim(lblBillTorokuNo.Text & "<") <> "" Then
                lblBillTorokuNo.Top = LinePH1.Top - RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter
                lblBillTorokuNo.Left = 3.8
                lblBillTorokuNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            End If
        End If

        '-開始行位置設定を行う（自社情報枠のスタート位置調整 START/
        Dim DblStartLinePosition As Double
        Dim IntI As Integer

        ' Kind 1 stacks rows downward from an offset measured from the section top. Any other
        ' value stacks rows upward from the contact box.
        If ComMjVariable.PubIntStartPositionKbn = 1 Then
            '座標セット
            DblStartLinePosition = (ComMjVariable.PubDblStrrtPositonMM * ObjCnDblOneMillimeter)

            ' Each visible slot takes the running position, which then grows by that slot's
            ' height; hidden slots take no space. Example: with an offset of 20 mm and slots 0 to
            ' 2 visible with heights a, b and c, the tops are 20 mm, 20 mm + a and 20 mm + a + b.
            For IntI = 0 To ObjIntCntJishaLine
                If ObjRT_JishaJoho(IntI).Visible = True Then
                    Select Case IntI
                        ' The staff row is placed on the tel/fax row whenever that row is visible.
                        ' The running position still advances by the staff row's height
                        ' afterwards.
                        Case 8
                            If RtbUserTelFax.Visible = True Then
                                RtbStaffNm.Top = RtbUserTelFax.Top
                            Else
                                ObjRT_JishaJoho(IntI).Top = DblStartLinePosition
                            End If

                        ' Adds a 1.5 mm gap above the first address row, separating it from the
                        ' name rows.
                        Case 3
                            DblStartLinePosition = DblStartLinePosition + ObjCnDblOneMillimeter * 1.5
                            ObjRT_JishaJoho(IntI).Top = DblStartLinePosition
                        Case Else
                            ObjRT_JishaJoho(IntI).Top = DblStartLinePosition
                    End Select
                    ' 次の自社情報枠印字開始位置の設定
                    DblStartLinePosition = DblStartLinePosition + ObjRT_JishaJoho(IntI).Height + (0 * ObjCnDblOneMillimeter)
                End If
            Next
        Else
            '値セット
            DblStartLinePosition = RtbCustomerTelEtc.Top - (ComMjVariable.PubDblStrrtPositonMM * ObjCnDblOneMillimeter)
            ' Walks from the last slot to the first, placing each visible row above the one before
            ' it. Example: with an offset of 10 mm, contact top T and a staff row of height h, the
            ' staff row's top becomes T - 10 mm - h.
            For IntI = ObjIntCntJishaLine To 0 Step -1
                If ObjRT_JishaJoho(IntI).Visible = True Then
                    Select Case IntI
                        ' Slot 8 is handled on the previous pass, so the staff row's Top is
                        ' already final here. When the staff row is visible, tel/fax shares its
                        ' row and the running position is not reduced.
                        Case 7
                            If RtbStaffNm.Visible = True Then
                                RtbUserTelFax.Top = RtbStaffNm.Top
                            Else
                                ' 次の自社情報枠印字開始位置の設定
                                DblStartLinePosition = DblStartLinePosition - ObjRT_JishaJoho(IntI).Height - (0 * ObjCnDblOneMillimeter)
                                ObjRT_JishaJoho(IntI).Top = DblStartLinePosition
                            End If
                        Case Else
                            ' 次の自社情報枠印字開始位置の設定
                            DblStartLinePosition = DblStartLinePosition - ObjRT_JishaJoho(IntI).Height - (0 * ObjCnDblOneMillimeter)
                            ObjRT_JishaJoho(IntI).Top = DblStartLinePosition
                    End Select

                    ' The gap is applied after slot 3 is placed, so it lands above the first
                    ' address row, matching the downward mode.
                    If IntI = 3 Then
                        DblStartLinePosition = DblStartLinePosition - (ObjCnDblOneMillimeter * 1.5)
                    End If

                End If
            Next
        End If
        '-開始行位置設定を行う（自社情報枠のスタート位置調整 END/


    End Sub

#End Region

End Class
