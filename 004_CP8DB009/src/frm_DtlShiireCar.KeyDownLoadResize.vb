' Handles the keyboard shortcuts, startup and resizing of the purchased-vehicle detail form. Load
' runs first. It stores the form's design size as the minimum size and gathers the numbered row
' controls into arrays. It then sets the tab order, fills the combo boxes, clears the form with
' S_FormClear and loads it with P_FormSet, and finally labels the function keys and sets read-only
' state from PubIntEntryMode. Because Load turns on KeyPreview, KeyDown sees F1–F12 before the
' focused control and forwards each key to CmdFkey_Click or BtnPic_Click only when the matching
' button is enabled, so each button's Enabled state decides whether its shortcut works. Resize
' holds the form at or above its load-time size and spreads the twelve function buttons evenly
' across Panel008.
Imports System.Object
Imports CP8DB009.MjMyPrj
Imports CP8DB009.ComCom
Imports CP8DB009.ComMjConst.ComNumKbrFkey   'vbKeyF1～F12（上の ComCom はどこにも無い。同じ値の列挙は ComMjConst に在る）

Partial Public Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

#Region "フォームキーダウン"
    '--------------------------------------------------
    '選択時のK/B操作（F1～F12,ESC)
    '   119 F8  120 F9  121 F10 122 F11     123 F12
    '--------------------------------------------------
    Private Sub frm_DtlShiireCar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        ' intShift only records whether the modifiers are exactly Control; intShiftWk holds the
        ' raw modifier bits, so the two are tested together below.
        Dim intKeyCode, intShift As Short
        '-----<< 変数宣言 >>---------------------------------
        Dim intKeyCodeWk, intShiftWk As Short
        '----------------------------------------------------

        intKeyCodeWk = e.KeyCode
        ' KeyData keeps the modifier flags above the key code (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division leaves just the flags: Shift gives 1, Control gives 2,
        ' Shift+Control gives 3, Alt gives 4.
        intShiftWk = e.KeyData \ &H10000


        ' Only Control alone sets intShift to 1; Shift+Control or Control+Alt leave it 0 and fall
        ' into the branch below.
        If e.Modifiers = Keys.Control Then
            intShift = 1
        Else
            intShift = 0
        End If

        ' This branch takes every key that is not plain Control+key, and it always ends with Exit
        ' Sub, so the Control handling further down is reached only for Control alone.
        If intShift = 0 Then
            ' No modifiers at all: F1–F12 act as presses of the matching function button. A
            ' disabled button makes its key do nothing, with F10 as the one exception.
            If intShiftWk = 0 Then
                ' Each case passes the button itself as sender, so CmdFkey_Click can tell the keys
                ' apart by sender just as it would for a mouse click.
                Select Case intKeyCodeWk
                    Case vbKeyF1
                        If CmdFkey1.Enabled = True Then
                            CmdFkey_Click(CmdFkey1, e)
                        End If
                    Case vbKeyF2
                        If CmdFkey2.Enabled = True Then
                            CmdFkey_Click(CmdFkey2, e)
                        End If
                    Case vbKeyF3
                        If CmdFkey3.Enabled = True Then
                            CmdFkey_Click(CmdFkey3, e)
                        End If
                    Case vbKeyF4
                        If CmdFkey4.Enabled = True Then
                            CmdFkey_Click(CmdFkey4, e)
                        End If
                    Case vbKeyF5
                        If CmdFkey5.Enabled = True Then
                            CmdFkey_Click(CmdFkey5, e)
                        End If
                    Case vbKeyF6
                        If CmdFkey6.Enabled = True Then
                            CmdFkey_Click(CmdFkey6, e)
                        End If
                    Case vbKeyF7
                        If CmdFkey7.Enabled = True Then
                            CmdFkey_Click(CmdFkey7, e)
                        End If
                    Case vbKeyF8
                        If CmdFkey8.Enabled = True Then
                            CmdFkey_Click(CmdFkey8, e)
                        End If
                    Case vbKeyF9 '中止
                        If CmdFkey9.Enabled = True Then
                            CmdFkey_Click(CmdFkey9, e)
                        End If
                    Case vbKeyF10
                        If CmdFkey10.Enabled = True Then
                            CmdFkey_Click(CmdFkey10, e)
                        Else
                            'ESCキーをセット
                            On Error Resume Next
                            ' When F10's button is disabled, the key is turned into an Escape
                            ' keystroke sent back to the focused window. On Error Resume Next
                            ' keeps any error from SendKeys from escaping the key handler, and On
                            ' Error GoTo 0 turns normal error handling back on straight after.
                            SendKeys.Send("{ESC}")
                            On Error GoTo 0
                        End If
                    Case vbKeyF11
                        If CmdFkey11.Enabled = True Then
                            CmdFkey_Click(CmdFkey11, e)
                        End If
                    Case vbKeyF12
                        If CmdFkey12.Enabled = True Then
                            CmdFkey_Click(CmdFkey12, e)
                        End If
                    Case Else
                End Select
            Else
                ' Any modifier other than Control alone (for example Shift, Alt or Shift+Control)
                ' turns F1–F5 into presses of the five image buttons; F6 and above do nothing
                ' here.
                Select Case intKeyCodeWk
                    Case vbKeyF1
                        If BtnPic1.Enabled = True Then
                            BtnPic_Click(BtnPic1, e)
                        End If
                    Case vbKeyF2
                        If BtnPic2.Enabled = True Then
                            BtnPic_Click(BtnPic2, e)
                        End If
                    Case vbKeyF3
                        If BtnPic3.Enabled = True Then
                            BtnPic_Click(BtnPic3, e)
                        End If
                    Case vbKeyF4
                        If BtnPic4.Enabled = True Then
                            BtnPic_Click(BtnPic4, e)
                        End If
                    Case vbKeyF5
                        If BtnPic5.Enabled = True Then
                            BtnPic_Click(BtnPic5, e)
                        End If
                    ' F6–F8 and all other keys are listed with no action, so under these modifiers
                    ' they are simply ignored.
                    Case vbKeyF6
                    Case vbKeyF7
                    Case vbKeyF8
                    Case Else
                End Select
            End If
            ' Leaving here keeps a key with no modifier or a mixed modifier from also reaching the
            ' Control-only handling below.
            Exit Sub
        End If

        ' Only exactly Control reaches this point, and then intShiftWk is always 2 (Control's flag
        ' &H20000 divided by &H10000), so this test holds for every key that gets here.
        If intShiftWk = 2 Then
            Select Case intKeyCodeWk
                Case vbKeyF1
                Case vbKeyF2
                Case vbKeyF3
                Case vbKeyF4
                Case vbKeyF5
                ' Ctrl+F6 calls S_SetCustomer with -1 for the clear action; every other
                ' Control+F-key combination is listed but does nothing.
                Case vbKeyF6
                    'クリア
                    S_SetCustomer(-1)
                Case vbKeyF7
                Case vbKeyF8
                Case vbKeyF9
                Case vbKeyF10
                Case vbKeyF11
                Case vbKeyF12
                Case Else
            End Select
            ' Control+key always ends here, whether or not a case acted.
            Exit Sub
        End If

    End Sub
