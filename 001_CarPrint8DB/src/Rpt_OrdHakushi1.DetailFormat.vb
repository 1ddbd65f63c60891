' Fills every control of the vehicle order form's detail section each time it is formatted. Its
' data comes from module-level public arrays (always element 1, and element (1, i) for the 18
' accessory rows), a tab-separated company record from P_JishaJohoRead, and string flags in
' ObjstrTbl. Control runs once from top to bottom: the fixed texts and the provisional-notice
' choice, the title chosen by PubIntControl1, the company and customer blocks, vehicle and price
' blocks, trade-in, instalment, insurance, documents and remarks, and last the accessory rows.
' Several labels take their font size from the value P_LenB returns for their text, and the
' insurance area is re-laid out when the optional insurance total is zero. Amounts arrive already
' computed; the only arithmetic here is a few sums, the trade-in price net of the recycle deposit
' and the settlement difference.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' ActiveReports raises Format for the Detail section before laying it out, so every Text,
    ''' Font, Visible and position set here is what prints for that section. The handler writes only
    ''' to controls and locals and never assigns to the public data it reads.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        '会社名はクリア
        Me.lblHojinNm.Text = ""
        ' The employer name and phone are blanked and the birth date keeps only its 年/月/日 frame
        ' with spaces, so no customer value reaches these labels from this handler.
        Me.lblKinmusakiNm.Text = ""
        Me.lblKinmusakiTel.Text = ""
        Me.lblBirthDay.Text = "   年  月  日"

        ' ObjstrTbl(7) equal to "0" selects the short two-sentence provisional notice at 7 pt, and
        ' any other value selects the long contract notice at 5.5 pt. Each Font is rebuilt from
        ' the label's current font name, so only the size changes and the style is forced to
        ' Regular.
        If ObjstrTbl(7) = "0" Then
            Me.lblContractInfo.Text = "この注文書は正式な注文書を作成する間の仮の注文書です。" & vbNewLine & _
                                      "正式な注文書を受取られたら正式な注文書の内容、注意書、特約事項等をよくお読み下さい。"
            Me.lblContractInfo.Font = New System.Drawing.Font(Me.lblContractInfo.Font.Name, 7, System.Drawing.FontStyle.Regular)
        Else
            Me.lblContractInfo.Text = "この注文書および別添の契約書（割賦販売の場合）記載の約款は" _
 & "売買の条件を記載したものですから、これらの事項をよく読んで十分納得した上で署名（記名捺印）して下さい。" _
 & "なお、現金販売の場合はこの注文書（お客様控）が契約書になります。" _
 & "特約事項は裏面に記載されています。" _
 & "また訪問販売の場合であっても、自動車にはクーリング・オフの適用はありません。"
            Me.lblContractInfo.Font = New System.Drawing.Font(Me.lblContractInfo.Font.Name, 5.5, System.Drawing.FontStyle.Regular)
        End If

        ' PubIntControl1 picks the title and copy label: 1 gives 自動車注文請書 with お客様控, 2 gives 自動車注文書
        ' with 売主控, 3 gives 自動車注文請書(控) with no copy label, and any other value falls back to
        ' 自動車注文書 with no copy label.
        Select Case PubIntControl1
            Case 1
                Me.lblTitle.Text = "自動車注文請書"
                Me.lblPageInfo.Text = "お客様控"
            Case 2
                Me.lblTitle.Text = "自動車注文書"
                Me.lblPageInfo.Text = "売主控"
            Case 3
                Me.lblTitle.Text = "自動車注文請書(控)"
                Me.lblPageInfo.Text = ""
            Case Else
                Me.lblTitle.Text = "自動車注文書"
                Me.lblPageInfo.Text = ""
        End Select


        ' Because this test runs after the Select, the " [仮]" suffix lands on whichever title was
        ' chosen; for example, PubIntControl1 = 2 with ObjstrTbl(7) = "0" prints "自動車注文書 [仮]".
        If ObjstrTbl(7) = "0" Then
            Me.lblTitle.Text = Me.lblTitle.Text & " [仮]"
        End If

        '自社データの読込み
        Dim JishaDataArry() As String
        Dim WJishaInfo As String

        ' P_JishaJohoRead returns one tab-delimited string, and Split turns it into positional
        ' fields: 0 and 1 are the two name lines, 2 the postal code, 7 and 8 go to lblUserTelFax,
        ' 9 to 14 are the transfer details and 15 is the flag that enables them. Index 15 is read
        ' later, so the string must hold at least 16 fields or that read throws
        ' IndexOutOfRangeException.
        WJishaInfo = P_JishaJohoRead()
        With WJishaInfo
            JishaDataArry = .Split(vbTab)
        End With


        Me.lblUserName1.Text = JishaDataArry(0)
        Me.lblUserName2.Text = JishaDataArry(1)
        ' The postal code gets the 〒 mark, and fields 7 and 8 share one line separated by three
        ' spaces.
        Me.lblUserPostNo.Text = "〒" & JishaDataArry(2)
        Me.lblUserTelFax.Text = JishaDataArry(7) & Strings.Space(3) & JishaDataArry(8)

        'インボイスの追加
        Dim wInvNo As String

        ' Appending a space and then calling RTrim turns a Nothing result into an empty string and
        ' strips trailing blanks, so the following Trim test sees only real content.
        wInvNo = RTrim(MjComTranslator.P_GetTransTblMfCarEtc(10, 18, 0) & Strings.Space(1))
        If Trim(wInvNo & "") <> "" Then
            ' The value in wInvNo prints only when it is non-blank and
            ' P_GetTransTblMfCarEtcInvoiceNo(1) also returns True. It is then appended to the
            ' existing lblUserTelFax text after two spaces, and that label is set to 8 pt Regular.
            If P_GetTransTblMfCarEtcInvoiceNo(1) = True Then
                '税区分入力有りで且つ車種情報マスタオプション情報の印字設定が印字有り
                Me.lblUserTelFax.Text = Me.lblUserTelFax.Text & Strings.Space(2) & wInvNo
                Me.lblUserTelFax.Font = New System.Drawing.Font(Me.lblUserTelFax.Font.Name, 8, System.Drawing.FontStyle.Regular)

            End If
        End If


        '自社名称書式
        If PubBlnFontBoldJisha1 = True Then
            ' The Bold flag decides which Font constructor is used, and the two-argument form
            ' yields Regular. The name comes from PubStrFontNameJisha1 and the size from
            ' PubDblFontSizeJisha1 via CDec.
            Me.lblUserName1.Font = New System.Drawing.Font(PubStrFontNameJisha1, CDec(PubDblFontSizeJisha1), System.Drawing.FontStyle.Bold)
        Else
            Me.lblUserName1.Font = New System.Drawing.Font(PubStrFontNameJisha1, CDec(PubDblFontSizeJisha1))
        End If
        If PubBlnFontItalicJisha1 = True Then
            ' Italic is layered on afterwards by OR-ing it into the current style, so the two
            ' flags combine; with both True the style is Bold Or Italic.
            Me.lblUserName1.Font = New System.Drawing.Font(Me.lblUserName1.Font, Me.lblUserName1.Font.Style Or System.Drawing.FontStyle.Italic)
        End If

        ' The second name line follows the same two-step rule with its own Jisha2 settings,
        ' independently of line one.
        If PubBlnFontBoldJisha2 = True Then
            Me.lblUserName2.Font = New System.Drawing.Font(PubStrFontNameJisha2, CDec(PubDblFontSizeJisha2), System.Drawing.FontStyle.Bold)
        Else
            Me.lblUserName2.Font = New System.Drawing.Font(PubStrFontNameJisha2, CDec(PubDblFontSizeJisha2))
        End If
        If PubBlnFontItalicJisha2 = True Then
            Me.lblUserName2.Font = New System.Drawing.Font(Me.lblUserName2.Font, Me.lblUserName2.Font.Style Or System.Drawing.FontStyle.Italic)
        End If


        '自社住所
        Dim UserAdrs() As String = New String(0) {}
        Dim wAdressInfo As String

        ' UserAdrs starts as a one-element array, so UBound is 0 rather than -1 before the call.
        ' P_GetAddressFormat is given PubIntPutStyleAdrs and PubBlnAdrsPnSpace, and the lines read
        ' afterwards come from UserAdrs.
        wAdressInfo = P_GetAddressFormat(PubIntPutStyleAdrs, PubBlnAdrsPnSpace, UserAdrs)
        With Me.lblUserAdress1
            .Text = ""
            ' With two or more elements, only the first two are shown, joined by CRLF; with one
            ' element, only UserAdrs(0) is shown. Anything past index 1 is not printed.
            If VB.UBound(UserAdrs, 1) >= 1 Then
                .Text = UserAdrs(0) + vbCrLf + UserAdrs(1)
            Else
                If VB.UBound(UserAdrs, 1) >= 0 Then
                    .Text = UserAdrs(0)
                End If
            End If
        End With

        '　住所をフォーム表示
        If Trim(Me.lblUserAdress1.Text & "") <> "" Then
            ' Visibility and the configured font are applied only for non-blank text; a blank
            ' address leaves the label's visibility and font as they were.
            Me.lblUserAdress1.Visible = True
            '  住所書式設定
            Dim FontName As String
            Dim FontSize As Single
            Dim FontStyle As System.Drawing.FontStyle

            FontName = PubStrFontNameAdrs
            ' The configured size is kept with its fraction, as for the company-name fonts.
            FontSize = CSng(PubDblFontSizeAdrs)
            ' The two flags map onto four styles: both True gives Bold Or Italic, only Bold gives
            ' Bold, only Italic gives Italic, and neither gives Regular.
            If PubBlnFontBoldAdrs = True Then
                If PubBlnFontItalicAdrs = True Then
                    FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                Else
                    FontStyle = System.Drawing.FontStyle.Bold
                End If
            Else
                If PubBlnFontItalicAdrs = True Then
                    FontStyle = System.Drawing.FontStyle.Italic
                Else
                    FontStyle = System.Drawing.FontStyle.Regular
                End If
            End If
            Me.lblUserAdress1.Font = New System.Drawing.Font(FontName, FontSize, FontStyle)
        End If

        ' With PubBlnDemo True, the labelHyoukabanInfo overlay is shown at top 0, left 2 and width
        ' 4, stretched to the full Detail height; otherwise it is hidden. The values are in the
        ' report's layout units.
        If PubBlnDemo = True Then
            Me.labelHyoukabanInfo.Visible = True
            Me.labelHyoukabanInfo.Top = 0.0#
            Me.labelHyoukabanInfo.Left = 2.0#
            Me.labelHyoukabanInfo.Width = 4.0#
            Me.labelHyoukabanInfo.Height = Me.Detail.Height


        Else
            Me.labelHyoukabanInfo.Visible = False

        End If

        ' A newline between each character makes these captions print one character per line, so
        ' they read top to bottom in a narrow label.
        Me.lblMitsumorisharyo.Text = "注" & vbNewLine & "文" & vbNewLine & "車" & vbNewLine & "両"
        Me.lblAzukari1.Text = "預" & vbNewLine & "り" & vbNewLine & "法" & vbNewLine & "定" & vbNewLine & "費" & vbNewLine & "用"
        Me.lblJibaisekiMikeikagaku.Text = "自 賠 責" & vbNewLine & "未経過額"
        Me.lblJidoshaZeiMikeikagaku.Text = "自動車税" & vbNewLine & "未経過額"


        Dim wPrintDate As String
        '発行日付

        '　印刷日付
        If ObjstrTbl(6) = "1" Then
            '  システム日付を印字
            wPrintDate = P_GetSystemDate()
            ' Only ObjstrTbl(6) = "1" prints the system date, formatted by P_DateFormat2 with code
            ' 14; any other value leaves a blank 年 月 日 frame.
            Me.lblPrintDate.Text = P_DateFormat2(wPrintDate, 14)
        Else
            Me.lblPrintDate.Text = "年　　月　　日"
        End If


        '宛先の捺印はクリア
        Me.lblName.Text = ""

        '' 住所
        Me.lblPostNo.Text = P_GetStringLeft("〒" & P_GetPostNoFormat(PubStrCutomerPostNo(1) & "") & Strings.Space(8), 4) & _
                            vbNewLine & P_GetStringMid("〒" & P_GetPostNoFormat(PubStrCutomerPostNo(1) & "") & Strings.Space(8), 5, 5)

        ' The postal label above runs the 〒-prefixed code, padded with eight spaces, through
        ' P_GetStringLeft with 4 and P_GetStringMid with 5, 5, and joins the two pieces with a
        ' newline. The address puts its first four parts on line one and the building and room
        ' parts on line two; + on these strings concatenates.
        Me.lblAdress.Text = PubStrCutomerPrefName(1) _
                            + PubStrCutomerCityName(1) _
                            + PubStrCutomerChoikiName(1) _
                            + PubStrCutomerBanchi(1) _
                            + vbNewLine _
                            + PubStrCutomerBuillName(1) _
                            + PubStrCutomerRoomNo(1)

        ' TEL
        Me.lblTel.Text = PubStrCutomerTelNo(1) & ""

        '  希望納期の西暦和暦変換　[VALUE]は日付のデータ 
        If P_IsDate(Trim(PubStr希望納期(1) & Strings.Space(1))) = True Then
            ' Dates follow one pattern. The value plus a space is trimmed so that Nothing becomes
            ' an empty string, and P_IsDate must accept it before P_DateFormat2 formats the stored
            ' value with code 13; otherwise the label is blank.
            Me.lblKiboNokiDay.Text = P_DateFormat2(PubStr希望納期(1), 13)
        Else
            Me.lblKiboNokiDay.Text = ""
        End If


        '  注文受付日付によって和暦西暦の表示を分ける
        If P_IsDate(Trim(PubStr注文日付(1) & Strings.Space(1))) = True Then
            Me.lblOrderDay.Text = P_DateFormat2(PubStr注文日付(1), 13)
        Else
            Me.lblOrderDay.Text = ""
        End If

        ' Only a value that trims to "0" leaves the label blank. Anything else prints 課税,
        ' including a missing value, since Nothing plus a space trims to an empty string rather
        ' than "0".
        If Trim(PubStr課税事業者区分(1) & Strings.Space(1)) = "0" Then
            Me.lblTaxKbn.Text = ""
        Else
            Me.lblTaxKbn.Text = "課税"
        End If


        '  注文書番号
        Me.lblOrderNo.Text = PubStr_OrderNo(1) & ""

        '  新車、中古車区分
        Select Case PubStr新中区分(1)
            ' 新中区分 "1" and "2" select the two decorated captions; any other value, blank included,
            ' prints nothing.
            Case "1"
                Me.lblShinChuuKbn.Text = "◎　新　車　◎"
            Case "2"
                Me.lblShinChuuKbn.Text = "☆　中古車　☆"
            Case Else
                Me.lblShinChuuKbn.Text = ""
        End Select

        '-------------------------------------------
        '車両情報
        '--------------------------------------------
        '車名
        Me.lblCarName.Text = PubStr車名(1) + " " + PubStr車種(1)

        ' グレード
        Me.lblGrade.Text = PubStrグレード(1) & ""

        ' 型式
        Me.lblKatashiki.Text = PubStr型式(1) & ""

        ' ドア
        Me.lblDoor.Text = P_NumFormatVB(PubIntドア(1) & "", "##")

        ' 排気量
        Me.lblHaikiryo.Text = ""
        ' A displacement side counts as empty when its Double is 0 and its view text is blank. If
        ' both sides are empty, control jumps straight to sizing with an empty label. If one side
        ' is present, it prints alone with a space before its unit. If both are present, side 1,
        ' ":" and side 2 print with no space before the units. On each side the view text wins
        ' over the number.
        If PubDblSoHaikiryo1(1) = 0 And Trim(PubStrSoHaikiryoView1(1) & Strings.Space(1)) = "" Then
            If PubDblSoHaikiryo2(1) = 0 And Trim(PubStrSoHaikiryoView2(1) & Strings.Space(1)) = "" Then
                ' GoTo skips all text building, so the label stays at the empty string set above
                ' and still receives the 8 pt font below.
                GoTo ReKaikyouEnd
            Else
                If Trim(PubStrSoHaikiryoView2(1) & Strings.Space(1)) <> "" Then
                    Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView2(1) & "" & Strings.Space(1) & PubStrHaikiryoUnit2(1)
                Else
                    ' With no view text, the Double is concatenated directly; for example, 1500
                    ' with unit "cc" gives "1500 cc".
                    Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo2(1) & "" & Strings.Space(1) & PubStrHaikiryoUnit2(1)
                End If
            End If
        Else
            If PubDblSoHaikiryo2(1) = 0 And Trim(PubStrSoHaikiryoView2(1) & Strings.Space(1)) = "" Then


                ' Side 1 alone prints the same way as side 2 alone: view text first, otherwise the
                ' number, then a space and unit 1.
                If Trim(PubStrSoHaikiryoView1(1) & Strings.Space(1)) <> "" Then
                    Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView1(1) & "" & Strings.Space(1) & PubStrHaikiryoUnit1(1)
                Else
                    Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo1(1) & "" & Strings.Space(1) & PubStrHaikiryoUnit1(1)
                End If
            Else


                If Trim(PubStrSoHaikiryoView1(1) & Strings.Space(1)) <> "" Then
                    ' In the two-value form the unit follows the value directly, so 1500 and "cc"
                    ' give "1500cc", followed by ":" and side 2 built the same way.
                    Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView1(1) & "" & PubStrHaikiryoUnit1(1)
                Else
                    Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo1(1) & "" & PubStrHaikiryoUnit1(1)
                End If


                ' The colon appears only when both sides are present, separating them.
                Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & ":"

                If Trim(PubStrSoHaikiryoView2(1) & Strings.Space(1)) <> "" Then
                    Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView2(1) & "" & PubStrHaikiryoUnit2(1)
                Else
                    Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo2(1) & "" & PubStrHaikiryoUnit2(1)
                End If


            End If


        End If

