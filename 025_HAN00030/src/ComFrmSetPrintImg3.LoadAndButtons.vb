' Sets up and drives a print-layout settings dialog. The load handler hides optional controls,
' fixes the keyboard tab order, and then reveals panels and relabels options according to the
' report key taken from PubStrCtrl003. It also fills the printer list and sizes the form for the
' screen DPI. For one fixed registered user name and postal code, and only for six report keys,
' the form is widened to expose a picture option: S_PicControlChange loads the picture file, and
' S_UpdateJishaImage writes the choice back through MjComFunc.S_UpdateTblMfCarEtc. ObjStrFileName
' is shared by these three methods and decides whether a picture file is copied on save. Five font
' buttons share one handler that fills a matching set of labels, while key handlers turn Enter
' into a move to the next control and consume F10.
Partial Friend Class ComFrmSetPrintImg3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form loads, and the order matters. Controls are hidden first, the report-key
    ''' switch then reveals only what that report uses, and P_FormSet runs only after a printer has
    ''' been listed. If no printer is found, the form closes before any later step.
    ''' </summary>
    Private Sub SetPrintImg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' The company-name picture controls start hidden with Rbtn0 checked, so every report uses
        ' the text setting unless S_JishaImageSetVIsibile later reveals them and checks Rbtn1.
        GrpJishaNmPic.Visible = False
        Rbtn0.Visible = False : Rbtn0.Checked = True
        Rbtn1.Visible = False
        BtnSelPic.Visible = False
        lblPicInfo.Visible = False
        PicJishaNm.Visible = False


        ' The window caption is fixed here, while lblTitle below carries the report-specific name.
        Me.Text = "余白・出力体裁等設定"

        'キーイベントをフォームで処理
        Me.KeyPreview = True


        ' Index 0 is left Nothing and slots 1 to 17 hold RbtnKbn1 to RbtnKbn17, so any loop over
        ' this array must start at 1. The tab-order loop below does this, using UBound to get 17.
        ReDim ObjRbtnKbnAdrs(17)
        ObjRbtnKbnAdrs(1) = RbtnKbn1
        ObjRbtnKbnAdrs(2) = RbtnKbn2
        ObjRbtnKbnAdrs(3) = RbtnKbn3
        ObjRbtnKbnAdrs(4) = RbtnKbn4
        ObjRbtnKbnAdrs(5) = RbtnKbn5
        ObjRbtnKbnAdrs(6) = RbtnKbn6
        ObjRbtnKbnAdrs(7) = RbtnKbn7
        ObjRbtnKbnAdrs(8) = RbtnKbn8
        ObjRbtnKbnAdrs(9) = RbtnKbn9
        ObjRbtnKbnAdrs(10) = RbtnKbn10
        ObjRbtnKbnAdrs(11) = RbtnKbn11
        ObjRbtnKbnAdrs(12) = RbtnKbn12
        ObjRbtnKbnAdrs(13) = RbtnKbn13
        ObjRbtnKbnAdrs(14) = RbtnKbn14
        ObjRbtnKbnAdrs(15) = RbtnKbn15
        ObjRbtnKbnAdrs(16) = RbtnKbn16
        ObjRbtnKbnAdrs(17) = RbtnKbn17


        Dim i As Integer
        ' Tab indexes are handed out in sequence from 0: txtLeft 0, txtTop 1, the three check
        ' boxes 2 to 4, the start-position group with its two options and txtStartPmm 5 to 8, and
        ' GrpAdress 9. The loop gives RbtnKbn1 to RbtnKbn17 the values 10 to 26, and
        ' ListBoxPrinter ends at 27, so an inserted control needs its own increment at the right
        ' point.
        Dim IntTabIndex As Integer = 0

        '最初に入力フォーカスが移る順番
        txtLeft.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtTop.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Check1TopInfo.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Check2CustomerTel.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Check3DaihyoNm.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        GrpStartPosition.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        RbtnStartP1Top.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        RbtnStartP2Btm.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtStartPmm.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        GrpAdress.TabIndex = IntTabIndex
        ' The counter is incremented before each assignment, so RbtnKbn1 gets one more than
        ' GrpAdress rather than the same value.
        For i = 1 To UBound(ObjRbtnKbnAdrs)
            IntTabIndex = IntTabIndex + 1
            ObjRbtnKbnAdrs(i).TabIndex = IntTabIndex
        Next

        IntTabIndex = IntTabIndex + 1
        ListBoxPrinter.TabIndex = IntTabIndex

        '-------------
        PnlJishaNmFont.Visible = False
        PnlJishaNmFontView.Visible = False


        '初期状態
        Btn1.Visible = False
        ' Together with Btn1 just above, these hide the first font row, and no branch of the
        ' report-key switch makes them visible again.
        lblBtn1_1.Visible = False
        lblBtn1_2.Visible = False
        lblBtn1_3.Visible = False
        lblBtn1_4.Visible = False
        lblFontName0.Visible = False
        lblFontSize0.Visible = False
        lblFontBold0.Visible = False
        lblFontItalic0.Visible = False
        lblFont2_1.Visible = False
        lblFontImage0.Visible = False


        ' The fourth font row, Btn4 with its labels, is hidden the same way and is likewise never
        ' shown again below.
        Btn4.Visible = False
        lblBtn4_1.Visible = False
        lblBtn4_2.Visible = False
        lblBtn4_3.Visible = False
        lblBtn4_4.Visible = False
        lblFontName3.Visible = False
        lblFontSize3.Visible = False
        lblFontBold3.Visible = False
        lblFontItalic3.Visible = False
        lblImage3Daihyosha.Visible = False
        lblFontImage3.Visible = False

        ' Check3DaihyoNm stays hidden for every report key. Check2CustomerTel, GrpStartPosition
        ' and GrpAdress are only defaults that individual cases switch back on.
        Check2CustomerTel.Visible = False
        Check3DaihyoNm.Visible = False

        GrpStartPosition.Visible = False

        GrpAdress.Visible = False


        ' Both values are read from shared globals. ObjStrReportKey picks the branch below and is
        ' later passed to P_FormSet and compared in the picture methods.
        ObjBlnWakutsuki = PubBlnCtrl001
        '帳票識別キー
        ObjStrReportKey = PubStrCtrl003
        ' Each case sets the title and reveals the panels its report uses. Keys 11 to 13, 21 to
        ' 23, 31 to 33, 101, 102 and 104 show the font panels, the address group, the start
        ' position and the phone check box, and they measure the bottom start option from the
        ' customer contact block. Keys 301 to 404 only set the title. A key that matches no case
        ' keeps the designer title, and every optional panel stays hidden.
        Select Case ObjStrReportKey
            Case "11" '見積書一般用 出力仕様設定
                lblTitle.Text = "見積書一般用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                ' The same bottom-option caption is written in every case that also shows
                ' Check2CustomerTel, so the two always appear together.
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            Case "12" '見積書整備用 出力仕様設定
                lblTitle.Text = "見積書整備用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            Case "13" '見積書一般(車両付)用 出力仕様設定
                lblTitle.Text = "見積書一般(車両付)用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True


            Case "21" '請求書一般用 出力仕様設定
                lblTitle.Text = "請求書一般用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            Case "22" '請求書整備用 出力仕様設定
                lblTitle.Text = "請求書整備用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            Case "23" '請求書一般(車両付)用 出力仕様設定
                lblTitle.Text = "請求書一般(車両付)用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            Case "31" '納品書一般用 出力仕様設定
                lblTitle.Text = "納品書一般用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            Case "32" '納品書整備用 出力仕様設定
                lblTitle.Text = "納品書整備用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            Case "33" '納品書一般(車両付)用 出力仕様設定
                lblTitle.Text = "納品書一般(車両付)用 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            ' For 41, 42 and 51, the address group is shown without the start-position group, and
            ' RbtnKbn12 and RbtnKbn13 are hidden. Case 42 also hides Check1TopInfo.
            Case "41" '車販見積書(専用用紙AE-02) 出力仕様設定
                lblTitle.Text = "車販見積書(専用用紙AE-02) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True


                '縦書き　住所のみ
                RbtnKbn12.Visible = False
                RbtnKbn13.Visible = False

            Case "42" '車販注文書(専用用紙AO-02) 出力仕様設定
                lblTitle.Text = "車販注文書(専用用紙AO-02) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True


                '縦書き　住所のみ
                RbtnKbn12.Visible = False
                RbtnKbn13.Visible = False

                ' Check1TopInfo keeps its tab index 2, but hidden controls are passed over when
                ' focus moves with Tab or Enter.
                Check1TopInfo.Visible = False

            Case "51" '車販見積書(A4白紙) 出力仕様設定
                lblTitle.Text = "車販見積書(A4白紙) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True


                '縦書き　住所のみ
                RbtnKbn12.Visible = False
                RbtnKbn13.Visible = False


            ' For 52, the address group is shown, but RbtnKbn1 to 4, RbtnKbn10 to 15 and
            ' ChkPostNoSpace are hidden. This leaves RbtnKbn5 to 9, 16 and 17 as the visible
            ' choices.
            Case "52" '車販注文書(A4白紙) 出力仕様設定
                lblTitle.Text = "車販注文書(A4白紙) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True


                '縦書き　住所のみ
                RbtnKbn1.Visible = False
                RbtnKbn2.Visible = False
                RbtnKbn3.Visible = False
                RbtnKbn4.Visible = False

                ChkPostNoSpace.Visible = False
                RbtnKbn10.Visible = False
                RbtnKbn11.Visible = False
                RbtnKbn12.Visible = False
                RbtnKbn13.Visible = False
                RbtnKbn14.Visible = False
                RbtnKbn15.Visible = False

                Check1TopInfo.Visible = False


            ' Keys 61 and 62 show only the font panels and the address group, with no
            ' start-position or phone options.
            Case "61" '仕入車両紹介帳票 出力仕様設定
                lblTitle.Text = "仕入車両紹介帳票 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

            Case "62" '顧客車両情報票 出力仕様設定
                lblTitle.Text = "顧客車両情報票 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True


            Case "101" '見積書 出力仕様設定
                lblTitle.Text = "見積書 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True


            Case "102" '請求書随時 出力仕様設定
                lblTitle.Text = "請求書随時 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            ' Unlike 101 and 104, key 103 shows the start-position group but keeps the designer
            ' caption on RbtnStartP2Btm and leaves Check2CustomerTel hidden.
            Case "103" '請求書売掛 出力仕様設定
                lblTitle.Text = "請求書売掛 出力仕様設定"
                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True

            Case "104" '納品書 出力仕様設定
                lblTitle.Text = "納品書 出力仕様設定"
                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "顧客連絡先上端の上"
                '電話・FAX表示
                Check2CustomerTel.Visible = True

            ' Keys 121, 122 and 124 use the same panels as 61 and 62, and their titles differ from
            ' 101, 102 and 104 only by the suffix in parentheses.
            Case "121" '見積書 出力仕様設定
                lblTitle.Text = "見積書 出力仕様設定(H-01)"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

            Case "122" '請求書随時 出力仕様設定
                lblTitle.Text = "請求書随時 出力仕様設定(H-01)"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

            Case "124" '納品書 出力仕様設定
                lblTitle.Text = "納品書 出力仕様設定(H-01)"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

            Case "201" '見積書(A4白紙)(一括請求) 出力仕様設定
                lblTitle.Text = "見積書(A4白紙)(一括請求) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                ' For 201, 202 and 204, the bottom start option is measured from the top of the
                ' detail area instead of the customer contact block, and the phone check box stays
                ' hidden.
                RbtnStartP2Btm.Text = "明細上端の上"

            Case "202" '請求書(A4白紙)(一括請求) 出力仕様設定
                lblTitle.Text = "請求書(A4白紙)(一括請求) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "明細上端の上"

            Case "204" '納品書(A4白紙)(一括請求) 出力仕様設定
                lblTitle.Text = "納品書(A4白紙)(一括請求) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

                '各帳票の印字開始位置
                GrpStartPosition.Visible = True
                RbtnStartP2Btm.Text = "明細上端の上"

            Case "221" '見積書(U-01)(一括請求) 出力仕様設定
                lblTitle.Text = "見積書(U-01)(一括請求) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

            Case "222" '請求書(U-01)(一括請求) 出力仕様設定
                lblTitle.Text = "請求書(U-01)(一括請求) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

            Case "224" '納品書(U-01)(一括請求) 出力仕様設定
                lblTitle.Text = "納品書(U-01)(一括請求) 出力仕様設定"

                '-------------
                '操車者文字 PnlJishaNmFont
                PnlJishaNmFont.Visible = True
                '自社名プレビュー PnlJishaNmFontView
                PnlJishaNmFontView.Visible = True
                '住所のみ横書き・縦書き
                GrpAdress.Visible = True

            ' The label and postcard keys change only the title, so every optional panel keeps the
            ' hidden state set above.
            Case "301" '宛名シール12 出力仕様設定
                lblTitle.Text = "宛名シール12 出力仕様設定"

            Case "311" 'はがき横書き 出力仕様設定
                lblTitle.Text = "はがき横書き 出力仕様設定"

            Case "312" 'はがき縦書き 出力仕様設定
                lblTitle.Text = "はがき縦書き 出力仕様設定"

            Case "401" 'バーコードラベル 30シート 出力仕様設定
                lblTitle.Text = "バーコードラベル 30シート(3X10) 出力仕様設定"


            Case "402" 'バーコードラベル 24シート 出力仕様設定
                lblTitle.Text = "バーコードラベル 24シート(2X12) 出力仕様設定"

            Case "403" 'バーコードラベル 14シート 出力仕様設定
                lblTitle.Text = "バーコードラベル 14シート(2X7) 出力仕様設定"


            Case "404" 'バーコードラベル 12シート 出力仕様設定
                lblTitle.Text = "バーコードラベル 12シート(2X6) 出力仕様設定"

        End Select


        'プリンタ名リスト設定
        Dim Lint As Integer
        ' The helper fills ListBoxPrinter and returns a count. Zero or a negative result means
        ' nothing usable was listed.
        Lint = ComMjComboBox.P_SetListBoxBoxPrinterList(ListBoxPrinter, False)      '現行プリンター(全プリンター共通設定対応)
        If Lint <= 0 Then
            S_MsgBox("有効なプリンタがありません。", "S", 1)
            ' Exit Sub is needed after Close so that P_FormSet, the preview and the sizing code do
            ' not run on a form that is closing.
            Me.Close()
            Exit Sub
        End If

        ' This call runs only after the visibility choices and the printer list are in place, and
        ' it receives the same report key that chose the branch above.
        Call P_FormSet(ObjStrReportKey)



        ' From here to the end of the method, any runtime error is skipped and execution continues
        ' with the next statement, so a failing preview or DPI step does not stop the load.
        On Error Resume Next

        ' 画像フォントサイズ確認表示
        Call S_ChangeFontImage()

        'DPI設定を反映
        ComMjVariable.S_SetDpiAdjustmentFactor(Me.CurrentAutoScaleDimensions.Width.ToString)
        '96dpi = 1.0 ,120dpi = 1.25, 144dpi = 1.5

        '-------------------------
        Me.Width = 810 * ComMjVariable.PubDblAdjustFactor
        ' Using the factor from the comment above, 120 dpi gives 810 × 1.25 = 1012.5 for the width
        ' set just before and 705 × 1.25 = 881.25 here. Each result is converted to a whole-pixel
        ' size.
        Me.Height = 705 * ComMjVariable.PubDblAdjustFactor

        ' S_JishaImageSetVIsibile repeats this user-name and postal-code check and further narrows
        ' the case to six report keys.
        If PubStr_UserName1 = "サンプル商事有限会社" And PubStr_PostNo = "999-9999" Then
            S_JishaImageSetVIsibile()
        End If
    End Sub

    ''' <summary>
    ''' Widens the form and shows the picture controls only when the registered user name and postal
    ''' code match fixed values and the report key is 101, 102, 104, 201, 202 or 204. Otherwise the
    ''' controls stay hidden as Load left them.
    ''' </summary>
    Private Sub S_JishaImageSetVIsibile()
        ' Reset on every call, so a name left over from an earlier call cannot carry into the
        ' comparison in S_UpdateJishaImage.
        ObjStrFileName = ""
        If PubStr_UserName1 = "サンプル商事有限会社" And PubStr_PostNo = "999-9999" Then
            '見積書、請求書
            If ObjStrReportKey = 101 Or ObjStrReportKey = 102 Or ObjStrReportKey = 104 Or ObjStrReportKey = 201 Or ObjStrReportKey = 202 Or ObjStrReportKey = 204 Then
                ' The key test above converts the string key to a number for each comparison. The
                ' extra 340 units of width, scaled by the DPI factor, make room for GrpJishaNmPic
                ' beside the existing layout.
                Me.Width = 1150 * ComMjVariable.PubDblAdjustFactor
                GrpJishaNmPic.Visible = True
                Rbtn0.Visible = True
                Rbtn1.Visible = True
                BtnSelPic.Visible = True
                lblPicInfo.Visible = True
                PicJishaNm.Visible = True
                '画像設定されていればその画像を表示する
                If PubBlnJishaNmPrintPicture Then
                    Rbtn1.Checked = True
                    S_PicControlChange(2, PubStrJishaNmPrintPictureFile)
                    ObjStrFileName = PubStrJishaNmPrintPictureFile
                Else
                    Rbtn0.Checked = True
                End If
            End If
        End If
    End Sub

    '機能：出力画像を変更する
    Private Sub S_UpdateJishaImage()
        '見積書、請求書
        If PubStr_UserName1 = "サンプル商事有限会社" And PubStr_PostNo = "999-9999" Then
            ' This is the same gate as in S_JishaImageSetVIsibile, so nothing is written for other
            ' users or report keys.
            If ObjStrReportKey = 101 Or ObjStrReportKey = 102 Or ObjStrReportKey = 104 Or ObjStrReportKey = 201 Or ObjStrReportKey = 202 Or ObjStrReportKey = 204 Then
                ' Field 3 of the "6000" record for this report key holds "0" for text and "1" for
                ' picture. The flag is written before any copy, so a failed copy below still
                ' leaves "1" stored.
                If Rbtn0.Checked Then
                    Call MjComFunc.S_UpdateTblMfCarEtc("6000", ObjStrReportKey.ToString, 3, "0")
                Else
                    Call MjComFunc.S_UpdateTblMfCarEtc("6000", ObjStrReportKey.ToString, 3, "1")

                    ' A copy is made only when the selected file differs from the stored one.
                    ' S_JishaImageSetVIsibile and S_PicControlChange keep ObjStrFileName equal to
                    ' the stored name until a different file loads successfully.
                    If PubStrJishaNmPrintPictureFile <> ObjStrFileName Then
                        Dim LStrWkFileName As String
                        ' The destination name is PubIntControl1 followed by the result of
                        ' P_GetFileName. For example, 5 and "logo.png" give "5logo.png" under
                        ' PubStrDataPath.
                        LStrWkFileName = PubIntControl1.ToString & P_GetFileName(ObjStrFileName)
                        ' Field 1 is updated only after the copy succeeds, so a failure shows a
                        ' message and keeps the previously stored file name.
                        If Not P_FileCopy(ObjStrFileName, PubStrDataPath & LStrWkFileName, True) Then
                            S_MsgBox("自社名 画像ファイルの設定に失敗しました。", "S", 1)
                        Else
                            Call MjComFunc.S_UpdateTblMfCarEtc("6000", ObjStrReportKey.ToString, 1, LStrWkFileName)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Modes 0 and 1 both release and clear the shown image, mode 2 loads InStrFileName into
    ''' PicJishaNm, and any other mode does nothing. A successful load stores the new path in
    ''' ObjStrFileName, which S_UpdateJishaImage later compares against the saved file.
    ''' </summary>
    Private Sub S_PicControlChange(ByVal InIntShoriMode As Integer, ByVal InStrFileName As String)
        Select Case InIntShoriMode
            Case 0
                If PicJishaNm.Image IsNot Nothing Then
                    PicJishaNm.Image.Dispose()
                    PicJishaNm.Image = Nothing
                End If
            Case 1
                If PicJishaNm.Image IsNot Nothing Then
                    PicJishaNm.Image.Dispose()
                    PicJishaNm.Image = Nothing
                End If
            Case 2
                ' Dir returns a non-empty name only when the file exists. Otherwise the picture is
                ' cleared and lblPicInfo becomes a red-on-yellow warning.
                If Dir(InStrFileName) <> "" Then
                    Try
                        ' The old image is disposed before it is replaced, so its GDI+ resources
                        ' are released.
                        If PicJishaNm.Image IsNot Nothing Then
                            PicJishaNm.Image.Dispose()
                            PicJishaNm.Image = Nothing
                        End If
                        Dim fs As New System.IO.FileStream(InStrFileName, IO.FileMode.Open, IO.FileAccess.Read)
                        Try
                            ' Image.FromStream needs its stream for the whole lifetime of the
                            ' image, so the decoded image is copied into a new Bitmap. That copy
                            ' stays valid after the stream closes, so the file is not held open.
                            Using PicTmp As Image = Image.FromStream(fs)
                                PicJishaNm.Image = New Bitmap(PicTmp)
                            End Using
                        Finally
                            fs.Close()
                        End Try
                        ' This line is reached only when decoding succeeded. On an exception,
                        ' ObjStrFileName keeps its earlier value and only the label shows a
                        ' warning.
                        ObjStrFileName = InStrFileName
                    Catch ex As Exception
                        lblPicInfo.Text = "画像表示に失敗しました"
                        lblPicInfo.BackColor = Color.LightYellow
                        lblPicInfo.ForeColor = Color.Red
                    End Try
                Else
                    PicJishaNm.Image = Nothing
                    lblPicInfo.Text = "画像が有りません"
                    lblPicInfo.BackColor = Color.LightYellow
                    lblPicInfo.ForeColor = Color.Red
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Disposing here releases the form and its controls as soon as it has closed.
    ''' </summary>
    Private Sub SetPrintImg_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs)

        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Enter on RbtnKbn1 to RbtnKbn4 moves focus forward in tab order, skipping controls that are
    ''' not tab stops, descending into containers and wrapping at the end. Marking the key handled
    ''' stops it from being processed further; the other RbtnKbn buttons do not get this handler.
    ''' </summary>
    Private Sub RbtnKbn1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RbtnKbn3.KeyPress, RbtnKbn4.KeyPress, RbtnKbn1.KeyPress, RbtnKbn2.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            'イベントをキャンセルする
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' All five font buttons share this handler. The button's Name picks the preview label that
    ''' seeds the dialog (Btn1 uses lblFontImage0, up to Btn5 with lblFontImage4) and the name,
    ''' size, bold and italic labels of the same row to fill afterwards.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn2.Click, Btn3.Click, Btn1.Click, Btn5.Click, Btn4.Click
        Dim FontDialog1 As New System.Windows.Forms.FontDialog

        With FontDialog1
            'カラーのコントロールは表示しない
            .ShowColor = False
            '表示するフォントの最小・最大値を設定する 
            .MinSize = 4
            ' The dialog limits the selectable size to 4 through 24 points.
            .MaxSize = 24

            '選択されているFontをダイアログの初期フォントにする
            Select Case CType(sender, System.Windows.Forms.Button).Name
                ' Matching compares Name strings, so each case must stay paired with the preview
                ' label of the same row.
                Case Btn1.Name
                    .Font = lblFontImage0.Font

                Case Btn2.Name
                    .Font = lblFontImage1.Font
                Case Btn3.Name
                    .Font = lblFontImage2.Font
                Case Btn4.Name
                    .Font = lblFontImage3.Font
                Case Btn5.Name
                    .Font = lblFontImage4.Font
            End Select


            'ダイアログを表示する
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'OKボタンがクリックされたとき、選択されたFontを表示する

                Select Case CType(sender, System.Windows.Forms.Button).Name
                    ' For example, choosing a 10.5-point bold, non-italic font writes the font
                    ' name, "10.5", CnObjFontBoldTrue and "標準" into the row-0 labels.
                    Case Btn1.Name
                        lblFontName0.Text = .Font.Name
                        lblFontSize0.Text = CStr(.Font.Size)
                        If .Font.Bold Then
                            lblFontBold0.Text = CnObjFontBoldTrue
                        Else
                            lblFontBold0.Text = "標準"
                        End If
                        If .Font.Italic Then
                            lblFontItalic0.Text = CnObjFontItalicTrue
                        Else
                            lblFontItalic0.Text = "標準"
                        End If

                    Case Btn2.Name
                        lblFontName1.Text = .Font.Name
                        lblFontSize1.Text = CStr(.Font.Size)
                        If .Font.Bold Then
                            lblFontBold1.Text = CnObjFontBoldTrue
                        Else
                            lblFontBold1.Text = "標準"
                        End If
                        If .Font.Italic Then
                            lblFontItalic1.Text = CnObjFontItalicTrue
                        Else
                            lblFontItalic1.Text = "標準"
                        End If
                    Case Btn3.Name
                        lblFontName2.Text = .Font.Name
                        lblFontSize2.Text = CStr(.Font.Size)
                        If .Font.Bold Then
                            lblFontBold2.Text = CnObjFontBoldTrue
                        Else
                            lblFontBold2.Text = "標準"
                        End If
                        If .Font.Italic Then
                            lblFontItalic2.Text = CnObjFontItalicTrue
                        Else
                            lblFontItalic2.Text = "標準"
                        End If
                    Case Btn4.Name
                        lblFontName3.Text = .Font.Name
                        lblFontSize3.Text = CStr(.Font.Size)
                        If .Font.Bold Then
                            lblFontBold3.Text = CnObjFontBoldTrue
                        Else
                            lblFontBold3.Text = "標準"
                        End If
                        If .Font.Italic Then
                            lblFontItalic3.Text = CnObjFontItalicTrue
                        Else
                            lblFontItalic3.Text = "標準"
                        End If
                    Case Btn5.Name
                        lblFontName4.Text = .Font.Name
                        lblFontSize4.Text = CStr(.Font.Size)
                        If .Font.Bold Then
                            lblFontBold4.Text = CnObjFontBoldTrue
                        Else
                            lblFontBold4.Text = "標準"
                        End If
                        If .Font.Italic Then
                            lblFontItalic4.Text = CnObjFontItalicTrue
                        Else
                            lblFontItalic4.Text = "標準"
                        End If

                End Select

            End If
        End With
        ' Only the reference is cleared here; the labels already hold everything that was chosen.
        FontDialog1 = Nothing

        ' The preview step runs whether the dialog was confirmed or cancelled.
        Call S_ChangeFontImage()

    End Sub

    ''' <summary>
    ''' ProcessCmdKey calls this for F10, and because it has no body, F10 does nothing on this form.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '----------------------------
        '各種印刷設定・出力内容設定・プレビュー用のバージョンでは使わない

    End Sub

    ''' <summary>
    ''' F10 is reported as handled, so it never reaches the base class handling, while every other
    ''' key goes through the default processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True 'キーイベント処理済
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    ''' <summary>
    ''' All three attached text boxes match the first case, so IME input is disabled for the margin
    ''' and start-position fields. The Case Else branch applies only if another text box is attached
    ''' to this handler.
    ''' </summary>
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTop.GotFocus, txtLeft.GotFocus, txtStartPmm.GotFocus
        Dim txt As System.Windows.Forms.TextBox
        txt = CType(sender, System.Windows.Forms.TextBox)
        Select Case CType(sender, System.Windows.Forms.TextBox).Name
            Case txtLeft.Name, txtTop.Name, txtStartPmm.Name
                txt.ImeMode = System.Windows.Forms.ImeMode.Disable

            Case Else
                txt.ImeMode = System.Windows.Forms.ImeMode.Off
        End Select
    End Sub

    'テキストボックスエンターイベント
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTop.Enter, txtLeft.Enter, txtStartPmm.Enter
        Dim TxtWk As System.Windows.Forms.TextBox
        TxtWk = CType(sender, System.Windows.Forms.TextBox)
        ' Selecting the whole value on entry lets a newly typed number replace it instead of being
        ' added to it.
        TxtWk.SelectAll()

    End Sub

    'TAB相当処理
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTop.KeyPress, txtLeft.KeyPress, txtStartPmm.KeyPress
        ' This follows the same Enter-to-next-control rule as the RbtnKbn1 handler, applied to the
        ' three numeric text boxes.
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            'イベントをキャンセルする
            e.Handled = True
        End If
    End Sub

End Class
