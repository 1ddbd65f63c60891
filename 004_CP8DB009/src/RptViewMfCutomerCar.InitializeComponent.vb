Imports DataDynamics.ActiveReports

'----------------------------------------------------------------------
' RptViewMfCutomerCar（顧客車両 車検証項目の印刷）の欠けていた部分:
'   New と InitializeComponent（宣言されたコントロールの生成、PageHeader への登録、
'   InitializeComponentPart2～Part4 の呼び出し）。どこにも書かれていなかったものを最も素直な形で補ったもの。
'   ページヘッダーの高さは配置された項目の下端、用紙は横向き。印字する値は PubStrArgTable1（frm_Main の F7 が設定）。
'   位置の書かれた部分（Part2～Part4）に無い項目は S_SetPos / S_SetCaption で Part2～4 の罫線の枠に置く
'   （見出しの文字は無い部分にあったので、枠に合う車検証の項目名を入れる）。
'----------------------------------------------------------------------
Partial Public Class RptViewMfCutomerCar
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Every control, section and page setting is set up here at construction, so a new instance
    ''' needs no further setup before it is run.
    ''' </summary>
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
        '１段目（見出し 0.3～0.45、値 0.45～0.7）: 登録番号・登録年月日・初度登録年月、値のある種別・用途・自家用事業用・形状の見出し
        S_SetCaption(Label1, "自動車登録番号", 0.0!, 0.3!, 2.9!, 0.15!, "7.5pt")
        S_SetCaption(Label2, "登録年月日", 2.9!, 0.3!, 1.05!, 0.15!, "7.5pt")
        S_SetCaption(Label3, "初度登録年月", 3.95!, 0.3!, 1.05!, 0.15!, "7.5pt")
        S_SetCaption(Label4, "自動車の種別", 5.0!, 0.3!, 1.05!, 0.15!, "7.5pt")
        S_SetCaption(Label5, "用途", 6.05!, 0.3!, 0.5!, 0.15!, "7.5pt")
        S_SetCaption(Label6, "自家用・事業用", 6.55!, 0.3!, 0.95!, 0.15!, "7.5pt")
        S_SetCaption(Label7, "車体の形状", 7.5!, 0.3!, 2.55!, 0.15!, "7.5pt")
        S_SetPos(lblTorokuNo, 0.05!, 0.45!, 2.8!, 0.25!, "center")
        S_SetPos(lblTorokuDate, 2.9!, 0.45!, 1.05!, 0.25!, "center")
        S_SetPos(lblHatuTorokuYYMM, 3.95!, 0.45!, 1.05!, 0.25!, "center")
        '所有者の氏名又は名称（1.9～2.2、値は lblOwnerName）
        S_SetCaption(Label9, "所有者の氏名又は名称", 0.0!, 1.9!, 1.3!, 0.3!, "9pt")
        '有効期間の満了する日の段（3.4～3.7）: 満了日、見出しと値の組で グレード（「ード」は Label39）・車体色・変速機・走行距離（「距離」は Label19）
        S_SetPos(lblShakenbi, 1.3!, 3.4!, 1.05!, 0.3!, "center")
        S_SetCaption(Label11, "グレ", 2.35!, 3.4!, 0.35!, 0.15!, "8pt")
        S_SetPos(lblGrade, 2.75!, 3.4!, 2.2!, 0.3!, "left")
        S_SetCaption(Label14, "車体色", 5.0!, 3.4!, 0.4!, 0.3!, "8pt")
        S_SetPos(lblColor, 5.45!, 3.4!, 1.1!, 0.3!, "left")
        S_SetCaption(Label16, "変速機", 6.6!, 3.4!, 0.4!, 0.3!, "8pt")
        S_SetPos(lblHensokuki, 7.05!, 3.4!, 1.75!, 0.3!, "left")
        S_SetCaption(Label17, "走行", 8.85!, 3.4!, 0.4!, 0.15!, "8pt")
        S_SetPos(lblSokoKyori, 9.25!, 3.4!, 0.65!, 0.3!, "right")
        '備考の枠（3.7～6.6）
        S_SetCaption(Label18, "備考", 0.0!, 3.7!, 1.3!, 0.15!, "7.5pt")
        S_SetPos(lblNote, 0.05!, 3.85!, 9.95!, 2.7!, "left")
        lblNote.Style = lblNote.Style.Replace("vertical-align: middle", "vertical-align: top")
        '枠の上: 印刷日と管理CD
        S_SetPos(lblCarID, 0.0!, 0.05!, 10.05!, 0.2!, "right")
        '評価版の表示（PageHeader_Format が体験版の時だけ見せる位置と大きさ）
        S_SetPos(labelHyoukabanInfo, 0.0!, 0.3!, 10.0!, 4.5!, "center")
        labelHyoukabanInfo.Style = "color: Silver; text-align: center; font-weight: bold; font-size: 120pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        labelHyoukabanInfo.Text = "評価版"
        '配置された項目の下端（Label8: Top 6.65 + Height 0.15）
        Me.PageHeader.Height = 6.8!
        '印字幅 10.1 インチ（Part4 の PrintWidth）が収まる横向き
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Margins.Bottom = 0.5!
    End Sub

    '値の項目を置く（文字は Part2～4 の値の項目と同じ明朝 9pt）
    Private Sub S_SetPos(ByVal InCtl As DataDynamics.ActiveReports.Label, ByVal InSngLeft As Single, ByVal InSngTop As Single, ByVal InSngWidth As Single, ByVal InSngHeight As Single, ByVal InStrAlign As String)
        InCtl.Left = InSngLeft
        InCtl.Top = InSngTop
        InCtl.Width = InSngWidth
        InCtl.Height = InSngHeight
        ' Assigning Style replaces the whole string, so any earlier style is lost. That is why
        ' lblNote and labelHyoukabanInfo have their Style changed again after this call.
        InCtl.Style = "text-align: " & InStrAlign & "; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
    End Sub

    '見出しを置く（網掛けと文字は Part2～4 の見出しと同じ）
    Private Sub S_SetCaption(ByVal InCtl As DataDynamics.ActiveReports.Label, ByVal InStrText As String, ByVal InSngLeft As Single, ByVal InSngTop As Single, ByVal InSngWidth As Single, ByVal InSngHeight As Single, ByVal InStrFontSize As String)
        ' Only the position and size survive from S_SetPos, because the next line overwrites its
        ' Style. For Label1 that is Left 0, Top 0.3, Width 2.9 and Height 0.15 inches, the grey
        ' caption just above lblTorokuNo at Top 0.45.
        S_SetPos(InCtl, InSngLeft, InSngTop, InSngWidth, InSngHeight, "center")
        InCtl.Style = "color: Black; text-align: center; font-weight: normal; background-color: #E0E0E0; font-size: " & InStrFontSize & "; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        InCtl.Text = InStrText
    End Sub

End Class