ReKaikyouEnd:
        ' Font size steps down with the value P_LenB returns for the text: up to 10 gives 8 pt, 11
        ' gives 7 pt, 12 or 13 gives 6 pt, and anything larger gives 5 pt. The font name is kept.
        Select Case P_LenB(Me.lblHaikiryo.Text)
            Case Is <= 10
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 8, System.Drawing.FontStyle.Regular)
            Case 11
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 7, System.Drawing.FontStyle.Regular)
            Case 12 To 13
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 6, System.Drawing.FontStyle.Regular)
            Case Else
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 5, System.Drawing.FontStyle.Regular)
        End Select


        ' 変速機
        Me.lblHensokuki.Text = PubStr変速器(1) & ""

        ' 登録番号
        Me.lblTorokuNo.Text = PubStr陸運局(1) + Strings.Space(1) + PubStr番号1(1) + Strings.Space(1) + PubStr記号(1) + Strings.Space(1) + PubStr番号2(1) & ""

        ' 仕様区分
        Me.lblShiyou.Text = PubStr仕様区分(1) & ""

        ' 点検記録簿
        If IsNumeric(Trim(PubStr点検記録簿有無(1) & Strings.Space(1))) = True Then
            ' The flag must be numeric after trimming. CInt then converts it, rounding a
            ' fractional value, and P_TransComboConst_TenkenboUmu supplies the caption; a
            ' non-numeric or blank flag gives an empty label. The repair-history field below works
            ' the same way.
            Me.lblTenkenBo.Text = P_TransComboConst_TenkenboUmu(CInt(PubStr点検記録簿有無(1) & ""))
        Else
            Me.lblTenkenBo.Text = ""
        End If

        ' 修復歴
        If IsNumeric(Trim(PubStrShuHukuUmu(1) & Strings.Space(1))) = True Then
            Me.lblShuHukuReki.Text = P_TransComboConst_ShuHukuUmu(CInt(PubStrShuHukuUmu(1) & ""))
        Else
            Me.lblShuHukuReki.Text = ""
        End If

        ' 年式
        Me.lblNenshiki.Text = ""
        ' The year must be numeric. A numeric era code is truncated by Fix, so "4.7" becomes 4,
        ' and is turned into a caption by P_TransComboConst_Gengo with 2; a non-numeric era is
        ' printed as stored. Either way, a space and the year formatted "##" follow.
        If IsNumeric(Trim(PubStrNenshiki_Keishiki(1))) = True Then
            If IsNumeric(PubStr元号(1)) = True Then
                Me.lblNenshiki.Text = P_TransComboConst_Gengo(Fix(PubStr元号(1)), 2) + Strings.Space(1) + P_NumFormatVB(PubStrNenshiki_Keishiki(1) & "", "##")
            Else
                Me.lblNenshiki.Text = PubStr元号(1) + Strings.Space(1) + P_NumFormatVB(PubStrNenshiki_Keishiki(1) & "", "##")
            End If
        End If

        ' 車台番号
        Me.lblShadaiBango.Text = PubStr車台番号(1) & ""

        ' 走行距離
        Me.lblSokoKyori.Text = P_NumFormatVB(PubStrSokoKyori(1) & "", "#,###") & "  Km"

        ' 塗色
        Me.lblColor.Text = PubStr塗色(1) & ""

        ' 車検
        If P_IsDate(Trim(PubStr車検有効期限(1) & Strings.Space(1))) = True Then
            ' An invalid or missing inspection date prints an empty 年 月 日 frame instead of a blank
            ' label.
            Me.lblShakenbi.Text = P_DateFormat2(PubStr車検有効期限(1), 13)
        Else
            Me.lblShakenbi.Text = "　　年　　月　　日"
        End If

        '  消費税の扱い方    0:外税 1:内税 2:非課税
        If PubInt税処理(1) = 0 Then
            Me.lblTaxInfo.Text = PubStrTaxStringSoto
            Me.lblTaxInfo1.Text = "消費税等"
            Me.lblTaxInfo2.Text = "消費税等"
            ' The rate is concatenated as is, so 10 prints "消費税等 10%"; the inclusive version has
            ' no space before the rate.
            Me.lblTaxInfo3.Text = "消費税等 " & PubDblShitadoriTaxRitsu(1) & "%"
            Me.lblTaxInfo4.Text = "消 費 税 等 合 計　(C)"
        Else
            Me.lblTaxInfo.Text = PubStrTaxStringNaka
            Me.lblTaxInfo1.Text = "内消費税等"
            Me.lblTaxInfo2.Text = "内消費税等"
            Me.lblTaxInfo3.Text = "内消費税等" & PubDblShitadoriTaxRitsu(1) & "%"
            Me.lblTaxInfo4.Text = "内 消 費 税 等 合 計　(C)"
        End If

        ' 本体
        Me.lblSharyoHontaiKakaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSharyoHontaiKin(1).ToString)

        ' 値引　
        If IsNumeric(Trim(PubDecYobi1Kin(1) & Strings.Space(1))) = True Then
            ' A positive discount gets "▲" and two spaces before the formatted amount; zero or a
            ' negative value is formatted without the mark.
            If PubDecYobi1Kin(1) > 0 Then
                Me.lblHontaiNebiki.Text = "▲" + Strings.Space(2) + RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi1Kin(1).ToString)
            Else
                Me.lblHontaiNebiki.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi1Kin(1).ToString)
            End If
        End If

        '消費税相当額関連

        ' 税率
        Me.lblKazeitaishoRitsu.Text = PubDblSharyoHontaiTaxRitsu(1) & ""

        ' 課税者象額
        Me.lblKazeiTaishoGaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSahryoHontaiKazeiTaishoKin(1).ToString)

        ' 消費税相当額
        Me.lblKazeiTaishoTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSharyoHontaiTaxKin(1).ToString)

        ' 本体消費税等合計
        Me.lblHontaiTotalTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecSharyoHontaiTaxKin(1) + PubDecFuzokuhinTaxKin(1) + PubDecTokubetsuTaxKin(1) + PubDecYobi2TaxKin(1)).ToString)

        '-------------------------------------------
        '付属品関連
        '-------------------------------------------
        '付属品の場合
        ' 消費税率
        Me.lblFuzokuhinRitsu.Text = PubDblFuzokuhinTaxRitsu(1) & ""

        ' 付属品金額
        Me.lblFuzokuhin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecFuzokuhinKin(1).ToString)

        ' 　付属品消費税
        Me.lblFuzokuhinTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecFuzokuhinTaxKin(1).ToString)

        ' 特装税率
        Me.lblTokubetsuShiyouRitsu.Text = PubDblTokubetsuTaxRitsu(1) & ""

        ' 特装金額
        Me.lblTokubetsu.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTokubetsuKin(1).ToString)

        ' 特装消費税
        Me.lblTokubetsuTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTokubetsuTaxKin(1).ToString)

        ' 本体用備
        Me.lblHontaiYobi.Text = PubStr予備2(1) & ""

        ' 備考買替
        Me.lblHontaiYobiMoney.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi2Money(1).ToString)

        ' 本体消費税
        Me.lblHontaiYobiMoneyTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi2TaxKin(1).ToString)


        '***************************************************************************************************************
        '*  手書き処理     (総合関数台数分ループさせ差し込み処理）
        '***************************************************************************************************************
        '  項目を追加した部分の集計項目を非課税他に 集計されない形に変更(消費税相当額計算)

        '   本体−(消費税相当額の合計)
        Me.lblHontaiTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecGenkinHanbaiKakakuKin(1).ToString)

        '----------------------------------------------------------------------------
        '費用関係
        '-----------------------------------------------------------------------------
        ' 諸費用

        ' 検査登録代行料
        Me.lblKensaTorokuHiyou.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecKensaTorokuDaikoHiyo(1).ToString)

        ' 車庫証明代行料
        Me.lblShakoShomei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShakoShomeiDaikoHiyo(1).ToString)

        ' 納車費用
        Me.lblNoshahiyou.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecNoshaHiyo(1).ToString)

        ' 下取車処理代行料
        Me.lblShitadoritetuduki.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadorishaDaikoHiyo(1).ToString)

        ' 下取車査定料
        Me.lblShitadorisateiryou.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadoriSateiryo(1).ToString)


        '非課税用他項目
        ' 項目１金額
        Me.lblKazeiYobiM1.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin1(1).ToString)

        ' 項目１名称
        Me.lblKazeiYobiN1.Text = PubStrShokeihiKazeiYobiNm1(1) & ""

        ' Each extra taxable item's name and amount fill separate labels, so an amount still
        ' prints when its name is blank.
        Me.lblKazeiYobiN2.Text = PubStrShokeihiKazeiYobiNm2(1) & ""

        ' 項目２金額
        Me.lblKazeiYobiM2.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin2(1).ToString)

        ' 項目３名称
        Me.lblKazeiYobiN3.Text = PubStrShokeihiKazeiYobiNm3(1) & ""

        ' 項目３金額
        Me.lblKazeiYobiM3.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin3(1).ToString)

        ' 項目４名称
        Me.lblKazeiYobiN4.Text = PubStrShokeihiKazeiYobiNm4(1) & ""

        ' 項目4金額
        Me.lblKazeiYobiM4.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin4(1).ToString)

        ' 項目用消費税率
        Me.lblKazeiTax.Text = PubDblShohiyouKazeiTaxRitsu(1) & ""

        ' 項目消費税
        Me.lblShokeihiKazeiTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoKazeiTaxKin(1).ToString)

        ' 項目用消費税計
        '  これは項目用消費税＋項目用金額
        Me.lblShokeihiKazeiMoney.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoKazeiTotalKin(1).ToString)

        '-------------------------------------------------------------------
        '  自動車税等

        ' 月
        Me.lblJidoshaZeiMonth.Text = ""
        ' The start month is shown only when numeric, formatted "##"; otherwise the label stays
        ' cleared.
        If IsNumeric(Trim(PubInt自動車税開始月(1) & "")) = True Then
            Me.lblJidoshaZeiMonth.Text = P_NumFormatVB(PubInt自動車税開始月(1) & "", "##")
        End If


        ' 自動車税
        Me.lblJisoshaZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車税額(1).ToString)

        ' 自動車取得税
        Me.lblJidoshaShutokuZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車取得税(1).ToString)

        ' 自動車取得税名称
        Dim wKeisai As Boolean
        ' The caption comes from P_GetTransTblShutokuzeiName, given wKeisai, and passes through
        ' P_SetSpaceString with 0 before display.
        Me.lblShutokuzeiName.Text = P_SetSpaceString(P_GetTransTblShutokuzeiName(wKeisai), 0)

        ' 自動車重量税
        Me.lblJidoshaJuryoZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車重量税(1).ToString)

        ' 下取車未納自動車税
        Me.lblShitadoriMinouZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec下取車未納自動車税(1).ToString)

        ' 自動車関連税計
        Me.lblJidoshaShozeiTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDec自動車税額(1) + PubDec自動車取得税(1) + PubDec自動車重量税(1) + PubDec下取車未納自動車税(1)).ToString)


        '-------------------------------------------------------------------
        '  非課税項目関連
        ' 自賠責保険料
        Me.lblJibaiseki.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自賠責保険料(1).ToString)

        ' 任意保険金合計
        '***************************************************************************************************************
        '*  手書き処理     (総合関数台数分ループさせ差し込み処理）
        '***************************************************************************************************************
        Me.lblNini.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW任意保険金合計(1).ToString)
        ' A zero optional-insurance total collapses the block to compulsory insurance only. The
        ' caption widens to 1.15 and changes text, lblJibaiseki moves to left 1.5 with width 1.05,
        ' and the optional caption, the amount, LblHokenryoHO and LineHokenryo2T are hidden. Any
        ' nonzero total leaves the designed layout untouched.
        If IsNumeric(PubDecW任意保険金合計(1)) = True Then
            If PubDecW任意保険金合計(1) = 0 Then
                Me.lblHokenryo1.Width = 1.15
                Me.lblHokenryo1.Text = "自 賠 責 保 険 料"
                Me.lblHokenryo2.Visible = False
                Me.lblJibaiseki.Left = 1.5
                Me.lblJibaiseki.Width = 1.05

                Me.lblHokenryo3.Visible = False
                Me.lblNini.Visible = False
                ' LineHokenryo1 becomes a vertical line at x 1.5, the new left edge of
                ' lblJibaiseki, and the two horizontal lines are cut to end at 2.6.
                Me.LineHokenryo1.X1 = 1.5
                Me.LineHokenryo1.X2 = 1.5
                Me.LineHokenryo2Y.X2 = 2.6
                Me.LineHokenryo3Y.X2 = 2.6
                Me.LineHokenryo2T.Visible = False
                Me.LblHokenryoHO.Visible = False
            End If
        End If


        '' ＪＡＦ入会金等
        Me.lblJAF.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecJAF(1).ToString)


        ' 預り法定費用----------------------------------------------------------
        ' 預り検査登録代行料
        Me.lblAzukariKensaToroku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec検査登録(1).ToString)

        ' 預り車庫証明代行料
        Me.lblAzukariShakoShomei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec車庫証明(1).ToString)

        ' 預り下取車処理代行料
        Me.lblAzukariSitadori.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec下取車預法定費用(1).ToString)

        '-------------------------------------------------------------------------------
        '   非課税項目
        '　　　金額・項目・項目名称

        ' 項目１名称
        Me.lblHikazeiYobiNm1.Text = PubStr非課税他1名称(1) & ""
        ' 項目１金額
        Me.lblHikazeiYobiM1.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他1(1).ToString)

        ' 項目２名称
        Me.lblHikazeiYobiNm2.Text = PubStr非課税他2名称(1) & ""
        ' 項目２金額
        Me.lblHikazeiYobiM2.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他2(1).ToString)

        ' 項目３名称
        Me.lblHikazeiYobiNm3.Text = PubStr非課税他3名称(1) & ""
        ' 項目３金額
        Me.lblHikazeiYobiM3.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他3(1).ToString)

        ' 項目４名称
        Me.lblHikazeiYobiNm4.Text = PubStr非課税他4名称(1) & ""
        ' 項目４金額
        Me.lblHikazeiYobiM4.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他4(1).ToString)
        ' その他計----------------------------------------------------
        ' 自賠責　 +  任意保険金  +  JAF

        Me.lblSonotaTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDec自賠責保険料(1) + _
                                                             PubDecW任意保険金合計(1) + _
                                                             PubDecJAF(1) + _
                                                             PubDec検査登録(1) + _
                                                             PubDec車庫証明(1) + _
                                                             PubDec下取車預法定費用(1) + _
                                                             PubDec非課税他1(1) + PubDec非課税他2(1) + PubDec非課税他3(1) + PubDec非課税他4(1)).ToString)
        '------------------------------------------------------------------------
        '消費税計
        '   ※内税技　取扱い注意(ここはすべて、仮に設定された消費税率で計算されているか、台数分足し込まれた金額)
        '-----------------------------------------------------------------------
        ' 消費税合計
        Me.lblShokeihiTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoAllTotalKin(1).ToString)

        ' 外税時の消費税
        Me.lblShohizeiTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTaxAllTotalKin(1).ToString)

        '------------------------------------------------------------------------
        '現金販売価格
        '  ※ここは各項目を集計した値ではなく、よくわからないが、消費税の外税、内税処理の結果を
        '    集計した値を表示させている。
        '
        '  　内税の場合と外税の場合ではそれぞれ異なっている。
        '-------------------------------------------------------------------------
        '現金販売価格　(  PubDecSogokeiKin ） +  (PubDecTaxAllTotalKin)   
        ' 　内税の場合は消費税と現金販売価格が等しくなる
        '　　　(外税時のみの加算になる）

        Me.lblGenkinHanbaiKakaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecSogokeiKin(1) + PubDecTaxAllTotalKin(1)).ToString)

        '------------------------------------------------------------------------
        '各消費税の計算関数(PUBSUB.BAS)において処理を行っているため
        '   （F4からF6の値がそれぞれマイナス値の時の処理）
        '  　各消費税処理結果はプラス値
        '-----------------------------------------------------------------------------

        If PubInt税処理(1) = 0 Then
            ' The formula caption follows the tax mode chosen earlier: exclusive tax (0) adds C,
            ' the tax total captioned (C) above, and any other mode shows only A + B.
            Me.lblGenkinInfo.Text = "A + B + C"
        Else
            Me.lblGenkinInfo.Text = "A + B"

        End If

        '--------------------------------------------------------------------------------
        '下取車価額と下取車リサイクル預託金
        '  　　（上から金額の大きい順に計算される）
        '--------------------------------------------------------------------------------
        'PubDecW下取車リサイクル預託金_BW(1)=""と判定すると正しく認識されないため・・・
        '上記対応          
        If IsNumeric(Trim(PubDecShitadoriRecycleKin(1) & "")) = True Then

            '下取車リサイクル預託金有り
            Me.lblShidatoriKakaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecW下取車査定額(1) - PubDecShitadoriRecycleKin(1)).ToString())
            ' The price above is the assessment less the recycle deposit; for example, 500000 and
            ' 10000 give 490000. The deposit gets its own label, so the two add back to the
            ' assessment. In the other branch the full assessment prints and the deposit label is
            ' blank.
            Me.lblShitadoriRecycleKin2.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadoriRecycleKin(1).ToString())
        Else
            '    '' 下取車価額　 ( PubDecW下取車査定額(1) ) 

            '下取車リサイクル預託金なし
            Me.lblShidatoriKakaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車査定額(1).ToString())
            '下取車リサイクル預託金なし

            Me.lblShitadoriRecycleKin2.Text = ""

        End If


        '------------------------------------------------------------------------
        ' 下取車残債額

        Me.lblShitadoriZansaiGaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車残債額(1).ToString)

        '---------------------------------------------------------------------------
        ' 下取車価格
        Me.lblShitadoriTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車価格(1).ToString)

        ' 下取車消費税
        '   下取消費税の金額を計算している  これをそのまま下取車消費税額として表示
        Me.lblShitadoriZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadorishaTaxKin(1).ToString)

        '------------------------------------------------------------------
        '現金
        Me.lblGenkin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW現金(1).ToString)

        '見積請負の場合は書式を変える
        If ObjstrTbl(2) = "1" Then
            ' ObjstrTbl(2) = "1" bolds the cash amount; both branches keep 8 pt and the existing
            ' font name.
            Me.lblGenkin.Font = New System.Drawing.Font(Me.lblGenkin.Font.Name, 8, System.Drawing.FontStyle.Bold)
        Else
            Me.lblGenkin.Font = New System.Drawing.Font(Me.lblGenkin.Font.Name, 8, System.Drawing.FontStyle.Regular)
        End If

        ' 申込金
        Me.lblMoushikomikin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW申込金(1).ToString)

        '------------------------------------------------------------------------
        '下取車価額
        Me.lbbShitadorisha.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車価格(1).ToString)
        '頭金
        Me.lblAtamakin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW頭金合計(1).ToString)

        '------------------------------------------------------------------------
        '支払金合計
        Me.lblKappuGankin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW割賦元金(1).ToString)

        '支払金合計　PubDecW支払金合計は[wShiharaiGokeikingaku]
        Me.lblShiharaiGokeikin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW支払金合計(1).ToString)

        '********************************************************************************
        '   下取車関係の終わり
        '   ここから購入車両下取車買換え関連の始まり
        '********************************************************************************
        Dim WORK_CarMei As String
        Dim WORK_SyashuMei As String

        WORK_CarMei = PubStr下取車名(1)
        WORK_SyashuMei = PubStr下取車種(1)

        ' A blank car name, Nothing included via the appended space, drops the leading name and
        ' space, so only the type prints rather than a type preceded by a space.
        If Trim(WORK_CarMei + Strings.Space(1)) <> "" Then
            Me.lblShitadoriCarName.Text = WORK_CarMei + Strings.Space(1) + WORK_SyashuMei & ""
        Else
            Me.lblShitadoriCarName.Text = WORK_SyashuMei & ""
        End If

        ' The year label is cleared first, so a non-numeric year leaves it blank. Unlike the
        ' purchased car, the era is passed to P_TransComboConst_Gengo as trimmed text rather than
        ' through Fix.
        Me.lblShitadoriNenshiki.Text = ""
        If IsNumeric(Trim(PubStr下取車年式(1) + Strings.Space(1))) = True Then
            If IsNumeric(Trim(PubStr下取車年式元号(1) + Strings.Space(1))) = True Then
                Me.lblShitadoriNenshiki.Text = P_TransComboConst_Gengo(Trim(PubStr下取車年式元号(1) + Strings.Space(1)), 2) + Strings.Space(1) + P_NumFormatVB(PubStr下取車年式(1) & "", "##")
            Else
                Me.lblShitadoriNenshiki.Text = Trim(PubStr下取車年式元号(1) + Strings.Space(1)) + Strings.Space(1) + P_NumFormatVB(PubStr下取車年式(1) & "", "##")
            End If
        End If

        '下車車両陸運局番号
        Me.lblShitadoriTorokuNo.Text = PubStr下取車陸運局(1) + Strings.Space(1) + PubStr下取車番号1(1) + Strings.Space(1) + PubStr下取車記号(1) + Strings.Space(1) + PubStr下取車番号2(1) & ""

        ' 型式
        Me.lblShitadoriKatashiki.Text = PubStr下取車型式(1) & ""

        'フレームNo.
        Me.lblShitadoriShadaiNo.Text = PubStr下取車車台番号(1) & ""


        ' 車検満了日
        If P_IsDate(Trim(PubStr下取車車検満了日(1) & Strings.Space(1))) = True Then
            ' Trade-in dates use P_DateFormat2 code 12 instead of 13 and print blank when invalid;
            ' the assessment date below does the same.
            Me.lblShitadoriShakennbi.Text = P_DateFormat2(PubStr下取車車検満了日(1), 12)
        Else
            Me.lblShitadoriShakennbi.Text = ""
        End If

        ' 走行距離
        Me.lblShidadoriSoko.Text = P_NumFormatVB(PubInt下取車走行距離(1) & "", "#,###") & " Km"

        ' 自賠責未経過額
        Me.lblShitadoriJibaiMikeika.Text = P_NumFormatVB(PubDecW下取車自賠責未経過額(1) & "", "#,###") & " 円"

        ' 自動車税未経過額
        Me.lblShitadoriZeiMikeika.Text = P_NumFormatVB(PubDecW下取車自動車税未経過額(1) & "", "#,###") & " 円"

        ' 下取車リサイクル預託金
        Me.lblShitadoriRecycleKin.Text = P_NumFormatVB(PubDecShitadoriRecycleKin(1) & "", "#,###") & " 円"

        ' 下取車査定額
        Me.lblShitadoriSateigaku.Text = P_NumFormatVB(PubDecW下取車価格(1) & "", "#,###") & " 円"

        ' 査定日
        If P_IsDate(Trim(PubStr下取車査定日(1) & Strings.Space(1))) = True Then
            Me.lblShitadoriSateibi.Text = P_DateFormat2(PubStr下取車査定日(1), 12)
        Else
            Me.lblShitadoriSateibi.Text = ""
        End If


        ' 所有者
        Me.lblShitadoriShoyusha.Text = Trim(PubStrW下取車所有者名(1) & "")
        ' The owner-name font follows the value P_LenB returns: up to 25 gives 8 pt, 26 to 29
        ' gives 7 pt, 30 to 33 gives 6 pt, and 34 and above gives 5 pt. The four ranges cover
        ' every integer, so a font is always set.
        Select Case P_LenB(Me.lblShitadoriShoyusha.Text)
            Case Is <= 25
                Me.lblShitadoriShoyusha.Font = New System.Drawing.Font(Me.lblShitadoriShoyusha.Font.Name, 8, System.Drawing.FontStyle.Regular)
            Case 26 To 29
                Me.lblShitadoriShoyusha.Font = New System.Drawing.Font(Me.lblShitadoriShoyusha.Font.Name, 7, System.Drawing.FontStyle.Regular)
            Case 30 To 33
                Me.lblShitadoriShoyusha.Font = New System.Drawing.Font(Me.lblShitadoriShoyusha.Font.Name, 6, System.Drawing.FontStyle.Regular)
            Case Is >= 34
                Me.lblShitadoriShoyusha.Font = New System.Drawing.Font(Me.lblShitadoriShoyusha.Font.Name, 5, System.Drawing.FontStyle.Regular)
        End Select


        ' 使用者
        Me.lblShiyousha.Text = Trim(PubStrW下取車使用者名(1) & "")
        ' The user-name thresholds sit one lower than the owner's, so a result of 25 gives 7 pt
        ' here but 8 pt for the owner.
        Select Case P_LenB(Me.lblShiyousha.Text)
            Case Is <= 24
                Me.lblShiyousha.Font = New System.Drawing.Font(Me.lblShiyousha.Font.Name, 8, System.Drawing.FontStyle.Regular)
            Case 25 To 28
                Me.lblShiyousha.Font = New System.Drawing.Font(Me.lblShiyousha.Font.Name, 7, System.Drawing.FontStyle.Regular)
            Case 29 To 32
                Me.lblShiyousha.Font = New System.Drawing.Font(Me.lblShiyousha.Font.Name, 6, System.Drawing.FontStyle.Regular)
            Case Is >= 33
                Me.lblShiyousha.Font = New System.Drawing.Font(Me.lblShiyousha.Font.Name, 5, System.Drawing.FontStyle.Regular)
        End Select

        '---------------------------------------------------------------------------------------------
        Me.lblKappuTotalKaisu.Text = P_NumFormatVB(PubIntW支払回数(1) & "", "###") & ""

        ' 割賦初回
        Me.lblKappuShokai.Text = P_NumFormatVB(PubDecW第1回分割支払金(1) & "", "#,###") & " 円"

        ' ２回目以降
        Me.lblKappuNikaime.Text = P_NumFormatVB(PubDecW第2回分割支払金(1) & "", "#,###") & " 円"

        ' Payment counts use "###" with " 回", and payment amounts use "#,###" with " 円", all
        ' through P_NumFormatVB.
        Me.lblKappuKaisu.Text = P_NumFormatVB(PubIntW第2回分割支払回数(1) & "", "###") & " 回"


        Me.lblKappuBonusJi.Text = P_NumFormatVB(PubDecW賞与月加算分割支払金(1) & "", "#,###") & " 円"


        Me.lblKappuKaisuB.Text = P_NumFormatVB(PubIntW賞与月加算分割支払回数(1) & "", "###") & " 回"

        ' 支払期間
        Dim WTmpStr支払期間年月 As String

        ' "/01" is appended so that a year/month value such as YYYY/MM can pass P_IsDate as a full
        ' date, and both ends print with code 212. An invalid start leaves six spaces as a
        ' placeholder.
        If P_IsDate(Trim(PubStrW支払開始日付(1) & Strings.Space(1)) & "/01") = True Then
            WTmpStr支払期間年月 = P_DateFormat2(PubStrW支払開始日付(1) & "/01", 212) & "～"
        Else
            WTmpStr支払期間年月 = Strings.Space(6)
        End If

        ' With a valid start, the formatted end follows the "～". Without one, "～" and the
        ' formatted end are appended.
        If P_IsDate(Trim(PubStrW支払満了日付(1) & Strings.Space(1)) & "/01") = True Then
            ' The six-space placeholder trims to empty, which sends an end-only period to the else
            ' branch, so the label reads six spaces, "～" and then the end.
            If Trim(WTmpStr支払期間年月) <> "" Then
                WTmpStr支払期間年月 = WTmpStr支払期間年月 & P_DateFormat2(PubStrW支払満了日付(1) & "/01", 212)
            Else
                WTmpStr支払期間年月 = WTmpStr支払期間年月 & "～" & P_DateFormat2(PubStrW支払満了日付(1) & "/01", 212)
            End If
        End If
        ' With neither date valid the label is six spaces, and with only the start valid it ends
        ' in "～".
        Me.lblKappuKikan.Text = WTmpStr支払期間年月 & ""

        ' 支払日
        Me.lblKappuPayDay.Text = ""
        ' With Option Strict Off, the string is compared with 31 numerically, so "31" prints 末;
        ' any other numeric day is formatted "##".
        If IsNumeric(Trim(PubStrW支払日(1) & Strings.Space(1))) = True Then
            If PubStrW支払日(1) = 31 Then
                Me.lblKappuPayDay.Text = "末"
            Else
                Me.lblKappuPayDay.Text = P_NumFormatVB(PubStrW支払日(1) & "", "##")
            End If
        End If

        ' 金融機関名
        Me.lblKappuBank.Text = PubStrW金融機関名(1) & PubStrW金融機関支店名(1) & ""

        ' ボーナス払い月
        If PubIntWボーナス返済月1(1) <> 0 Then

            ' Both months set gives "m1 月 , m2 月"; only the first gives "m1 月 , "; only the second
            ' gives five spaces, "  , " and "m2 月"; neither gives "  , ". A month of zero counts
            ' as none.
            If PubIntボーナス返済月2(1) <> 0 Then
                Me.lblKappuBonusMonth.Text = P_NumFormatVB(PubIntWボーナス返済月1(1) & "", "##") & " 月 , " & _
                                             P_NumFormatVB(PubIntボーナス返済月2(1) & "", "##") & " 月"
            Else
                Me.lblKappuBonusMonth.Text = P_NumFormatVB(PubIntWボーナス返済月1(1) & "", "##") & " 月 , "
            End If
        Else
            If PubIntボーナス返済月2(1) <> 0 Then
                Me.lblKappuBonusMonth.Text = Strings.Space(5) & "  , " & P_NumFormatVB(PubIntボーナス返済月2(1) & "", "##") & " 月"
            Else
                Me.lblKappuBonusMonth.Text = "  , "
            End If
        End If

        ' 割賦元金
        Me.lblKappuGankinR.Text = P_NumFormatVB(PubDecW割賦元金(1) & "", "#,###") & " 円"


        ' 割賦手数料
        Me.lblKappuTesuryo.Text = P_NumFormatVB(PubDecW割賦手数料(1) & "", "#,###") & " 円"

        '------------------------------------------------------------------------
        ' 保険関係
        '　車両免責は一番上に記述
        Me.lblNiniSharyoMenseki.Text = ""
        ' The deductible line is cleared first and filled only for a numeric value above zero, as
        ' "免責", six spaces, the amount and " 万円".
        If IsNumeric(Trim(PubDec任意車両免責(1) & Strings.Space(1))) = True Then
            If PubDec任意車両免責(1) > 0 Then

                Me.lblNiniSharyoMenseki.Text = "免責" & Strings.Space(6) & P_NumFormatVB(PubDec任意車両免責(1) & "", "#,###") & " 万円"

            End If

        End If

        ' 任意車両
        Me.lblNiniSharyoShurui.Text = P_NumFormatVB(PubInt任意車両種類(1) & "", "#,###") & " 万円"
        If Trim(Me.lblNiniSharyoShurui.Text & Strings.Space(1)) <> "" Then
            Me.lblHokenKingakuView1.Visible = True
        Else
            Me.lblHokenKingakuView1.Visible = False
        End If


        ' A premium amount and its lblHokenryoView label appear only for a nonzero premium; zero
        ' blanks the amount and hides the view label. The bodily, property and passenger rows
        ' below follow the same rule.
        If PubDec任意車両保険金(1) <> 0 Then
            Me.lblNiniSharyoMoney.Text = P_NumFormatVB(PubDec任意車両保険金(1) & "", "#,###") & " 円"
            Me.lblHokenryoView1.Visible = True
        Else

            Me.lblNiniSharyoMoney.Text = ""
            Me.lblHokenryoView1.Visible = False
        End If


        ' WTmpStr支払期間年月 is reused here as scratch; lblKappuKikan already holds its value, so the
        ' reuse does not change the period label. The font is 8 pt Regular whatever P_LenB
        ' returns.
        If Trim(PubStr任意保険年齢(1) & Strings.Space(1)) <> "" Then
            WTmpStr支払期間年月 = Trim(PubStr任意保険年齢(1) & Strings.Space(1))
            If P_LenB(WTmpStr支払期間年月) > 18 Then
                Me.lblNiniTaijinKbn.Font = New System.Drawing.Font(Me.lblNiniTaijinKbn.Font.Name, 8, System.Drawing.FontStyle.Regular)
            Else
                Me.lblNiniTaijinKbn.Font = New System.Drawing.Font(Me.lblNiniTaijinKbn.Font.Name, 8, System.Drawing.FontStyle.Regular)

            End If
            Me.lblNiniTaijinKbn.Text = "（限定条件等）" & PubStr任意保険年齢(1) & ""
        Else
            Me.lblNiniTaijinKbn.Text = ""
        End If

        ' 任意対人
        If Trim(PubStr任意対人区分(1) & Strings.Space(1)) = "無制限" Then
            ' Only the exact text "無制限", after trimming, prints that word centred; anything else
            ' prints the coverage in 万円 right-aligned. Alignment is set in both branches, so one
            ' format's choice never carries into the next.
            Me.lblNiniTaijinShurui.Text = "無制限"
            Me.lblNiniTaijinShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Else
            Me.lblNiniTaijinShurui.Text = P_NumFormatVB(PubInt任意対人種類(1) & "", "#,###") & " 万円"

            Me.lblNiniTaijinShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        End If

        If Trim(Me.lblNiniTaijinShurui.Text & Strings.Space(1)) <> "" Then
            Me.lblHokenKingakuView2.Visible = True

        Else
            Me.lblHokenKingakuView2.Visible = False
        End If

        If PubDec任意対人保険金(1) <> 0 Then

            Me.lblNiniTaijinMoney.Text = P_NumFormatVB(PubDec任意対人保険金(1) & "", "#,###") & " 円"
            Me.lblHokenryoView2.Visible = True

        Else
            Me.lblNiniTaijinMoney.Text = ""
            Me.lblHokenryoView2.Visible = False
        End If

        ' The property money and classification labels are cleared before the branches; the
        ' classification label gets no other value in this handler.
        Me.lblNiniTaibutuMoney.Text = ""
        Me.lblNiniTaibutuKbn.Text = ""
        ' 任意対物
        '   任意対物金額
        If Trim(PubStr任意対物区分(1) & Strings.Space(1)) = "無制限" Then
            ' Property coverage uses the same 無制限 rule and alignment as bodily coverage.
            Me.lblNiniTaibutuShurui.Text = "無制限"
            Me.lblNiniTaibutuShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Else
            Me.lblNiniTaibutuShurui.Text = P_NumFormatVB(PubInt任意対物種類(1) & "", "#,###") & " 万円"
            Me.lblNiniTaibutuShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        End If


        If Trim(Me.lblNiniTaibutuShurui.Text & Strings.Space(1)) <> "" Then
            Me.lblHokenKingakuView3.Visible = True
        Else
            Me.lblHokenKingakuView3.Visible = False
        End If

        If PubDec任意対物保険金(1) <> 0 Then
            Me.lblNiniTaibutuMoney.Text = P_NumFormatVB(PubDec任意対物保険金(1) & "", "#,###") & " 円"
            Me.lblHokenryoView3.Visible = True
        Else
            Me.lblNiniTaibutuMoney.Text = ""
            Me.lblHokenryoView3.Visible = False

        End If

        Me.lblNiniTojoshaKbn.Text = ""
        If IsNumeric(Trim(PubInt任意搭乗者種類(1) & Strings.Space(1))) = True Then
            ' A positive passenger coverage value prints the fixed "1名／１事故" classification; zero,
            ' a negative or a non-numeric value leaves it blank.
            If PubInt任意搭乗者種類(1) > 0 Then
                Me.lblNiniTojoshaKbn.Text = "1名／１事故"
            End If
        End If

        ' 任意搭乗者
        ' 　任意搭乗者のチェック

        '   任意搭乗者金額
        Me.lblNiniTojoshaShurui.Text = P_NumFormatVB(PubInt任意搭乗者種類(1) & "", "#,###") & " 万円"
        If Trim(Me.lblNiniTojoshaShurui.Text & Strings.Space(1)) <> "" Then
            Me.lblHokenKingakuView4.Visible = True
        Else
            Me.lblHokenKingakuView4.Visible = False
        End If

        If PubDec任意搭乗者保険金(1) <> 0 Then
            Me.lblNiniTojoshaMoney.Text = P_NumFormatVB(PubDec任意搭乗者保険金(1) & "", "#,###") & " 円"
            Me.lblHokenryoView4.Visible = True
        Else
            Me.lblNiniTojoshaMoney.Text = ""
            Me.lblHokenryoView4.Visible = False
        End If
        Me.lblNiniShurui.Text = PubStr任意保険種類(1) & ""

        ' 任意保険金額

        Me.lblNiniTotalMoney.Text = P_NumFormatVB(PubDecW任意保険金合計(1) & "", "#,###") & " 円"
        ' A non-blank staff name becomes a sentence of the form "担当は name です。"; otherwise the
        ' remark is blank.
        If Trim(PubStrW担当者(1) & Strings.Space(1)) <> "" Then
            Me.lblBiko2.Text = "担当は " & PubStrW担当者(1) & " です。"
        Else
            Me.lblBiko2.Text = ""

        End If


        ' 印鑑証明書
        Me.lblDocInkanShomeisho.Text = P_NumFormatVB(PubIntW印鑑証明書(1), "#")

        ' 住民票
        Me.lblDocJuminHyo.Text = P_NumFormatVB(PubIntW住民票(1), "#")

        ' 下取り車納税証明書
        Me.lblDocShitadoriCarTax.Text = P_NumFormatVB(PubIntW下取車納税証明(1), "#")

        ' 保証人印鑑証明書
        Me.lblDocHoshoninInkanShomei.Text = P_NumFormatVB(PubIntW保証人印鑑証明(1), "#")

        ' Document counts, this one included, are formatted "#" by P_NumFormatVB with no unit
        ' suffix.
        Me.lblDocJininshoShodakusho.Text = P_NumFormatVB(PubIntW自認書_承諾書(1), "#")

        ' 委任状
        Me.lblDocIninjyou.Text = P_NumFormatVB(PubIntW委任状(1), "#")

        ' 譲渡状明書
        Me.lblDocJoutoShomei.Text = P_NumFormatVB(PubIntW譲渡証明(1), "#")

        ' 精算金額
        Me.lblSagaku.Text = ""
        Dim SeisanKingaku As Decimal

        ' With ObjstrTbl(3) = "1", the difference is the total payment minus the cash sale price,
        ' which is the tax total plus the grand total, the same sum printed as 現金販売価格. A positive
        ' difference uses ObjstrTbl(5) as its prefix, a negative one uses ObjstrTbl(4), and zero
        ' leaves the label blank. For example, 1050000 paid against 1000000 gives ObjstrTbl(5)
        ' followed by 50000 formatted "#,###,##0" and " 円です。".
        If ObjstrTbl(3) = "1" Then

            SeisanKingaku = (PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)))
            If SeisanKingaku <> 0 Then
                If SeisanKingaku > 0 Then
                    Me.lblSagaku.Text = ObjstrTbl(5) & Strings.Space(1) & P_NumFormatVB(CStr(SeisanKingaku), "#,###,##0") & " 円です。"
                Else
                    ' Negating the difference passes its positive magnitude, so -30000 is
                    ' formatted as 30000 after the ObjstrTbl(4) prefix.
                    Me.lblSagaku.Text = ObjstrTbl(4) & Strings.Space(1) & P_NumFormatVB(-SeisanKingaku, "#,###,##0") & " 円です。"
                End If
            End If
        End If

        ' 上部備考
        Me.lblBottomBiko1.Text = ""


        ' The equipment line ends with CRLF, so the transfer details, when enabled, start on their
        ' own line.
        If Trim(PubStr装備品(1) & Strings.Space(1)) <> "" Then
            Me.lblBottomBiko1.Text = "主要装備：" & PubStr装備品(1) & vbCrLf
        End If

        ' Field 15 = "1" appends the transfer details separated by single spaces, taking fields in
        ' the order 9, 10, 14, 11, 12, 13 rather than numerically.
        If JishaDataArry(15) = "1" Then

            Me.lblBottomBiko1.Text = lblBottomBiko1.Text & "お振込先：" _
                                     & JishaDataArry(9) & Strings.Space(1) _
                                     & JishaDataArry(10) & Strings.Space(1) _
                                     & JishaDataArry(14) & Strings.Space(1) _
                                     & JishaDataArry(11) & Strings.Space(1) _
                                     & JishaDataArry(12) & Strings.Space(1) _
                                     & JishaDataArry(13)

        End If


        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'ラベル項目に台数分ループして値をセット

        '付属品名称
        Dim wLblFuzokuNm(17) As DataDynamics.ActiveReports.Label
        ' These three 18-slot arrays line up the label rows: indices 0 to 8 are the lblFuzoku rows
        ' 1 to 9 and indices 9 to 17 are the lblTokubetsu rows 1 to 9, so one loop fills both
        ' blocks.
        Dim wLblFuzokuSu(17) As DataDynamics.ActiveReports.Label
        Dim wLblFuzokuKin(17) As DataDynamics.ActiveReports.Label
        Dim i As Integer

        '見出し移動に伴う配列変更
        'ラベルの定義は配列にすることで対応
        wLblFuzokuNm(0) = Me.lblFuzokuNm1
        wLblFuzokuNm(1) = Me.lblFuzokuNm2
        wLblFuzokuNm(2) = Me.lblFuzokuNm3
        wLblFuzokuNm(3) = Me.lblFuzokuNm4
        wLblFuzokuNm(4) = Me.lblFuzokuNm5
        wLblFuzokuNm(5) = Me.lblFuzokuNm6
        wLblFuzokuNm(6) = Me.lblFuzokuNm7
        wLblFuzokuNm(7) = Me.lblFuzokuNm8
        wLblFuzokuNm(8) = Me.lblFuzokuNm9
        wLblFuzokuNm(9) = Me.lblTokubetsuNm1
        wLblFuzokuNm(10) = Me.lblTokubetsuNm2
        wLblFuzokuNm(11) = Me.lblTokubetsuNm3
        wLblFuzokuNm(12) = Me.lblTokubetsuNm4
        wLblFuzokuNm(13) = Me.lblTokubetsuNm5
        wLblFuzokuNm(14) = Me.lblTokubetsuNm6
        wLblFuzokuNm(15) = Me.lblTokubetsuNm7
        wLblFuzokuNm(16) = Me.lblTokubetsuNm8
        wLblFuzokuNm(17) = Me.lblTokubetsuNm9

        ' The quantity labels use the same index order as the names, so slot i in all three arrays
        ' is the same printed row.
        wLblFuzokuSu(0) = Me.lblFuzokuSu1
        wLblFuzokuSu(1) = Me.lblFuzokuSu2
        wLblFuzokuSu(2) = Me.lblFuzokuSu3
        wLblFuzokuSu(3) = Me.lblFuzokuSu4
        wLblFuzokuSu(4) = Me.lblFuzokuSu5
        wLblFuzokuSu(5) = Me.lblFuzokuSu6
        wLblFuzokuSu(6) = Me.lblFuzokuSu7
        wLblFuzokuSu(7) = Me.lblFuzokuSu8
        wLblFuzokuSu(8) = Me.lblFuzokuSu9
        wLblFuzokuSu(9) = Me.lblTokubetsuSu1
        wLblFuzokuSu(10) = Me.lblTokubetsuSu2
        wLblFuzokuSu(11) = Me.lblTokubetsuSu3
        wLblFuzokuSu(12) = Me.lblTokubetsuSu4
        wLblFuzokuSu(13) = Me.lblTokubetsuSu5
        wLblFuzokuSu(14) = Me.lblTokubetsuSu6
        wLblFuzokuSu(15) = Me.lblTokubetsuSu7
        wLblFuzokuSu(16) = Me.lblTokubetsuSu8
        wLblFuzokuSu(17) = Me.lblTokubetsuSu9

        ' The loop reads entry (1, i) of the name, quantity and amount arrays for i from 0 to 17,
        ' so their second dimension must reach 17. Quantities are formatted "#" and amounts
        ' "#,###".
        wLblFuzokuKin(0) = Me.lblFuzokuKin1
        wLblFuzokuKin(1) = Me.lblFuzokuKin2
        wLblFuzokuKin(2) = Me.lblFuzokuKin3
        wLblFuzokuKin(3) = Me.lblFuzokuKin4
        wLblFuzokuKin(4) = Me.lblFuzokuKin5
        wLblFuzokuKin(5) = Me.lblFuzokuKin6
        wLblFuzokuKin(6) = Me.lblFuzokuKin7
        wLblFuzokuKin(7) = Me.lblFuzokuKin8
        wLblFuzokuKin(8) = Me.lblFuzokuKin9
        wLblFuzokuKin(9) = Me.lblTokubetsuKin1
        wLblFuzokuKin(10) = Me.lblTokubetsuKin2
        wLblFuzokuKin(11) = Me.lblTokubetsuKin3
        wLblFuzokuKin(12) = Me.lblTokubetsuKin4
        wLblFuzokuKin(13) = Me.lblTokubetsuKin5
        wLblFuzokuKin(14) = Me.lblTokubetsuKin6
        wLblFuzokuKin(15) = Me.lblTokubetsuKin7
        wLblFuzokuKin(16) = Me.lblTokubetsuKin8
        wLblFuzokuKin(17) = Me.lblTokubetsuKin9

        '付属品名称、数量、金額計算
        For i = 0 To UBound(wLblFuzokuNm)

            ' 付属品名(特装含む）
            wLblFuzokuNm(i).Text = PubStrFusokuhinNm(1, i) & ""

            ' 付属品数
            wLblFuzokuSu(i).Text = P_NumFormatVB(PubStrFusokuhinSU(1, i) & "", "#")


            ' 付属品金額(特装含む）
            wLblFuzokuKin(i).Text = P_NumFormatVB(PubStrFusokuhinMeisaiKin(1, i) & "", "#,###")

        Next i

        ' Both totals come straight from PubDecFuzokuhinKin and PubDecTokubetsuKin, not from the
        ' row amounts just printed.
        Me.lblFuzokuKinTotal.Text = P_NumFormatVB(PubDecFuzokuhinKin(1) & "", "#,###")
        Me.lblTokubetsuKinTotal.Text = P_NumFormatVB(PubDecTokubetsuKin(1) & "", "#,###")

    End Sub
End Class
