' Fills in the report's page header each time it is formatted, taking values from bound header
' fields and from shared Pub settings. It picks a document title from ObjIntPaperType and builds a
' recipient block in lblToAdrs whose font shrinks as the line count grows. It then shows or hides
' the company's own rich-text boxes (top info, two name lines, up to four address lines,
' phone/fax, staff, customer phone), applying font settings to each one it shows. It also resets
' the shared counter ObjIntLineCnt and records the printed order number in PubStrPrintedOrderNo on
' every page header.
Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports

Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        Dim LngToAdrsCnt As Integer
        Dim IntArshashIndex As Integer
        Dim StrArshashWord() As String
        Dim StrText As String

        Dim StrFontName As String
        Dim DblFontSize As Single
        Dim IntFontStyle As System.Drawing.FontStyle
        ' Static runs the initializer only once, so the designer font is captured before any later
        ' page shrinks lblToAdrs to 8 or 9 point; a plain local would read back the shrunk font as
        ' the default.
        Static FntToAdrsDefault As Font = lblToAdrs.Font

        ' The counter goes back to zero at each page header, so whatever counts lines into it
        ' starts fresh for every page.
        ObjIntLineCnt = 0
        ' Appending "" turns a Nothing field value into an empty string instead of failing.
        PubStrPrintedOrderNo = txtOrderNo.Value & ""
        ' Paper types come in pairs: 11/12 give the quotation title, 21/22 the invoice title and
        ' 31/32 the delivery-note title; any other value leaves the title blank.
        Select Case ObjIntPaperType
            Case 11, 12
                lblTitle.Text = "御見積書" '＜Ｒ－７０６＞ 
            Case 21, 22
                lblTitle.Text = "御請求書"
            Case 31, 32
                lblTitle.Text = "納品書" '＜Ｒ－７０６＞ 
            Case Else
                lblTitle.Text = ""
        End Select

        'Ｖｅｒ．５．１．２　改造        2005.01.06      ++++++++++++++++++++++++++++++++++++++++++++++
        If PubBlnDemo = True Then
            ' In demo mode the notice label is forced to a fixed position and size in report
            ' units, whatever the designer layout says.
            labelHyoukabanInfo.Visible = True
            labelHyoukabanInfo.Top = 0.5
            labelHyoukabanInfo.Left = 0.5
            labelHyoukabanInfo.Width = 6
            labelHyoukabanInfo.Height = 2
        Else
            labelHyoukabanInfo.Visible = False
        End If
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        lblTopRight1.Text = txtTopRight1.Value & Space(1) & "P." & txtPages.Value & "/" & txtMaxPages.Value
        lblTopRight2.Text = txtTopRight2.Value

        Dim i As Integer = 0
        ' Every company-info box in the array is cleared and hidden, so text from the previous
        ' page cannot carry over.
        For i = 0 To UBound(ObjRT_JishaJoho)
            ObjRT_JishaJoho(i).Text = ""
            ObjRT_JishaJoho(i).Visible = False
        Next i

        '出力帳票の種類区分毎
        LngToAdrsCnt = 1
        '宛先
        lblToAdrs.Text = txtCutomerPostNo.Value
        LngToAdrsCnt = LngToAdrsCnt + 1
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress1.Value
        LngToAdrsCnt = LngToAdrsCnt + 1
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress2.Value
        LngToAdrsCnt = LngToAdrsCnt + 1
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress3.Value
        '2009.03.08 住所4,5追加
        If Trim(txtCutomerAddress4.Value & "") <> "" Then
            ' Addresses 4 to 7 are optional: each adds a line and bumps the count only when its
            ' trimmed value is non-blank.
            LngToAdrsCnt = LngToAdrsCnt + 1
            lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress4.Value
        End If
        If Trim(txtCutomerAddress5.Value & "") <> "" Then
            LngToAdrsCnt = LngToAdrsCnt + 1
            lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress5.Value
        End If


        '2010.06.13 インボイス対応
        If Trim(txtCutomerAddress6.Value & "") <> "" Then
            LngToAdrsCnt = LngToAdrsCnt + 1
            lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress6.Value
        End If
        If Trim(txtCutomerAddress7.Value & "") <> "" Then
            LngToAdrsCnt = LngToAdrsCnt + 1
            lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress7.Value
        End If
        '商号等
        StrText = txtCutomerName.Value.ToString()
        ' A tab inside the customer name starts a new line, and each piece adds one to the count.
        ' For example "A<tab>B" adds two lines, and an empty name adds none.
        If StrText.Length > 0 Then
            StrArshashWord = StrText.Split(vbTab)
            For IntArshashIndex = 0 To UBound(StrArshashWord)
                LngToAdrsCnt = LngToAdrsCnt + 1
                lblToAdrs.Text = lblToAdrs.Text & vbCrLf & StrArshashWord(IntArshashIndex)
            Next '＜Ｒ－７０６＞ 
        End If

        '---------------------------------------------------------------
        'NO.1192-2008.08.01追加-------------------------------------------

        StrText = txtCustomerGroupName.Value.ToString()
        ' The group name is split on tabs the same way as the customer name, one line per piece.
        If StrText.Length > 0 Then
            StrArshashWord = StrText.Split(vbTab)
            For IntArshashIndex = 0 To UBound(StrArshashWord)
                LngToAdrsCnt = LngToAdrsCnt + 1
                lblToAdrs.Text = lblToAdrs.Text & vbCrLf & StrArshashWord(IntArshashIndex)
            Next '＜Ｒ－７０６＞ 
        End If

        ' The staff name is split on tabs into lines, as the two fields above are.
        StrText = txtCustomerStaffName.Value.ToString()
        If StrText.Length > 0 Then
            StrArshashWord = StrText.Split(vbTab)
            For IntArshashIndex = 0 To UBound(StrArshashWord)
                LngToAdrsCnt = LngToAdrsCnt + 1
                lblToAdrs.Text = lblToAdrs.Text & vbCrLf & StrArshashWord(IntArshashIndex)
            Next '＜Ｒ－７０６＞ 
        End If


        '------------------------------------------------------------

        If LngToAdrsCnt < 11 Then
            lblToAdrs.Font = FntToAdrsDefault
            For IntArshashIndex = LngToAdrsCnt + 1 To 11
                lblToAdrs.Text = lblToAdrs.Text & vbCrLf
            Next
        Else
            ' With 11 or 12 lines the font drops to 9 point, and beyond that to 8 point, keeping
            ' the current font name. No padding is added, so the code line follows the last text
            ' line directly.
            Select Case LngToAdrsCnt
                Case 11, 12
                    lblToAdrs.Font = New Font(lblToAdrs.Font.Name.ToString(), 9, FontStyle.Regular)
                Case Else
                    lblToAdrs.Font = New Font(lblToAdrs.Font.Name.ToString(), 8, FontStyle.Regular)
            End Select

        End If
        ' The code line is always added last, after the padding or shrinking has been decided.
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCodeView.Value
        '自社上部情報
        RtbUserNmTopInfo.Text = txtUserNmTopInfo.Value & ""
        ' The top info is shown only when it is non-blank and PubBlnTopInfomation is set. It
        ' always uses a fixed 8-point regular font, aligned left.
        If Trim(RtbUserNmTopInfo.Text & "") <> "" Then
            If PubBlnTopInfomation = False Then
                RtbUserNmTopInfo.Visible = False
            Else
                RtbUserNmTopInfo.Visible = True

                StrFontName = "ＭＳ 明朝"
                DblFontSize = 8
                IntFontStyle = System.Drawing.FontStyle.Regular

                '１段目
                RtbUserNmTopInfo.SelectionStart = 0
                ' Formatting a rich-text box is done by selecting all its text and then setting
                ' the selection font and alignment, so these steps must come after Text is
                ' assigned.
                RtbUserNmTopInfo.SelectionLength = RtbUserNmTopInfo.Text.Length
                RtbUserNmTopInfo.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
                RtbUserNmTopInfo.SelectionAlignment = TextAlignment.Left
            End If
        Else
            RtbUserNmTopInfo.Visible = False
        End If
        '自社情報
        RtbUserName1.Text = PubStr_UserName1 & ""
        If Trim(RtbUserName1.Text & "") <> "" Then
            RtbUserName1.Visible = True
            '１段目
            StrFontName = PubStrFontNameJisha1
            ' CShort rounds to the nearest whole number, with halves going to the even one, before
            ' the value is stored as a Single. So a configured 10.5 prints at 10 and 11.5 at 12.
            DblFontSize = CShort(PubDblFontSizeJisha1)
            If PubBlnFontBoldJisha1 = True Then
                If PubBlnFontItalicJisha1 = True Then
                    IntFontStyle = FontStyle.Bold Or FontStyle.Italic
                Else
                    IntFontStyle = FontStyle.Bold
                End If
            Else
                If PubBlnFontItalicJisha1 = True Then
                    IntFontStyle = FontStyle.Italic
                Else
                    IntFontStyle = FontStyle.Regular
                End If
            End If
            RtbUserName1.SelectionStart = 0
            RtbUserName1.SelectionLength = RtbUserName1.Text.Length
            RtbUserName1.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
            RtbUserName1.SelectionAlignment = TextAlignment.Left
        Else
            RtbUserName1.Visible = False
        End If

        RtbUserName2.Text = PubStr_UserName2 & ""
        If Trim(RtbUserName2.Text & "") <> "" Then
            RtbUserName2.Visible = True
            '2段目
            StrFontName = PubStrFontNameJisha2
            DblFontSize = CShort(PubDblFontSizeJisha2)
            If PubBlnFontBoldJisha2 = True Then
                If PubBlnFontItalicJisha2 = True Then
                    IntFontStyle = FontStyle.Bold Or FontStyle.Italic
                Else
                    IntFontStyle = FontStyle.Bold
                End If
            Else
                If PubBlnFontItalicJisha2 = True Then
                    IntFontStyle = FontStyle.Italic
                Else
                    IntFontStyle = FontStyle.Regular
                End If
            End If
            RtbUserName2.SelectionStart = 0
            RtbUserName2.SelectionLength = RtbUserName2.Text.Length
            RtbUserName2.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
            RtbUserName2.SelectionAlignment = TextAlignment.Left
        Else
            RtbUserName2.Visible = False
        End If
        '住所
        Dim strAdrs() As String
        ' Sizing the array to one element first means UBound is at least 0 even if the helper
        ' leaves the array as it is.
        ReDim strAdrs(0)
        ' After the call, strAdrs is read as the company address lines, using the address style
        ' and the space flag settings. Elements 0 to 3 go to RtbUserAdress1 to 4, and any further
        ' elements are not shown.
        StrText = MjComFunc.P_GetAddressFormat(PubIntPutStyleAdrs, PubBlnAdrsPnSpace, strAdrs)
        ' Each address box is shown only when its index exists in the array and its text is
        ' non-blank. All four share the Adrs font settings, so a shorter array hides the remaining
        ' boxes.
        If UBound(strAdrs) >= 0 Then
            RtbUserAdress1.Text = strAdrs(0)
            If Trim(RtbUserAdress1.Text & "") <> "" Then
                RtbUserAdress1.Visible = True
                '1段目
                StrFontName = PubStrFontNameAdrs
                DblFontSize = CShort(PubDblFontSizeAdrs)
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        IntFontStyle = FontStyle.Bold Or FontStyle.Italic
                    Else
                        IntFontStyle = FontStyle.Bold
                    End If
                Else
                    If PubBlnFontItalicAdrs = True Then
                        IntFontStyle = FontStyle.Italic
                    Else
                        IntFontStyle = FontStyle.Regular
                    End If
                End If
                RtbUserAdress1.SelectionStart = 0
                RtbUserAdress1.SelectionLength = RtbUserAdress1.Text.Length
                RtbUserAdress1.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
                RtbUserAdress1.SelectionAlignment = TextAlignment.Left
            Else
                RtbUserAdress1.Visible = False
            End If
        Else
            RtbUserAdress1.Visible = False
        End If
        ' The second address line uses the same existence check, blank check and Adrs fonts as the
        ' first.
        If UBound(strAdrs) >= 1 Then
            RtbUserAdress2.Text = strAdrs(1)
            If Trim(RtbUserAdress2.Text & "") <> "" Then
                RtbUserAdress2.Visible = True
                '2段目
                StrFontName = PubStrFontNameAdrs
                DblFontSize = CShort(PubDblFontSizeAdrs)
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        IntFontStyle = FontStyle.Bold Or FontStyle.Italic
                    Else
                        IntFontStyle = FontStyle.Bold
                    End If
                Else
                    If PubBlnFontItalicAdrs = True Then
                        IntFontStyle = FontStyle.Italic
                    Else
                        IntFontStyle = FontStyle.Regular
                    End If
                End If
                RtbUserAdress2.SelectionStart = 0
                RtbUserAdress2.SelectionLength = RtbUserAdress2.Text.Length
                RtbUserAdress2.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
                RtbUserAdress2.SelectionAlignment = TextAlignment.Left
            Else
                RtbUserAdress2.Visible = False
            End If
        Else
            RtbUserAdress2.Visible = False
        End If
        ' The third address line is handled exactly like the first two.
        If UBound(strAdrs) >= 2 Then
            RtbUserAdress3.Text = strAdrs(2)
            If Trim(RtbUserAdress3.Text & "") <> "" Then
                RtbUserAdress3.Visible = True
                '3段目
                StrFontName = PubStrFontNameAdrs
                DblFontSize = CShort(PubDblFontSizeAdrs)
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        IntFontStyle = FontStyle.Bold Or FontStyle.Italic
                    Else
                        IntFontStyle = FontStyle.Bold
                    End If
                Else
                    If PubBlnFontItalicAdrs = True Then
                        IntFontStyle = FontStyle.Italic
                    Else
                        IntFontStyle = FontStyle.Regular
                    End If
                End If
                RtbUserAdress3.SelectionStart = 0
                RtbUserAdress3.SelectionLength = RtbUserAdress3.Text.Length
                RtbUserAdress3.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
                RtbUserAdress3.SelectionAlignment = TextAlignment.Left
            Else
                RtbUserAdress3.Visible = False
            End If
        Else
            RtbUserAdress3.Visible = False
        End If
        ' The fourth address line is the last one placed; any fifth element is ignored.
        If UBound(strAdrs) >= 3 Then
            RtbUserAdress4.Text = strAdrs(3)
            If Trim(RtbUserAdress4.Text & "") <> "" Then
                RtbUserAdress4.Visible = True
                '4段目
                StrFontName = PubStrFontNameAdrs
                DblFontSize = CShort(PubDblFontSizeAdrs)
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        IntFontStyle = FontStyle.Bold Or FontStyle.Italic
                    Else
                        IntFontStyle = FontStyle.Bold
                    End If
                Else
                    If PubBlnFontItalicAdrs = True Then
                        IntFontStyle = FontStyle.Italic
                    Else
                        IntFontStyle = FontStyle.Regular
                    End If
                End If
                RtbUserAdress4.SelectionStart = 0
                RtbUserAdress4.SelectionLength = RtbUserAdress4.Text.Length
                RtbUserAdress4.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
                RtbUserAdress4.SelectionAlignment = TextAlignment.Left
            Else
                RtbUserAdress4.Visible = False
            End If
        Else
            RtbUserAdress4.Visible = False
        End If
        '自社電話・FAX
        RtbUserTelFax.Text = txtJishaTelFax.Value
        ' The company phone/fax line uses a fixed 9-point regular font, aligned left, and is
        ' hidden when blank.
        If Trim(RtbUserTelFax.Text & "") <> "" Then
            RtbUserTelFax.Visible = True
            '1段目
            StrFontName = "ＭＳ Ｐ明朝"
            DblFontSize = 9
            IntFontStyle = FontStyle.Regular
            RtbUserTelFax.SelectionStart = 0
            RtbUserTelFax.SelectionLength = RtbUserTelFax.Text.Length
            RtbUserTelFax.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
            RtbUserTelFax.SelectionAlignment = TextAlignment.Left
        Else
            RtbUserTelFax.Visible = False
        End If
        '担当者
        If Trim(txtStaffName.Value & Space(1)) <> "" Then
            ' The staff box gets the "担当:" (staff) prefix and is centred. Trimming the value with
            ' a space appended still yields "" for a missing or blank name, which hides the box.
            RtbStaffNm.Text = "担当:" & txtStaffName.Value
            RtbStaffNm.Visible = True
            '1段目
            StrFontName = "ＭＳ Ｐ明朝"
            DblFontSize = 9
            IntFontStyle = FontStyle.Regular
            RtbStaffNm.SelectionStart = 0
            RtbStaffNm.SelectionLength = RtbStaffNm.Text.Length
            RtbStaffNm.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
            RtbStaffNm.SelectionAlignment = TextAlignment.Center
        Else
            RtbStaffNm.Visible = False
        End If

        '追加
        If PubBlnCustomerTel = True Then
            ' The customer phone appears only when PubBlnCustomerTel is set and the phone text is
            ' non-blank. It uses a fixed 9-point regular font, aligned left; in every other case
            ' the box is hidden.
            If Trim(txtCutomerTelNoView.Value & "") <> "" Then
                If Trim(txtCutomerTelNoView.Value & "") <> "" Then
                    RtbCustomerTelEtc.Text = txtCutomerTelNoView.Value
                    RtbCustomerTelEtc.Visible = True
                    '1段目
                    StrFontName = "ＭＳ 明朝"
                    DblFontSize = 9
                    IntFontStyle = FontStyle.Regular
                    RtbCustomerTelEtc.SelectionStart = 0
                    RtbCustomerTelEtc.SelectionLength = RtbCustomerTelEtc.Text.Length
                    RtbCustomerTelEtc.SelectionFont = New Font(StrFontName, DblFontSize, IntFontStyle)
                    RtbCustomerTelEtc.SelectionAlignment = TextAlignment.Left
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
