' Prepares the sales-data entry form and reacts to its buttons. On load, the incoming job code is
' folded into an internal mode. That mode chooses the title, whether the form opens as new, edit
' or read-only, which controls and tables apply, the function-key captions, tab order and combo
' contents. Load then either shows a stored record or seeds default dates. Resize keeps the
' minimum size that load computed and spreads the twelve function keys evenly across the top
' panel. The button handler opens modal sub-dialogs, passing values in and reading results back
' through shared public variables.
Option Strict Off
Option Explicit On

''' <summary>
''' 挙動Ｗフォーム画面クラス
''' </summary>
''' <remarks>
'''　挙動Ｗフォーム画面クラスを記述
''' </remarks>
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' イベント[Form_Load]
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim I As Integer
        Dim IntLoopCnt As Short
        Dim CmbTmp As System.Windows.Forms.ComboBox
        Dim ButtonList() As System.Windows.Forms.Button

        Dim StrGroupMain As String

        Me.KeyPreview = True

        ' The settings file name joins the application title and the product kind, so title "App"
        ' with kind 2 gives "App-2.ini".
        ObjIntMyIniFile = My.Application.Info.Title & "-" & PubIntProductOfKind & ".ini"

        '画面上の表示部に初期値設定
        Select Case PubIntProductOfKind
            ' Both branches assign the same short product name, so StrGroupMain does not depend on
            ' the product kind here.
            Case 2
                StrGroupMain = PubStrProductNameShort
            Case Else
                StrGroupMain = PubStrProductNameShort
        End Select

        '### 20151105 add start 受注取消をヘルプ付きに
        Me.BtnHelp.Visible = False
        '### 20151105 add end

        ObjIntJobModeHAN00010 = PubInJobCtrlHAN00010

        ' ObjIntJobModeHAN00010 keeps the raw code while ObjIntJobMode is folded: 23, 24 and 25
        ' become 3, and 33, 34 and 35 become 5. Every other code passes through unchanged. The raw
        ' code is still needed below to choose between new and edit.
        ObjIntJobMode = PubInJobCtrlHAN00010

        If ObjIntJobMode = 23 Or ObjIntJobMode = 24 Or ObjIntJobMode = 25 Then
            '販売生データ取り込み<修正・削除>
            ObjIntJobMode = 3

        ElseIf ObjIntJobMode = 33 Or ObjIntJobMode = 34 Or ObjIntJobMode = 35 Then
            '販売生データ取消データ取り込み<修正・削除>
            ObjIntJobMode = 5
        End If
        ' The folded mode is saved before 0 is promoted to 1, so ObjIntJobModeOriginal can still
        ' hold 0.
        ObjIntJobModeOriginal = ObjIntJobMode

        ' The comma list is indexed by mode number, so entry n names mode n. Mode 8 needs at least
        ' nine entries.
        ObjStrJobName = ObjStrGroupJobName.Split(",")

        If ObjIntJobMode = 0 Then
            ObjIntJobMode = 1
        End If

        If PubBlnDemo Then
            Me.lblDemoInfo.Visible = True
        Else
            Me.lblDemoInfo.Visible = False
        End If

        Me.Text = P_GetVersion(0)

        ' Each case appends the mode name to the title and sets PubIntJobMode. Mode 1 is new, 7 is
        ' edit, and 2, 4, 6, 8 and the inquiry codes use ModeNO_TEIGI, which makes the form
        ' read-only further down. Any other mode leaves both title suffix and PubIntJobMode
        ' unchanged.
        Select Case ObjIntJobMode
            Case 1
                Me.Text = Me.Text & Space(1) & StrGroupMain & " 販売データ " & ObjStrJobName(ObjIntJobMode)
                PubIntJobMode = ModeNO_SHINKI

            Case 3, 5
                Me.Text = Me.Text & Space(1) & StrGroupMain & " 販売データ " & ObjStrJobName(ObjIntJobMode)
                ' Raw codes 23, 25, 33 and 35 always open as new. For 24, 34 and plain 3 or 5, the
                ' form opens as edit only when PubStrSelectIndex2 is empty. For example, raw 24
                ' with an empty PubStrSelectIndex2 gives edit, while raw 25 gives new whatever
                ' that value holds.
                If ObjIntJobModeHAN00010 = 23 Or ObjIntJobModeHAN00010 = 25 Or _
                   ObjIntJobModeHAN00010 = 33 Or ObjIntJobModeHAN00010 = 35 Then
                    PubIntJobMode = ModeNO_SHINKI
                ElseIf PubStrSelectIndex2 = "" Then
                    PubIntJobMode = ModeNO_HENSYU
                Else
                    PubIntJobMode = ModeNO_SHINKI
                End If


            Case 7
                Me.Text = Me.Text & Space(1) & StrGroupMain & " 販売データ " & ObjStrJobName(ObjIntJobMode)
                PubIntJobMode = ModeNO_HENSYU

            Case 2, 4, 6, 8
                Me.Text = Me.Text & Space(1) & StrGroupMain & " 販売データ  " & ObjStrJobName(ObjIntJobMode)
                PubIntJobMode = ModeNO_TEIGI

                ' Only mode 6 shows the help button, and it gets a tooltip about opening online
                ' help in the default browser.
                If ObjIntJobMode = 6 Then
                    '### 20151105 start add 売上取消は解説の閲覧なので取消の誤操作等予防のため値を復元。
                    Me.BtnHelp.Visible = True
                    Me.ToolTip1.SetToolTip(Me.BtnHelp, "オンラインヘルプ　オンラインヘルプサイトを" & vbCr & vbLf _
                                                   & "既定のインターネットブラウザーで開きます。" & vbCr & vbLf _
                                                   & "インターネット接続環境下で利用できます。" & vbCr & vbLf _
                                                   & "<売上取消関係>")
                    '### 20151105 end
                End If

            ' These inquiry codes reach here only because the folding above leaves them as they
            ' are.
            Case 501, 505, 506, 511, 515 '照会  <販売生データ取り込み>
                Me.Text = Me.Text & Space(1) & StrGroupMain & " 販売データ  照会"
                PubIntJobMode = ModeNO_TEIGI

        End Select

        ' The finished title is kept in ObjstrFrmTitla for later use.
        ObjstrFrmTitla = Me.Text

        '支店ｺｰﾄﾞ有無確認
        If P_GetStringMid(PubStrCustomerEntryAreaKbn, 1, 1) = "1" Then
            ' PubStrCustomerEntryAreaKbn works as a string of per-character flags. "1" in the
            ' first character hides the branch selector.
            lblBlanch.Visible = False
            CmbBlanch.Visible = False
        End If
        '単価同額処理確認
        If P_GetStringMid(PubStrCustomerEntryAreaKbn, 2, 1) = "1" Then
        End If

        ' "1" in the third character hides every billing-related label and box.
        If P_GetStringMid(PubStrCustomerEntryAreaKbn, 3, 1) = "1" Then
            lblSeikyuKbn.Visible = False
            txtBillKubunV.Visible = False
            txtBillKubun.Visible = False
            lblSeikyuSakiMfCd.Visible = False
            lblBillingCd.Visible = False
            lblBillingNameALL.Visible = False
            lblBillKubunV2.Visible = False
            txtBillShimeDay.Visible = False
            lblBillShimeDay.Visible = False
        End If
        If P_GetStringMid(PubStrCustomerEntryAreaKbn, 4, 1) = "1" Then
        End If

        ' The variant comes from PubIntJobModeHAN00010, not from the folded mode. Variant 1 uses
        ' the TblDtOrder tables. Variant 2 uses the TblDtOrderHan tables, hides report type, sales
        ' type, car and cost-breakdown controls, and renames the print menus. Any other value
        ' leaves the target table names unset here.
        Select Case PubIntJobModeHAN00010
            Case 1
                mSetHanKanGrp1.Visible = False
                mSetHanKanGrp2.Visible = False
                txtMeisaiHeaderString.Visible = False
                lblMeisaiHeaderString.Visible = False

                ObjStrTargetDataMain = "TblDtOrderMain"
                ObjStrTargetDataMember = "TblDtOrderMember"
                ObjStrTargetDataNyukin = "TblDtOrderNyukinTAN"

            Case 2
                lblReportType.Visible = False
                CmbReportType.Visible = False
                lblHanbaiKbn.Visible = False
                CmbHanbaiKbn.Visible = False

                ' The completion-date label and box are moved into the upper area that the hidden
                ' report and sales-type controls leave free.
                lblDateNyukinKanryo.Left = 670
                lblDateNyukinKanryo.Top = 50
                txtDateNyukinKanryo.Left = 670
                txtDateNyukinKanryo.Top = 70

                CmdSetCarF6.Visible = False
                mSetCustomerCar.Visible = False
                lblInfoCar.Visible = False

                lblTotalGijutsu.Visible = False
                lblTotalGijutsuGenka.Visible = False
                lblTotalGijutsuLabel.Visible = False
                lblTotalGijutsuGenkaLabel.Visible = False
                lblTotalBuhin.Visible = False
                lblTotalBuhinGenka.Visible = False
                lblTotalBuhinLabel.Visible = False
                lblTotalBuhinGenkaLabel.Visible = False
                lblTotalSonota.Visible = False
                lblTotalSonotaGenka.Visible = False
                lblTotalSonotaLabel.Visible = False
                lblTotalSonotaGenkaLabel.Visible = False
                lblTotalZeiHoken.Visible = False
                lblTotalZeiHokenGenka.Visible = False
                lblTotalZeiHokenLabel.Visible = False
                lblTotalZeiHokenGenkaLabel.Visible = False

                ' The tax totals are packed into two rows at Top 300 and 320. Label and value
                ' columns sit at 110/175, 245/310 and 380/445.
                lblTotalKazeiTaishoGakuLabel.Left = 110
                lblTotalKazeiTaishoGakuLabel.Top = 300

                lblTotalKazeiTaishoGaku.Left = 175
                lblTotalKazeiTaishoGaku.Top = 300

                lblTotalKazeiTaishoGakuGenkaLabel.Left = 110
                lblTotalKazeiTaishoGakuGenkaLabel.Top = 320

                lblTotalKazeiTaishoGakuGenka.Left = 175
                lblTotalKazeiTaishoGakuGenka.Top = 320

                lblTotalTaxGakuLabel.Left = 245
                lblTotalTaxGakuLabel.Top = 300

                lblTotalTaxGaku.Left = 310
                lblTotalTaxGaku.Top = 300

                lblTotalHikazeiTaishoGakuLabel.Left = 380
                lblTotalHikazeiTaishoGakuLabel.Top = 300

                lblTotalHikazeiTaishoGaku.Left = 445
                lblTotalHikazeiTaishoGaku.Top = 300

                lblTotalHikazeiTaishoGakuGenkaLabel.Left = 380
                lblTotalHikazeiTaishoGakuGenkaLabel.Top = 320

                lblTotalHikazeiTaishoGakuGenka.Left = 445
                lblTotalHikazeiTaishoGakuGenka.Top = 320

                hRecycle.Visible = False
                mPrintEstimate2.Visible = False
                mPrintBill2.Visible = False
                mPrintBill2B.Visible = False
                mPrintNohinsho.Visible = False

                mPrintEstimate1.Text = "見積書(&E)"

                mSetPrintShameiTeisaiEstimateHakushi.Visible = False
                mSetPrintShameiTeisaiEstimateSenyoyoushi.Text = "社名出力体裁設定(&C)"
                mSetPrintShameiTeisaiBillHakushi.Visible = False
                mSetPrintShameiTeisaiBillSenyoyoushi.Visible = False
                mSetPrintShameiTeisaiNohinHakushi.Visible = False
                mSetPrintShameiTeisaiNohinSenyou.Visible = False

                mPrintBill1.Text = "請求書(随時) 1部(&F)"
                mPrintBill1B.Text = "請求書(随時) 2部(&G)"
                mPrintNohinsho1.Text = "納品書(&H)"

                mPrintEstimate3.Visible = False
                mPrintBill3.Visible = False
                mPrintBill3B.Visible = False
                mPrintNohinsho3.Visible = False

                ObjStrTargetDataMain = "TblDtOrderHanMain"
                ObjStrTargetDataMember = "TblDtOrderHanMember"
                ObjStrTargetDataNyukin = "TblDtOrderHanNyukinTAN"

        End Select

        ' The minimum size scales with PubDblAdjustFactor. A factor of 1.25 gives 1000 by 775, and
        ' Resize enforces it from then on.
        IntMinWidth = CInt(800 * PubDblAdjustFactor)
        IntMinHeigt = CInt(620 * PubDblAdjustFactor)
        Me.Width = IntMinWidth
        Me.Height = IntMinHeigt

        '**** FunctionKey Action definition   ****
        ButtonList = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, _
            CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, _
            CmdFkey11, CmdFkey12}

        ' Every key caption is blanked and removed from tab order first. Any key not set below
        ' therefore stays blank: F4 always, F1 in mode 1, F6 unless the product kind is 4, and F8
        ' in modes 5 and 6.
        For IntLoopCnt = 0 To UBound(ButtonList)
            ButtonList(IntLoopCnt).Text = ""
            ButtonList(IntLoopCnt).TabStop = False
        Next

        CmdFkey2.Text = "F2:変更"
        CmdFkey3.Text = ObjCnStrF3Nebiki
        CmdFkey5.Text = "F5:顧客"
        ' Only product kind 4 labels the car key, and that path also resets PubIntControl1 to 0.
        If PubIntProductOfKind = 4 Then
            CmdFkey6.Text = "F6:車両"
            PubIntControl1 = 0
        Else
            CmdFkey6.Text = ""
        End If
        CmdFkey7.Text = "F7:明細"
        CmdFkey8.Text = "F8:入金"
        Select Case ObjIntJobMode
            ' The inner test excludes mode 1, so mode 1 gets no F1 caption even though it falls in
            ' this range.
            Case 1 To 4
                If ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or ObjIntJobMode = 4 Then
                    CmdFkey1.Text = "F1:読込"
                End If

            Case 5, 6
                CmdFkey1.Text = "F1:読込"
                CmdFkey8.Text = ""

            Case 7, 8
                CmdFkey1.Text = "F1:読込"
        End Select
        CmdFkey9.Text = "F9:削除"
        CmdFkey10.Text = "F10:更新"
        CmdFkey11.Text = "F11:中止"
        CmdFkey12.Text = "F12:終了"

        'TabIndex
        I = 0
        Me.txtDateEstimate.TabIndex = I : I = I + 1
        Me.txtDateNoki.TabIndex = I : I = I + 1
        Me.txtDateOrder.TabIndex = I : I = I + 1
        Me.txtDateSaled.TabIndex = I : I = I + 1
        Me.txtDateNyukinYotei.TabIndex = I : I = I + 1

        Me.CmbNyukinKbn.TabIndex = I : I = I + 1
        Me.CmbReportType.TabIndex = I : I = I + 1
        Me.CmbHanbaiKbn.TabIndex = I : I = I + 1
        Me.CmbUriageKbnNum3.TabIndex = I : I = I + 1
        Me.CmbKbnCustomer.TabIndex = I : I = I + 1

        Me.txtCutomerName.TabIndex = I : I = I + 1
        Me.txtCustomerKana.TabIndex = I : I = I + 1
        Me.txtCustomerGroupName.TabIndex = I : I = I + 1
        Me.txtCustomerStaffName.TabIndex = I : I = I + 1

        Me.txtPostNo.TabIndex = I : I = I + 1
        Me.txtChoikiName.TabIndex = I : I = I + 1
        Me.txtBanchi.TabIndex = I : I = I + 1
        Me.txtBuillName.TabIndex = I : I = I + 1
        Me.txtRoomNo.TabIndex = I : I = I + 1
        Me.txtTelNo.TabIndex = I : I = I + 1
        Me.txtTel_InSideNo.TabIndex = I : I = I + 1
        Me.txtCustomerTel_FaxNo.TabIndex = I : I = I + 1
        Me.txtTel_CellNo.TabIndex = I : I = I + 1

        Me.txtMeisaiHeaderString.TabIndex = I : I = I + 1
        Me.txtNotes.TabIndex = I : I = I + 1
        Me.txtNotesSecret.TabIndex = I : I = I + 1

        Me.CmbBlanch.TabIndex = I : I = I + 1
        Me.CmbStaff.TabIndex = I : I = I + 1
        Me.CmbMeisaiTankaShosu.TabIndex = I

        '****  ComboBox Items Setup   ****
        CmbTmp = CmbNyukinKbn
        ' Each fill routine works on CmbTmp, and the result is assigned back to the form's field.
        Call S_SetComboBox_ConstNyukinKbn(CmbTmp)
        CmbNyukinKbn = CmbTmp

        CmbTmp = CmbReportType
        ' The report-type list is filled according to the variant.
        Call S_SetComboBox_ConstReportType(CmbTmp, PubIntJobModeHAN00010)
        CmbReportType = CmbTmp

        CmbTmp = CmbHanbaiKbn
        Call S_SetComboBox_ConstHanbaiKbn(CmbTmp)
        CmbHanbaiKbn = CmbTmp

        CmbTmp = CmbUriageKbnNum3
        Call S_SetComboBox_ConstUriageKbn(CmbTmp, False)
        CmbUriageKbnNum3 = CmbTmp

        CmbTmp = CmbBlanch
        Call S_SetComboBox_MF_Blanch(CmbTmp, 3, 0)
        CmbBlanch = CmbTmp

        CmbTmp = CmbStaff
        Call S_SetComboBox_MfStaff_TblMfCarEtc(CmbTmp, 0, 3, 0)
        CmbStaff = CmbTmp

        CmbTmp = CmbKbnCustomer
        Call P_SetComboBox_MF_COMMON(CmbTmp, 16, 0, 0)
        CmbKbnCustomer = CmbTmp

        '****  Form Control Clear      ****
        Call S_FormClear(True)

        '****  Form Control Set      ****

        If Trim(PubStrSelectIndex1 & Space(1)) <> "" Then
            '読込データ存在時には環境取得データで起動
            If P_FormSet(PubStrSelectIndex1) = False Then
                ' If the record fails to display, a message is shown and PubIntJobMode is reset to
                ' the initial mode. The form then closes and the rest of load is skipped.
                Call S_MsgBox("データ表示失敗", "S", 1)
                PubIntJobMode = ModeNO_INIT
                Me.Close()
                Exit Sub
            Else
                ' A stored record opened in new mode keeps its displayed data, but the order
                ' number is shown as "0".
                If PubIntJobMode = ModeNO_SHINKI Then
                    txtOrderNo.Text = "0"
                End If
            End If
        Else
            ' With no record to load, variant 1 keeps the cleared state. Other variants preselect
            ' report type index 2 and sales type index 1, so those lists must hold at least three
            ' and two items.
            Select Case PubIntJobModeHAN00010
                Case 1
                Case Else
                    CmbReportType.SelectedIndex = 2
                    CmbHanbaiKbn.SelectedIndex = 1
            End Select

        End If
        Select Case ObjIntJobMode
            Case 1
                ' In mode 1 the estimate date is set to today when it is empty or when its
                ' formatted value differs from today. All other dates are cleared and the payment
                ' total is set to "0".
                If Trim(txtDateEstimate.Text & Space(1)) = "" Then
                    txtDateEstimate.Text = P_GetDayOfNow(0)
                Else
                    If P_DateFormat2(txtDateEstimate.Text, 0) <> P_GetDayOfNow(0) Then
                        txtDateEstimate.Text = P_GetDayOfNow(0)
                    End If
                End If

                txtDatePrintEstimate.Text = ""
                txtDateOrder.Text = ""
                txtDateOrderOLD.Text = ""
                txtDateSaled.Text = ""
                txtDateSaledOLD.Text = ""
                txtDatePrintSeikyusho.Text = ""
                txtDatePrintNohinsho.Text = ""

                txtDateNyukinYotei.Text = ""
                txtDateNyukinKanryo.Text = ""
                txtDateNyukinKanryoOLD.Text = ""
                txtDateNyukinYotei.Text = ""
                txtDateNyukinYotei.Text = ""
                lblTotalNyukinGaku.Text = "0"
                txtDateNoki.Text = ""

            Case 3

                ' Modes 3 and 5 reseed dates only when opened as new. Mode 5 also sets the due
                ' date and sales date to today, whereas mode 3 leaves them blank.
                If PubIntJobMode = ModeNO_SHINKI Then
                    txtDateEstimate.Text = P_GetDayOfNow(0)
                    txtDateNoki.Text = ""
                    txtDatePrintEstimate.Text = ""

                    txtDateOrder.Text = P_GetDayOfNow(0)
                    txtDateOrderOLD.Text = ""
                    txtDateSaled.Text = ""
                    txtDateSaledOLD.Text = ""
                    txtDatePrintSeikyusho.Text = ""
                    txtDatePrintNohinsho.Text = ""

                    txtDateNyukinYotei.Text = ""
                    txtDateNyukinKanryo.Text = ""
                    txtDateNyukinKanryoOLD.Text = ""
                    txtDateNyukinYotei.Text = ""
                    txtDateNyukinYotei.Text = ""
                    lblTotalNyukinGaku.Text = "0"
                End If

            Case 5
                If PubIntJobMode = ModeNO_SHINKI Then
                    txtDateEstimate.Text = P_GetDayOfNow(0)
                    txtDateNoki.Text = P_GetDayOfNow(0)
                    txtDatePrintEstimate.Text = ""

                    txtDateOrder.Text = P_GetDayOfNow(0)
                    txtDateOrderOLD.Text = ""
                    txtDateSaled.Text = P_GetDayOfNow(0)
                    txtDateSaledOLD.Text = ""
                    txtDatePrintSeikyusho.Text = ""
                    txtDatePrintNohinsho.Text = ""

                    txtDateNyukinYotei.Text = ""
                    txtDateNyukinKanryo.Text = ""
                    txtDateNyukinKanryoOLD.Text = ""
                    txtDateNyukinYotei.Text = ""
                    txtDateNyukinYotei.Text = ""
                    lblTotalNyukinGaku.Text = "0"
                End If
        End Select

        '****  Form ReadOnly Control Set  **** 
        If PubIntJobMode = ModeNO_TEIGI Then
            ' The read-only mode locks the form. Every editable mode runs the tax rule check
            ' before unlocking.
            Call S_FormReadOnly(True)
        Else
            Call P_TaxCheckRule()

            Call S_FormReadOnly(False)

            ' Mode 7 puts focus on the payment button. If the grand total is 0 and no completion
            ' date exists, today's date is filled in and focused, and the payment button is
            ' disabled. For example, total "0" with an empty date gives today's date.
            If ObjIntJobMode = 7 Then
                CmdSetNyukinF8.TabStop = True
                CmdSetNyukinF8.TabIndex = 0
                CmdSetNyukinF8.Focus()

                If lblTotalGokeiGaku.Text = 0 AndAlso Trim(txtDateNyukinKanryo.Text & Space(1)) = "" Then
                    txtDateNyukinKanryo.Text = P_GetDayOfNow(0)
                    txtDateNyukinKanryo.TabStop = True
                    txtDateNyukinKanryo.ReadOnly = False
                    txtDateNyukinKanryo.Enabled = True
                    txtDateNyukinKanryo.TabIndex = 0
                    txtDateNyukinKanryo.Focus()

                    CmdSetNyukinF8.Enabled = False
                End If
            End If
        End If

        '****    Form  Parts Clear for TaxButton      ####
        Call S_FormSetInfoTax()

        ObjBlnPrintMsg = True

        ' The Furigana helper is attached to the customer name box as the last step of load.
        clsTextBox1Furi = New ClsComMjIMEcontrol.Furigana(Me.txtCutomerName)

    End Sub
    ''' <summary>
    ''' イベント[Form_Paint]
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Main_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' On every repaint where all three control strings are non-empty, PubStrCtrl007 is
        ' recomputed from the paint event.
        If PubStrCtrl008 <> "" And PubStrCtrl009 <> "" And PubStrCtrl010 <> "" Then
            PubStrCtrl007 = MjComPrinter.P_GetNeedPrintWIdth(e, PubStrCtrl008, PubStrCtrl009, PubStrCtrl010)
        End If
    End Sub
    ''' <summary>
    ''' イベント[Form_Resize]
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim ButtonList() As Button
        Dim I As Integer
        Dim ButtonHeight As Integer = 20
        Dim ButtonMarginW As Integer = 5
        Dim PanelHeight As Integer = 33
        Dim PanelMarginL As Integer = 2
        Dim PanelMarginW As Integer = 14
        Dim IntButtonWidth As Integer

        ' Setting Width or Height here raises Resize again; the second pass finds the size
        ' acceptable and only does layout.
        If Me.Width < IntMinWidth Then
            Me.Width = IntMinWidth
        End If
        If Me.Height < IntMinHeigt Then
            Me.Height = IntMinHeigt
        End If

        Me.Panel1.Height = PanelHeight
        Me.Panel1.Left = PanelMarginL
        Me.Panel1.Width = Me.Width - PanelMarginW

        ButtonList = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, _
                                       CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, _
                                       CmdFkey11, CmdFkey12}

        ' Twelve buttons need thirteen margins: one on each side and eleven between. A form width
        ' of 800 gives a panel of 786, so (786 - 65) / 12 = 60.08, which Int truncates to 60.
        IntButtonWidth = Int((Me.Panel1.Width - 13 * ButtonMarginW) / 12)

        ButtonList(0).Left = ButtonMarginW
        ButtonList(0).Top = ButtonMarginW
        ButtonList(0).Width = IntButtonWidth
        ButtonList(0).Height = ButtonHeight
        ButtonList(0).TabStop = False

        ' Each button follows the previous one with the same size. With width 60, the lefts run 5,
        ' 70, 135 up to 720, so the last button ends at 780 in a 786 panel.
        For I = 0 To ButtonList.Length - 2
            ButtonList(I + 1).Left = ButtonList(I).Left + ButtonList(I).Width + ButtonMarginW
            ButtonList(I + 1).Top = ButtonList(I).Top
            ButtonList(I + 1).Width = ButtonList(I).Width
            ButtonList(I + 1).Height = ButtonList(I).Height
        Next
    End Sub
    ''' <summary>
    '''イベント[Click]
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        ' Only mode 6 opens a help page, which matches load showing the button only in that mode.
        Select Case ObjIntJobMode
            Case 6
                Call S_OpenInterNetURL("cp8dbhelp0001-06.html")  '売上取消 時
        End Select
    End Sub
    ''' <summary>
    ''' ボタンイベント[Click]
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGetCustomerMf.Click, CmdSetCarF6.Click, CmdSetMeisaiF7.Click, CmdSetNebikiF8.Click, CmdSetNyukinF8.Click, CmdBtnCtrlF5PostNo.Click

        ' Clicks on a disabled or hidden button are ignored. This check also applies when
        ' CmdFkey_ClickCTRL calls this handler directly.
        If CType(sender, Button).Enabled = False Or CType(sender, Button).Visible = False Then
            Exit Sub
        End If

        ' Each branch follows the same sequence: set shared values, show the dialog modally, show
        ' ComFrmMsgDummy, reactivate this form, then read the results.
        Select Case CType(sender, Button).Name
            Case CmdGetCustomerMf.Name '得意先情報マスター
                ' PubStrSelectIndex2 is cleared first, so a non-empty value afterwards means a
                ' customer was chosen. Load also reads this variable when choosing between new and
                ' edit.
                PubStrSelectIndex2 = ""
                PubIntCtrl002 = 1
                ComFrmMfCustomerLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Activate()

                If PubStrSelectIndex2 <> "" Then
                    Call P_MyPrjCustomerSet(PubStrSelectIndex2, False)
                End If

            Case CmdSetCarF6.Name
                ' The car dialog receives the mode through PubIntArg0, and the car information
                ' shown here is refreshed once it closes.
                PubIntArg0 = ObjIntJobMode
                frm_SubCar.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Activate()

                Call S_FormSetInfoCar()

            Case CmdSetMeisaiF7.Name
                ' The detail dialog gets PubBlnCtrl003 False in the inquiry modes and True in all
                ' others.
                If ObjIntJobMode = 501 Or ObjIntJobMode = 505 Or ObjIntJobMode = 506 Or ObjIntJobMode = 511 Or ObjIntJobMode = 515 Then
                    PubBlnCtrl003 = False
                Else
                    PubBlnCtrl003 = True
                End If
                PubIntArg0 = ObjIntJobMode
                frm_SubMember.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Activate()

            Case CmdSetNebikiF8.Name
                PubIntArg0 = ObjIntJobMode
                frm_SubNebiki.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Activate()

            Case CmdSetNyukinF8.Name
                PubIntArg0 = ObjIntJobMode
                ' The payment dialog receives the order number, the customer code, the grand total
                ' and the paid total. A non-numeric total, such as an empty label, is passed as
                ' "0".
                PubStrArg0 = Trim(txtOrderNo.Text & Space(1))       '伝票番号
                PubStrArg1 = Trim(txtCustomerCd.Text & Space(1))    '顧客コード
                If IsNumeric(Trim(lblTotalGokeiGaku.Text & Space(1))) Then
                    PubStrArg2 = lblTotalGokeiGaku.Text
                Else
                    PubStrArg2 = CStr(0)
                End If
                If IsNumeric(Trim(lblTotalNyukinGaku.Text & Space(1))) Then
                    PubStrArg3 = lblTotalNyukinGaku.Text
                Else
                    PubStrArg3 = CStr(0)
                End If

                ' An empty payment type, or the undecided entry, defaults to bank transfer. Any
                ' other entry is passed through P_GetTextFrmComboBox.
                If Trim(CmbNyukinKbn.Text & Space(1)) = "" Then
                    PubStrArg4 = "振込"                            'デフォルト
                ElseIf Trim(CmbNyukinKbn.Text & Space(1)) = "未定" Then
                    PubStrArg4 = "振込"                            'デフォルト
                Else
                    PubStrArg4 = P_GetTextFrmComboBox(Trim(CmbNyukinKbn.Text & Space(1)))
                End If


                frm_SubNyukin.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Activate()

            Case CmdBtnCtrlF5PostNo.Name
                '得意先 郵便ｺｰﾄﾞ検索
                PubStrPostNo = txtPostNo.Text
                ' The postal lookup starts from the current postal code. An empty result leaves
                ' every address field unchanged. A non-empty result fills the code, prefecture,
                ' city and area, records the old postal code and moves focus to the street number.
                ComFrmPostLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Activate()

                If Trim(PubStrPostNo & Space(1)) <> "" Then
                    'PostNo
                    txtPostNo.Text = PubStrPostNo

                    'OLD POST_NO
                    ObjstrOldPOST_NO = PubStrPostNo

                    txtCityCd.Text = PubStrCITY_CD
                    txtPrefName.Text = PubStrResultPrefNm
                    txtCityName.Text = PubStrResultCityNm
                    txtChoikiName.Text = PubStrResultChoiki

                    txtBanchi.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    '''Ｆキーイベント[Click]
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdFkey_ClickCTRL(ByVal sender As Object, ByVal e As System.EventArgs)
        ' F5 is the only key handled here. It is forwarded to the postal lookup button's handler,
        ' so that button's enabled and visible state decides whether anything happens.
        Select Case CType(sender, Button).Name
            Case CmdFkey5.Name  '顧客

                Call CmdBtn_Click(CmdBtnCtrlF5PostNo, e)

        End Select

    End Sub
End Class
