' Fills in the report's page header each time it is formatted. It copies values from hidden bound
' text boxes into visible labels and picks a document title from ObjIntPaperType. It then builds a
' recipient address block whose font and padding depend on how many lines it holds. Last, it lays
' out the company name, address, phone/fax, staff and customer phone in rich text boxes, with
' fonts taken from public settings. It also resets ObjIntLineCnt and writes the order number to
' MjMyPrj.PubStrPrintedOrderNo. Both happen on every header format, before any other work.
Option Strict Off
Option Explicit On
Imports System.Web.HttpUtility
Imports CodeStorm
Imports CodeStorm.Encoding
Imports MjComFunc = CP8GETNTP.ComFunc
Imports MjModEntry = CP8GETNTP.ModEntry
Imports MjComDBCn = CP8GETNTP.ComDBCn
Imports CP8GETE2.MjCommonV
Imports CP8GETE2.MjComFunc


Imports CP8GETNTP.ComFunc
Imports CP8GETNTP.ComDBCn

Partial Public Class RptHANA4WP3
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' ページヘッダーフォーマットイベント
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント発生時に渡されるデータ</param>
    ''' <remarks></remarks>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The counter is set back to zero at the start of every page header format, before the
        ' header fields are filled.
        Me.ObjIntLineCnt = 0

        '検収書No.の設定
        MjMyPrj.PubStrPrintedOrderNo = Me.txtOrderNo.Value & ""

        ' Paper type codes come in groups of three. For example, 12 selects "御見積書", 22 selects
        ' "御請求書" and 32 selects "納品書". Any other code, 0 included, leaves the title blank.
        Select Case Me.ObjIntPaperType
            Case 11, 12, 13
                Me.lblTitle.Text = "御見積書"
            Case 21, 22, 23
                Me.lblTitle.Text = "御請求書"
            Case 31, 32, 33
                Me.lblTitle.Text = "納品書"
            Case Else
                Me.lblTitle.Text = ""
        End Select

        ' Visible is set on both branches, so the overlay's state never carries over from an
        ' earlier page. When shown, it is placed and sized with fixed report-unit values.
        If PubBlnDemo Then
            Me.labelHyoukabanInfo.Visible = True
            Me.labelHyoukabanInfo.Top = 0.5
            Me.labelHyoukabanInfo.Left = 0.5
            Me.labelHyoukabanInfo.Width = 6.3
            Me.labelHyoukabanInfo.Height = 2.2
        Else
            Me.labelHyoukabanInfo.Visible = False
        End If

        ' 発行番号
        Me.lblTopRight1.Text = Me.txtTopRight1.Value & Space(1) & "P." & Me.txtPages.Value & "/" & Me.txtMaxPages.Value
        ' The second top-right label is a plain copy; no paging text is added.
        Me.lblTopRight2.Text = Me.txtTopRight2.Value

        ' 車名 + ' 車種
        Me.lblShameiShashu.Text = Me.txtCarNameCarKindNm.Value

        ' 車台番号
        Me.lblShadaiBango.Text = Me.txtShadaiBango.Value

        ' 走行距離
        Me.lblSokoKyori.Text = Me.txtSokoKyori.Value

        ' 型式区分番号
        Me.lblKatashikiRuibetsu.Text = Me.txtKatashikiRuibetsuNo.Value

        ' 初年度登録・(車検)
        Me.lblShonenToroku.Text = Me.txtShonenTorokuGEEMM.Value

        ' (車検)
        Me.lblDateShaken.Text = Me.txtDateShaken.Value

        ' 原動機型式
        Me.lblGendokiKatashiki.Text = Me.txtGendokiKatashiki.Value

        ' (登録)
        Me.lblDateToroku.Text = Me.txtDateToroku.Value

        ' 登録番号
        Me.lblTorokuNo.Text = Me.txtTorokuNo.Value

        ' （商品区分名）
        Me.lblHanbaiKbnNm.Text = Me.txtHanbaiKbnNm.Value

        ' IntCntRows tracks the lines in lblToAdrs. After the post code and the three fixed
        ' address lines, the block has four lines and the counter is 4. The increment after the
        ' third address line is missing, but the one before the post-code line makes up for it.
        Dim IntCntRows As Integer = 1

        ' TO住所 -----------------------------------------------------------
        ' 郵便番号
        Me.lblToAdrs.Text = Me.txtCutomerPostNo.Value

        '行数追加
        IntCntRows = IntCntRows + 1

        ' 顧客住所
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & Me.txtCutomerAddress1.Value
        '行数追加
        IntCntRows = IntCntRows + 1

        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & Me.txtCutomerAddress2.Value
        '行数追加
        IntCntRows = IntCntRows + 1

        ' From here on, each appended line raises IntCntRows by exactly one.
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & Me.txtCutomerAddress3.Value
        '行数追加
        If Trim(Me.txtCutomerAddress4.Value & "") <> "" Then
            IntCntRows = IntCntRows + 1
            Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & Me.txtCutomerAddress4.Value
        End If

        If Trim(Me.txtCutomerAddress5.Value & "") <> "" Then
            IntCntRows = IntCntRows + 1
            Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & Me.txtCutomerAddress5.Value
        End If

        If Trim(Me.txtCutomerAddress6.Value & "") <> "" Then
            IntCntRows = IntCntRows + 1
            Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & Me.txtCutomerAddress6.Value
        End If
        If Trim(Me.txtCutomerAddress7.Value & "") <> "" Then
            IntCntRows = IntCntRows + 1
            Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & Me.txtCutomerAddress7.Value
        End If


        ' 顧客名
        Dim IntCnt999 As Integer
        Dim StrFmtFNm As String
        Dim DblFmtFSz As Single
        Dim EnmFmtFSt As System.Drawing.FontStyle
        Dim StrData1() As String

        ' Tab-separated parts each become their own line and count. For example, "A Co.<Tab>Sales"
        ' adds two lines and raises the count by 2. A trailing tab yields an empty last part,
        ' which still adds a blank line and a count. An empty name adds nothing.
        Dim StrCustomerNm As String = Me.txtCutomerName.Value.ToString()
        If (StrCustomerNm.Length > 0) Then
            StrData1 = StrCustomerNm.Split(ControlChars.Tab)
            For IntCnt999 = 0 To UBound(StrData1)
                ' 行数追加
                IntCntRows = IntCntRows + 1

                Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & StrData1(IntCnt999)
            Next IntCnt999
        End If

        ' 顧客名（部課名）
        Dim StrCustomerGroupNm As String = Me.txtCustomerGroupName.Value.ToString()
        ' The group name follows the same rule: one line and one count per tab-separated part.
        If (StrCustomerGroupNm.Length > 0) Then
            StrData1 = StrCustomerGroupNm.Split(ControlChars.Tab)
            For IntCnt999 = 0 To UBound(StrData1)
                ' 行数追加
                IntCntRows = IntCntRows + 1

                Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & StrData1(IntCnt999)
            Next IntCnt999
        End If

        ' 顧客名（担当者名＋敬称）
        Dim StrCustomerStaffNm As String = Me.txtCustomerStaffName.Value.ToString()
        ' Staff name and honorific work the same way. They are the last lines counted before the
        ' block is sized.
        If (StrCustomerStaffNm.Length > 0) Then
            StrData1 = StrCustomerStaffNm.Split(ControlChars.Tab)
            For IntCnt999 = 0 To UBound(StrData1)
                ' 行数追加
                IntCntRows = IntCntRows + 1

                Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & StrData1(IntCnt999)
            Next IntCnt999
        End If

        '顧客住所行数分行を追加

        '行数設定
        Static FntToAdrsDefault As Font
        ' The Static variable keeps the label's first font across header formats. The branches
        ' below may swap in a smaller font. Without this saved copy, a later page with fewer lines
        ' would keep the shrunk font.
        If FntToAdrsDefault Is Nothing Then FntToAdrsDefault = Me.lblToAdrs.Font
        ' With fewer than 11 lines, the default font is restored and empty lines pad the block to
        ' 11. For example, a count of 7 runs the loop for 8 to 11 and appends four line breaks. At
        ' 11 or more, no padding is added.
        If IntCntRows < 11 Then
            Me.lblToAdrs.Font = FntToAdrsDefault
            For IntCnt999 = IntCntRows + 1 To 11
                Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf
            Next IntCnt999
        Else
            Select Case IntCntRows
                ' A block of 11 or 12 lines is set to 9 pt. The font name comes from the label's
                ' current font, and the style is always Regular.
                Case Is = 11, 12
                    '11行～12行
                    Me.lblToAdrs.Font = New Font(Me.lblToAdrs.Font.Name.ToString(), 9, FontStyle.Regular)
                ' A block of 13 or more lines drops to 8 pt Regular.
                Case Else
                    Me.lblToAdrs.Font = New Font(Me.lblToAdrs.Font.Name.ToString(), 8, FontStyle.Regular)
            End Select
        End If


        ' 顧客コード
        Me.lblToAdrs.Text = Me.lblToAdrs.Text & vbCrLf & Me.txtCodeView.Value


        ' 自社情報（製作所名枠）の行クリア
        For IntCnt999 = 0 To UBound(Me.ObjRT_JishaJoho)
            '自社情報の初期化
            Me.ObjRT_JishaJoho(IntCnt999).Text = ""

            '製作所名枠（Defol不可視）
            Me.ObjRT_JishaJoho(IntCnt999).Visible = False
        Next

        ' 自社情報 -----------------------------------------------------------


        ' 製作所名
        '製作所名枠（Defol不可視）
        Me.RtbUserNmTopInfo.Text = Me.txtUserNmTopInfo.Value & ""
        ' The top-info box is shown only when its text is non-blank and PubBlnTopInfomation is
        ' True. In every other case it is hidden.
        If Trim(Me.RtbUserNmTopInfo.Text & "") <> "" Then
            ' ON制御されていない
            If PubBlnTopInfomation = False Then
                Me.RtbUserNmTopInfo.Visible = False
            Else
                '製作所名枠（Defol不可視）
                Me.RtbUserNmTopInfo.Visible = True

                Dim StrFmtFNm2 As String
                Dim DblFmtFSz2 As Single
                Dim EnmFmtFSt2 As System.Drawing.FontStyle

                StrFmtFNm2 = "ＭＳ 明朝"
                DblFmtFSz2 = 8
                EnmFmtFSt2 = FontStyle.Regular

                ' Selecting from 0 to the text length makes the font and alignment below apply to
                ' every character in the box.
                RtbUserNmTopInfo.SelectionStart = 0
                RtbUserNmTopInfo.SelectionLength = RtbUserNmTopInfo.Text.Length
                RtbUserNmTopInfo.SelectionFont = New Font(StrFmtFNm2, DblFmtFSz2, EnmFmtFSt2)
                RtbUserNmTopInfo.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left

            End If

        Else
            Me.RtbUserNmTopInfo.Visible = False

        End If

        '表示(自社名称)
        RtbUserName1.Text = PubStr_UserName1 & ""

        ' The first company name is shown only when non-blank. It uses the font name, size and
        ' bold/italic flags from its own public settings. Bold and italic combine with Or into one
        ' FontStyle.
        If Trim(RtbUserName1.Text & "") <> "" Then
            RtbUserName1.Visible = True
            StrFmtFNm = PubStrFontNameJisha1
            ' CShort rounds the configured size to a whole number, with halves going to the even
            ' number. For example, 10.5 becomes 10 and 11.5 becomes 12, so fractional point sizes
            ' are lost.
            DblFmtFSz = CShort(PubDblFontSizeJisha1)

            ' 太字が指定されている場合が成立する。
            If PubBlnFontBoldJisha1 Then
                '太字と斜体が指定されている場合
                If PubBlnFontItalicJisha1 Then
                    EnmFmtFSt = FontStyle.Bold Or FontStyle.Italic
                Else
                    EnmFmtFSt = FontStyle.Bold
                End If
            Else
                '斜体の場合
                If PubBlnFontItalicJisha1 Then
                    EnmFmtFSt = FontStyle.Italic
                Else
                    '標準の場合
                    EnmFmtFSt = FontStyle.Regular
                End If
            End If

            RtbUserName1.SelectionStart = 0
            RtbUserName1.SelectionLength = RtbUserName1.Text.Length
            ' The font is applied through the whole-text selection set just above, not through a
            ' Font property.
            RtbUserName1.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
            RtbUserName1.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
        Else
            RtbUserName1.Visible = False
        End If


        ' 表示(自社名称2)
        RtbUserName2.Text = PubStr_UserName2 & ""
        ' The second company name repeats the first one's logic, using the settings with suffix 2.
        If Trim(RtbUserName2.Text & "") <> "" Then
            RtbUserName2.Visible = True
            StrFmtFNm = PubStrFontNameJisha2
            DblFmtFSz = CShort(PubDblFontSizeJisha2)

            ' 太字が指定されている場合が成立する。
            If PubBlnFontBoldJisha2 Then
                '太字と斜体が指定されている場合
                If PubBlnFontItalicJisha2 Then
                    EnmFmtFSt = FontStyle.Bold Or FontStyle.Italic
                Else
                    EnmFmtFSt = FontStyle.Bold
                End If
            Else
                '斜体の場合
                If PubBlnFontItalicJisha2 Then
                    EnmFmtFSt = FontStyle.Italic
                Else
                    '標準の場合
                    EnmFmtFSt = FontStyle.Regular
                End If
            End If

            RtbUserName2.SelectionStart = 0
            RtbUserName2.SelectionLength = RtbUserName2.Text.Length
            RtbUserName2.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
            RtbUserName2.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
        Else
            RtbUserName2.Visible = False
        End If

        Dim StrAdrsData() As String
        Dim StrAdrsAdd As String

        ' The array starts with one element, so index 0 exists before the call. If that element
        ' stays Nothing, the blank test below hides the first address box.
        ReDim StrAdrsData(0)

        ' P_GetAddressFormat is given the style and spacing settings. The lines it returns are
        ' read from StrAdrsData below.
        StrAdrsAdd = P_GetAddressFormat(PubIntPutStyleAdrs, PubBlnAdrsPnSpace, StrAdrsData)

        ' 自社住所１行目
        If UBound(StrAdrsData) >= 0 Then
            Me.RtbUserAdress1.Text = StrAdrsData(0)
            If Trim(Me.RtbUserAdress1.Text & "") <> "" Then
                Me.RtbUserAdress1.Visible = True
                'フォントデータの設定
                StrFmtFNm = PubStrFontNameAdrs
                ' Address lines share one set of font settings, so all four lines format the same
                ' way. The size is rounded by CShort, as for the company names.
                DblFmtFSz = CShort(PubDblFontSizeAdrs)

                ' 太字が指定されている場合が成立する。
                If PubBlnFontBoldAdrs Then
                    '太字と斜体が指定されている場合
                    If PubBlnFontItalicAdrs Then
                        EnmFmtFSt = FontStyle.Bold Or FontStyle.Italic
                    Else
                        EnmFmtFSt = FontStyle.Bold
                    End If
                Else
                    '斜体の場合
                    If PubBlnFontItalicAdrs Then
                        EnmFmtFSt = FontStyle.Italic
                    Else
                        '標準の場合
                        EnmFmtFSt = FontStyle.Regular
                    End If
                End If

                Me.RtbUserAdress1.SelectionStart = 0
                Me.RtbUserAdress1.SelectionLength = Me.RtbUserAdress1.Text.Length
                Me.RtbUserAdress1.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
                Me.RtbUserAdress1.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
            Else
                Me.RtbUserAdress1.Visible = False
            End If
        End If

        ' 自社住所２行目
        If UBound(StrAdrsData) >= 1 Then
            Me.RtbUserAdress2.Text = StrAdrsData(1)
            If Trim(Me.RtbUserAdress2.Text & "") <> "" Then
                Me.RtbUserAdress2.Visible = True
                'フォントデータの設定
                StrFmtFNm = PubStrFontNameAdrs
                DblFmtFSz = CShort(PubDblFontSizeAdrs)

                ' 太字が指定されている場合が成立する。
                If PubBlnFontBoldAdrs Then
                    '太字と斜体が指定されている場合
                    If PubBlnFontItalicAdrs Then
                        EnmFmtFSt = FontStyle.Bold Or FontStyle.Italic
                    Else
                        EnmFmtFSt = FontStyle.Bold
                    End If
                Else
                    '斜体の場合
                    If PubBlnFontItalicAdrs Then
                        EnmFmtFSt = FontStyle.Italic
                    Else
                        '標準の場合
                        EnmFmtFSt = FontStyle.Regular
                    End If
                End If

                Me.RtbUserAdress2.SelectionStart = 0
                Me.RtbUserAdress2.SelectionLength = Me.RtbUserAdress2.Text.Length
                Me.RtbUserAdress2.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
                Me.RtbUserAdress2.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
            Else
                Me.RtbUserAdress2.Visible = False
            End If
        End If

        ' 自社住所３行目
        If UBound(StrAdrsData) >= 2 Then
            Me.RtbUserAdress3.Text = StrAdrsData(2)
            If Trim(Me.RtbUserAdress3.Text & "") <> "" Then
                Me.RtbUserAdress3.Visible = True
                'フォントデータの設定
                StrFmtFNm = PubStrFontNameAdrs
                DblFmtFSz = CShort(PubDblFontSizeAdrs)

                ' 太字が指定されている場合が成立する。
                If PubBlnFontBoldAdrs Then
                    '太字と斜体が指定されている場合
                    If PubBlnFontItalicAdrs Then
                        EnmFmtFSt = FontStyle.Bold Or FontStyle.Italic
                    Else
                        EnmFmtFSt = FontStyle.Bold
                    End If
                Else
                    '斜体の場合
                    If PubBlnFontItalicAdrs Then
                        EnmFmtFSt = FontStyle.Italic
                    Else
                        '標準の場合
                        EnmFmtFSt = FontStyle.Regular
                    End If
                End If

                Me.RtbUserAdress3.SelectionStart = 0
                Me.RtbUserAdress3.SelectionLength = Me.RtbUserAdress3.Text.Length
                Me.RtbUserAdress3.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
                Me.RtbUserAdress3.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
            Else
                Me.RtbUserAdress3.Visible = False
            End If
        End If

        ' 自社住所４行目
        If UBound(StrAdrsData) >= 3 Then
            Me.RtbUserAdress4.Text = StrAdrsData(3)
            If Trim(Me.RtbUserAdress4.Text & "") <> "" Then
                Me.RtbUserAdress4.Visible = True
                'フォントデータの設定
                StrFmtFNm = PubStrFontNameAdrs
                DblFmtFSz = CShort(PubDblFontSizeAdrs)

                ' 太字が指定されている場合が成立する。
                If PubBlnFontBoldAdrs Then
                    '太字と斜体が指定されている場合
                    If PubBlnFontItalicAdrs Then
                        EnmFmtFSt = FontStyle.Bold Or FontStyle.Italic
                    Else
                        EnmFmtFSt = FontStyle.Bold
                    End If
                Else
                    '斜体の場合
                    If PubBlnFontItalicAdrs Then
                        EnmFmtFSt = FontStyle.Italic
                    Else
                        '標準の場合
                        EnmFmtFSt = FontStyle.Regular
                    End If
                End If

                Me.RtbUserAdress4.SelectionStart = 0
                Me.RtbUserAdress4.SelectionLength = Me.RtbUserAdress4.Text.Length
                Me.RtbUserAdress4.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
                Me.RtbUserAdress4.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
            Else
                Me.RtbUserAdress4.Visible = False
            End If
        End If

        ' ユーザーＴＥＬＦＡＸ
        Me.RtbUserTelFax.Text = Me.txtJishaTelFax.Value
        ' Phone/fax uses a fixed 9 pt Regular font and ignores the configurable settings used
        ' above.
        If Trim(Me.RtbUserTelFax.Text & "") <> "" Then
            Me.RtbUserTelFax.Visible = True
            StrFmtFNm = "ＭＳ Ｐ明朝"
            DblFmtFSz = 9
            EnmFmtFSt = FontStyle.Regular

            Me.RtbUserTelFax.SelectionStart = 0
            Me.RtbUserTelFax.SelectionLength = Me.RtbUserTelFax.Text.Length
            Me.RtbUserTelFax.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
            Me.RtbUserTelFax.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
        Else
            Me.RtbUserTelFax.Visible = False
        End If


        ' 担当者名
        If Trim(Me.txtStaffName.Value & Space(1)) <> "" Then
            ' 「TEL」「FAX」のみを描画する場合があるので追加。
            Me.RtbStaffNm.Text = "担当:" & Me.txtStaffName.Value
            ' The staff test trims the value plus one space, so an empty or all-blank name hides
            ' the box. A non-blank name gets the "担当:" prefix.
            Me.RtbStaffNm.Visible = True
            StrFmtFNm = "ＭＳ Ｐ明朝"
            DblFmtFSz = 9
            EnmFmtFSt = FontStyle.Regular

            Me.RtbStaffNm.SelectionStart = 0
            Me.RtbStaffNm.SelectionLength = Me.RtbStaffNm.Text.Length
            Me.RtbStaffNm.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
            ' The staff line is centered, unlike the other header boxes, which are left-aligned.
            Me.RtbStaffNm.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Center
        Else
            Me.RtbStaffNm.Visible = False
        End If

        '顧客TEL FAX携帯等表示有の場合
        If PubBlnCustomerTel = True Then

            ' The customer phone box shows only when PubBlnCustomerTel is True and the phone text
            ' is non-blank. The outer and inner checks test the same condition. All other paths
            ' hide the box.
            If Trim(Me.txtCutomerTelNoView.Value & "") <> "" Then
                If Trim(Me.txtCutomerTelNoView.Value & "") <> "" Then
                    Me.RtbCustomerTelEtc.Text = Me.txtCutomerTelNoView.Value
                    Me.RtbCustomerTelEtc.Visible = True
                    ' The customer phone text uses a fixed 9 pt Regular font, left-aligned,
                    ' applied through a whole-text selection.
                    StrFmtFNm = "ＭＳ 明朝"
                    DblFmtFSz = 9
                    EnmFmtFSt = FontStyle.Regular

                    RtbCustomerTelEtc.SelectionStart = 0
                    RtbCustomerTelEtc.SelectionLength = RtbCustomerTelEtc.Text.Length
                    RtbCustomerTelEtc.SelectionFont = New Font(StrFmtFNm, DblFmtFSz, EnmFmtFSt)
                    RtbCustomerTelEtc.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    Me.RtbCustomerTelEtc.Visible = False
                End If
            Else
                Me.RtbCustomerTelEtc.Visible = False
            End If
        Else
            Me.RtbCustomerTelEtc.Visible = False
        End If

    End Sub
End Class
