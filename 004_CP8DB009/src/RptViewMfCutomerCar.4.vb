Imports DataDynamics.ActiveReports

'----------------------------------------------------------------------
' RptViewMfCutomerCar（顧客車両 車検証項目の印刷）の欠けていた部分:
'   New と InitializeComponent（宣言されたコントロールの生成、PageHeader への登録、
'   InitializeComponentPart2～Part4 の呼び出し）。どこにも書かれていなかったものを最も素直な形で補ったもの。
'   ページヘッダーの高さは配置された項目の下端、用紙は横向き。印字する値は PubStrArgTable1（frm_Main の F7 が設定）。
'----------------------------------------------------------------------
Partial Public Class RptViewMfCutomerCar
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblHensokuki = New DataDynamics.ActiveReports.Label
        Me.lblGrade = New DataDynamics.ActiveReports.Label
        Me.lblShakenbi = New DataDynamics.ActiveReports.Label
        Me.lblColor = New DataDynamics.ActiveReports.Label
        Me.lblSokoKyori = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo = New DataDynamics.ActiveReports.Label
        Me.lblNote = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.lblTorokuNo = New DataDynamics.ActiveReports.Label
        Me.lblTorokuDate = New DataDynamics.ActiveReports.Label
        Me.lblHatuTorokuYYMM = New DataDynamics.ActiveReports.Label
        Me.lblYoto = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaShubetsu = New DataDynamics.ActiveReports.Label
        Me.lblShataiKeijyo = New DataDynamics.ActiveReports.Label
        Me.lblJiJiKbn = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label22 = New DataDynamics.ActiveReports.Label
        Me.Label23 = New DataDynamics.ActiveReports.Label
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label25 = New DataDynamics.ActiveReports.Label
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.lblCarName = New DataDynamics.ActiveReports.Label
        Me.lblJoshaTeiin = New DataDynamics.ActiveReports.Label
        Me.lblSoJuryo = New DataDynamics.ActiveReports.Label
        Me.lblJyuryo = New DataDynamics.ActiveReports.Label
        Me.lblSaiaiSekisaiRyo = New DataDynamics.ActiveReports.Label
        Me.lblMaeAtoJikuJu = New DataDynamics.ActiveReports.Label
        Me.lblMaeMaeJikuJu = New DataDynamics.ActiveReports.Label
        Me.Label27 = New DataDynamics.ActiveReports.Label
        Me.Label28 = New DataDynamics.ActiveReports.Label
        Me.Label29 = New DataDynamics.ActiveReports.Label
        Me.Label30 = New DataDynamics.ActiveReports.Label
        Me.Label31 = New DataDynamics.ActiveReports.Label
        Me.Label34 = New DataDynamics.ActiveReports.Label
        Me.Label35 = New DataDynamics.ActiveReports.Label
        Me.Label36 = New DataDynamics.ActiveReports.Label
        Me.Label37 = New DataDynamics.ActiveReports.Label
        Me.lblShadaiBango = New DataDynamics.ActiveReports.Label
        Me.lblNagasa = New DataDynamics.ActiveReports.Label
        Me.lblAtoMaeJikuJu = New DataDynamics.ActiveReports.Label
        Me.lblTakasa = New DataDynamics.ActiveReports.Label
        Me.lblHaba = New DataDynamics.ActiveReports.Label
        Me.Label43 = New DataDynamics.ActiveReports.Label
        Me.Label44 = New DataDynamics.ActiveReports.Label
        Me.Label45 = New DataDynamics.ActiveReports.Label
        Me.Label46 = New DataDynamics.ActiveReports.Label
        Me.Label47 = New DataDynamics.ActiveReports.Label
        Me.lblAtoAtoJikuJu = New DataDynamics.ActiveReports.Label
        Me.Label49 = New DataDynamics.ActiveReports.Label
        Me.Label32 = New DataDynamics.ActiveReports.Label
        Me.Label33 = New DataDynamics.ActiveReports.Label
        Me.Label38 = New DataDynamics.ActiveReports.Label
        Me.lblRuibetsuNo = New DataDynamics.ActiveReports.Label
        Me.lblKatashikiNo = New DataDynamics.ActiveReports.Label
        Me.Label42 = New DataDynamics.ActiveReports.Label
        Me.Label48 = New DataDynamics.ActiveReports.Label
        Me.Label50 = New DataDynamics.ActiveReports.Label
        Me.Label51 = New DataDynamics.ActiveReports.Label
        Me.Label52 = New DataDynamics.ActiveReports.Label
        Me.lblKatashiki = New DataDynamics.ActiveReports.Label
        Me.lblGendokiKatashiki = New DataDynamics.ActiveReports.Label
        Me.lblNenryoSHurui = New DataDynamics.ActiveReports.Label
        Me.lblHaikiryo = New DataDynamics.ActiveReports.Label
        Me.Label40 = New DataDynamics.ActiveReports.Label
        Me.Label41 = New DataDynamics.ActiveReports.Label
        Me.Label53 = New DataDynamics.ActiveReports.Label
        Me.Label54 = New DataDynamics.ActiveReports.Label
        Me.Label56 = New DataDynamics.ActiveReports.Label
        Me.lblOwnerName = New DataDynamics.ActiveReports.Label
        Me.lblOwnerAddress = New DataDynamics.ActiveReports.Label
        Me.lblOperaterName = New DataDynamics.ActiveReports.Label
        Me.lblOperaterAddress = New DataDynamics.ActiveReports.Label
        Me.lblSiyoHonkyoti = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.Label39 = New DataDynamics.ActiveReports.Label
        Me.lblCarID = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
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
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() { _
            Me.lblHensokuki, Me.lblGrade, Me.lblShakenbi, Me.lblColor, Me.lblSokoKyori, Me.labelHyoukabanInfo, _
            Me.lblNote, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, _
            Me.Label9, Me.Label11, Me.Label1, Me.Label2, Me.Label14, Me.Label16, _
            Me.Label17, Me.Label18, Me.lblTorokuNo, Me.lblTorokuDate, Me.lblHatuTorokuYYMM, Me.lblYoto, _
            Me.lblJidoshaShubetsu, Me.lblShataiKeijyo, Me.lblJiJiKbn, Me.Label20, Me.Label21, Me.Label22, _
            Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.lblCarName, Me.lblJoshaTeiin, _
            Me.lblSoJuryo, Me.lblJyuryo, Me.lblSaiaiSekisaiRyo, Me.lblMaeAtoJikuJu, Me.lblMaeMaeJikuJu, Me.Label27, _
            Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label34, Me.Label35, _
            Me.Label36, Me.Label37, Me.lblShadaiBango, Me.lblNagasa, Me.lblAtoMaeJikuJu, Me.lblTakasa, _
            Me.lblHaba, Me.Label43, Me.Label44, Me.Label45, Me.Label46, Me.Label47, _
            Me.lblAtoAtoJikuJu, Me.Label49, Me.Label32, Me.Label33, Me.Label38, Me.lblRuibetsuNo, _
            Me.lblKatashikiNo, Me.Label42, Me.Label48, Me.Label50, Me.Label51, Me.Label52, _
            Me.lblKatashiki, Me.lblGendokiKatashiki, Me.lblNenryoSHurui, Me.lblHaikiryo, Me.Label40, Me.Label41, _
            Me.Label53, Me.Label54, Me.Label56, Me.lblOwnerName, Me.lblOwnerAddress, Me.lblOperaterName, _
            Me.lblOperaterAddress, Me.lblSiyoHonkyoti, Me.Label12, Me.Label19, Me.Label39, Me.lblCarID, _
            Me.Line1, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, _
            Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Line12, _
            Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line18, _
            Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.Line24, _
            Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, Me.Line30, _
            Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, _
            Me.Line37, Me.Line38, Me.Line39, Me.Line40, Me.Line41, Me.Label8})
        Me.PageHeader.Name = "PageHeader"
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        '配置された項目の下端（Label8: Top 6.65 + Height 0.15）
        Me.PageHeader.Height = 6.8!
        '印字幅 10.1 インチ（Part4 の PrintWidth）が収まる横向き
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Margins.Bottom = 0.5!
    End Sub

End Class