#End Region

#Region "フォームロード"
    '********************************************************************************
    '*  処理概要/  フォームロード
    '********************************************************************************
    Private Sub frm_DtlShiireCar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Used only to show the message box when P_FormSet reports failure.
        Dim strMessage As String
        Dim strMessageKbn As String
        Dim intButtonKbn As Integer
        '************************************************************************************************
        '   初期処理
        '************************************************************************************************
        Dim I As Integer                'ループカウンタ
        ' A running counter that gives each control the next tab position in screen order.
        Dim intWkTabIndex As Integer    '最後に設定するタブインデックス用


        '----------------------------------------------------------------------------------------------
        '   フォームのサイズ設定
        '----------------------------------------------------------------------------------------------
        MyBase.KeyPreview = True

        '本体＋バージョン
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 仕入車両メンテ詳細"

        ' The size the form has when Load runs becomes the minimum that the Resize handler
        ' enforces.
        IntMinWidth = Me.Width
        IntMinHeigt = Me.Height

        '明細データの配列宣言
        ReDim ObjCmdFkeyWk(11)        'ファンクションキーボタン

        '----------------------------------------------------------------------------------------------
        '   コントロール配列への割り当て
        '----------------------------------------------------------------------------------------------
        'ファンクションボタン
        ObjCmdFkeyWk(0) = CmdFkey1
        ' ReDim above sizes ObjCmdFkeyWk to indices 0–11, one slot per F-key. The row arrays below
        ' are not resized here, so they must already hold at least 10 slots (5 for the image
        ' arrays) before Load runs, or these assignments throw.
        ObjCmdFkeyWk(1) = CmdFkey2
        ObjCmdFkeyWk(2) = CmdFkey3
        ObjCmdFkeyWk(3) = CmdFkey4
        ObjCmdFkeyWk(4) = CmdFkey5
        ObjCmdFkeyWk(5) = CmdFkey6
        ObjCmdFkeyWk(6) = CmdFkey7
        ObjCmdFkeyWk(7) = CmdFkey8
        ObjCmdFkeyWk(8) = CmdFkey9
        ObjCmdFkeyWk(9) = CmdFkey10
        ObjCmdFkeyWk(10) = CmdFkey11
        ObjCmdFkeyWk(11) = CmdFkey12
        '支払日付
        ObjtxtTaShireDate(0) = txtTaShireDate0
        ObjtxtTaShireDate(1) = txtTaShireDate1
        ObjtxtTaShireDate(2) = txtTaShireDate2
        ObjtxtTaShireDate(3) = txtTaShireDate3
        ObjtxtTaShireDate(4) = txtTaShireDate4
        ObjtxtTaShireDate(5) = txtTaShireDate5
        ObjtxtTaShireDate(6) = txtTaShireDate6
        ObjtxtTaShireDate(7) = txtTaShireDate7
        ObjtxtTaShireDate(8) = txtTaShireDate8
        ObjtxtTaShireDate(9) = txtTaShireDate9
        '検索ボタン
        ObjCmdCustT(0) = CmdCustT0
        ObjCmdCustT(1) = CmdCustT1
        ObjCmdCustT(2) = CmdCustT2
        ObjCmdCustT(3) = CmdCustT3
        ObjCmdCustT(4) = CmdCustT4
        ObjCmdCustT(5) = CmdCustT5
        ObjCmdCustT(6) = CmdCustT6
        ObjCmdCustT(7) = CmdCustT7
        ObjCmdCustT(8) = CmdCustT8
        ObjCmdCustT(9) = CmdCustT9
        '削除ボタン
        ObjCmdDel(0) = CmdDel01
        ObjCmdDel(1) = CmdDel02
        ObjCmdDel(2) = CmdDel03
        ObjCmdDel(3) = CmdDel04
        ObjCmdDel(4) = CmdDel05
        ObjCmdDel(5) = CmdDel06
        ObjCmdDel(6) = CmdDel07
        ObjCmdDel(7) = CmdDel08
        ObjCmdDel(8) = CmdDel09
        ObjCmdDel(9) = CmdDel10
        '仕入先コード
        ObjlblTaShiresakiCd(0) = lblTaShiresakiCd0
        ObjlblTaShiresakiCd(1) = lblTaShiresakiCd1
        ObjlblTaShiresakiCd(2) = lblTaShiresakiCd2
        ObjlblTaShiresakiCd(3) = lblTaShiresakiCd3
        ObjlblTaShiresakiCd(4) = lblTaShiresakiCd4
        ObjlblTaShiresakiCd(5) = lblTaShiresakiCd5
        ObjlblTaShiresakiCd(6) = lblTaShiresakiCd6
        ObjlblTaShiresakiCd(7) = lblTaShiresakiCd7
        ObjlblTaShiresakiCd(8) = lblTaShiresakiCd8
        ObjlblTaShiresakiCd(9) = lblTaShiresakiCd9
        '仕入先名
        ObjlblTaShiresakiName(0) = lblTaShiresakiName0
        ObjlblTaShiresakiName(1) = lblTaShiresakiName1
        ObjlblTaShiresakiName(2) = lblTaShiresakiName2
        ObjlblTaShiresakiName(3) = lblTaShiresakiName3
        ObjlblTaShiresakiName(4) = lblTaShiresakiName4
        ObjlblTaShiresakiName(5) = lblTaShiresakiName5
        ObjlblTaShiresakiName(6) = lblTaShiresakiName6
        ObjlblTaShiresakiName(7) = lblTaShiresakiName7
        ObjlblTaShiresakiName(8) = lblTaShiresakiName8
        ObjlblTaShiresakiName(9) = lblTaShiresakiName9
        '仕入内容
        ObjCmbTaShireNaiyo(0) = CmbTaShireNaiyo0
        ObjCmbTaShireNaiyo(1) = CmbTaShireNaiyo1
        ObjCmbTaShireNaiyo(2) = CmbTaShireNaiyo2
        ObjCmbTaShireNaiyo(3) = CmbTaShireNaiyo3
        ObjCmbTaShireNaiyo(4) = CmbTaShireNaiyo4
        ObjCmbTaShireNaiyo(5) = CmbTaShireNaiyo5
        ObjCmbTaShireNaiyo(6) = CmbTaShireNaiyo6
        ObjCmbTaShireNaiyo(7) = CmbTaShireNaiyo7
        ObjCmbTaShireNaiyo(8) = CmbTaShireNaiyo8
        ObjCmbTaShireNaiyo(9) = CmbTaShireNaiyo9
        '支払額
        ObjtxtTaShireMoney(0) = txtTaShireMoney0
        ObjtxtTaShireMoney(1) = txtTaShireMoney1
        ObjtxtTaShireMoney(2) = txtTaShireMoney2
        ObjtxtTaShireMoney(3) = txtTaShireMoney3
        ObjtxtTaShireMoney(4) = txtTaShireMoney4
        ObjtxtTaShireMoney(5) = txtTaShireMoney5
        ObjtxtTaShireMoney(6) = txtTaShireMoney6
        ObjtxtTaShireMoney(7) = txtTaShireMoney7
        ObjtxtTaShireMoney(8) = txtTaShireMoney8
        ObjtxtTaShireMoney(9) = txtTaShireMoney9
        '税区分
        ObjCmbTaShireTaxKbn(0) = CmbTaShireTaxKbn0
        ObjCmbTaShireTaxKbn(1) = CmbTaShireTaxKbn1
        ObjCmbTaShireTaxKbn(2) = CmbTaShireTaxKbn2
        ObjCmbTaShireTaxKbn(3) = CmbTaShireTaxKbn3
        ObjCmbTaShireTaxKbn(4) = CmbTaShireTaxKbn4
        ObjCmbTaShireTaxKbn(5) = CmbTaShireTaxKbn5
        ObjCmbTaShireTaxKbn(6) = CmbTaShireTaxKbn6
        ObjCmbTaShireTaxKbn(7) = CmbTaShireTaxKbn7
        ObjCmbTaShireTaxKbn(8) = CmbTaShireTaxKbn8
        ObjCmbTaShireTaxKbn(9) = CmbTaShireTaxKbn9
        '表示画像
        ObjPicImage(0) = PicImage1
        ObjPicImage(1) = PicImage2
        ObjPicImage(2) = PicImage3
        ObjPicImage(3) = PicImage4
        ObjPicImage(4) = PicImage5
        '画像コメント
        ObjLblPic(0) = lblPic1
        ObjLblPic(1) = lblPic2
        ObjLblPic(2) = lblPic3
        ObjLblPic(3) = lblPic4
        ObjLblPic(4) = lblPic5
        '画像ボタン
        ObjBtnPic(0) = BtnPic1
        ObjBtnPic(1) = BtnPic2
        ObjBtnPic(2) = BtnPic3
        ObjBtnPic(3) = BtnPic4
        ObjBtnPic(4) = BtnPic5

        '------------------------------------------------------------------------------------------
        '　タブオーダー設定
        '------------------------------------------------------------------------------------------
        'ワーク初期化
        intWkTabIndex = 0

        '検索条件枠
        Panel001.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '倉庫距離（仕入）
        txtSokoKyoriShiire.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1


        '車両状況チェック項目枠
        Panel002.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1

        '点検簿有無
        CmbTenkenboUmu.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        'マニュアル有無
        CmbManualUmu.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '保証書有無
        CmbHoshoDocUmu.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '修理歴有無
        CmbShuriRekiUmu.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        'シークレットノート
        txtSecretNotes.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1

        '価格・整備
        Panel003.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1

        '仕入消費税率()
        txtShireTaxRitsu.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '仕入課否
        CmbShireKbn.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '本体仕入価格（税込）
        txtHontaiShirePrice.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '本体価格課税区分
        CmbHontaiPriceTaxKbn.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '未課自動車税
        txtMichokaJidoshaZei.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '運搬費用
        txtUnpanHiyo.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '運搬費用課税区分
        CmbUnpanHiyoTaxKbn.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '保険料
        txtHokenRyo.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '落札料
        txtRakusatsuRyo.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '落札料のみ課税区分
        CmbRakusatsuRyoTaxKbn.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        'リサイクルデポ預託金
        txtRecycleDepoMoney.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '自動車取得税(廃棄)
        txtJidoshaShutokuZei.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '売買額
        txtSalePrice.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '売買額(実録)
        txtSalePrice2.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '整備費用
        txtSeibiHiyo.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        'カー用品価格
        CmbCarPrice.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1

        '状況
        '使用区分
        CmbShiyoKbn.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '見積日
        txtDateEstimate.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '発注日
        txtDateOrder.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '売上日
        txtDateSaled.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1
        '発注№
        txtOrderNo.TabIndex = intWkTabIndex
        intWkTabIndex = intWkTabIndex + 1

        '支払枠
        Panel004.TabIndex = intWkTabIndex

        ' The loop bound comes from ObjtxtTaShireDate alone, so the combo and amount arrays must
        ' be at least as long. From here on the counter goes up before each assignment, where
        ' above it went up after, so Panel004 and the first row never share a number. Worked
        ' example: Panel004 gets 30, row 0 gets 31–34 (date, content, amount, tax), and row 9 gets
        ' 67–70.
        For I = 0 To UBound(ObjtxtTaShireDate)
            '支払日付
            intWkTabIndex = intWkTabIndex + 1
            ObjtxtTaShireDate(I).TabIndex = intWkTabIndex
            '仕入内容
            intWkTabIndex = intWkTabIndex + 1
            ObjCmbTaShireNaiyo(I).TabIndex = intWkTabIndex
            '支払額
            intWkTabIndex = intWkTabIndex + 1
            ObjtxtTaShireMoney(I).TabIndex = intWkTabIndex
            '仕入税区分
            intWkTabIndex = intWkTabIndex + 1
            ObjCmbTaShireTaxKbn(I).TabIndex = intWkTabIndex
        Next

        '担当者枠
        intWkTabIndex = intWkTabIndex + 1
        ' Continuing the example, Panel005 gets 71, the staff combo 72 and the contract-document
        ' combo 73. Panel006 and its three fields take 74–77, Panel007 gets 78 and Panel008 gets
        ' 79. WinForms compares TabIndex only among controls in the same container, so one rising
        ' counter keeps the intended order inside each panel.
        Panel005.TabIndex = intWkTabIndex
        '仕入担当者
        intWkTabIndex = intWkTabIndex + 1
        CmbStaffName.TabIndex = intWkTabIndex
        '契約書類
        intWkTabIndex = intWkTabIndex + 1
        CmbConfirmDoc.TabIndex = intWkTabIndex

        '保証枠
        intWkTabIndex = intWkTabIndex + 1
        Panel006.TabIndex = intWkTabIndex
        '補証区分
        intWkTabIndex = intWkTabIndex + 1
        CmbHoshoKbn.TabIndex = intWkTabIndex
        '保証月
        intWkTabIndex = intWkTabIndex + 1
        txtHoshoMonths.TabIndex = intWkTabIndex
        '保証距離
        intWkTabIndex = intWkTabIndex + 1
        txtHoshoKyori.TabIndex = intWkTabIndex

        'その他
        intWkTabIndex = intWkTabIndex + 1
        'リサイクル関連費用
        Panel007.TabIndex = intWkTabIndex

        'メモ
        intWkTabIndex = intWkTabIndex + 1
        Panel008.TabIndex = intWkTabIndex

        '------------------------------------------------------------------------------------------
        '　コンボセット
        '------------------------------------------------------------------------------------------
        '点検簿有無
        ComMjComboBox.S_SetComboBox_TenkenboUmu(CmbTenkenboUmu)
        'マニュアル
        ComMjComboBox.S_SetComboBox_TenkenboUmu(CmbManualUmu)
        '保証書
        ComMjComboBox.S_SetComboBox_TenkenboUmu(CmbHoshoDocUmu)
        '修理歴有無
        ComMjComboBox.S_SetComboBox_TenkenboUmu(CmbShuriRekiUmu)
        '仕入課否
        ComMjComboBox.S_SetComboBox_ConstTaxHoho(CmbShireKbn)
        '本体仕入価格（税込）
        ComMjComboBox.S_SetComboBox_ConstKazeiKbn(CmbHontaiPriceTaxKbn)
        '運搬費用
        ComMjComboBox.S_SetComboBox_ConstKazeiKbn(CmbUnpanHiyoTaxKbn)
        '落札料
        ComMjComboBox.S_SetComboBox_ConstKazeiKbn(CmbRakusatsuRyoTaxKbn)
        '使用状況区分
        ComMjComboBox.S_SetComboBox_ConstShiyouKubun(CmbShiyoKbn)
        'カー用品価格
        ComMjComboBox.S_SetComboBox_FukumuFukumanai(CmbCarPrice)

        '明細部コンボセット
        For I = 0 To UBound(ObjtxtTaShireDate)
            '仕入内容
            ComMjComboBox.S_SetComboBox_TblMfCarEtc(ObjCmbTaShireNaiyo(I), 3400, 5, 0, 0, ComboBoxStyle.DropDown)
            '税区分
            ComMjComboBox.S_SetComboBox_ConstKazeiKbn(ObjCmbTaShireTaxKbn(I))
        Next

        '仕入担当者
        ComMjComboBox.S_SetComboBox_MfStaff_TblMfCarEtc(CmbStaffName, 0, 5, 0)
        '保証先区分
        ComMjComboBox.S_SetComboBox_ConstHoshoKbn(CmbHoshoKbn)
        '契約書類
        ComMjComboBox.S_SetComboBox_TblMfCarEtc(CmbConfirmDoc, 3500, 5, 0, 0, ComboBoxStyle.DropDown)

        '----------------------------------------------------------------------------------------------
        '   クリアー
        '----------------------------------------------------------------------------------------------
        Call S_FormClear()

        '-----------------------------------------------------------------------------------------------
        '   表示するデータなし？
        '-----------------------------------------------------------------------------------------------
        If P_FormSet() = False Then
            ' A failed load only shows this message; Load keeps going, so the key labels and
            ' read-only state are still applied to whatever P_FormSet left on the form.
            strMessage = "データ表示に失敗しました。"
            strMessageKbn = "S"
            intButtonKbn = 1
            ComMjMsgBox.S_MsgBox(strMessage, strMessageKbn, intButtonKbn)

        End If

        '-----------------------------------------------------------------------------------------------
        '   キーファンクション
        '-----------------------------------------------------------------------------------------------

        For I = 0 To UBound(ObjCmdFkeyWk)
            ' Every function button is first blanked and taken out of the tab cycle. Only the
            ' labels written below are shown, and the buttons can be reached only by mouse or
            ' F-key.
            ObjCmdFkeyWk(I).Text = ""
            ObjCmdFkeyWk(I).TabStop = False
        Next
        ' F1 gets a label in every entry mode; only its text and tooltip are set here, not its
        ' Enabled state.
        CmdFkey1.Text = "F1:ﾘｻｲｸ"
        ToolTip1.SetToolTip(CmdFkey1, "リサイクルシステムサイトにリンクします。")

        ' Entry modes 2 and 3 open the form for editing; any other value, including the default,
        ' opens it read-only.
        If MjMyPrj.PubIntEntryMode = 2 Or MjMyPrj.PubIntEntryMode = 3 Then

            '初期=変更あり
            ObjBlnNeedUpdate = True

            ' Only F5, F6, F9 and F12 get labels in edit mode. ObjBlnNeedUpdate set just above
            ' marks the record as changed from the start.
            CmdFkey5.Text = "F5"
            CmdFkey6.Text = "F6"
            CmdFkey9.Text = "F9:中止"
            CmdFkey12.Text = "F12:Exit"

            '読み取り専用
            Call S_FormReadOnly(False)

            '最初のフォーカスを設定
            Me.txtSokoKyoriShiire.Focus()

        Else
            '変更なし
            ObjBlnNeedUpdate = False

            ' In read-only mode only F12 (besides F1) has a label, and ObjBlnNeedUpdate stays
            ' False.
            CmdFkey12.Text = "F12:戻る"

            '読み取り専用
            Call S_FormReadOnly(True)

        End If

    End Sub
