' Fills every label of a report's page header from one record held at element 1 of the shared
' MjVariable arrays, plus the seller's own details and address. A single Format handler does all
' the work: it splits the tab-separated seller record first, then moves through customer, vehicle,
' price and tax, fee, trade-in, instalment, insurance, document and accessory fields, formatting
' amounts through MjComStringProc.P_NumFormatVB. Flags read from ObjstrTbl switch the print date,
' the cash-amount font and the balance message. The seller fields split at the start are read
' again near the end for transfer details, and one string variable serves as scratch text
' throughout.
Imports MyPrintFunc
Imports VB = Microsoft.VisualBasic
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class Rpt_EstAO02
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "Format Event"
    ''' <summary>
    ''' Runs when ActiveReports formats the page header, before the section is rendered, so every
    ''' text, font and visibility set here is what that header prints. Every record value is taken
    ''' from element 1 of its array; no other index is chosen anywhere in the handler.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Dim arryUser() As String
        Dim stcUser As String
        Dim stcstrYMD As String
        Dim strKikan As String
        Dim FontName As String
        Dim FontSize As Single
        Dim FontStyle As FontStyle
        Dim strYM() As String
        Dim intLoop As Integer

        'ユーザー情報
        stcstrYMD = MjComTranslator.P_JishaJohoRead()
        With stcstrYMD
            ' The seller record is one tab-delimited string. Fields 0, 1, 7 and 8 go to the header
            ' here, and fields 9 to 15 are read at the end, so the record must split into at least
            ' sixteen parts or an IndexOutOfRangeException is raised.
            arryUser = .Split(CChar(vbTab))

            lblUserName1.Text = arryUser(0)
            lblUserName2.Text = arryUser(1)
            lblUserTelFax.Text = arryUser(7) & " " & arryUser(8)
        End With

        '自社名フォントの設定
        If ComMjVariable.PubBlnFontBoldJisha1 = True Then
            ' The stored size is a Double and passes through Decimal to Single because Font takes
            ' a Single point size. Bold or regular is chosen first, and italic is layered on
            ' afterwards.
            lblUserName1.Font = New System.Drawing.Font(ComMjVariable.PubStrFontNameJisha1, System.Convert.ToSingle(CDec(ComMjVariable.PubDblFontSizeJisha1)), System.Drawing.FontStyle.Bold)
        Else
            lblUserName1.Font = New System.Drawing.Font(ComMjVariable.PubStrFontNameJisha1, System.Convert.ToSingle(CDec(ComMjVariable.PubDblFontSizeJisha1)), System.Drawing.FontStyle.Regular)
        End If
        If ComMjVariable.PubBlnFontItalicJisha1 = True Then
            ' This Font overload copies family and size from the current font and applies the
            ' combined style, so Bold survives when Italic is added and both flags set give bold
            ' italic.
            lblUserName1.Font = New System.Drawing.Font(lblUserName1.Font, lblUserName1.Font.Style Or System.Drawing.FontStyle.Italic)
        End If
        If ComMjVariable.PubBlnFontBoldJisha2 = True Then
            ' The second company-name line follows the same bold-then-italic rule with its own
            ' name, size and flags.
            lblUserName2.Font = New System.Drawing.Font(ComMjVariable.PubStrFontNameJisha2, System.Convert.ToSingle(CDec(ComMjVariable.PubDblFontSizeJisha2)), System.Drawing.FontStyle.Bold)
        Else
            lblUserName2.Font = New System.Drawing.Font(ComMjVariable.PubStrFontNameJisha2, System.Convert.ToSingle(CDec(ComMjVariable.PubDblFontSizeJisha2)), System.Drawing.FontStyle.Regular)
        End If
        If ComMjVariable.PubBlnFontItalicJisha2 = True Then
            lblUserName2.Font = New System.Drawing.Font(lblUserName2.Font, lblUserName2.Font.Style Or System.Drawing.FontStyle.Italic)
        End If
        Dim arryUserAddress(0) As String
        'ユーザー住所
        stcUser = MjComFunc.P_GetAddressFormat(ComMjVariable.PubIntPutStyleAdrs, ComMjVariable.PubBlnAdrsPnSpace, arryUserAddress)
        lblUserAdress1.Text = ""
        ' With two or more elements, the first two are stacked with a line break; with one
        ' element, only the first shows; an empty array leaves the label blank. Elements past
        ' index 1 are never printed.
        If UBound(arryUserAddress) >= 1 Then
            lblUserAdress1.Text = arryUserAddress(0) & vbCrLf & arryUserAddress(1)
        ElseIf UBound(arryUserAddress) >= 0 Then
            lblUserAdress1.Text = arryUserAddress(0)
        End If

        ' A blank address leaves the label's designed visibility and font untouched; only a
        ' non-blank address is forced visible and given the configured font.
        If VB.Trim(lblUserAdress1.Text & "") = "" Then
        Else
            lblUserAdress1.Visible = True
            With lblUserAdress1
                FontName = ComMjVariable.PubStrFontNameAdrs
                ' The configured size is kept with its fraction, as for the company-name fonts
                ' above.
                FontSize = CSng(ComMjVariable.PubDblFontSizeAdrs)
                ' The two flags map onto four styles: both set gives Bold Or Italic, one set gives
                ' that style alone, and neither gives Regular.
                If ComMjVariable.PubBlnFontBoldAdrs = True Then
                    If ComMjVariable.PubBlnFontItalicAdrs = True Then
                        FontStyle = FontStyle.Bold Or FontStyle.Italic
                    Else
                        FontStyle = FontStyle.Bold
                    End If
                Else
                    If ComMjVariable.PubBlnFontItalicAdrs = True Then
                        FontStyle = FontStyle.Italic
                    Else
                        FontStyle = FontStyle.Regular
                    End If
                End If
                .Font = New System.Drawing.Font(FontName, FontSize, FontStyle)
            End With
        End If
        '評価版であることを示す文字を表示する。
        If ComMjVariable.PubBlnDemo = True Then
            ' The notice label is pinned to the top of the header, starts 2 layout units from the
            ' left, is 4 wide and is stretched to the full header height, whatever size the
            ' section has.
            labelHyoukabanInfo.Visible = True
            labelHyoukabanInfo.Top = 0
            labelHyoukabanInfo.Left = 2
            labelHyoukabanInfo.Width = 4
            labelHyoukabanInfo.Height = PageHeader.Height
        Else
            labelHyoukabanInfo.Visible = False
        End If

        ''ツールバーの[日付出力]は印刷日付に出力符号
        If ObjstrTbl(6) = "1" Then
            ' Format code 13 of P_DateFormat2 is applied to the current system date. When
            ' ObjstrTbl(6) is anything but "1", the date label is emptied and hidden instead.
            stcstrYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetSystemDate(), 13)
            lblPrintDate.Text = stcstrYMD
        Else
            lblPrintDate.Text = ""
            lblPrintDate.Visible = False
        End If

        ' Concatenating with an empty string turns a Nothing element into "", so the label never
        ' receives Nothing; the same idiom recurs on most assignments below.
        lblName.Text = MjVariable.PubStrW氏名(1) & "" '一行目
        ' The address prints on two lines: the first four parts are joined without separators,
        ' then the building part and the room part follow after a line break.
        lblAdress.Text = MjVariable.PubStrCutomerPrefName(1) & MjVariable.PubStrCutomerCityName(1) & _
            MjVariable.PubStrCutomerChoikiName(1) & MjVariable.PubStrCutomerBanchi(1) & vbCrLf & _
            MjVariable.PubStrCutomerBuillName(1) & MjVariable.PubStrCutomerRoomNo(1)

        ' Appending a space and then trimming, as the guards below do, makes a Nothing value and
        ' an all-blank value both test as "".
        lblTel.Text = MjVariable.PubStrCutomerTelNo(1) & "" '一行目
        '希望納期
        If MjComStringProc.P_IsDate(VB.Trim(MjVariable.PubStr希望納期(1) & Space(1))) = True Then
            '------------------------------------------
            '       (1) 日付に対して行う処理
            '------------------------------------------
            '年月日
            stcstrYMD = MjComStringProc.P_DateFormat2(MjVariable.PubStr希望納期(1), 3)
            ' Slashes become tabs so the formatted date splits into its parts. Indices 0, 1 and 2
            ' are read, so format code 3 must yield at least three slash-separated parts; an
            ' invalid or blank value blanks all three labels instead.
            stcstrYMD = stcstrYMD.Replace("/", vbTab)
            strYM = stcstrYMD.Split(CChar(vbTab))
            lblKiboNokiDay1.Text = strYM(0) & ""
            lblKiboNokiDay2.Text = strYM(1) & ""
            lblKiboNokiDay3.Text = strYM(2) & "" '日
        Else
            lblKiboNokiDay1.Text = ""
            lblKiboNokiDay2.Text = ""
            lblKiboNokiDay3.Text = ""
        End If


        ' The order date uses the same validate, format with code 3 and split-into-three pattern,
        ' feeding its own three labels.
        If MjComStringProc.P_IsDate(VB.Trim(MjVariable.PubStr注文日付(1) & Space(1))) = True Then
            '------------------------------------------
            '       (1) 日付に対して行う処理
            '------------------------------------------
            '年月日
            stcstrYMD = MjComStringProc.P_DateFormat2(MjVariable.PubStr注文日付(1), 3)
            stcstrYMD = stcstrYMD.Replace("/", vbTab)
            strYM = stcstrYMD.Split(CChar(vbTab))
            lblOrderDay1.Text = strYM(0) & ""
            lblOrderDay2.Text = strYM(1) & ""
            lblOrderDay3.Text = strYM(2) & "" '日
        Else
            lblOrderDay1.Text = ""
            lblOrderDay2.Text = ""
            lblOrderDay3.Text = ""
        End If

        '課税区分
        If VB.Trim(MjVariable.PubStr課税事業者区分(1) & Space(1)) = "0" Then
            ' Only the exact text "0" blanks the tax label; any other value, including an empty or
            ' missing one, prints "課税".
            lblTaxKbn.Text = ""
        Else
            lblTaxKbn.Text = "課税"
        End If

        'No
        lblOrderNo.Text = MjVariable.PubStr_OrderNo(1) & ""

        '新中古
        Select Case MjVariable.PubStr新中区分(1)
            ' Codes "1" and "2" pick the new-car or used-car banner; any other value, Nothing
            ' included, leaves the banner blank.
            Case "1"
                lblShinChuuKbn.Text = "◎ 新　車 ◎"
            Case "2"
                lblShinChuuKbn.Text = "☆ 中古車 ☆"
            Case Else
                lblShinChuuKbn.Text = ""
        End Select
        ' When the staff value is Nothing or blank, the label is emptied and hidden rather than
        ' printing the prefix on its own.
        If VB.Trim(MjVariable.PubStrW担当者(1) & Space(1)) <> "" Then
            lblBiko2.Text = "担当:" & MjVariable.PubStrW担当者(1) & ""
        Else
            lblBiko2.Text = ""
            lblBiko2.Visible = False
        End If

        '車名
        lblCarName.Text = MjVariable.PubStr車名(1) & " " & MjVariable.PubStr車種(1)
        lblGrade.Text = MjVariable.PubStrグレード(1) & "" '一行目
        lblKatashiki.Text = MjVariable.PubStr型式(1) & "" '一行目
        ' The door count is numeric and becomes text through the concatenation.
        lblDoor.Text = MjVariable.PubIntドア(1) & "" '一行目

        '排気量
        lblHaikiryo.Text = ""
        ' Each displacement side has a number and an optional display text, and a side counts as
        ' empty only when its number is 0 and its text is blank. If only side 2 is filled, side 2
        ' shows; if only side 1 is filled, side 1 shows; if both are filled, they are joined as
        ' side1:side2; if neither is filled, the label stays blank.
        If MjVariable.PubDblSoHaikiryo1(1) = 0 And VB.Trim(MjVariable.PubStrSoHaikiryoView1(1) & Space(1)) = "" Then
            If MjVariable.PubDblSoHaikiryo2(1) = 0 And VB.Trim(MjVariable.PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
                '何もしない
            Else
                Select Case MjVariable.PubStrHaikiryoUnit2(1)
                    ' Any of these litre spellings drops the unit and leaves a trailing space.
                    ' Other units follow after a space, so 1500 with unit cc prints "1500 cc".
                    ' Display text is preferred over the number when present.
                    Case "ℓ", "L", "l", "㍑", "Ｌ", "ｌ", "リットル", "ﾘｯﾄﾙ"
                        If VB.Trim(MjVariable.PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
                            lblHaikiryo.Text = MjVariable.PubStrSoHaikiryoView2(1) & "" & Space(1) '一行目
                        Else
                            lblHaikiryo.Text = MjVariable.PubDblSoHaikiryo2(1) & "" & Space(1) '一行目
                        End If
                    Case Else
                        If VB.Trim(MjVariable.PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
                            lblHaikiryo.Text = MjVariable.PubStrSoHaikiryoView2(1) & "" & Space(1) & MjVariable.PubStrHaikiryoUnit2(1) '一行目
                        Else
                            lblHaikiryo.Text = MjVariable.PubDblSoHaikiryo2(1) & "" & Space(1) & MjVariable.PubStrHaikiryoUnit2(1) '一行目
                        End If
                End Select
            End If
        ElseIf MjVariable.PubDblSoHaikiryo2(1) = 0 And VB.Trim(MjVariable.PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
            Select Case MjVariable.PubStrHaikiryoUnit1(1)
                Case "ℓ", "L", "l", "㍑", "Ｌ", "ｌ", "リットル", "ﾘｯﾄﾙ"
                    If VB.Trim(MjVariable.PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
                        lblHaikiryo.Text = MjVariable.PubStrSoHaikiryoView1(1) & "" & Space(1) '一行目
                    Else
                        lblHaikiryo.Text = MjVariable.PubDblSoHaikiryo1(1) & "" & Space(1) '一行目
                    End If
                Case Else
                    If VB.Trim(MjVariable.PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
                        lblHaikiryo.Text = MjVariable.PubStrSoHaikiryoView1(1) & "" & Space(1) & MjVariable.PubStrHaikiryoUnit1(1) '一行目
                    Else
                        lblHaikiryo.Text = MjVariable.PubDblSoHaikiryo1(1) & "" & Space(1) & MjVariable.PubStrHaikiryoUnit1(1) '一行目
                    End If
            End Select
        Else
            ' When both sides are filled, side 1 always carries its unit with no space between,
            ' and side 2 carries its unit only when it is not a litre spelling. For example, 2000
            ' with cc and 1.5 with L give "2000cc:1.5".
            If VB.Trim(MjVariable.PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
                lblHaikiryo.Text = lblHaikiryo.Text & _
                    MjVariable.PubStrSoHaikiryoView1(1) & "" & MjVariable.PubStrHaikiryoUnit1(1) '一行目
            Else
                lblHaikiryo.Text = lblHaikiryo.Text & _
                    MjVariable.PubDblSoHaikiryo1(1) & "" & MjVariable.PubStrHaikiryoUnit1(1) '一行目
            End If
            lblHaikiryo.Text = lblHaikiryo.Text & ":"
            If VB.Trim(MjVariable.PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
                lblHaikiryo.Text = lblHaikiryo.Text & _
                    MjVariable.PubStrSoHaikiryoView2(1) & ""
            Else
                lblHaikiryo.Text = lblHaikiryo.Text & _
                    MjVariable.PubDblSoHaikiryo2(1) & ""
            End If
            Select Case MjVariable.PubStrHaikiryoUnit2(1)
                Case "ℓ", "L", "l", "㍑", "Ｌ", "ｌ", "リットル", "ﾘｯﾄﾙ"
                Case Else
                    lblHaikiryo.Text = lblHaikiryo.Text & MjVariable.PubStrHaikiryoUnit2(1)
            End Select
        End If

        'フォントサイズ
        With lblHaikiryo
            ' The font shrinks as the text grows, using the length returned by P_LenB. A length of
            ' 9 or less gives 9 points, 10 gives 8, 11 to 12 gives 7, 13 to 14 gives 6, and
            ' anything longer gives 5. The family is kept and the style is reset to Regular.
            Select Case MjComStringProc.P_LenB(.Text)
                Case Is <= 9
                    lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 9, FontStyle.Regular)
                Case 10
                    lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 8, FontStyle.Regular)
                Case 11 To 12
                    lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 7, FontStyle.Regular)
                Case 13 To 14
                    lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 6, FontStyle.Regular)
                Case Else
                    lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 5, FontStyle.Regular)
            End Select
        End With

        ' The transmission, registration and specification fields are printed as stored. The
        ' registration parts are joined with single spaces, so blank parts still leave their
        ' spaces.
        lblHensokuki.Text = MjVariable.PubStr変速器(1) & ""

        '登録番号
        lblTorokuNo.Text = MjVariable.PubStr陸運局(1) & Space(1) & MjVariable.PubStr番号1(1) & _
            Space(1) & MjVariable.PubStr記号(1) & _
            Space(1) & MjVariable.PubStr番号2(1) & ""

        lblShiyou.Text = MjVariable.PubStr仕様区分(1) & ""

        '点検記録簿有無
        If IsNumeric(VB.Trim(MjVariable.PubStr点検記録簿有無(1) & Space(1))) = True Then
            ' IsNumeric guards CInt, so a blank or non-numeric code blanks the label instead of
            ' throwing. A numeric code is turned into display text by
            ' P_TransComboConst_TenkenboUmu.
            lblTenkenBo.Text = ComMjComboBox.P_TransComboConst_TenkenboUmu(CInt(MjVariable.PubStr点検記録簿有無(1) & ""))
        Else
            lblTenkenBo.Text = ""
        End If

        '修復歴有無
        If IsNumeric(VB.Trim(MjVariable.PubStrShuHukuUmu(1) & Space(1))) = True Then
            lblShuHukuReki.Text = ComMjComboBox.P_TransComboConst_ShuHukuUmu(CInt(MjVariable.PubStrShuHukuUmu(1) & ""))
        Else
            lblShuHukuReki.Text = ""
        End If
        ' AndAlso keeps CDbl from running on non-numeric text. The extra text label is hidden only
        ' when the code equals 2 and is shown for every other value, blank included.
        If IsNumeric(VB.Trim(MjVariable.PubStrShuHukuUmu(1) & Space(1))) = True AndAlso CDbl(MjVariable.PubStrShuHukuUmu(1)) = 2 Then
            lblShuText.Visible = False
        Else
            lblShuText.Visible = True
        End If

        '年式
        lblNenshiki.Text = ""
        ' The year prints only when it is numeric. A numeric era code is normalised through CInt
        ' and CStr before the lookup, so "04" is passed as "4". A non-numeric era is printed as
        ' given in front of the year.
        If IsNumeric(VB.Trim(MjVariable.PubStrNenshiki_Keishiki(1))) = True Then
            If IsNumeric(MjVariable.PubStr元号(1)) = True Then
                lblNenshiki.Text = ComMjComboBox.P_TransComboConst_Gengo(CStr(CInt(MjVariable.PubStr元号(1))), 2) & Space(1) & MjComStringProc.P_NumFormatVB(MjVariable.PubStrNenshiki_Keishiki(1) & "", "##")
            Else
                lblNenshiki.Text = MjVariable.PubStr元号(1) & Space(1) & MjComStringProc.P_NumFormatVB(MjVariable.PubStrNenshiki_Keishiki(1) & "", "##")
            End If
        End If

        lblShadaiBango.Text = MjVariable.PubStr車台番号(1) & "" '一行目
        ' Amounts and distances use the "#,###" pattern of P_NumFormatVB throughout this handler,
        ' while counts and months use "###", "##" or "#".
        lblSokoKyori.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubStrSokoKyori(1) & "", "#,###") & "" '一行目

        lblColor.Text = MjVariable.PubStr塗色(1) & "" '一行目

        '車検満了日
        If MjComStringProc.P_IsDate(VB.Trim(MjVariable.PubStr車検有効期限(1) & Space(1))) = True Then
            '------------------------------------------
            '       (1) 日付に対して行う処理
            '------------------------------------------
            '年月日
            stcstrYMD = MjComStringProc.P_DateFormat2(MjVariable.PubStr車検有効期限(1), 3)
            ' The inspection expiry date uses the same three-part split as the earlier dates and
            ' has the same need for three slash-separated parts.
            stcstrYMD = stcstrYMD.Replace("/", vbTab)
            strYM = stcstrYMD.Split(CChar(vbTab))
            lblShakenbi1.Text = strYM(0) & ""
            lblShakenbi2.Text = strYM(1) & ""
            lblShakenbi3.Text = strYM(2) & ""
        Else
            lblShakenbi1.Text = ""
            lblShakenbi2.Text = ""
            lblShakenbi3.Text = ""
        End If

        ' Tax code 0 selects the PubStrTaxStringSoto caption, and every other code selects
        ' PubStrTaxStringNaka. The same code picks the cash-price formula caption further down.
        If MjVariable.PubInt税処理(1) = 0 Then
            lblTaxInfo.Text = ComMjVariable.PubStrTaxStringSoto
        Else
            lblTaxInfo.Text = ComMjVariable.PubStrTaxStringNaka
        End If
        lblSharyoHontaiKakaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecSharyoHontaiKin(1) & "", "#,###") & "" '一行目
        ' A discount of 0 hides both discount labels. A positive discount prints with "▲" and two
        ' spaces in front, and a negative one prints as formatted. When the value is not numeric,
        ' both labels are left as they are.
        If IsNumeric(VB.Trim(MjVariable.PubDecYobi1Kin(1) & Space(1))) = True Then
            If MjVariable.PubDecYobi1Kin(1) = 0 Then
                lblNebiki.Visible = False
                lblHontaiNebiki.Visible = False
            Else
                lblNebiki.Visible = True
                If MjVariable.PubDecYobi1Kin(1) > 0 Then
                    lblHontaiNebiki.Text = "▲" & Space(2) & MjComStringProc.P_NumFormatVB(MjVariable.PubDecYobi1Kin(1) & "", "#,###") & ""
                Else
                    lblHontaiNebiki.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecYobi1Kin(1) & "", "#,###") & ""
                End If
            End If
        End If
        ' Tax rates print as their raw numeric text, without the thousands pattern used for
        ' amounts.
        lblKazeitaishoRitsu.Text = MjVariable.PubDblSharyoHontaiTaxRitsu(1) & "" & "" '一行目
        lblKazeiTaishoGaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecSahryoHontaiKazeiTaishoKin(1) & "", "#,###") & "" '一行目

        lblKazeiTaishoTax.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecSharyoHontaiTaxKin(1) & "", "#,###") & "" '一行目

        ' The four tax elements are summed before the string concatenation, because + binds
        ' tighter than &. For example, 50,000 + 3,000 + 0 + 1,000 formats as "54,000".
        lblHontaiTotalTax.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecSharyoHontaiTaxKin(1) + MjVariable.PubDecFuzokuhinTaxKin(1) + _
            MjVariable.PubDecTokubetsuTaxKin(1) + MjVariable.PubDecYobi2TaxKin(1) & "", "#,###") & "" '一行目

        lblFuzokuhinRitsu.Text = MjVariable.PubDblFuzokuhinTaxRitsu(1) & ""

        lblFuzokuhin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecFuzokuhinKin(1) & "", "#,###") & ""

        lblFuzokuhinTax.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecFuzokuhinTaxKin(1) & "", "#,###") & ""

        lblTokubetsuShiyouRitsu.Text = MjVariable.PubDblTokubetsuTaxRitsu(1) & ""

        lblTokubetsu.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecTokubetsuKin(1) & "", "#,###") & ""

        lblTokubetsuTax.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecTokubetsuTaxKin(1) & "", "#,###") & ""

        lblHontaiYobi.Text = MjVariable.PubStr予備2(1) & ""
        lblHontaiYobiMoney.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecYobi2Money(1) & "", "#,###") & "" '一行目
        lblHontaiYobiMoneyTax.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecYobi2TaxKin(1) & "", "#,###") & "" '一行目


        ' This total is read from PubDecGenkinHanbaiKakakuKin as stored, not summed from the
        ' labels above it.
        lblHontaiTotal.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecGenkinHanbaiKakakuKin(1) & "", "#,###") & ""

        lblKensaTorokuHiyou.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecKensaTorokuDaikoHiyo(1) & "", "#,###") & ""

        lblShakoShomei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShakoShomeiDaikoHiyo(1) & "", "#,###") & ""

        lblNoshahiyou.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecNoshaHiyo(1) & "", "#,###") & ""

        lblShitadoritetuduki.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShitadorishaDaikoHiyo(1) & "", "#,###") & ""

        lblShitadorisateiryou.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShitadoriSateiryo(1) & "", "#,###") & ""

        lblKazeiYobiM1.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShokeihiKazeiYobiKin1(1) & "", "#,###") & ""

        lblKazeiYobiN1.Text = MjVariable.PubStrShokeihiKazeiYobiNm1(1) & ""

        lblKazeiYobiN2.Text = MjVariable.PubStrShokeihiKazeiYobiNm2(1) & ""

        lblKazeiYobiM2.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShokeihiKazeiYobiKin2(1) & "", "#,###") & ""

        lblKazeiYobiN3.Text = MjVariable.PubStrShokeihiKazeiYobiNm3(1) & ""

        lblKazeiYobiM3.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShokeihiKazeiYobiKin3(1) & "", "#,###") & ""

        lblKazeiYobiN4.Text = MjVariable.PubStrShokeihiKazeiYobiNm4(1) & ""

        lblKazeiYobiM4.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShokeihiKazeiYobiKin4(1) & "", "#,###") & ""

        lblKazeiTax.Text = MjVariable.PubDblShohiyouKazeiTaxRitsu(1) & ""

        lblShokeihiKazeiTax.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShohiyoKazeiTaxKin(1) & "", "#,###") & ""

        lblShokeihiKazeiMoney.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShohiyoKazeiTotalKin(1) & "", "#,###") & ""


        ' The month label is blanked first, so a non-numeric month leaves it empty.
        lblJidoshaZeiMonth.Text = ""
        If IsNumeric(VB.Trim(MjVariable.PubInt自動車税開始月(1) & "")) = True Then
            lblJidoshaZeiMonth.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubInt自動車税開始月(1) & "", "##")
        End If

        lblJisoshaZei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自動車税額(1) & "", "#,###") & ""

        lblJidoshaShutokuZei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自動車取得税(1) & "", "#,###") & ""

        lblJidoshaJuryoZei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自動車重量税(1) & "", "#,###") & ""

        lblShitadoriMinouZei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec下取車未納自動車税(1) & "", "#,###") & ""

        ' The tax total here is recomputed by adding four elements in one expression rather than
        ' read from a stored total.
        lblJidoshaShozeiTotal.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自動車税額(1) + MjVariable.PubDec自動車取得税(1) + _
        MjVariable.PubDec自動車重量税(1) + MjVariable.PubDec下取車未納自動車税(1) & "", "#,###") & ""

        lblJibaiseki.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自賠責保険料(1) & "", "#,###") & ""
        lblNini.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW任意保険金合計(1) & "", "#,###") & ""
        lblJAF.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecJAF(1) & "", "#,###") & ""
        lblAzukariKensaToroku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec検査登録(1) & "", "#,###") & ""

        lblAzukariShakoShomei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec車庫証明(1) & "", "#,###") & ""
        lblAzukariSitadori.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec下取車預法定費用(1) & "", "#,###") & ""

        lblHikazeiYobiNm1.Text = MjVariable.PubStr非課税他1名称(1) & ""

        lblHikazeiYobiM1.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec非課税他1(1) & "", "#,###") & ""


        lblHikazeiYobiNm2.Text = MjVariable.PubStr非課税他2名称(1) & ""
        lblHikazeiYobiM2.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec非課税他2(1) & "", "#,###") & ""


        lblHikazeiYobiNm3.Text = MjVariable.PubStr非課税他3名称(1) & ""
        lblHikazeiYobiM3.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec非課税他3(1) & "", "#,###") & ""
        lblHikazeiYobiNm4.Text = MjVariable.PubStr非課税他4名称(1) & ""

        lblHikazeiYobiM4.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec非課税他4(1) & "", "#,###") & ""

        ' Ten elements, from PubDec自賠責保険料 through PubDec非課税他4, are added before formatting, so
        ' this total follows the individual labels above even if a stored total differs.
        lblSonotaTotal.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自賠責保険料(1) + MjVariable.PubDecW任意保険金合計(1) + _
        MjVariable.PubDecJAF(1) + MjVariable.PubDec検査登録(1) + MjVariable.PubDec車庫証明(1) + _
        MjVariable.PubDec下取車預法定費用(1) + MjVariable.PubDec非課税他1(1) + _
        MjVariable.PubDec非課税他2(1) + MjVariable.PubDec非課税他3(1) + MjVariable.PubDec非課税他4(1) & "", "#,###") & ""

        ' These two grand totals are read from stored sums rather than rebuilt from the section
        ' totals.
        lblShokeihiTotal.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShohiyoAllTotalKin(1) & "", "#,###") & ""

        lblShohizeiTotal.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecTaxAllTotalKin(1) & "", "#,###") & ""

        ' The cash price is PubDecSogokeiKin plus PubDecTaxAllTotalKin, summed before formatting;
        ' for example, 1,100,000 and 80,000 give "1,180,000".
        lblGenkinHanbaiKakaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecSogokeiKin(1) + MjVariable.PubDecTaxAllTotalKin(1) & "", "#,###") & ""
        ' Tax code 0 shows a three-part caption and any other code a two-part one, matching the
        ' tax caption chosen earlier from the same code.
        If MjVariable.PubInt税処理(1) = 0 Then
            lblGenkinInfo.Text = "A + B + C"
        Else
            lblGenkinInfo.Text = "A + B"
        End If

        lblShidatoriKakaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW下取車査定額(1) & "", "#,###") & ""

        lblShitadoriZansaiGaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW下取車残債額(1) & "", "#,###") & ""

        lblShitadoriTotal.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW下取車価格(1) & "", "#,###") & ""

        lblShitadoriZei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShitadorishaTaxKin(1) & "", "#,###") & ""

        lblGenkin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW現金(1) & "", "#,###") & ""

        ' ObjstrTbl(2) equal to "1" switches the cash amount to a bold Gothic face, and any other
        ' value uses a regular Mincho face, both at 8 points.
        If ObjstrTbl(2) = "1" Then
            lblGenkin.Font = New System.Drawing.Font("ＭＳ ゴシック", 8, FontStyle.Bold)
        Else
            lblGenkin.Font = New System.Drawing.Font("ＭＳ 明朝", 8, FontStyle.Regular)
        End If

        lblMoushikomikin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW申込金(1) & "", "#,###") & ""
        ' PubDecW下取車価格 feeds three labels in this handler: this one, lblShitadoriTotal and
        ' lblShitadoriSateigaku.
        lbbShitadorisha.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW下取車価格(1) & "", "#,###") & ""
        lblAtamakin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW頭金合計(1) & "", "#,###") & ""
        lblKappuGankin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW割賦元金(1) & "", "#,###") & ""
        lblShiharaiGokeikin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW支払金合計(1) & "", "#,###") & ""
        '下取車

        stcstrYMD = MjVariable.PubStr下取車名(1)
        ' The name and model are joined with a space only when the name is not blank; otherwise
        ' the model stands alone with no leading space.
        If VB.Trim(stcstrYMD & Space(1)) <> "" Then
            lblShitadoriCarName.Text = stcstrYMD & Space(1) & MjVariable.PubStr下取車種(1) & "" '一行目
        Else
            lblShitadoriCarName.Text = MjVariable.PubStr下取車種(1) & "" '一行目
        End If

        lblShitadoriNenshiki.Text = ""
        If IsNumeric(VB.Trim(MjVariable.PubStr下取車年式(1) & Space(1))) = True Then
            ' Unlike the main vehicle year, this era code is trimmed but not normalised through
            ' CInt, so a code such as "04" reaches P_TransComboConst_Gengo unchanged.
            If IsNumeric(VB.Trim(MjVariable.PubStr下取車年式元号(1) & Space(1))) = True Then
                lblShitadoriNenshiki.Text = ComMjComboBox.P_TransComboConst_Gengo(VB.Trim(MjVariable.PubStr下取車年式元号(1) & Space(1)), 2) & Space(1) & _
                    MjComStringProc.P_NumFormatVB(MjVariable.PubStr下取車年式(1) & "", "##")
            Else
                lblShitadoriNenshiki.Text = VB.Trim(MjVariable.PubStr下取車年式元号(1) & Space(1)) & Space(1) & _
                    MjComStringProc.P_NumFormatVB(MjVariable.PubStr下取車年式(1) & "", "##")
            End If
        End If

        lblShitadoriTorokuNo.Text = MjVariable.PubStr下取車陸運局(1) & Space(1) & MjVariable.PubStr下取車番号1(1) & _
            Space(1) & MjVariable.PubStr下取車記号(1) & _
            Space(1) & MjVariable.PubStr下取車番号2(1) & ""
        lblShitadoriKatashiki.Text = MjVariable.PubStr下取車型式(1) & "" '一行目
        lblShitadoriShadaiNo.Text = MjVariable.PubStr下取車車台番号(1) & "" '一行目


        '車検満了日
        If MjComStringProc.P_IsDate(VB.Trim(MjVariable.PubStr下取車車検満了日(1) & Space(1))) = True Then
            '------------------------------------------
            '       (1) 日付に対して行う処理
            '------------------------------------------
            '年月日
            stcstrYMD = MjComStringProc.P_DateFormat2(MjVariable.PubStr下取車車検満了日(1), 3)
            stcstrYMD = stcstrYMD.Replace("/", vbTab)
            strYM = stcstrYMD.Split(CChar(vbTab))
            ' The three date parts share one label and are separated by four and then five blanks.
            lblShitadoriShakennbi.Text = strYM(0) & "" & Space(4) & strYM(1) & "" & Space(5) & strYM(2) & ""
        Else
            lblShitadoriShakennbi.Text = ""
        End If

        lblShidadoriSoko.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubInt下取車走行距離(1) & "", "#,###") & ""

        ' The " 円" suffix is appended after formatting, whatever text P_NumFormatVB returns.
        lblShitadoriJibaiMikeika.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW下取車自賠責未経過額(1) & "", "#,###") & " 円"

        lblShitadoriZeiMikeika.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW下取車自動車税未経過額(1) & "", "#,###") & " 円"

        lblShitadoriRecycleKin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShitadoriRecycleKin(1) & "", "#,###") & " 円"

        lblShitadoriSateigaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW下取車価格(1) & "", "#,###") & " 円"


        '査定日
        If MjComStringProc.P_IsDate(VB.Trim(MjVariable.PubStr下取車査定日(1) & Space(1))) = True Then
            '------------------------------------------
            '       (1) 日付に対して行う処理
            '------------------------------------------
            '年月日
            stcstrYMD = MjComStringProc.P_DateFormat2(MjVariable.PubStr下取車査定日(1), 3)
            stcstrYMD = stcstrYMD.Replace("/", vbTab)
            strYM = stcstrYMD.Split(CChar(vbTab))
            lblShitadoriSateibi.Text = strYM(0) & "" & Space(4) & strYM(1) & "" & Space(5) & strYM(2) & ""
        Else
            lblShitadoriSateibi.Text = ""
        End If

        lblShitadoriShoyusha.Text = VB.Trim(MjVariable.PubStrW下取車所有者名(1) & "")
        With lblShitadoriShoyusha
            'バイト数取得
            Select Case MjComStringProc.P_LenB(.Text)
                ' The owner-name size runs from 8 points for lengths up to 23 down to 5 points
                ' from 31 on, measured by P_LenB on the trimmed name.
                Case Is <= 23
                    lblShitadoriShoyusha.Font = New System.Drawing.Font(lblShitadoriShoyusha.Font.Name, 8, FontStyle.Regular)
                Case 24 To 26
                    lblShitadoriShoyusha.Font = New System.Drawing.Font(lblShitadoriShoyusha.Font.Name, 7, FontStyle.Regular)
                Case 25 To 30
                    lblShitadoriShoyusha.Font = New System.Drawing.Font(lblShitadoriShoyusha.Font.Name, 6, FontStyle.Regular)
                Case Is >= 31
                    lblShitadoriShoyusha.Font = New System.Drawing.Font(lblShitadoriShoyusha.Font.Name, 5, FontStyle.Regular)
            End Select
        End With

        lblShiyousha.Text = VB.Trim(MjVariable.PubStrW下取車使用者名(1) & "")
        With lblShiyousha
            'バイト数取得
            Select Case MjComStringProc.P_LenB(.Text)
                ' The user name uses tighter limits: up to 20 gives 8 points, 21 to 23 gives 7, 24
                ' to 30 gives 6, and 31 or more gives 5.
                Case Is <= 20
                    lblShiyousha.Font = New System.Drawing.Font(lblShiyousha.Font.Name, 8, FontStyle.Regular)
                Case 21 To 23
                    lblShiyousha.Font = New System.Drawing.Font(lblShiyousha.Font.Name, 7, FontStyle.Regular)
                Case 24 To 30
                    lblShiyousha.Font = New System.Drawing.Font(lblShiyousha.Font.Name, 6, FontStyle.Regular)
                Case Is >= 31
                    lblShiyousha.Font = New System.Drawing.Font(lblShiyousha.Font.Name, 5, FontStyle.Regular)
            End Select
        End With

        lblKappuTotalKaisu.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW支払回数(1) & "", "###") & ""



        lblKappuShokai.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW第1回分割支払金(1) & "", "#,###") & " 円"


        lblKappuNikaime.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW第2回分割支払金(1) & "", "#,###") & " 円"


        lblKappuKaisu.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW第2回分割支払回数(1) & "", "###") & ""


        lblKappuBonusJi.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW賞与月加算分割支払金(1) & "", "#,###") & " 円"


        lblKappuKaisuB.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW賞与月加算分割支払回数(1) & "", "###") & ""


        ' The start and end values are year-month text. "/01" is appended so P_IsDate sees a full
        ' date, and format code 2 yields parts split on slashes; parts 0 and 1 are joined with
        ' four spaces.
        If MjComStringProc.P_IsDate(VB.Trim(MjVariable.PubStrW支払開始日付(1) & Space(1)) & "/01") = True Then
            stcstrYMD = MjComStringProc.P_DateFormat2(MjVariable.PubStrW支払開始日付(1) & "/01", 2)
            stcstrYMD = stcstrYMD.Replace("/", vbTab)
            strYM = stcstrYMD.Split(CChar(vbTab))
            strKikan = strYM(0) & Space(4) & strYM(1)
        Else
            ' An invalid start still reserves eight spaces, so the end part keeps its place in the
            ' label.
            strKikan = Space(8)
        End If
        ' The end part is added after five spaces. If the end value fails P_IsDate, nothing is
        ' appended; if format code 2 returns blank, eight spaces are appended instead.
        If MjComStringProc.P_IsDate(VB.Trim(MjVariable.PubStrW支払満了日付(1) & Space(1)) & "/01") = True Then
            stcstrYMD = MjComStringProc.P_DateFormat2(MjVariable.PubStrW支払満了日付(1) & "/01", 2)
            If VB.Trim(stcstrYMD) <> "" Then
                stcstrYMD = stcstrYMD.Replace("/", vbTab)
                strYM = stcstrYMD.Split(CChar(vbTab))
                strKikan = strKikan & Space(5) & strYM(0) & Space(4) & strYM(1)
            Else
                strKikan = strKikan & Space(8)
            End If
        End If
        lblKappuKikan.Text = strKikan & ""


        lblKappuPayDay.Text = ""
        If IsNumeric(VB.Trim(MjVariable.PubStrW支払日(1) & Space(1))) = True Then
            ' A payment day equal to 31 prints as "末". Visual Basic converts the text to a number
            ' for this comparison. Other numeric days use the "##" pattern, and a non-numeric day
            ' leaves the label blank.
            If MjVariable.PubStrW支払日(1) = 31 Then
                lblKappuPayDay.Text = "末"
            Else
                lblKappuPayDay.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubStrW支払日(1) & "", "##")
            End If
        End If

        '金融機関
        lblKappuBank.Text = MjVariable.PubStrW金融機関名(1) & MjVariable.PubStrW金融機関支店名(1) & ""


        'No.1
        If MjVariable.PubIntWボーナス返済月1(1) <> 0 Then
            If MjVariable.PubIntボーナス返済月2(1) <> 0 Then
                ' Fixed runs of spaces keep the two bonus months apart within one label. With
                ' neither month set, the label gets three spaces rather than being emptied.
                lblKappuBonusMonth.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntWボーナス返済月1(1) & "", "##") & _
                    "      " & MjComStringProc.P_NumFormatVB(MjVariable.PubIntボーナス返済月2(1) & "", "##") & " "

            Else
                lblKappuBonusMonth.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntWボーナス返済月1(1) & "", "##") & _
                    "      "
            End If
        ElseIf MjVariable.PubIntボーナス返済月2(1) <> 0 Then
            lblKappuBonusMonth.Text = Space(5) & "  , " & MjComStringProc.P_NumFormatVB(MjVariable.PubIntボーナス返済月2(1) & "", "##") & " "
        Else
            lblKappuBonusMonth.Text = "   "
        End If
        lblKappuGankinR.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW割賦元金(1) & "", "#,###") & " 円"
        lblKappuTesuryo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW割賦手数料(1) & "", "#,###") & " 円"


        lblNiniSharyoMenseki.Text = ""
        If IsNumeric(VB.Trim(MjVariable.PubDec任意車両免責(1) & Space(1))) = True Then
            ' The deductible prints only when it is numeric and greater than 0, with a "万円"
            ' suffix; for example, 10 prints as "免責      10万円".
            If MjVariable.PubDec任意車両免責(1) > 0 Then
                lblNiniSharyoMenseki.Text = "免責" & Space(6) & MjComStringProc.P_NumFormatVB(MjVariable.PubDec任意車両免責(1) & "", "#,###") & "万円"
            End If
        End If

        lblNiniSharyoShurui.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubInt任意車両種類(1) & "", "#,###") & ""

        ' Each coverage row shows its amount caption only when the formatted type text is not
        ' blank, and its premium caption only when the matching insurance amount is non-zero.
        If VB.Trim(lblNiniSharyoShurui.Text & Space(1)) <> "" Then
            lblHokenKingakuView1.Visible = True
        Else
            lblHokenKingakuView1.Visible = False
        End If
        If MjVariable.PubDec任意車両保険金(1) <> 0 Then
            lblNiniSharyoMoney.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec任意車両保険金(1) & "", "#,###") & " 円"
            lblHokenryoView1.Visible = True
        Else
            lblNiniSharyoMoney.Text = ""
            lblHokenryoView1.Visible = False
        End If

        '被保険者
        'バイト数18越えていたらフォントを変更
        If MjComStringProc.P_LenB(VB.Trim(MjVariable.PubStr任意保険年齢(1) & Space(1))) > 18 Then
            lblNiniTaijinKbn.Font = New System.Drawing.Font(lblNiniTaijinKbn.Font.Name, 9, FontStyle.Regular)
        Else
            lblNiniTaijinKbn.Font = New System.Drawing.Font(lblNiniTaijinKbn.Font.Name, 9, FontStyle.Regular)
        End If
        ' The condition line gets its "（限定条件等）" prefix only when there is text to follow it.
        If VB.Trim(MjVariable.PubStr任意保険年齢(1) & Space(1)) <> "" Then
            lblNiniTaijinKbn.Text = "（限定条件等）" & MjVariable.PubStr任意保険年齢(1) & "" '一行目
        Else
            lblNiniTaijinKbn.Text = "" '一行目
        End If

        '対人
        If VB.Trim(MjVariable.PubStr任意対人区分(1) & Space(1)) = "無制限" Then
            ' Only the exact trimmed text "無制限" reaches this branch, which prints that word
            ' right-aligned. Any other value prints the numeric type centred.
            lblNiniTaijinShurui.Text = "無制限" '一行目
            lblNiniTaijinShurui.Alignment = TextAlignment.Right
        Else
            lblNiniTaijinShurui.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubInt任意対人種類(1) & "", "#,###") & ""
            lblNiniTaijinShurui.Alignment = TextAlignment.Center
        End If

        If VB.Trim(lblNiniTaijinShurui.Text & Space(1)) <> "" Then
            lblHokenKingakuView2.Visible = True
        Else
            lblHokenKingakuView2.Visible = False
        End If
        If MjVariable.PubDec任意対人保険金(1) <> 0 Then
            lblNiniTaijinMoney.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec任意対人保険金(1) & "", "#,###") & " 円"
            lblHokenryoView2.Visible = True
        Else
            lblNiniTaijinMoney.Text = ""
            lblHokenryoView2.Visible = False
        End If

        ' Both labels are cleared first. lblNiniTaibutuKbn is not set again below, so it always
        ' prints blank from this handler.
        lblNiniTaibutuMoney.Text = ""
        lblNiniTaibutuKbn.Text = ""

        ' The property-damage row follows the same rule: "無制限" right-aligned, otherwise the
        ' numeric type centred.
        If VB.Trim(MjVariable.PubStr任意対物区分(1) & Space(1)) = "無制限" Then
            lblNiniTaibutuShurui.Text = "無制限"
            lblNiniTaibutuShurui.Alignment = TextAlignment.Right
        Else
            lblNiniTaibutuShurui.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubInt任意対物種類(1) & "", "#,###") & ""
            lblNiniTaibutuShurui.Alignment = TextAlignment.Center
        End If

        If VB.Trim(lblNiniTaibutuShurui.Text & Space(1)) <> "" Then
            lblHokenKingakuView3.Visible = True
        Else
            lblHokenKingakuView3.Visible = False
        End If
        If MjVariable.PubDec任意対物保険金(1) <> 0 Then
            lblNiniTaibutuMoney.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec任意対物保険金(1) & "", "#,###") & " 円"
            lblHokenryoView3.Visible = True
        Else
            lblNiniTaibutuMoney.Text = ""
            lblHokenryoView3.Visible = False


        End If

        lblNiniTojoshaKbn.Text = ""
        ' The passenger condition text appears only when the passenger type is numeric and
        ' non-zero.
        If IsNumeric(VB.Trim(MjVariable.PubInt任意搭乗者種類(1) & Space(1))) = True Then
            If MjVariable.PubInt任意搭乗者種類(1) <> 0 Then
                lblNiniTojoshaKbn.Text = "1名／１事故"
            End If

        End If
        ' The passenger type is always formatted and centred, even when the condition text above
        ' stays blank.
        lblNiniTojoshaShurui.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubInt任意搭乗者種類(1) & "", "#,###") & ""
        lblNiniTojoshaShurui.Alignment = TextAlignment.Center

        If VB.Trim(lblNiniTojoshaShurui.Text & Space(1)) <> "" Then
            lblHokenKingakuView4.Visible = True
        Else
            lblHokenKingakuView4.Visible = False
        End If
        If MjVariable.PubDec任意搭乗者保険金(1) <> 0 Then
            lblNiniTojoshaMoney.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec任意搭乗者保険金(1) & "", "#,###") & " 円"
            lblHokenryoView4.Visible = True
        Else
            lblNiniTojoshaMoney.Text = ""
            lblHokenryoView4.Visible = False

        End If

        lblNiniShurui.Text = MjVariable.PubStr任意保険種類(1) & ""

        lblNiniTotalMoney.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW任意保険金合計(1) & "", "#,###") & " 円"


        '印鑑証明書
        lblDocInkanShomeisho.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW印鑑証明書(1), "#")
        lblDocJuminHyo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW住民票(1), "#")
        lblDocShitadoriCarTax.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW下取車納税証明(1), "#")
        lblDocHoshoninInkanShomei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW保証人印鑑証明(1), "#")
        lblDocJininshoShodakusho.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW自認書_承諾書(1), "#")
        lblDocIninjyou.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW委任状(1), "#")
        lblDocJoutoShomei.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubIntW譲渡証明(1), "#")


        '不足金または余剰金

        stcstrYMD = ""


        ' The balance message needs ObjstrTbl(3) equal to "1" and a non-zero d = PubDecW支払金合計 -
        ' (PubDecTaxAllTotalKin + PubDecSogokeiKin). A positive d uses ObjstrTbl(5) as its prefix;
        ' a negative d uses ObjstrTbl(4) and prints -d, so the printed amount is positive. For
        ' example, 1,200,000 - (80,000 + 1,100,000) prints 20,000 after ObjstrTbl(5).
        If ObjstrTbl(3) = "1" Then
            If MjVariable.PubDecW支払金合計(1) - (MjVariable.PubDecTaxAllTotalKin(1) + MjVariable.PubDecSogokeiKin(1)) <> 0 Then
                If MjVariable.PubDecW支払金合計(1) - (MjVariable.PubDecTaxAllTotalKin(1) + MjVariable.PubDecSogokeiKin(1)) > 0 Then
                    stcstrYMD = ObjstrTbl(5) & Space(1) & MjComStringProc.P_NumFormatVB(MjVariable.PubDecW支払金合計(1) - (MjVariable.PubDecTaxAllTotalKin(1) + MjVariable.PubDecSogokeiKin(1)), "#,###,##0") & " 円です。"
                Else
                    stcstrYMD = ObjstrTbl(4) & Space(1) & MjComStringProc.P_NumFormatVB(-1 * (MjVariable.PubDecW支払金合計(1) - (MjVariable.PubDecTaxAllTotalKin(1) + MjVariable.PubDecSogokeiKin(1))), "#,###,##0") & " 円です。"
                End If
            End If
        End If


        ' The bottom note is built in order: balance message, equipment, transfer details. The
        ' first two end with a line break, so each part starts on its own line.
        lblBottomBiko1.Text = ""
        If stcstrYMD <> "" Then
            lblBottomBiko1.Text = stcstrYMD & vbCrLf
        End If


        '主要装備品
        If VB.Trim(MjVariable.PubStr装備品(1) & Space(1)) <> "" Then
            lblBottomBiko1.Text = lblBottomBiko1.Text & "主要装備：" & MjVariable.PubStr装備品(1) & vbCrLf
        End If

        'お振込先
        If arryUser(15) = "1" Then
            ' Transfer details print only when seller field 15 is "1". They take fields 9, 10, 14,
            ' 11, 12 and 13 in that order, separated by single spaces.
            lblBottomBiko1.Text = lblBottomBiko1.Text & "お振込先：" & arryUser(9) & Space(1) & arryUser(10) & Space(1) & arryUser(14) & Space(1) & arryUser(11) & Space(1) & arryUser(12) & Space(1) & arryUser(13)
        End If

        '-------------------------------------------------
        '付属品
        '-------------------------------------------------
        Dim TextShokai(17) As DataDynamics.ActiveReports.Label
        ' Three parallel 18-element arrays map row i to its name, quantity and amount labels. Rows
        ' 0 to 8 hold the lblFuzoku labels and rows 9 to 17 the lblTokubetsu labels, each numbered
        ' 1 to 9.
        Dim TextMeisaiSU(17) As DataDynamics.ActiveReports.Label
        Dim TextMeisaiKin(17) As DataDynamics.ActiveReports.Label

        TextShokai(0) = lblFuzokuNm1
        TextShokai(1) = lblFuzokuNm2
        TextShokai(2) = lblFuzokuNm3
        TextShokai(3) = lblFuzokuNm4
        TextShokai(4) = lblFuzokuNm5
        TextShokai(5) = lblFuzokuNm6
        TextShokai(6) = lblFuzokuNm7
        TextShokai(7) = lblFuzokuNm8
        TextShokai(8) = lblFuzokuNm9
        TextShokai(9) = lblTokubetsuNm1
        TextShokai(10) = lblTokubetsuNm2
        TextShokai(11) = lblTokubetsuNm3
        TextShokai(12) = lblTokubetsuNm4
        TextShokai(13) = lblTokubetsuNm5
        TextShokai(14) = lblTokubetsuNm6
        TextShokai(15) = lblTokubetsuNm7
        TextShokai(16) = lblTokubetsuNm8
        TextShokai(17) = lblTokubetsuNm9


        TextMeisaiSU(0) = lblFuzokuSu1
        TextMeisaiSU(1) = lblFuzokuSu2
        TextMeisaiSU(2) = lblFuzokuSu3
        TextMeisaiSU(3) = lblFuzokuSu4
        TextMeisaiSU(4) = lblFuzokuSu5
        TextMeisaiSU(5) = lblFuzokuSu6
        TextMeisaiSU(6) = lblFuzokuSu7
        TextMeisaiSU(7) = lblFuzokuSu8
        TextMeisaiSU(8) = lblFuzokuSu9
        TextMeisaiSU(9) = lblTokubetsuSu1
        TextMeisaiSU(10) = lblTokubetsuSu2
        TextMeisaiSU(11) = lblTokubetsuSu3
        TextMeisaiSU(12) = lblTokubetsuSu4
        TextMeisaiSU(13) = lblTokubetsuSu5
        TextMeisaiSU(14) = lblTokubetsuSu6
        TextMeisaiSU(15) = lblTokubetsuSu7
        TextMeisaiSU(16) = lblTokubetsuSu8
        TextMeisaiSU(17) = lblTokubetsuSu9


        TextMeisaiKin(0) = lblFuzokuKin1
        TextMeisaiKin(1) = lblFuzokuKin2
        TextMeisaiKin(2) = lblFuzokuKin3
        TextMeisaiKin(3) = lblFuzokuKin4
        TextMeisaiKin(4) = lblFuzokuKin5
        TextMeisaiKin(5) = lblFuzokuKin6
        TextMeisaiKin(6) = lblFuzokuKin7
        TextMeisaiKin(7) = lblFuzokuKin8
        TextMeisaiKin(8) = lblFuzokuKin9
        TextMeisaiKin(9) = lblTokubetsuKin1
        TextMeisaiKin(10) = lblTokubetsuKin2
        TextMeisaiKin(11) = lblTokubetsuKin3
        TextMeisaiKin(12) = lblTokubetsuKin4
        TextMeisaiKin(13) = lblTokubetsuKin5
        TextMeisaiKin(14) = lblTokubetsuKin6
        TextMeisaiKin(15) = lblTokubetsuKin7
        TextMeisaiKin(16) = lblTokubetsuKin8
        TextMeisaiKin(17) = lblTokubetsuKin9
        ' Row i reads column i of the two-dimensional arrays at first index 1, so those arrays
        ' need a second dimension reaching at least 17. For example, row 9 fills lblTokubetsuNm1
        ' from column 9.
        For intLoop = 0 To UBound(TextShokai)
            TextShokai(intLoop).Text = MjVariable.PubStrFusokuhinNm(1, intLoop) & ""
            TextMeisaiSU(intLoop).Text = MjComStringProc.P_NumFormatVB(MjVariable.PubStrFusokuhinSU(1, intLoop) & "", "#")
            TextMeisaiKin(intLoop).Text = MjComStringProc.P_NumFormatVB(MjVariable.PubStrFusokuhinMeisaiKin(1, intLoop) & "", "#,###")
        Next intLoop

        '明細の終わりの金額を表示
        lblFuzokuKinTotal.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecFuzokuhinKin(1) & "", "#,###")

        ' Both section totals come from stored sums, not from adding the row amounts filled in the
        ' loop.
        lblTokubetsuKinTotal.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecTokubetsuKin(1) & "", "#,###")
    End Sub

#End Region

End Class
