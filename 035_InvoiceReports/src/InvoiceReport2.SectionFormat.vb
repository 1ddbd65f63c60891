' Fills an ActiveReports invoice layout as each section is formatted, copying values from bound
' hidden text boxes and from shared program settings into the visible labels. The page header
' handler does most of the work. It records each new order number in the shared
' PubStrPrintedOrderNo list, picks titles and total captions from ObjIntPaperType, builds address
' and sender blocks, and shows money totals only on the first page. The group footer and detail
' handlers set the tax line, the row amount and font, and the trial-version banner, which is shown
' when PubBlnDemo is set.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

'**********************************************************************************
'*　【プロジェクト】   m-Flow+CP8 Bag
'*
'*　【ファイル】        InvoiceReport2.vb
'**********************************************************************************

Partial Public Class InvoiceReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "変数定義"
#End Region

    'UPGRADE_WARNING: Event InvoiceReport2.PageHeader.Format may fire when object is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Dim AryBuf() As String
        Dim StrWork1 As String
        Dim IntWork2 As Integer
        Dim StrErrMsg As String = ""

        'ヘッダーコントロールのセットなど------------------------------
        If ObjStrPrintedOrderNoOld = txtOrderNo.Value.ToString Then
        Else
            ' When the order number differs from ObjStrPrintedOrderNoOld, the shared array grows
            ' by one slot and the number goes into the new last slot. The array must already be
            ' dimensioned, because UBound fails on Nothing. For example, an array declared with
            ' upper bound 0 receives its first number at index 1.
            ReDim Preserve MjMyPrj.PubStrPrintedOrderNo(UBound(MjMyPrj.PubStrPrintedOrderNo) + 1)

            MjMyPrj.PubStrPrintedOrderNo(UBound(MjMyPrj.PubStrPrintedOrderNo)) = txtOrderNo.Value.ToString + ""
        End If


        'タイトル
        Select Case ObjIntPaperType
            ' Each known paper type sets both the heading and a code label. Any other value falls
            ' back to the invoice heading with an empty code.
            Case 221 '見積書
                Me.lblTitle.Text = "御見積書"
                Me.lblReportTypeInfo.Text = "EU-01"
            Case 222 '請求書
                Me.lblTitle.Text = "御請求書"
                Me.lblReportTypeInfo.Text = "BU-01"
            Case 224 '納品書
                Me.lblTitle.Text = "納品書"
                Me.lblReportTypeInfo.Text = "DU-01"
            Case Else '請求書
                Me.lblTitle.Text = "御請求書"
                Me.lblReportTypeInfo.Text = ""
        End Select

        ' The banner's position and size are reset on every page header before its visibility is
        ' decided, in report units.
        labelHyoukabanInfo.Top = 0.2
        labelHyoukabanInfo.Left = 0.2
        labelHyoukabanInfo.Width = 6.5
        labelHyoukabanInfo.Height = 3.3
        If PubBlnDemo = True Then
            labelHyoukabanInfo.Visible = True
        Else
            'リアルバージョンだったら
            labelHyoukabanInfo.Visible = False
            'ユーザー情報が書かれていて、
            'かつ、有効期限が切れてない場合
            'そんな感じに隠す。
            If Trim(txtYobiMemo0.Value & Space(1)) <> "" Then
                ' Appending a space before Trim turns a missing value into an empty string rather
                ' than failing. The hidden memo is decoded, and the banner is shown in the full
                ' version only when the decoded text passes the checks below and the limit check
                ' returns False.
                StrWork1 = P_StringDecode(Trim(txtYobiMemo0.Value & Space(1)))
                If StrWork1 <> "" Then
                    'ユーザー情報は、区切り記号 vbTabで区切られる
                    AryBuf = StrWork1.Split(CChar(vbTab))
                    ' The text must split into exactly two tab-separated parts: a date and a
                    ' number. For example, "A<tab>B" gives UBound 1, while three parts give UBound
                    ' 2 and are ignored.
                    If (UBound(AryBuf) = 1) Then
                        If P_IsDate(AryBuf(0)) And IsNumeric(AryBuf(1)) Then
                            ' CInt rounds a decimal string to the nearest even integer, so "2.5"
                            ' becomes 2. An out-of-range number such as "1E20" would raise an
                            ' overflow here.
                            IntWork2 = CInt(AryBuf(1))
                            If P_GetLimitDateCheck(IntWork2 _
                                                        , 0, AryBuf(0), StrErrMsg) = False Then

                                labelHyoukabanInfo.Visible = True
                            End If
                        End If

                    End If
                End If
            End If
        End If

        'ページ
        Me.lblTopRight1.Text = (txtTopRight1.Value) & _
                               "  P." & (txtPages.Value) & "/" & (txtMaxPages.Value)

        Me.lblTopRight2.Text = (txtTopRight2.Value)
        ' Only a valid date is reformatted. The formatted text is then sliced at characters 1–4,
        ' 5–6 and 7–8 into the year, month and day labels.
        If P_IsDate(Trim(txtTopRight2.Value & Space(1))) = True Then
            Me.lblTopRight2.Text = P_DateFormat2(Trim(txtTopRight2.Value & Space(1)), 201)
            Me.lblYYYY.Text = P_GetStringMid(Me.lblTopRight2.Text, 1, 4)
            Me.lblMM.Text = P_GetStringMid(Me.lblTopRight2.Text, 5, 2)
            Me.lblDD.Text = P_GetStringMid(Me.lblTopRight2.Text, 7, 2)
        Else
            ' A non-date value still appears in lblTopRight2 as entered, but the split date labels
            ' are blanked.
            Me.lblYYYY.Text = ""
            Me.lblMM.Text = ""
            Me.lblDD.Text = ""
        End If

        'ユーザ情報などの設定-------------------------------------------------------
        'Aﾃﾞｰﾀの宛先
        Me.lblToAdrs.Text = (Me.txtCutomerPostNo.Value)
        ' The recipient block is stacked one field per line: postal code, three address lines,
        ' name, group and staff.
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & (Me.txtCutomerAddress1.Value)
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & (Me.txtCutomerAddress2.Value)
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & (Me.txtCutomerAddress3.Value)
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & (Me.txtCutomerName.Value)
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & (Me.txtCustomerGroupName.Value)
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & (Me.txtCustomerStaffName.Value)
        ' These four bare line breaks, plus the one before the code, leave four empty lines
        ' between the staff name and the code view line.
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf

        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & (Me.txtCodeView.Value)
        If (Trim(txtCutomerTelNoView.Value & Space(1)) <> "") Then
            Me.lblCustomerTelEtc.Text = (Me.txtCutomerTelNoView.Value)
        Else
            Me.lblCustomerTelEtc.Text = ""
        End If
        ' The source box is hidden because its value is shown through lblCustomerTelEtc instead.
        Me.txtCutomerTelNoView.Visible = False

        'ユーザ情報
        Me.lblUserNmTopInfo.Text = (Me.txtUserNmTopInfo.Value)
        ' ObjBlnTopStirngUmu alone decides whether the top user-name line prints.
        If (ObjBlnTopStirngUmu = False) Then
            Me.lblUserNmTopInfo.Visible = False
        Else
            Me.lblUserNmTopInfo.Visible = True
        End If

        Me.lblUserName1.Text = ComMjVariable.PubStr_UserName1
        Me.lblUserName2.Text = ComMjVariable.PubStr_UserName2
        Me.lblUserAdress1.Text = (Me.txtJishaPostNo.Value)
        Me.lblUserAdress2.Text = (Me.txtJishaAdress1.Value)
        Me.lblUserAdress3.Text = (Me.txtJishaAdress2.Value)
        Me.lblUserAdress4.Text = (Me.txtJishaAdress3.Value)
        Me.lblUserTelFax.Text = (Me.txtJishaTelFax.Value)

        If Trim(txtStaffName.Value & Space(1)) <> "" Then
            Me.lblStaffNm.Text = "担当:" & (Me.txtStaffName.Value)
        Else
            Me.lblStaffNm.Text = ""
        End If

        ' Each sender name font is rebuilt from the shared name, size and bold settings on every
        ' page. Size passes through Decimal to Single, as System.Drawing.Font needs.
        If PubBlnFontBoldJisha1 = True Then
            lblUserName1.Font = New System.Drawing.Font(ComMjVariable.PubStrFontNameJisha1, CType(CDec(ComMjVariable.PubDblFontSizeJisha1), Single), System.Drawing.FontStyle.Bold)
        Else
            lblUserName1.Font = New System.Drawing.Font(ComMjVariable.PubStrFontNameJisha1, CType(CDec(ComMjVariable.PubDblFontSizeJisha1), Single), System.Drawing.FontStyle.Regular)
        End If

        If ComMjVariable.PubBlnFontItalicJisha1 = True Then
            ' Italic is added afterwards by OR-ing it onto the existing style, so bold and italic
            ' can combine.
            lblUserName1.Font = New System.Drawing.Font(lblUserName1.Font, lblUserName1.Font.Style Or System.Drawing.FontStyle.Italic)
        End If

        If PubBlnFontBoldJisha2 = True Then
            lblUserName2.Font = New System.Drawing.Font(ComMjVariable.PubStrFontNameJisha2, CType(CDec(ComMjVariable.PubDblFontSizeJisha2), Single), System.Drawing.FontStyle.Bold)
        Else
            lblUserName2.Font = New System.Drawing.Font(ComMjVariable.PubStrFontNameJisha2, CType(CDec(ComMjVariable.PubDblFontSizeJisha2), Single), System.Drawing.FontStyle.Regular)
        End If

        If ComMjVariable.PubBlnFontItalicJisha2 = True Then
            lblUserName2.Font = New System.Drawing.Font(lblUserName2.Font, lblUserName2.Font.Style Or System.Drawing.FontStyle.Italic)
        End If

        '計算欄の処理をブロック
        '今回御請求額
        '今回御請求額とは　消費税額を課さないものを含んだ今回のトータル金額のこと
        Select Case ObjIntPaperType
            ' Unlike the title, an unknown paper type leaves this caption blank rather than
            ' defaulting to the invoice wording.
            Case 221
                Me.lblTotalMoneyInfo.Text = "今回御見積額"
            Case 222
                Me.lblTotalMoneyInfo.Text = "今回御請求額"
            Case 224
                Me.lblTotalMoneyInfo.Text = "今回納品額"
            Case Else '請求書
                Me.lblTotalMoneyInfo.Text = ""
        End Select

        Me.lblTotalTax.Text = txtYobiMemo1.Value
        '印刷正式版

        If txtPagesPH.Value = 1 Then
            ' Totals print only when txtPagesPH is 1; every later page of the same document shows
            ' these boxes empty. With the "#,##0" pattern, 1234567 becomes "1,234,567" and 0 stays
            ' "0".
            Me.txtZenkaiSeikyuGaku.Value = P_NumFormatVB(txtZenkai.Value, "#,##0")
            Me.txtGonyukinGaku.Value = P_NumFormatVB(txtNyukin.Value, "#,##0")
            Me.txtKurikoshiGaku.Value = P_NumFormatVB(txtZan.Value, "#,##0")
            ' The grand total is wrapped in a leading backslash, which Japanese fonts render as a
            ' yen sign, and a trailing full-width dash.
            Me.txtTotalMoneyView.Value = "\" & P_NumFormatVB(txtSeikyu.Value, "#,##0") & "－"
            Me.txtKonkaiOkaiageGaku.Value = P_NumFormatVB(txtUri.Value, "#,##0")
            Me.txtTotalTaxView.Value = P_NumFormatVB(txtUriTax.Value, "#,##0")
        Else
            Me.txtZenkaiSeikyuGaku.Value = ""
            Me.txtKurikoshiGaku.Value = ""
            Me.txtTotalMoneyView.Value = ""
            Me.txtGonyukinGaku.Value = ""
            Me.txtKonkaiOkaiageGaku.Value = ""
            Me.txtTotalTaxView.Value = ""
        End If
        ' The transfer block joins five fields into three lines: field 1, then 2 and 3 separated
        ' by a space, then 4 and 5 separated by a space.
        lblFurikomiInfo.Alignment = TextAlignment.Left
        Me.lblFurikomiInfo.Text = txtFurikomi1.Value & vbCrLf & txtFurikomi2.Value & Space(1) _
                                & txtFurikomi3.Value & vbCrLf & txtFurikomi4.Value & Space(1) _
                                & txtFurikomi5.Value & ""

        ' For paper types 121 and 124 the transfer text is replaced by the notes field. All other
        ' types keep the transfer block built above.
        Select Case ObjIntPaperType
            Case 121 '見積書
                Me.lblFurikomiInfo.Text = txtPF_Notes.Value & ""
            Case 124 '納品書
                Me.lblFurikomiInfo.Text = txtPF_Notes.Value & ""
            Case Else
                '請求書の時

        End Select

        ' The line counter is cleared every time a page header is formatted, so each page starts
        ' counting from zero.
        ObjIntLineCnt = 0

    End Sub

    '/*************************************************************************************/
    '// 関数名  : GroupFooter1_Format
    '// 機能概要: 整形
    '//-------------------------------------------------------------------------------------/
    '// 返  値  :
    '// ------------------------------------------------------------------------------------/
    '// 備  考  : REM 2013.03.08
    '//           消費税対応
    '//          消費税課税区分による計算を、
    '//           GroupFooter1_Formatにおこない、
    '//         グループになった内容を計算表示するように変更する
    '///*************************************************************************************
    'UPGRADE_WARNING: Event InvoiceReport2.GroupFooter1.Format may fire when object is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        'フッター部の整形
        '消費税表示-----------------------------
        'グループ演算された消費税金額などを印字する
        If Trim(txtTaxInfoGF.Value & Space(1)) <> "" Then
            '消費税情報が有る場合は、消費税率か、対象金額情報
            '標準税率が有る場合は、その表示などをおこない、
            Me.lblTaxInfo.Text = (txtTaxInfoGF.Value & "  " & Me.txtTaxInfoGF2.Value & "")
        Else
            '消費税情報がないグループの場合は、元の値をそのまま表示する
            Me.lblTaxInfo.Text = (Me.txtTaxInfoGF2.Value & "")
        End If

    End Sub

    '/*************************************************************************************/
    '// 関数名  : Detail_Format
    '// 機能概要: 整形
    '//-------------------------------------------------------------------------------------/
    '// 返  値  :
    '// ------------------------------------------------------------------------------------/
    '// 備  考  : REM 20131120 内容と数量のコントロールの内容が入れ違っているので連番を修正する
    '///*************************************************************************************
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Every detail row forces the content box to a fixed 9-point regular font, overriding any
        ' designer setting.
        Me.txtNaiyo.Font = New System.Drawing.Font("ＭＳ 明朝", 9, System.Drawing.FontStyle.Regular)

        ' The row amount uses "#,###" rather than the header's "#,##0" pattern.
        Me.txtLineTotalMoney.Value = P_NumFormatVB(txtMemSeikyu.Value, "#,###")

        ' In demo mode a thin banner strip is placed at the top of every detail row; the full
        ' version always hides it, whatever the header's limit check decided.
        If PubBlnDemo = True Then
            labelHyoukabanInfoDtl.Visible = True
            labelHyoukabanInfoDtl.Left = 0.2
            labelHyoukabanInfoDtl.Top = 0
            labelHyoukabanInfoDtl.Width = 6.6
            labelHyoukabanInfoDtl.Height = 0.15

        Else
            'リアルバージョンだったら
            labelHyoukabanInfoDtl.Visible = False
        End If

    End Sub
End Class
