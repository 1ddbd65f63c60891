Imports DataDynamics.ActiveReports

'----------------------------------------------------------------------
' RptCP8DB013Contract（自動車売買契約書）の欠けていた部分:
'   New と InitializeComponent（コントロールの生成、セクションへの登録、InitializeComponentPart2/Part5 の呼び出し）
'   と、契約データ（frm_Main の ObjRowContract = TblDtContractOfCarBought の1行）を項目に入れる PageHeader_Format。
'   どこにも書かれていなかったものを最も素直な形で補ったもの。ページヘッダーの高さは配置された項目の下端に合わせる。
'   位置の書かれた部分（Part2/Part5）に無い値の項目は S_SetPos で置く（見出しの文字は無い部分にあったため出ない）。
'----------------------------------------------------------------------
Partial Public Class RptCP8DB013Contract
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '印刷する契約データ（TblDtContractOfCarBought の1行）
    Public ObjRowContract As System.Data.DataRow

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblCurCarPrice = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblUrinushiName1 = New DataDynamics.ActiveReports.Label
        Me.lblKainushiName1 = New DataDynamics.ActiveReports.Label
        Me.lblShadaiBango = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblNo_CarName_Katashiki = New DataDynamics.ActiveReports.Label
        Me.lblSokoKyori = New DataDynamics.ActiveReports.Label
        Me.lblOwnerName = New DataDynamics.ActiveReports.Label
        Me.lblOwnerAddress = New DataDynamics.ActiveReports.Label
        Me.lblOperaterName = New DataDynamics.ActiveReports.Label
        Me.lblOperaterAddress = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.lblTorokuNo = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.lblCarName = New DataDynamics.ActiveReports.Label
        Me.lblKatashiki = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.lblOwnerTate = New DataDynamics.ActiveReports.Label
        Me.lblShonenEEMM = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.lblDateToroku = New DataDynamics.ActiveReports.Label
        Me.Label22 = New DataDynamics.ActiveReports.Label
        Me.lblDateShaken = New DataDynamics.ActiveReports.Label
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.lblOperatorTate = New DataDynamics.ActiveReports.Label
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.Label30 = New DataDynamics.ActiveReports.Label
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label23 = New DataDynamics.ActiveReports.Label
        Me.Label25 = New DataDynamics.ActiveReports.Label
        Me.Label34 = New DataDynamics.ActiveReports.Label
        Me.Label35 = New DataDynamics.ActiveReports.Label
        Me.Label36 = New DataDynamics.ActiveReports.Label
        Me.Label37 = New DataDynamics.ActiveReports.Label
        Me.Label38 = New DataDynamics.ActiveReports.Label
        Me.Label39 = New DataDynamics.ActiveReports.Label
        Me.Label40 = New DataDynamics.ActiveReports.Label
        Me.lblDateContract = New DataDynamics.ActiveReports.Label
        Me.lblDateMeigiHenko = New DataDynamics.ActiveReports.Label
        Me.lblCurJibaseki = New DataDynamics.ActiveReports.Label
        Me.lblCurJidoshaZei = New DataDynamics.ActiveReports.Label
        Me.lblCurReCycle = New DataDynamics.ActiveReports.Label
        Me.lblCurTotalPrice = New DataDynamics.ActiveReports.Label
        Me.lblShoiyoFutan = New DataDynamics.ActiveReports.Label
        Me.Label41 = New DataDynamics.ActiveReports.Label
        Me.lblKaijoSonkinPercent = New DataDynamics.ActiveReports.Label
        Me.lblDaysKensashoWatashi = New DataDynamics.ActiveReports.Label
        Me.Label31 = New DataDynamics.ActiveReports.Label
        Me.lblDaysKashiTanpo = New DataDynamics.ActiveReports.Label
        Me.Label47 = New DataDynamics.ActiveReports.Label
        Me.Label50 = New DataDynamics.ActiveReports.Label
        Me.Label51 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label27 = New DataDynamics.ActiveReports.Label
        Me.Label28 = New DataDynamics.ActiveReports.Label
        Me.Label52 = New DataDynamics.ActiveReports.Label
        Me.Label29 = New DataDynamics.ActiveReports.Label
        Me.Label53 = New DataDynamics.ActiveReports.Label
        Me.Label54 = New DataDynamics.ActiveReports.Label
        Me.Label32 = New DataDynamics.ActiveReports.Label
        Me.Label33 = New DataDynamics.ActiveReports.Label
        Me.Label43 = New DataDynamics.ActiveReports.Label
        Me.Label44 = New DataDynamics.ActiveReports.Label
        Me.Label45 = New DataDynamics.ActiveReports.Label
        Me.Label46 = New DataDynamics.ActiveReports.Label
        Me.lblTokuyakuJiko = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.lblDateContractPaper = New DataDynamics.ActiveReports.Label
        Me.Label55 = New DataDynamics.ActiveReports.Label
        Me.Label56 = New DataDynamics.ActiveReports.Label
        Me.Label58 = New DataDynamics.ActiveReports.Label
        Me.lblNatsuin1 = New DataDynamics.ActiveReports.Label
        Me.lblNatsuin2 = New DataDynamics.ActiveReports.Label
        Me.lblUrinushiAddress = New DataDynamics.ActiveReports.Label
        Me.lblUrinushiName2 = New DataDynamics.ActiveReports.Label
        Me.Label57 = New DataDynamics.ActiveReports.Label
        Me.Label63 = New DataDynamics.ActiveReports.Label
        Me.Label64 = New DataDynamics.ActiveReports.Label
        Me.lblKainushiAddress = New DataDynamics.ActiveReports.Label
        Me.lblKainushiName2 = New DataDynamics.ActiveReports.Label
        Me.lblDateHikiwatashi = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label42 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.Line9 = New DataDynamics.ActiveReports.Line
        Me.Line10 = New DataDynamics.ActiveReports.Line
        Me.Line11 = New DataDynamics.ActiveReports.Line
        Me.Line12 = New DataDynamics.ActiveReports.Line
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.Line14 = New DataDynamics.ActiveReports.Line
        Me.Line15 = New DataDynamics.ActiveReports.Line
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Line17 = New DataDynamics.ActiveReports.Line
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.Line19 = New DataDynamics.ActiveReports.Line
        Me.Line20 = New DataDynamics.ActiveReports.Line
        Me.Line21 = New DataDynamics.ActiveReports.Line
        Me.Line22 = New DataDynamics.ActiveReports.Line
        Me.Line23 = New DataDynamics.ActiveReports.Line
        Me.Line24 = New DataDynamics.ActiveReports.Line
        Me.Line25 = New DataDynamics.ActiveReports.Line
        Me.Line26 = New DataDynamics.ActiveReports.Line
        Me.Line27 = New DataDynamics.ActiveReports.Line
        Me.Line28 = New DataDynamics.ActiveReports.Line
        Me.Line29 = New DataDynamics.ActiveReports.Line
        Me.Line30 = New DataDynamics.ActiveReports.Line
        Me.Line31 = New DataDynamics.ActiveReports.Line
        Me.Line32 = New DataDynamics.ActiveReports.Line
        Me.Line33 = New DataDynamics.ActiveReports.Line
        Me.Line34 = New DataDynamics.ActiveReports.Line
        Me.Line35 = New DataDynamics.ActiveReports.Line
        Me.Line36 = New DataDynamics.ActiveReports.Line
        Me.Line37 = New DataDynamics.ActiveReports.Line
        Me.Line38 = New DataDynamics.ActiveReports.Line
        Me.Line39 = New DataDynamics.ActiveReports.Line
        Me.Line40 = New DataDynamics.ActiveReports.Line
        Me.Line41 = New DataDynamics.ActiveReports.Line
        Me.Line42 = New DataDynamics.ActiveReports.Line
        Me.Line43 = New DataDynamics.ActiveReports.Line
        Me.Line44 = New DataDynamics.ActiveReports.Line
        Me.Label48 = New DataDynamics.ActiveReports.Label
        Me.Label49 = New DataDynamics.ActiveReports.Label
        Me.Label60 = New DataDynamics.ActiveReports.Label
        Me.Label59 = New DataDynamics.ActiveReports.Label
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() { _
            Me.lblCurCarPrice, Me.labelHyoukabanInfo, Me.lblTitle, Me.lblUrinushiName1, Me.lblKainushiName1, Me.lblShadaiBango, _
            Me.Label1, Me.Label2, Me.lblNo_CarName_Katashiki, Me.lblSokoKyori, Me.lblOwnerName, Me.lblOwnerAddress, _
            Me.lblOperaterName, Me.lblOperaterAddress, Me.Label3, Me.Label12, Me.lblTorokuNo, Me.Label13, _
            Me.lblCarName, Me.lblKatashiki, Me.Label16, Me.Label14, Me.Label17, Me.lblOwnerTate, _
            Me.lblShonenEEMM, Me.Label20, Me.lblDateToroku, Me.Label22, Me.lblDateShaken, Me.Label24, _
            Me.Label15, Me.Label18, Me.lblOperatorTate, Me.Label26, Me.Label30, Me.Label19, _
            Me.Label21, Me.Label23, Me.Label25, Me.Label34, Me.Label35, Me.Label36, _
            Me.Label37, Me.Label38, Me.Label39, Me.Label40, Me.lblDateContract, Me.lblDateMeigiHenko, _
            Me.lblCurJibaseki, Me.lblCurJidoshaZei, Me.lblCurReCycle, Me.lblCurTotalPrice, Me.lblShoiyoFutan, Me.Label41, _
            Me.lblKaijoSonkinPercent, Me.lblDaysKensashoWatashi, Me.Label31, Me.lblDaysKashiTanpo, Me.Label47, Me.Label50, _
            Me.Label51, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label9, _
            Me.Label10, Me.Label11, Me.Label27, Me.Label28, Me.Label52, Me.Label29, _
            Me.Label53, Me.Label54, Me.Label32, Me.Label33, Me.Label43, Me.Label44, _
            Me.Label45, Me.Label46, Me.lblTokuyakuJiko, Me.Label8, Me.lblDateContractPaper, Me.Label55, _
            Me.Label56, Me.Label58, Me.lblNatsuin1, Me.lblNatsuin2, Me.lblUrinushiAddress, Me.lblUrinushiName2, _
            Me.Label57, Me.Label63, Me.Label64, Me.lblKainushiAddress, Me.lblKainushiName2, Me.lblDateHikiwatashi, _
            Me.Line1, Me.Label42, Me.Line2, Me.Line3, Me.Line4, Me.Line5, _
            Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, _
            Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17, _
            Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, _
            Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, _
            Me.Line30, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, _
            Me.Line36, Me.Line37, Me.Line38, Me.Line39, Me.Line40, Me.Line41, _
            Me.Line42, Me.Line43, Me.Line44, Me.Label48, Me.Label49, Me.Label60, _
            Me.Label59})
        Call InitializeComponentPart2()
        Call InitializeComponentPart5()
        '元の配置部分（Part1/3/4）が無く位置の無い、値を入れる項目: 残る見出しの右、無いものは空いた所に置く
        S_SetPos(lblTorokuNo, 0.8!, 1.4!, 2.2!)
        S_SetPos(lblShadaiBango, 3.0!, 1.6!, 2.2!)
        S_SetPos(lblSokoKyori, 5.9!, 1.8!, 0.8!)
        S_SetPos(lblOwnerName, 0.8!, 2.0!, 5.9!)
        S_SetPos(lblOwnerAddress, 0.8!, 2.2!, 5.9!)
        S_SetPos(lblOperaterName, 0.8!, 2.4!, 5.9!)
        S_SetPos(lblOperaterAddress, 0.8!, 2.6!, 5.9!)
        S_SetPos(lblDateHikiwatashi, 3.3!, 3.1!, 1.2!)
        S_SetPos(lblDaysKensashoWatashi, 2.6!, 3.3!, 1.2!)
        S_SetPos(lblCurCarPrice, 1.0!, 3.9!, 0.75!)
        S_SetPos(lblDaysKashiTanpo, 0.1!, 4.4!, 3.0!)
        S_SetPos(lblTokuyakuJiko, 0.1!, 4.6!, 6.6!)
        lblTokuyakuJiko.Height = 0.8!
        S_SetPos(lblDateContractPaper, 0.1!, 5.5!, 1.5!)
        S_SetPos(lblUrinushiAddress, 0.1!, 5.8!, 3.2!)
        S_SetPos(lblUrinushiName1, 0.1!, 6.0!, 3.2!)
        S_SetPos(lblUrinushiName2, 0.1!, 6.2!, 3.2!)
        S_SetPos(lblKainushiAddress, 3.5!, 5.8!, 3.2!)
        S_SetPos(lblKainushiName1, 3.5!, 6.0!, 3.2!)
        S_SetPos(lblKainushiName2, 3.5!, 6.2!, 3.2!)
        Dim SngBottom As Single = 0
        For Each ObjControl As DataDynamics.ActiveReports.ARControl In Me.PageHeader.Controls
            If ObjControl.Top + ObjControl.Height > SngBottom Then SngBottom = ObjControl.Top + ObjControl.Height
        Next
        Me.PageHeader.Height = SngBottom
    End Sub

    ''' <summary>
    ''' Sets a control's left, top and width in report inches and always fixes its height at 0.2, so
    ''' a taller field such as lblTokuyakuJiko must set Height after this call.
    ''' </summary>
    Private Sub S_SetPos(ByVal InCtl As DataDynamics.ActiveReports.ARControl, ByVal InSngLeft As Single, ByVal InSngTop As Single, ByVal InSngWidth As Single)
        InCtl.Left = InSngLeft
        InCtl.Top = InSngTop
        InCtl.Width = InSngWidth
        InCtl.Height = 0.2!
    End Sub

    ''' <summary>
    ''' Returns the trimmed text of one contract column, or "" when no row is set, the column does
    ''' not exist or the value is DBNull, so a missing field prints blank instead of throwing.
    ''' </summary>
    Private Function P_Fld(ByVal InStrField As String) As String
        If ObjRowContract Is Nothing Then Return ""
        If ObjRowContract.Table.Columns.Contains(InStrField) = False Then Return ""
        If IsDBNull(ObjRowContract(InStrField)) Then Return ""
        Return Trim(CStr(ObjRowContract(InStrField)))
    End Function

    ''' <summary>
    ''' Commas are stripped so that Val reads the whole number: "1,234,500" gives 1234500, which
    ''' prints as "1,234,500". A blank field gives 0, which prints as "0".
    ''' </summary>
    Private Function P_FldCur(ByVal InStrField As String) As String
        Return Format(CDec(Val(Replace(P_Fld(InStrField), ",", ""))), "#,##0")
    End Function

    ''' <summary>
    ''' Runs when the page header is formatted and copies the row into the labels. Amounts go
    ''' through P_FldCur and all other fields through P_Fld.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblUrinushiName1.Text = P_Fld("UrinushiName1")
        lblUrinushiName2.Text = P_Fld("UrinushiName2")
        lblUrinushiAddress.Text = P_Fld("UrinushiAddress1")
        lblKainushiName1.Text = P_Fld("KainushiName1")
        lblKainushiName2.Text = P_Fld("KainushiName2")
        lblKainushiAddress.Text = P_Fld("KainushiAddress1")
        lblShadaiBango.Text = P_Fld("ShadaiBango")
        lblCarName.Text = P_Fld("CarName")
        lblKatashiki.Text = P_Fld("Katashiki")
        ' The four parts are always joined with single spaces, so blank parts still leave their
        ' spaces; all four blank gives three spaces.
        lblTorokuNo.Text = P_Fld("RikuunKyoku") & " " & P_Fld("NumPlateNum1") & " " & P_Fld("NumPlateKigo") & " " & P_Fld("NumPlateNum2")
        lblSokoKyori.Text = P_Fld("SokoKyori")
        lblOwnerName.Text = P_Fld("OwnerName")
        lblOwnerAddress.Text = P_Fld("OwnerAddress")
        lblOperaterName.Text = P_Fld("OperaterName")
        lblOperaterAddress.Text = P_Fld("OperaterAddress")
        ' The year and month markers print even when both fields are empty.
        lblShonenEEMM.Text = P_Fld("ShonenNen") & "年" & P_Fld("ShonenTuki") & "月"
        lblDateToroku.Text = P_Fld("DateToroku")
        lblDateShaken.Text = P_Fld("DateShaken")
        lblDateContract.Text = P_Fld("DateContract")
        lblDateMeigiHenko.Text = P_Fld("DateMeigiHenko")
        lblDateHikiwatashi.Text = P_Fld("DateHikiwatashi")
        lblDateContractPaper.Text = P_Fld("DateContractPaper")
        lblCurCarPrice.Text = P_FldCur("CurCarPrice")
        lblCurJibaseki.Text = P_FldCur("CurJibaseki")
        lblCurJidoshaZei.Text = P_FldCur("CurJidoshaZei")
        lblCurReCycle.Text = P_FldCur("CurReCycle")
        lblCurTotalPrice.Text = P_FldCur("CurTotalPrice")
        lblShoiyoFutan.Text = P_Fld("ShoiyoFutan")
        lblKaijoSonkinPercent.Text = P_Fld("KaijoSonkinPercent")
        lblDaysKensashoWatashi.Text = P_Fld("DaysKensashoWatashi")
        lblDaysKashiTanpo.Text = P_Fld("DaysKashiTanpo")
        lblTokuyakuJiko.Text = P_Fld("TokuyakuJiko1")
    End Sub

End Class
