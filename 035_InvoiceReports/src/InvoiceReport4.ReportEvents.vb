' Fills an A4 portrait invoice report from a temporary Jet database and lays out the
' company-information block on each page. ReportStart disables the viewer toolbar and opens the
' shared connection Obj_m_cnn. It runs one joined query and hands the open reader to the report as
' its data source. It then binds every text box, sets up order/page grouping and fills the
' ObjRT_JishaJoho array. PageHeader_BeforePrint relies on that array, so ReportStart must run
' first. ReportEnd closes the connection and re-enables the toolbar.
Option Strict Off
Option Explicit On

Partial Public Class InvoiceReport4
  Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "レポートイベント"

  '**********************************************************************************
  '処　理　名：レポートEnd部
  '関　数　名：InvoiceReport4_ReportEnd
  '戻　り　値：なし
  '**********************************************************************************
  Private Sub InvoiceReport4_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    ' The reader bound as DataSource reads through this connection, so it is closed only here,
    ' after the report has consumed every row.
    Obj_m_cnn.Close()
    Obj_m_cnn.Dispose()

    ' Re-enables the toolbar that ReportStart disabled, so the viewer stays locked for the whole
    ' run.
    frm_Main.Viewer1.Toolbar.Enabled = True

  End Sub

  '**********************************************************************************
  '処　理　名：レポートスタート部
  '関　数　名：InvoiceReport4_ReportStart
  '戻　り　値：なし
  '**********************************************************************************
  Private Sub InvoiceReport4_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

    ' Loads data, page setup and field bindings before any section prints; the layout arrays built
    ' here are read later by PageHeader_BeforePrint.
    Dim Sql As String

    ' The report type is kept in a class field so the end of this method can test it when deciding
    ' whether to show the registration label.
    ObjIntPaperType = PubIntReportType

    '帳票をプレビューするフォームを読み込み、
    frm_Main.Viewer1.Toolbar.Enabled = False

    'Ｃｏｎｎｅｃｔｉｏｎオブジェクトを作成
    Dim m_strSQL As String
    Dim m_strCnn As String
    Dim cmd As OleDb.OleDbCommand
    Dim Rs As OleDb.OleDbDataReader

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
    ' Quantity and unit are combined in the query so txtSuryo can show both from one field.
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
    ' BrakeKey combines order number and page number, so the group header breaks whenever either
    ' value changes.
    Sql = Sql & "TmpRptHANA4WPSub.OrderNo + TmpRptHANA4WPSub.Pages as BrakeKey, "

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
    Sql = Sql & "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
    ' A row passes if any of the four bulk-billing amounts is non-zero. Sub rows with no matching
    ' Main row get NULL in these columns under the LEFT JOIN, every comparison is then not true,
    ' and those rows are dropped.
    Sql = Sql & "WHERE(IkkatsuSeikyu <> 0) or (IkkatsuNyukin <> 0) or (IkkatsuUri <> 0) or (IkkatsuZan <> 0) "
    ' This ordering keeps rows with the same OrderNo and Pages together, so each BrakeKey group is
    ' one contiguous run. Detail lines within a group follow BlcNo order.
    Sql = Sql & "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.Pages, TmpRptHANA4WPSub.BlcNo;"

    ' Connects through the Jet 4.0 OLE DB provider to the temporary database file named by
    ' PubStrTmpFullName1.
    m_strCnn = "Provider=Microsoft.Jet.OLEDB.4.0;" _
             & "Data Source=" & PubStrTmpFullName1 & ";" _
             & "Jet OLEDB:Database Password=;"
    'パスワード無し

    'コネクションのインスタンス生成
    Obj_m_cnn = New OleDb.OleDbConnection(m_strCnn)

    m_strSQL = Sql

    'コマンドのインスタンス生成
    cmd = New OleDb.OleDbCommand(m_strSQL, Obj_m_cnn)

    'コネクション作成
    Obj_m_cnn.Open()

    'ＳＱＬスレート発行
    Rs = cmd.ExecuteReader()

    '帳票へレコードセットをセットス
    Me.DataSource = Rs

    '**************************************************************************
    'プリンタ制御　現在の設定内容を取得
    Call P_PrinterGetOfSetting(PubIntReportType.ToString, True)
    'プリンタ変更
    If Not (PubStrUsingPrinter = PubStrDefaultPrinter) AndAlso PubStrDefaultPrinter <> "" Then
      ' The printer is switched only when the configured printer differs from the default and a
      ' default is known. On failure the message is shown, and clearing PubStrUsingPrinter makes
      ' the run continue on the default printer whichever button is pressed.
      If Not P_PrinterSetUsing(PubStrUsingPrinter) Then
        '失敗したときはアラームＭＳＧを出して通常プリンタを使う　
        Call S_MsgBox("プリンタ設定失敗" & vbCrLf & "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & "通常使うプリンタで処理を継続します。", "S", MsgBoxStyle.OkCancel)
        PubStrUsingPrinter = ""        '使用するプリンタをクリア
      End If
    End If
    '**************************************************************************
    'ページ設定
    'レポート設定用部品配置
    Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
    Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
    ' Top and left margins are stored in millimetres and converted by multiplying by
    ' ObjCnDblOneMillimeter, so a setting of 10 gives 10 * ObjCnDblOneMillimeter report units.
    Me.PageSettings.Margins.Top = ObjCnDblOneMillimeter * PubDblTopMargine
    Me.PageSettings.Margins.Left = ObjCnDblOneMillimeter * PubDblLeftMargine
    Me.PageSettings.Margins.Bottom = 0.3937
    Me.PageSettings.Margins.Right = 0.19685

    '項目をセット
    txtYobiMemo0.DataField = "YobiMemo0"
    ' Each DataField name must match a column alias in the query above. A name with no matching
    ' column leaves its box without data.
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

    txtPagesPH.DataField = "Pages"
    txtMaxPagesPH.DataField = "MaxPages"

    txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"
    txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"
    txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"

    '=========================================================
    '一括請求項目追加
    '=========================================================
    txtZenkai.DataField = "IkkatsuZenkai"
    ' Bulk-billing totals come from the Main table, so every row of the same order carries the
    ' same values.
    txtNyukin.DataField = "IkkatsuNyukin"
    txtZan.DataField = "IkkatsuZan"
    txtSeikyu.DataField = "IkkatsuSeikyu"
    txtUri.DataField = "IkkatsuUri"
    txtTaxInfo.DataField = "TaxInfo"

    txtUriTax.DataField = "ShohizeiMoney"
    '=========================================================

    txtPagesGH.DataField = "Pages"
    txtGH_OrderNo.DataField = "OrderNo"

    Me.GroupHeader1.DataField = "BrakeKey"
    ' NewPage.Before starts each BrakeKey group on a fresh page, giving one page per order/page
    ' pair.
    Me.GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

    txtBlcNo.DataField = "BlcNo"

    DescriptionBox.DataField = "HINMEI"

    txtSuryo.DataField = "SuryoUnit"

    txtPrice.DataField = "PRICE"
    txtMemSeikyu.DataField = "IkkatsuSeikyuMem"

    txtTax.DataField = "Tax"

    txtPages.DataField = "Pages"
    txtMaxPages.DataField = "MaxPages"

    txtFurikomi1.DataField = "Furikomi1"
    txtFurikomi2.DataField = "Furikomi2"
    txtFurikomi3.DataField = "Furikomi3"
    txtFurikomi4.DataField = "Furikomi4"
    txtFurikomi5.DataField = "Furikomi5"

    txtPagesPF.DataField = "Pages"
    txtMaxPagesPF.DataField = "MaxPages"

    txtPF_Notes.DataField = "Notes"

    ' The group footer shows two separate tax texts: YobiMemo2 and TaxInfo.
    txtTaxInfoGF.DataField = "YobiMemo2"
    txtTaxInfoGF2.DataField = "TaxInfo"

    '****************************************************************************************
    '   プリントした伝票番号を初期化
    '****************************************************************************************
    ReDim PubStrPrintedOrderNo(0)
    ' Clears the printed-order tracking state so values from an earlier run are not carried over.
    ObjStrPrintedOrderNoOld = ""
    ObjIntLineCnt = 0

    '*************************************************************************************************
    '　 自社情報数分、配列にセット
    '*************************************************************************************************
    ObjIntCntJishaLine = 8
    ' With an upper bound of 8, ReDim makes nine slots, indexes 0 to 8. Index order is the
    ' stacking order that PageHeader_BeforePrint uses.
    ReDim ObjRT_JishaJoho(ObjIntCntJishaLine)
    ObjRT_JishaJoho(0) = RtbUserNmTopInfo                                  '一括請求ヘッダー
    ObjRT_JishaJoho(1) = RtbUserName1                                      '自社名１
    ObjRT_JishaJoho(2) = RtbUserName2                                      '自社名２
    ObjRT_JishaJoho(3) = RtbUserAdress1                                      '自社住所１
    ObjRT_JishaJoho(4) = RtbUserAdress2                                      '自社住所２
    ObjRT_JishaJoho(5) = RtbUserAdress3                                      '自社住所３
    ObjRT_JishaJoho(6) = RtbUserAdress4                                      '自社住所４
    ObjRT_JishaJoho(7) = RtbUserTelFax                                       '自社電話・ＦＡＸ
    ObjRT_JishaJoho(8) = RtbStaffNm                                        '担当者名
    '*************************************************************************************************
    '   自社情報表示位置初期処理
    '*************************************************************************************************
    Dim I As Integer
    ' The loop runs to ObjIntCntJishaLine - 1, so indexes 0 to 7 get the fixed left edge and
    ' width. Index 8, the staff name, keeps the position set in the designer.
    For I = 0 To ObjIntCntJishaLine - 1
      ObjRT_JishaJoho(I).Left = 3.8
      ' Width is whatever is left of the printable width after the left offset, so each line
      ' stretches to the right edge.
      ObjRT_JishaJoho(I).Width = PrintWidth - ObjRT_JishaJoho(I).Left
    Next
    '追加項目（２０１１／２／７）
    If ObjIntPaperType = 202 Then
      '登録番号印字
      lblBillTorokuNo.Text = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
      ' RTrim(x & Space(1)) removes trailing spaces from the lookup result. The concatenation also
      ' turns a Nothing result into an empty text instead of failing.
      lblBillTorokuNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
      lblBillTorokuNo.Visible = True
      lblBillTorokuNo.Width = 2.5
      lblBillTorokuNo.Left = 3.8
    Else
      ' For every other report type the registration label is hidden.
      lblBillTorokuNo.Visible = False
    End If
  End Sub

#End Region

#Region "レポート最大で出力処理"

  '**********************************************************************************
  '処　理　名：PageHeaderのBeforePrint処理
  '関　数　名：PageHeader_BeforePrint
  '戻　り　値：なし
  '**********************************************************************************
  Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint
    'ユーザー名非表示orクリックポスト選択時
    If PubBlnJishaNmPrintPicture = True Then Exit Sub

    ' Running vertical position, moved down in the top-anchored layout and up in the
    ' bottom-anchored one.
    Dim DblMeisaiTop As Double
    Dim I As Integer

    '*************************************************************************************************
    '   自社欄の上下位置を基にテキストボックスをレイアウト
    '*************************************************************************************************
    If PubIntStartPositionKbn = 1 Then
      ' Top-anchored mode: the first visible line starts PubDblStrrtPositonMM millimetres from the
      ' section top, and each following line sits directly below the previous one.
      DblMeisaiTop = PubDblStrrtPositonMM * ObjCnDblOneMillimeter

      For I = 0 To ObjIntCntJishaLine
        ' Hidden lines are skipped and add no height, so the visible lines close up with no gaps.
        If ObjRT_JishaJoho(I).Visible Then
          Select Case I
            Case 8
              If RtbUserTelFax.Visible Then
                ' When the phone/fax line is visible, the staff name shares its row instead of
                ' taking a new one. Index 8 is last, so the height added after it has no effect.
                RtbStaffNm.Top = RtbUserTelFax.Top
              Else
                ObjRT_JishaJoho(I).Top = DblMeisaiTop
              End If
            Case 3
              DblMeisaiTop = DblMeisaiTop + 0.059055
              ObjRT_JishaJoho(I).Top = DblMeisaiTop
            Case Else
              ObjRT_JishaJoho(I).Top = DblMeisaiTop
          End Select
          DblMeisaiTop = DblMeisaiTop + ObjRT_JishaJoho(I).Height + 0 '自社情報配置高さ
        End If
      Next
    Else
      ' Bottom-anchored mode: the block is built upward, ending PubDblStrrtPositonMM millimetres
      ' above lblTotalMoneyInfo.
      DblMeisaiTop = lblTotalMoneyInfo.Top - PubDblStrrtPositonMM * ObjCnDblOneMillimeter


      ' The loop walks from the last line to the first, so the staff name gets the lowest slot and
      ' each earlier line is stacked above it.
      For I = ObjIntCntJishaLine To 0 Step -1
        If ObjRT_JishaJoho(I).Visible Then
          Select Case I
            Case 7
              If RtbStaffNm.Visible Then
                RtbUserTelFax.Top = RtbStaffNm.Top
              Else
                DblMeisaiTop = DblMeisaiTop - ObjRT_JishaJoho(I).Height - 0     '自社情報配置高さ
                ObjRT_JishaJoho(I).Top = DblMeisaiTop
              End If
            Case Else
              DblMeisaiTop = DblMeisaiTop - ObjRT_JishaJoho(I).Height - 0     '自社情報配置高さ
              ObjRT_JishaJoho(I).Top = DblMeisaiTop
          End Select
          If I = 3 Then
            DblMeisaiTop = DblMeisaiTop - 0.059055
          End If
        End If
      Next
    End If
    '*************************************************************************************************
  End Sub

#End Region

End Class
