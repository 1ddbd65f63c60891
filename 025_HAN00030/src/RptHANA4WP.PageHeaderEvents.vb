' Lays out the report's page header in two passes driven by the report engine. The Format handler
' runs first and fills the header controls: the title chosen by paper type, the page number,
' vehicle fields, and a padded multi-line recipient block. It also sets the text, visibility and
' fonts for the own-company lines, the staff name and the customer phone block. The BeforePrint
' handler then reads those Visible flags and heights and moves the blocks vertically relative to
' LineTop. Because of this order, any change to what Format shows or hides also changes where
' BeforePrint stacks the remaining lines.
Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports

Partial Public Class RptHANA4WP
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Runs after PageHeader_Format, so every Visible flag and text set there is already final
    ''' here; heights of the rich text boxes are read as laid out.
    ''' </summary>
    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint
        Dim DblWk As Double
        Dim IntLoop As Integer

        ' Whether or not the customer phone block is shown, its Top is set so that its bottom sits
        ' one ObjCnDblOneMillimeter above LineTop; only the registration number placement differs
        ' between the branches.
        If RtbCustomerTelEtc.Visible = True Then
            '振込み先情報が設定されている場合
            RtbCustomerTelEtc.Top = LineTop.Top - RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter
            ' The & "" turns a Nothing text into an empty string so Trim does not fail; the label
            ' is moved only when it has content.
            If Trim(lblBillTorokuNo.Text & "") <> "" Then
                '登録番号の場所を設定
                lblBillTorokuNo.Top = LineTop.Top - RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter
                ' With the phone block visible, the label shares the block's Top and is
                ' right-aligned from Left 5, so the two can sit on one line without overlapping.
                lblBillTorokuNo.Left = 5
                lblBillTorokuNo.Alignment = TextAlignment.Right
            End If
        Else
            '振込み先情報が未設定の場合
            RtbCustomerTelEtc.Top = LineTop.Top - ObjCnDblOneMillimeter
            If Trim(lblBillTorokuNo.Text & "") <> "" Then
                '登録番号の場所を設定
                lblBillTorokuNo.Top = LineTop.Top - RtbCustomerTelEtc.Height - ObjCnDblOneMillimeter
                ' With no phone block, the label still uses the hidden block's height for its Top
                ' but starts further left at 3.8 and is left-aligned.
                lblBillTorokuNo.Left = 3.8
                lblBillTorokuNo.Alignment = TextAlignment.Left
            End If
        End If


        ' Kind 1 stacks the visible own-company lines top-down from the configured start offset;
        ' any other value stacks them bottom-up from the customer phone block. The loop bound
        ' ObjIntCntJishaLine must not exceed the array's upper bound.
        If PubIntStartPositionKbn = 1 Then
            ' DblWk is the running Top for the next visible line. For example, a start of 10 gives
            ' 10 * ObjCnDblOneMillimeter as the first Top.
            DblWk = PubDblStrrtPositonMM * ObjCnDblOneMillimeter
            For IntLoop = 0 To ObjIntCntJishaLine
                If ObjRT_JishaJoho(IntLoop).Visible = True Then
                    Select Case IntLoop
                        Case 3 ' 会社住所
                            ' The address line at index 3 gets a fixed extra gap of 0.059055
                            ' before it, which pushes it and every later line down by that amount.
                            DblWk = DblWk + 0.059055
                            ObjRT_JishaJoho(IntLoop).Top = DblWk
                        Case 8 ' 電話/FAX
                            ' When the phone/fax box is shown, the staff name is aligned to its
                            ' Top and entry 8 itself is not moved, but DblWk still advances by
                            ' entry 8's height below.
                            If RtbUserTelFax.Visible = True Then
                                RtbStaffNm.Top = RtbUserTelFax.Top
                            Else
                                ObjRT_JishaJoho(IntLoop).Top = DblWk
                            End If
                        Case Else
                            ObjRT_JishaJoho(IntLoop).Top = DblWk
                    End Select
                    ' Hidden entries neither take a position nor consume height, so visible lines
                    ' close up with no blank rows.
                    DblWk = DblWk + ObjRT_JishaJoho(IntLoop).Height + 0 ' 1行分（稼働行）
                End If
            Next IntLoop
        Else
            ' Bottom-up mode begins above the customer phone block, offset by the same configured
            ' start distance, and walks the indexes downward so the highest index lands lowest.
            DblWk = RtbCustomerTelEtc.Top - PubDblStrrtPositonMM * ObjCnDblOneMillimeter
            For IntLoop = ObjIntCntJishaLine To 0 Step -1
                If ObjRT_JishaJoho(IntLoop).Visible = True Then
                    Select Case IntLoop
                        Case 7 ' 電話 
                            If RtbStaffNm.Visible = True Then
                                ' When the staff name is shown, the phone/fax box takes the staff
                                ' name's Top, and DblWk is not reduced for entry 7, so the next
                                ' line up starts where entry 7 would have ended.
                                RtbUserTelFax.Top = RtbStaffNm.Top
                            Else
                                DblWk = DblWk - ObjRT_JishaJoho(IntLoop).Height - 0 ' 1行分（稼働行）
                                ObjRT_JishaJoho(IntLoop).Top = DblWk
                            End If
                        Case Else
                            ' The cursor is reduced by the line's height before assigning Top, so
                            ' each line's bottom touches the previous line's top. For example, a
                            ' cursor of 5.0 and a height of 0.2 give Top 4.8.
                            DblWk = DblWk - ObjRT_JishaJoho(IntLoop).Height - 0 ' 1行分（稼働行）
                            ObjRT_JishaJoho(IntLoop).Top = DblWk
                    End Select
                    ' The gap is subtracted after the address line is placed, which separates
                    ' indexes 0 to 2 above it, mirroring the top-down branch.
                    If IntLoop = 3 Then
                        DblWk = DblWk - 0.059055 ' 会社住所
                    End If
                End If
            Next IntLoop
        End If

    End Sub

    ''' <summary>
    ''' Runs once per page header before BeforePrint; everything set here is recalculated for each
    ''' page, so values from the previous page must be reset explicitly.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Dim StrWk As String
        Dim StrArray() As String
        Dim IntLoop As Integer
        Dim IntToAdrsVal As Integer ' 帳票作成指定
        Dim StrDos As String ' フォント名
        Dim SngSize As Single ' フォントサイズ
        Dim FonStl As System.Drawing.FontStyle ' フォントスタイル

        ' Resets the shared line counter and records this page's order number each time the header
        ' is formatted.
        ObjIntLineCnt = 0
        PubStrPrintedOrderNo = CStr(txtOrderNo.Value & "")

        '」帳票作成指定が行われている場合の処理
        Select Case ObjIntPaperType
            ' Each document kind has two paper type codes that share one title; an unknown code
            ' leaves the title blank rather than keeping an old one.
            Case 11, 12 '見積書
                lblTitle.Text = "御見積書"
            Case 21, 22 '請求書
                lblTitle.Text = "御請求書"
            Case 31, 32 '納品書
                lblTitle.Text = "納品書"
            Case Else
                lblTitle.Text = ""
        End Select

        ' In demo mode, the overlay label is forced to a fixed position and size on every page.
        If PubBlnDemo = True Then
            '評価版の処理
            labelHyoukabanInfo.Visible = True
            labelHyoukabanInfo.Top = 0.5
            labelHyoukabanInfo.Left = 0.5
            labelHyoukabanInfo.Width = 6.3
            labelHyoukabanInfo.Height = 2.2
        Else
            'サンプル帳票用の処理
            labelHyoukabanInfo.Visible = False
        End If


        '頁を設定する
        lblTopRight1.Text = txtTopRight1.Value & Space(1) & "P." & txtPages.Value & "/" & txtMaxPages.Value
        lblTopRight2.Text = txtTopRight2.Value

        '車名・車種
        lblShameiShashu.Text = txtCarNameCarKindNm.Value
        '車台番号
        lblShadaiBango.Text = txtShadaiBango.Value
        '走行距離
        lblSokoKyori.Text = txtSokoKyori.Value
        '型式類別記号
        lblKatashikiRuibetsu.Text = txtKatashikiRuibetsuNo.Value
        '初年度登録年月
        lblShonenToroku.Text = txtShonenTorokuGEEMM.Value
        '車検期限
        lblDateShaken.Text = txtDateShaken.Value
        '原動機型式
        lblGendokiKatashiki.Text = txtGendokiKatashiki.Value
        'ナンバープレート登録年月日
        lblDateToroku.Text = txtDateToroku.Value
        'ナンバープレート登録番号/標板
        lblTorokuNo.Text = txtTorokuNo.Value
        '販売区分
        lblHanbaiKbnNm.Text = txtHanbaiKbnNm.Value

        ' 宛先設定
        IntToAdrsVal = 1
        ' 顧客郵便番号
        lblToAdrs.Text = txtCutomerPostNo.Value
        ' 顧客住所１
        IntToAdrsVal = IntToAdrsVal + 1
        lblToAdrs.Text = lblToAdrs.Text & vbNewLine & txtCutomerAddress1.Value
        ' 顧客住所２
        IntToAdrsVal = IntToAdrsVal + 1
        lblToAdrs.Text = lblToAdrs.Text & vbNewLine & txtCutomerAddress2.Value
        ' 顧客住所３
        IntToAdrsVal = IntToAdrsVal + 1
        lblToAdrs.Text = lblToAdrs.Text & vbNewLine & txtCutomerAddress3.Value
        If Trim(CStr(txtCutomerAddress4.Value & "")) <> "" Then
            ' 顧客住所４
            IntToAdrsVal = IntToAdrsVal + 1
            lblToAdrs.Text = lblToAdrs.Text & vbNewLine & txtCutomerAddress4.Value
        End If
        If Trim(CStr(txtCutomerAddress5.Value & "")) <> "" Then
            ' 顧客住所５
            IntToAdrsVal = IntToAdrsVal + 1
            lblToAdrs.Text = lblToAdrs.Text & vbNewLine & txtCutomerAddress5.Value
        End If
        If Trim(CStr(txtCutomerAddress6.Value & "")) <> "" Then
            ' 顧客住所６
            IntToAdrsVal = IntToAdrsVal + 1
            lblToAdrs.Text = lblToAdrs.Text & vbNewLine & txtCutomerAddress6.Value
        End If
        If Trim(CStr(txtCutomerAddress7.Value & "")) <> "" Then
            ' 顧客住所７
            IntToAdrsVal = IntToAdrsVal + 1
            lblToAdrs.Text = lblToAdrs.Text & vbNewLine & txtCutomerAddress7.Value
        End If

        StrWk = txtCutomerName.Value.ToString()
        If StrWk.Length > 0 Then
            ' Name, group and staff values may hold several lines separated by tabs. Each
            ' tab-separated piece becomes its own line and adds one to the count, and an empty
            ' piece between two tabs still adds a blank line.
            StrArray = StrWk.Split(New Char() {ControlChars.Tab})
            For IntLoop = 0 To UBound(StrArray)
                ' 顧客名
                IntToAdrsVal = IntToAdrsVal + 1
                lblToAdrs.Text = lblToAdrs.Text & vbCrLf & StrArray(IntLoop)
            Next
        End If

        StrWk = txtCustomerGroupName.Value.ToString()
        If StrWk.Length > 0 Then
            StrArray = StrWk.Split(New Char() {ControlChars.Tab})
            For IntLoop = 0 To UBound(StrArray)
                ' 所属会社/部門
                IntToAdrsVal = IntToAdrsVal + 1
                lblToAdrs.Text = lblToAdrs.Text & vbCrLf & StrArray(IntLoop)
            Next
        End If

        StrWk = txtCustomerStaffName.Value.ToString()
        If StrWk.Length > 0 Then
            StrArray = StrWk.Split(New Char() {ControlChars.Tab})
            For IntLoop = 0 To UBound(StrArray)
                ' 担当者名
                IntToAdrsVal = IntToAdrsVal + 1
                lblToAdrs.Text = lblToAdrs.Text & vbCrLf & StrArray(IntLoop)
            Next
        End If

        If IntToAdrsVal < 11 Then
            ' 宛先の空行が足りない場合はセットする
            For IntLoop = IntToAdrsVal + 1 To 11
                lblToAdrs.Text = lblToAdrs.Text & vbCrLf
            Next
        Else
            Select Case IntToAdrsVal
                ' When there is no room to pad, the font is shrunk instead: 11 or 12 lines use
                ' size 9, and 13 or more use size 8, keeping the current font name.
                Case 11, 12
                    lblToAdrs.Font = New Drawing.Font(lblToAdrs.Font.Name.ToString(), 9, Drawing.FontStyle.Regular)
                Case Else
                    lblToAdrs.Font = New Drawing.Font(lblToAdrs.Font.Name.ToString(), 8, Drawing.FontStyle.Regular)
            End Select
        End If
        ' コード表示
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCodeView.Value

        '自社情報クリア
        For IntLoop = 0 To UBound(ObjRT_JishaJoho)
            '自社情報セット
            ObjRT_JishaJoho(IntLoop).Text = ""
            ' Every own-company entry is emptied and hidden before the individual boxes below are
            ' filled, so a line from an earlier page cannot persist; only boxes given text are
            ' made visible again.
            ObjRT_JishaJoho(IntLoop).Visible = False
        Next

        '自社名上部
        RtbUserNmTopInfo.Text = txtUserNmTopInfo.Value & ""
        If Trim(RtbUserNmTopInfo.Text & "") <> "" Then
            ' Text above the company name is shown only when it has content and the
            ' top-information flag is set; otherwise it stays hidden.
            If PubBlnTopInfomation = False Then
                RtbUserNmTopInfo.Visible = False
            Else
                RtbUserNmTopInfo.Visible = True
                StrDos = "ＭＳ 明朝"
                SngSize = 8
                FonStl = Drawing.FontStyle.Regular

                With RtbUserNmTopInfo
                    .SelectionStart = 0
                    .SelectionLength = .Text.Length
                    .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                    .SelectionAlignment = TextAlignment.Left
                End With
            End If
        Else
            RtbUserNmTopInfo.Visible = False
        End If

        '自社情報
        '会社名１
        RtbUserName1.Text = PubStr_UserName1 & ""
        ' This same pattern repeats for each own-company box: assign text, show it only if
        ' non-blank, then apply a font to the whole selection after it becomes visible, as the
        ' existing comment requires.
        If Trim(RtbUserName1.Text & "") <> "" Then
            'Visible = Trueを実施するまで書式設定はしない
            RtbUserName1.Visible = True

            ' フォントサイズを再設定
            StrDos = PubStrFontNameJisha1
            ' CShort rounds the configured size to a whole number with banker's rounding, so 10.5
            ' becomes 10 and 11.5 becomes 12. Fractional sizes are not kept.
            SngSize = CShort(PubDblFontSizeJisha1)
            ' 太字→斜体
            If PubBlnFontBoldJisha1 = True Then
                If PubBlnFontItalicJisha1 = True Then
                    ' The bold and italic flags combine into one of four styles; both flags set
                    ' gives Bold Or Italic.
                    FonStl = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                Else
                    FonStl = System.Drawing.FontStyle.Bold
                End If
            Else
                If PubBlnFontItalicJisha1 = True Then
                    FonStl = System.Drawing.FontStyle.Italic
                Else
                    FonStl = System.Drawing.FontStyle.Regular
                End If
            End If
            With RtbUserName1
                .SelectionStart = 0
                .SelectionLength = .Text.Length
                .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                .SelectionAlignment = TextAlignment.Left
            End With
        Else
            RtbUserName1.Visible = False
        End If
        '会社名２
        RtbUserName2.Text = PubStr_UserName2 & ""
        If Trim(RtbUserName2.Text & "") <> "" Then
            'Visible = Trueを実施するまで書式設定はしない
            RtbUserName2.Visible = True
            ' フォントサイズを再設定
            StrDos = PubStrFontNameJisha2
            SngSize = CShort(PubDblFontSizeJisha2)
            ' 太字→斜体
            If PubBlnFontBoldJisha2 = True Then
                If PubBlnFontItalicJisha2 = True Then
                    FonStl = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                Else
                    FonStl = System.Drawing.FontStyle.Bold
                End If
            Else
                If PubBlnFontItalicJisha2 = True Then
                    FonStl = System.Drawing.FontStyle.Italic
                Else
                    FonStl = System.Drawing.FontStyle.Regular
                End If
            End If
            With RtbUserName2
                .SelectionStart = 0
                .SelectionLength = .Text.Length
                .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                .SelectionAlignment = TextAlignment.Left
            End With

        Else
            RtbUserName2.Visible = False
        End If
        '住所（郵便番号付）
        ReDim StrArray(0)
        ' The address formatter fills StrArray with up to four used lines. The array is pre-sized
        ' to one element, and each UBound check below guards the index it reads, so a shorter
        ' result leaves the later address boxes untouched (still hidden from the reset above).
        StrWk = MjComFunc.P_GetAddressFormat(PubIntPutStyleAdrs, CInt(PubBlnAdrsPnSpace), StrArray)

        If UBound(StrArray) >= 0 Then
            RtbUserAdress1.Text = StrArray(0)
            If Trim(RtbUserAdress1.Text & "") <> "" Then
                'Visible = Trueを実施するまで書式設定はしない
                RtbUserAdress1.Visible = True

                ' フォントサイズを再設定
                StrDos = PubStrFontNameAdrs
                SngSize = CShort(PubDblFontSizeAdrs)
                ' 太字→斜体
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        FonStl = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                    Else
                        FonStl = System.Drawing.FontStyle.Bold
                    End If
                Else
                    If PubBlnFontItalicAdrs = True Then
                        FonStl = System.Drawing.FontStyle.Italic
                    Else
                        FonStl = System.Drawing.FontStyle.Regular
                    End If
                End If
                With RtbUserAdress1
                    .SelectionStart = 0
                    .SelectionLength = .Text.Length
                    .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                    .SelectionAlignment = TextAlignment.Left
                End With
            Else
                RtbUserAdress1.Visible = False
            End If
        End If

        If UBound(StrArray) >= 1 Then
            RtbUserAdress2.Text = StrArray(1)
            If Trim(RtbUserAdress2.Text & "") <> "" Then
                'Visible = Trueを実施するまで書式設定はしない
                RtbUserAdress2.Visible = True

                ' フォントサイズを再設定
                StrDos = PubStrFontNameAdrs
                SngSize = CShort(PubDblFontSizeAdrs)
                ' 太字→斜体
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        FonStl = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                    Else
                        FonStl = System.Drawing.FontStyle.Bold
                    End If
                Else
                    If PubBlnFontItalicAdrs = True Then
                        FonStl = System.Drawing.FontStyle.Italic
                    Else
                        FonStl = System.Drawing.FontStyle.Regular
                    End If
                End If
                With RtbUserAdress2
                    .SelectionStart = 0
                    .SelectionLength = .Text.Length
                    .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                    .SelectionAlignment = TextAlignment.Left
                End With
            Else
                RtbUserAdress2.Visible = False
            End If
        End If

        If UBound(StrArray) >= 2 Then
            RtbUserAdress3.Text = StrArray(2)
            If Trim(RtbUserAdress3.Text & "") <> "" Then
                'Visible = Trueを実施するまで書式設定はしない
                RtbUserAdress3.Visible = True

                ' フォントサイズを再設定
                StrDos = PubStrFontNameAdrs
                SngSize = CShort(PubDblFontSizeAdrs)
                ' 太字→斜体
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        FonStl = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                    Else
                        FonStl = System.Drawing.FontStyle.Bold
                    End If
                Else
                    If PubBlnFontItalicAdrs = True Then
                        FonStl = System.Drawing.FontStyle.Italic
                    Else
                        FonStl = System.Drawing.FontStyle.Regular
                    End If
                End If
                With RtbUserAdress3
                    .SelectionStart = 0
                    .SelectionLength = .Text.Length
                    .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                    .SelectionAlignment = TextAlignment.Left
                End With
            Else
                RtbUserAdress3.Visible = False
            End If
        End If

        If UBound(StrArray) >= 3 Then
            RtbUserAdress4.Text = StrArray(3)
            If Trim(RtbUserAdress4.Text & "") <> "" Then
                'Visible = Trueを実施するまで書式設定はしない
                RtbUserAdress4.Visible = True

                ' フォントサイズを再設定
                StrDos = PubStrFontNameAdrs
                SngSize = CShort(PubDblFontSizeAdrs)
                ' 太字→斜体
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        FonStl = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                    Else
                        FonStl = System.Drawing.FontStyle.Bold
                    End If
                Else
                    If PubBlnFontItalicAdrs = True Then
                        FonStl = System.Drawing.FontStyle.Italic
                    Else
                        FonStl = System.Drawing.FontStyle.Regular
                    End If
                End If
                With RtbUserAdress4
                    .SelectionStart = 0
                    .SelectionLength = .Text.Length
                    .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                    .SelectionAlignment = TextAlignment.Left
                End With
            Else
                RtbUserAdress4.Visible = False
            End If
        End If

        '電話/FAX
        RtbUserTelFax.Text = txtJishaTelFax.Value
        ' The phone/fax box uses a fixed 9-point regular font instead of the configurable
        ' settings.
        If Trim(RtbUserTelFax.Text & "") <> "" Then
            'Visible = Trueを実施するまで書式設定はしない
            RtbUserTelFax.Visible = True

            ' フォントサイズを再設定
            StrDos = "ＭＳ Ｐ明朝"
            SngSize = 9
            FonStl = Drawing.FontStyle.Regular

            With RtbUserTelFax
                .SelectionStart = 0
                .SelectionLength = .Text.Length
                .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                .SelectionAlignment = TextAlignment.Left
            End With
        Else
            RtbUserTelFax.Visible = False
        End If
        ' Appending a space and then trimming makes a Nothing or blank staff name compare equal to
        ' "", so the box is hidden in that case.
        If Trim(txtStaffName.Value & Space(1)) <> "" Then
            'Visible = Trueを実施するまで書式設定はしない
            RtbStaffNm.Text = "担当:" & txtStaffName.Value
            RtbStaffNm.Visible = True

            ' フォントサイズを再設定
            StrDos = "ＭＳ Ｐ明朝"
            SngSize = 9
            FonStl = Drawing.FontStyle.Regular

            With RtbStaffNm
                .SelectionStart = 0
                .SelectionLength = .Text.Length
                .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                ' The staff name is right-aligned, unlike the other own-company boxes, because
                ' BeforePrint may place it on the same Top as the phone/fax box.
                .SelectionAlignment = TextAlignment.Right
            End With
        Else
            RtbStaffNm.Visible = False
        End If

        '店舗・顧客個々の情報による表示----------------------------------------------------------------------------------------
        '基本設定１【お客様TEL／顧客・店舗設定(各伝票フォーム設定)】
        If PubBlnCustomerTel = True Then
            '   TEL を表示する
            If Trim(CStr(txtCutomerTelNoView.Value & "")) <> "" Then
                If Trim(CStr(txtCutomerTelNoView.Value & "")) <> "" Then
                    ' This Visible flag is what BeforePrint reads to choose the registration
                    ' number placement. It is true only when the customer-phone setting is on and
                    ' the phone text is non-blank.
                    RtbCustomerTelEtc.Text = txtCutomerTelNoView.Value
                    RtbCustomerTelEtc.Visible = True

                    ' フォントサイズを再設定
                    StrDos = "ＭＳ 明朝"
                    SngSize = 9
                    FonStl = Drawing.FontStyle.Regular

                    With RtbCustomerTelEtc
                        .SelectionStart = 0
                        .SelectionLength = .Text.Length
                        .SelectionFont = New Drawing.Font(StrDos, SngSize, FonStl)
                        .SelectionAlignment = TextAlignment.Left
                    End With
                Else
                    RtbCustomerTelEtc.Visible = False
                End If
            Else
                RtbCustomerTelEtc.Visible = False
            End If
        Else
            RtbCustomerTelEtc.Visible = False
        End If

    End Sub


End Class