#End Region

#Region "フォームサイズ設定"
    '********************************************************************************
    '*  処理概要/  ボタンの配置などを行う
    '********************************************************************************
    Private Sub frm_DtlShiireCar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '最小サイズ
        If Me.Width < IntMinWidth Then
            ' Setting Width or Height here raises Resize again; on that second pass the size
            ' equals the minimum, so the check fails and the handler does not loop.
            Me.Width = IntMinWidth
        End If
        If Me.Height < IntMinHeigt Then
            Me.Height = IntMinHeigt
        End If

        'ファンクションキー枠
        Panel008.Height = 33
        ' Panel008 spans the form width less 14 pixels. The button width below is derived from
        ' this width, so changing this changes every button's size.
        Panel008.Left = 2
        Panel008.Width = Me.Width - 14

        ' A local array is used here because Resize can run before Load has filled ObjCmdFkeyWk.
        Dim ObjFkeyBtn() As System.Windows.Forms.Button
        Dim I As Integer
        Dim intBtnWidth As Integer

        ' The array order fixes left-to-right order: F1 leftmost, F12 rightmost.
        ObjFkeyBtn = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                                       CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        'ボタン幅
        intBtnWidth = CInt(Int((Panel008.Width - 65) / 12))

        ' 65 covers a 5-pixel left margin, eleven 5-pixel gaps and a 5-pixel right margin, and Int
        ' rounds down so the twelve buttons never overrun the panel. Worked example: form width
        ' 1000 gives panel width 986 and button width Int(921 / 12) = 76.
        ObjFkeyBtn(0).Left = 5
        ObjFkeyBtn(0).Top = 5
        ObjFkeyBtn(0).Width = intBtnWidth
        ObjFkeyBtn(0).Height = 20
        ObjFkeyBtn(0).TabStop = False

        ' Each button copies its top, width and height from the one before and sits 5 pixels to
        ' its right. With width 76, the lefts are 5, 86, 167 and so on, ending at 896 for F12,
        ' whose right edge is 972 inside the 986-pixel panel.
        For I = 0 To ObjFkeyBtn.Length - 2
            ObjFkeyBtn(I + 1).Left = ObjFkeyBtn(I).Left + ObjFkeyBtn(I).Width + 5
            ObjFkeyBtn(I + 1).Top = ObjFkeyBtn(I).Top
            ObjFkeyBtn(I + 1).Width = ObjFkeyBtn(I).Width
            ObjFkeyBtn(I + 1).Height = ObjFkeyBtn(I).Height
        Next
    End Sub
#End Region

End Class
