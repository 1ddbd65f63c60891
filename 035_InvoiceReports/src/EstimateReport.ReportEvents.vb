' Builds an estimate report by reading its rows from a temporary Jet database file and laying out
' the company-information block on each page. ReportStart opens an OleDb connection, joins detail
' rows to header rows by OrderNo, hands the open reader to the report as its data source, fixes
' the printer and page settings, binds controls to columns, resets per-run state and collects the
' company-information rich text boxes into an array. PageHeader_BeforePrint reads that array on
' every page and stacks the visible boxes vertically, either downward from a start offset or
' upward from above the customer telephone box. ReportEnd closes the connection that ReportStart
' opened and re-enables the viewer toolbar that ReportStart disabled, so the two events work as a
' pair around one run.
Imports System.Data.OleDb

Imports Microsoft.VisualBasic

Partial Public Class EstimateReport
    Inherits DataDynamics.ActiveReports.ActiveReport3


    ''' <summary>
    ''' Runs after the last page is generated; the reader set as DataSource in ReportStart is read
    ''' until then, which is why the connection is closed here and not right after ExecuteReader.
    ''' </summary>
    Private Sub EstimateReport_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        '帳票情報コネクションクローズ
        Obj_m_cnn.Close()
        Obj_m_cnn.Dispose()

        ' Undoes the toolbar lock taken at the start of ReportStart, so the viewer's buttons come
        ' back only once the run has finished.
        frm_Main.Viewer1.Toolbar.Enabled = True

    End Sub

    '========================================================================================
    ' * 機      能— Report_Start
    ' *            
    ' * 機能説明－ データ・ソース設定
    ' *            
    ' * 備      考— 
    ' *
    '========================================================================================
    Private Sub EstimateReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' The copied report type is what later decides whether the registration-number label is
        ' shown (types 102 and 202).
        ObjIntPaperType = PubIntReportType

        'ツールバーを押下不可にする
        frm_Main.Viewer1.Toolbar.Enabled = False

        '帳票データ取得SQL文=サブレポート
        Dim Main_sqlstr As String
        ' Every DataField assigned further down must name one of the columns or aliases selected
        ' here; a column left out of this list leaves its bound control without data.
        Main_sqlstr = "SELECT "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.OrderNo, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.BlcNo, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.BlcNoSub, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.MfShohinIdKey, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.Grp1, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.Grp2, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.Grp3, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.Grp4, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.HINMEI, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.PRICE, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.Suryo, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.BuhinMoney, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.GijutsuMoney, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.ShohiyoMoney, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.Tax, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.Pages, "
        ' Jet's & operator joins the two values into a single string key, so order "A100" on page
        ' "2" gives "A1002". GroupHeader1 breaks on this key, which means a change of either the
        ' order or the page starts a new group.
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.OrderNo & TmpRptHANA4WPSub.Pages as GH_Brake, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPSub.MaxPages, "

        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.TopRight1, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.TopRight2, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CarNameCarKindNm, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.GradeType, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.Katashiki, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.TorokuNo, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.ShadaiBango, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.SokoKyori, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.KatashikiRuibetsuNo, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.ShonenTorokuGEEMM, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.DateShaken, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.GendokiKatashiki, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.DateToroku, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CustomerCd, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerName, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CustomerKana, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CustomerGroupName, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CustomerStaffName, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerCityCd, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerPostNo, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerAddress1, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerAddress2, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerAddress3, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerAddress4, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerAddress5, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerAddress6, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerAddress7, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CutomerTelNoView, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CodeView, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.CustomerCarId, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.Notes, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.StaffName, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.StaffCd, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.BuhinMoneyTotal, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.GijutsuMoneyTotal, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.ShohiyoMoneyTotal, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.KazeiTotal, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.HikazeiTotal, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.ShohizeiMoney, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.TotalMoney, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.Furikomi1, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.Furikomi2, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.Furikomi3, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.Furikomi4, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.Furikomi5, "

        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.TaxInfo, "

        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.JishaNm1, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.JishaNm2, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.JishaPostNo, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.JishaAdress1, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.JishaAdress2, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.JishaAdress3, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.JishaTelFax, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.UserNmTopInfo, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.HanbaiKbnNm, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo0, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo1, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo2, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo3, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo4, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo5, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo6, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo7, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo8, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.TaxRitsu, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.TaxKbn, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.TaxHasuShori, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemo9, "
        Main_sqlstr = Main_sqlstr + "TmpRptHANA4WPMain.YobiMemoA "

        ' The LEFT JOIN keeps every Sub row even when no Main row has its OrderNo, and the Main
        ' columns are then null. If Main holds more than one row for an OrderNo, each detail row
        ' appears once for each of them.
        Main_sqlstr = Main_sqlstr + "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON " _
                        + "TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "

        ' Grouping only compares neighbouring rows, so this sort keeps the rows of one order
        ' together and in block order; the group key also depends on Pages, which is not part of
        ' the sort.
        Main_sqlstr = Main_sqlstr + "ORDER BY TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.BlcNo, TmpRptHANA4WPSub.BlcNoSub;"

        '参照する帳票情報ファイルパス設定      
        Dim strCnct As String
        ' The data file is the temporary report database whose full path is held in
        ' PubStrTmpFullName1.
        strCnct = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"
        ' Obj_m_cnn is a class field rather than a local because ReportEnd needs the same object
        ' to close and dispose it.
        Obj_m_cnn = New OleDbConnection(strCnct)

        '帳票設定条件のデータを抽出してデータ・リーダーに返す
        Dim cmd As New OleDbCommand(Main_sqlstr, Obj_m_cnn)

        '帳票情報オープン
        Obj_m_cnn.Open()

        Dim dr As OleDbDataReader
        ' An OleDbDataReader is forward-only and needs its connection to stay open while the
        ' report reads it, so the report consumes the rows during generation.
        dr = cmd.ExecuteReader()

        '上記SQL文取得したデータをデータソースに設定
        Me.DataSource = dr

        'データベースから規定の用紙方向情報を取得し適用する
        Call MjComPrinter.P_PrinterGetOfSetting(PubIntReportType.ToString, True)

        'ページ設定のプリンタ名（使用するプリンター）とデフォルトプリンタ
        'が異なっていて、空白ではない場合に実行する
        If PubStrUsingPrinter <> PubStrDefaultPrinter And PubStrDefaultPrinter <> "" Then
            'デフォルトプリンタ名を使用するプリンタ名に変更する（一時的に）
            If MjComPrinter.P_PrinterSetUsing(PubStrUsingPrinter) = False Then
                ' When switching the printer fails, the run goes on after the message, and
                ' clearing PubStrUsingPrinter records that no separate printer is in use.
                Call ComMjMsgBox.S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                                  "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                                  "通常使うプリンタで処理を継続します。", "S", 1)
                PubStrUsingPrinter = ""
            End If
        End If

        '用紙設定
        '（コントロール倍率変更（エクセルから係数）処理時用紙をA4に固定）
        '２００９．３．３０
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4

        ' These settings come after the printer-settings call, so this report's own PageSettings
        ' end up as A4 portrait whatever that call applied.
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        ' The top and left margins are configured values in millimetres, multiplied by the
        ' one-millimetre constant to get report units, while the bottom and right margins are
        ' fixed values.
        Me.PageSettings.Margins.Top = ObjCnDblOneMillimeter * PubDblTopMargine
        Me.PageSettings.Margins.Left = ObjCnDblOneMillimeter * PubDblLeftMargine
        Me.PageSettings.Margins.Bottom = 0.3937
        Me.PageSettings.Margins.Right = 0.19685

        '２行の備考用
        Me.txtYobiMemo0.DataField = "YobiMemo0"
        Me.txtYobiMemo1.DataField = "YobiMemo1"
        Me.txtYobiMemo2.DataField = "YobiMemo2"
        Me.txtYobiMemo3.DataField = "YobiMemo3"
        Me.txtYobiMemo4.DataField = "YobiMemo4"
        Me.txtYobiMemo5.DataField = "YobiMemo5"
        Me.txtYobiMemo6.DataField = "YobiMemo6"
        Me.txtYobiMemo7.DataField = "YobiMemo7"
        Me.txtYobiMemo8.DataField = "YobiMemo8"
        Me.txtYobiMemo9.DataField = "YobiMemo9"

        '注文書№
        Me.txtOrderNo.DataField = "OrderNo"

        '右上２行
        Me.txtTopRight1.DataField = "TopRight1"
        Me.txtTopRight2.DataField = "TopRight2"

        '**車名　　型　式
        Me.txtCarNameCarKindNm.DataField = "CarNameCarKindNm"

        '車台番号
        Me.txtShadaiBango.DataField = "ShadaiBango"

        '走行距離
        Me.txtSokoKyori.DataField = "SokoKyori"

        '型式類別番号
        Me.txtKatashikiRuibetsuNo.DataField = "KatashikiRuibetsuNo"

        '初年度登録
        Me.txtShonenTorokuGEEMM.DataField = "ShonenTorokuGEEMM"

        '車検
        Me.txtDateShaken.DataField = "DateShaken"

        '原動機型式
        Me.txtGendokiKatashiki.DataField = "GendokiKatashiki"

        '登録年月日
        Me.txtDateToroku.DataField = "DateToroku"

        '顧客コード
        Me.txtCustomerCd.DataField = "CustomerCd"

        '顧客
        Me.txtCutomerName.DataField = "CutomerName"

        '顧客部
        Me.txtCustomerGroupName.DataField = "CustomerGroupName"

        '顧客担当者
        Me.txtCustomerStaffName.DataField = "CustomerStaffName"

        '顧客郵便番号
        Me.txtCutomerPostNo.DataField = "CutomerPostNo"

        '顧客住所１
        Me.txtCutomerAddress1.DataField = "CutomerAddress1"

        '顧客住所２
        Me.txtCutomerAddress2.DataField = "CutomerAddress2"

        '顧客住所３
        Me.txtCutomerAddress3.DataField = "CutomerAddress3"

        '顧客住所４
        Me.txtCutomerAddress4.DataField = "CutomerAddress4"

        '顧客住所５
        Me.txtCutomerAddress5.DataField = "CutomerAddress5"

        '顧客住所６
        Me.txtCutomerAddress6.DataField = "CutomerAddress6"

        '顧客住所７
        Me.txtCutomerAddress7.DataField = "CutomerAddress7"

        '顧客電話番号
        Me.txtCutomerTelNoView.DataField = "CutomerTelNoView"

        'ｺｰﾄﾞ(12桁)
        Me.txtCodeView.DataField = "CodeView"

        '担当
        Me.txtStaffName.DataField = "StaffName"

        '販売区分名
        Me.txtHanbaiKbnNm.DataField = "HanbaiKbnNm"

        '自社名
        Me.txtJishaNm1.DataField = "JishaNm1"

        '自社名　営業所名
        Me.txtJishaNm2.DataField = "JishaNm2"

        '自社郵便番号
        Me.txtJishaPostNo.DataField = "JishaPostNo"

        '自社住所１
        Me.txtJishaAdress1.DataField = "JishaAdress1"

        '自社住所２
        Me.txtJishaAdress2.DataField = "JishaAdress2"

        '自社住所３
        Me.txtJishaAdress3.DataField = "JishaAdress3"

        '自社電話番号
        Me.txtJishaTelFax.DataField = "JishaTelFax"

        '自社部品
        Me.txtUserNmTopInfo.DataField = "UserNmTopInfo"

        'ページ数
        Me.txtPagesPH.DataField = "Pages"
        ' Page number and page total come from the Pages and MaxPages columns in the data, not
        ' from the report engine's own page counter.
        Me.txtMaxPagesPH.DataField = "MaxPages"

        '部品代計
        Me.txtBuhinMoneyTotal.DataField = "BuhinMoneyTotal"

        '技術料計
        Me.txtGijutsuMoneyTotal.DataField = "GijutsuMoneyTotal"

        '諸費用計
        Me.txtShohiyoMoneyTotal.DataField = "ShohiyoMoneyTotal"

        '課税計
        Me.txtKazeiTotal.DataField = "KazeiTotal"

        '非課税計
        Me.txtHikazeiTotal.DataField = "HikazeiTotal"

        '消費税
        Me.txtShohizeiMoney.DataField = "ShohizeiMoney"

        '合計金額
        Me.txtTotalMoney.DataField = "TotalMoney"


        'タックス情報
        Me.txtTaxInfo.DataField = "TaxInfo"
        Me.txtTaxKbn.DataField = "TaxKbn"

        'GroupHeader
        Me.txtPagesGH.DataField = "Pages"
        ' Pages is bound in the page header, group header, detail and footer alike, so every
        ' section shows the page value of the row being printed.
        Me.txtGH_OrderNo.DataField = "OrderNo"
        ' Combined with NewPage.Before below, each change of the OrderNo & Pages key forces a page
        ' break before the new group, so one order page from the data becomes one printed page.
        Me.GroupHeader1.DataField = "GH_Brake"
        Me.GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        'Detail
        Me.txtBlcNo.DataField = "BlcNo"
        Me.ItemDescriptionBox.DataField = "HINMEI"
        Me.txtSuryo.DataField = "Suryo"
        Me.txtPrice.DataField = "PRICE"
        ' The detail line amount is taken from the ShohiyoMoney column.
        Me.txtLineTotalMoney.DataField = "ShohiyoMoney"
        Me.txtTax.DataField = "Tax"
        Me.txtPages.DataField = "Pages"
        Me.txtMaxPages.DataField = "MaxPages"
        ' The group key is also bound in the detail section, so each detail row carries the key of
        ' the group it belongs to.
        Me.txtDtlGhBrake.DataField = "GH_Brake"

        '振込先
        Me.txtFurikomi1.DataField = "Furikomi1"
        Me.txtFurikomi2.DataField = "Furikomi2"
        Me.txtFurikomi3.DataField = "Furikomi3"
        Me.txtFurikomi4.DataField = "Furikomi4"
        Me.txtFurikomi5.DataField = "Furikomi5"


        'GroupFooter
        Me.txtPagesPF.DataField = "Pages"
        Me.txtMaxPagesPF.DataField = "MaxPages"

        '備考
        Me.txtPF_Notes.DataField = "Notes"

        Me.txtYobiMemoA.DataField = "YobiMemoA"

        '０．出力済みの注文書コード
        ReDim MjMyPrj.PubStrPrintedOrderNo(0)

        ' These per-run trackers are cleared here so that values left over from an earlier run of
        ' this report do not carry into the first rows of this one.
        ObjStrPrintedOrderNoOld = ""
        ObjIntLineCnt = 0
        ObjStrGH_BrakeOld = ""

        '自社情報
        ObjIntCntJishaLine = 8
        ReDim ObjRT_JishaJoho(ObjIntCntJishaLine)
        ObjRT_JishaJoho(0) = Me.RtbUserNmTopInfo      '部品名
        ObjRT_JishaJoho(1) = Me.RtbUserName1          '1行目
        ObjRT_JishaJoho(2) = Me.RtbUserName2          '2行目
        ObjRT_JishaJoho(3) = Me.RtbUserAdress1        '3行目
        ObjRT_JishaJoho(4) = Me.RtbUserAdress2          '4行目
        ObjRT_JishaJoho(5) = Me.RtbUserAdress3        '5行目
        ObjRT_JishaJoho(6) = Me.RtbUserAdress4          '6行目
        ObjRT_JishaJoho(7) = Me.RtbUserTelFax        '7行目　電話、FAX、課
        ObjRT_JishaJoho(8) = Me.RtbStaffNm             '8行目　担当者１行

        Dim Ix As Integer
        ' The loop stops at ObjIntCntJishaLine - 1, so boxes 0 to 7 are moved to Left 3.8 and
        ' stretched to the printable right edge, while RtbStaffNm (index 8) keeps its designed
        ' position and width. For example, with a PrintWidth of 7.5 each box gets a Width of 7.5 -
        ' 3.8 = 3.7.
        For Ix = 0 To ObjIntCntJishaLine - 1
            '2010.08.09  RichtextBox
            ObjRT_JishaJoho(Ix).Left = 3.8F
            ObjRT_JishaJoho(Ix).Width = PrintWidth - ObjRT_JishaJoho(Ix).Left
        Next

        '車検証登録番号
        If (ObjIntPaperType = 102) Or _
           (ObjIntPaperType = 202) Then
            ' A space is appended and then trimmed away, so a real value only loses its trailing
            ' spaces, while a Nothing string result turns into an empty string because Nothing + "
            ' " gives " ".
            Me.lblBillTorokuNo.Text = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) + Space(1))
            Me.lblBillTorokuNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            Me.lblBillTorokuNo.Visible = True
            '１行目の高さに
            Me.lblBillTorokuNo.Top = Me.lblTaxNoneInfo.Top
            Me.lblBillTorokuNo.Width = 2.5
            Me.lblBillTorokuNo.Left = 3.8
        Else
            Me.lblBillTorokuNo.Visible = False
        End If

        ' The flag chooses between the two heading texts for the breakdown section.
        If PubBlnPrjSelectRptHHkBtnOutPutCode = True Then
            Me.lblMeisai.Text = "(CODE)   ・   内  訳"
        Else
            Me.lblMeisai.Text = "内　　  訳"
        End If


    End Sub

    '========================================================================================
    ' * 機      能－ PageHeader_AfterPrint
    ' *            
    ' * 機能説明－ ページ・ヘッダのAfterPrintイベント
    ' *            
    ' * 備      考－ ・注文書発行No＆枝番がブレークしたら伝票と見做す
    ' *　　　　　　 　伝票は添付資料を入れて１１行とする
    ' *
    '========================================================================================
    Private Sub PageHeader_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.AfterPrint

    End Sub

    '========================================================================================
    ' * 機      能－ PageHeader_BeforePrint
    ' *            
    ' * 機能説明－ ページ・ヘッダのBeforePrintイベント
    ' *            
    ' * 備      考－ ・注文書発行No＆枝番がブレークしたら伝票と見做す
    ' *　　　　　　 　伝票は添付資料を入れて１１行とする
    ' *
    '========================================================================================
    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint

        Dim Ix As Integer

        ' D_top is the running vertical position; each visible box is placed relative to it and
        ' then moves it by that box's height.
        Dim D_top As Double

        '自社　画像使用しない
        If PubBlnJishaNmPrintPicture = False Then

            ' The customer telephone box is placed so that its bottom sits one millimetre above
            ' lblTaxNoneInfo, that is Top = label Top − box Height − one millimetre. Both start
            ' modes below use this box as their reference.
            RtbCustomerTelEtc.Top = lblTaxNoneInfo.Top - RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter


            '開始位置種別＝1  上始まり
            If PubIntStartPositionKbn = 1 Then
                ' Top-down mode starts the configured number of millimetres below the section top
                ' and fills downward.
                D_top = PubDblStrrtPositonMM * ObjCnDblOneMillimeter

                ' Unlike the loop in ReportStart, this one includes index 8, so the staff-name box
                ' also takes part in the stacking.
                For Ix = 0 To ObjIntCntJishaLine


                    ' Hidden boxes are skipped completely, so they use no vertical space and the
                    ' following visible boxes move up to close the gap.
                    If ObjRT_JishaJoho(Ix).Visible = True Then
                        Select Case Ix
                            ' Index 8 comes last, after the telephone/fax box (7) has already been
                            ' placed, so it can take that row's Top. Its height is still added to
                            ' D_top at the end, whichever branch places it.
                            Case 8
                                '担当者名
                                If Me.RtbUserTelFax.Visible = True Then
                                    Me.RtbStaffNm.Top = Me.RtbUserTelFax.Top
                                Else
                                    Me.RtbStaffNm.Top = D_top
                                End If


                            Case 3
                                '住所1  借方税非課税があるときに１行下げる
                                D_top = D_top + ObjCnDblOneMillimeter
                                ObjRT_JishaJoho(Ix).Top = D_top

                            Case 4
                                '住所2
                                '借方税非課税と被って行が一つ無くすれば（めんどー）以下を変更
                                ObjRT_JishaJoho(Ix).Top = D_top

                            Case 6
                                '住所4
                                '借方税非課税と被って行が一つ無くすれば（めんどー）以下を変更
                                ObjRT_JishaJoho(Ix).Top = D_top

                            Case 7
                                '電話、Fax、課
                                '借方税非課税と被って行が一つ無くすれば（めんどー）以下を変更
                                ObjRT_JishaJoho(Ix).Top = D_top


                            Case Else
                                ObjRT_JishaJoho(Ix).Top = D_top


                        End Select
                        ' Only visible boxes advance the position, so each box starts directly
                        ' below the last visible one.
                        D_top = D_top + ObjRT_JishaJoho(Ix).Height

                    End If
                Next

            Else

                '開始位置種別≠1  下始まり
                D_top = RtbCustomerTelEtc.Top - PubDblStrrtPositonMM * ObjCnDblOneMillimeter


                ' Walking from 8 down to 0 places the staff-name box before the telephone/fax box,
                ' which is what Case 7 relies on when it copies RtbStaffNm.Top.
                For Ix = ObjIntCntJishaLine To 0 Step -1

                    If ObjRT_JishaJoho(Ix).Visible = True Then

                        Select Case Ix

                            ' When the staff name is visible, the telephone/fax box moves onto the
                            ' staff row and D_top does not move, so the two share one line of
                            ' height.
                            Case 7
                                '電話、Fax、課
                                '担当者が表示ならば、担当者と同じ行に電話Fax、課
                                If Me.RtbStaffNm.Visible = True Then
                                    Me.RtbUserTelFax.Top = RtbStaffNm.Top
                                Else
                                    D_top = D_top - ObjRT_JishaJoho(Ix).Height - 0
                                    ObjRT_JishaJoho(Ix).Top = D_top

                                End If

                            Case Else
                                ' Each box is placed so that its bottom edge sits at the current
                                ' D_top, and D_top moves up to that box's top.
                                D_top = D_top - ObjRT_JishaJoho(Ix).Height - 0
                                ObjRT_JishaJoho(Ix).Top = D_top

                        End Select

                        If Ix = 3 Then
                            D_top = D_top - 0.059055
                        End If
                    End If

                Next
            End If

        End If

    End Sub

End Class
