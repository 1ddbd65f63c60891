' Handles the purchase side of a vehicle detail form: resetting it, switching it between view and
' edit, choosing suppliers and totalling purchase costs. The detail rows are parallel control
' arrays (date, supplier code and name, content, amount, tax class) indexed together, with the row
' count taken from UBound(ObjtxtTaShireDate). Each picture slot pairs a picture box with an
' overlay label and with current and saved directory and file-name arrays, and S_PicControlChange
' keeps these in step whenever a slot is cleared or loaded. Supplier selection passes its inputs
' and results to a shared dialog through public variables rather than parameters. The
' recalculation reads the amount fields and tax combos and writes only the two total labels.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports ActiveReports
Partial Public Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form
    '***************************************************************
    ' フォーム   : frm_DtlShiireCar.frm
    ' 処理名     : 車両詳細登録（車）
    ' 機能       : 車両詳細の編集
    '***************************************************************
    ' 相対レイアウト処理用

    '

    '"-------------------------------------------------------------------------------
    '" 機能 : フォームの初期化処理
    '"-------------------------------------------------------------------------------
    Private Sub S_FormClear()
        Dim i As Integer

        ' Amount fields reset to "0" rather than empty. Both give a zero contribution in
        ' S_ReCalcShiirePrice, because zero amounts and non-numeric text are both skipped there.
        lblShiresakiCd.Text = "0"                       '仕入先
        lblShiresakiName.Text = ""                      '仕入先名
        txtSokoKyoriShiire.Text = "0"                   '搬送距離
        ' Index 2 selects the third entry of each of these combos. Each list must hold at least
        ' three items, or assigning SelectedIndex throws ArgumentOutOfRangeException.
        CmbTenkenboUmu.SelectedIndex = 2                '点検簿
        CmbShuriRekiUmu.SelectedIndex = 2               '修理歴
        CmbManualUmu.SelectedIndex = 2                  'マニュアル
        CmbHoshoDocUmu.SelectedIndex = 2                '保証書
        txtSecretNotes.Text = ""                        '秘密欄
        lblShirePrice.Text = "0"                        '仕入代合計
        ' The tax rate defaults to the shared rate, shown with one decimal place.
        ' S_ReCalcShiirePrice also falls back to PubDblTaxRitsu whenever this text is not numeric.
        txtShireTaxRitsu.Text = P_NumFormatVB(PubDblTaxRitsu, "0.0")   '消費税率
        lblShireTax.Text = "0"                          '消費税
        ' The purchase class starts at the shared setting. The recalculation only accepts index 0
        ' or 1 and otherwise falls back to the same PubIntZeiShori value.
        CmbShireKbn.SelectedIndex = PubIntZeiShori      '仕入区分
        txtHontaiShirePrice.Text = "0"                  '本体価格
        ' Index 1 on a tax-class combo is the value S_ReCalcShiirePrice treats as taxable, so
        ' every cleared amount counts as taxable by default.
        CmbHontaiPriceTaxKbn.SelectedIndex = 1          '本体価格消費税区分
        txtUnpanHiyo.Text = "0"                         '運搬費
        CmbUnpanHiyoTaxKbn.SelectedIndex = 1            '運搬費消費税区分
        txtRakusatsuRyo.Text = "0"                      '落札料
        CmbRakusatsuRyoTaxKbn.SelectedIndex = 1         '落札料消費税区分
        txtMichokaJidoshaZei.Text = "0"                 '未徴課自動車税
        txtHokenRyo.Text = "0"                          '保険料
        txtRecycleDepoMoney.Text = "0"                  'リサイクル預託金
        txtSalePrice.Text = "0"                         '販売価格
        txtSalePrice2.Text = "0"                        '販売価格2
        txtJidoshaShutokuZei.Text = "0"                 '自動車取得
        CmbShiyoKbn.SelectedIndex = 0                   '仕入消費区分
        CmbCarPrice.SelectedIndex = 2                   '車の値段
        txtSeibiHiyo.Text = "0"                         '整備費用
        txtDateEstimate.Text = ""                       '見積日
        txtDateOrder.Text = ""                          '発注日
        txtDateSaled.Text = ""                          '起案文書作成日
        txtOrderNo.Text = ""                            '発注番号

        ' One pass resets every detail row. The other row arrays are indexed with the same bound,
        ' so each must have at least as many elements as ObjtxtTaShireDate.
        For i = 0 To UBound(ObjtxtTaShireDate)
            ObjtxtTaShireDate(i).Text = ""              '仕入情報日付
            ObjlblTaShiresakiCd(i).Text = "0"           '仕入先CD
            ObjlblTaShiresakiName(i).Text = ""          '仕入先名
            ObjCmbTaShireNaiyo(i).Text = ""             '仕入内容
            ObjtxtTaShireMoney(i).Text = "0"            '仕入金額
            ' Every cleared row is set to index 1, so its amount is taxed in the recalculation
            ' once one is entered.
            ObjCmbTaShireTaxKbn(i).SelectedIndex = 1    '仕入消費税区分
        Next

        CmbStaffName.SelectedIndex = 0                  '担当者
        CmbConfirmDoc.Text = ""                         '確認書
        CmbHoshoKbn.SelectedIndex = 2                   '保証対象区分
        txtHoshoMonths.Text = ""                        '保証期間（月）
        txtHoshoKyori.Text = ""                         '保証期間（距離）

        ' The saved-path arrays are cleared at fixed indices 0 to 4, independent of the size of
        ' ObjPicImage.
        For i = 0 To 4
            '画像情報の退避変数もクリア（クリア前に表示されている画像情報がリフレッシュされた際、誤った画像情報を保持してしまうことを防ぐため） 2010/05/07
            ObjStrPicDirOld(i) = ""
            ObjStrPicFileNamOld(i) = ""
        Next

        ' Mode 0 disposes each image, blanks its label and clears both the current and the saved
        ' paths for that slot.
        For i = 0 To UBound(ObjPicImage)
            '画像削除処理へ  2010/05/07
            Call S_PicControlChange(0, i, "")
        Next
    End Sub

    '"-------------------------------------------------------------------------------
    '" 機能 : 伝票表示領域の画像処理（2010/04/09）
    '" 引数 :  1) InIntShoriMode  画像処理タイプ
    '"            0) 画像の削除
    '"            1) 保持する画像情報だけを破棄し、画像未設定に戻す
    '"            2) 引数で取ったパスを元に読み込む
    '"         2) InIntIndex   対象インデックス番号
    '"         3) InStrFileName    ロードしたいファイル名（フルパス名）
    '" 戻り値 :
    '"-------------------------------------------------------------------------------
    Private Sub S_PicControlChange(ByVal InIntShoriMode As Integer, ByVal InIntIndex As Integer, ByVal InStrFileName As String)
        ' InIntShoriMode selects one of three actions on slot InIntIndex. InStrFileName is only
        ' read in mode 2.
        Dim WkFs As System.IO.FileStream
        Dim wkStrRet As String

        ' Modes 0 and 1 differ only in two ways: mode 0 leaves a blank label and also clears the
        ' saved old paths, while mode 1 shows a not-set message and keeps them. Any other mode
        ' value does nothing.
        Select Case InIntShoriMode
            Case 0
                ' 画像の解放
                If Not (ObjPicImage(InIntIndex).Image Is Nothing) Then
                    ' Dispose runs before the reference is dropped, so the bitmap's GDI resources
                    ' are released immediately instead of waiting for garbage collection.
                    ObjPicImage(InIntIndex).Image.Dispose()
                    ObjPicImage(InIntIndex).Image = Nothing
                End If

                ObjLblPic(InIntIndex).Text = ""
                ' The label sits over the picture box. Leaving it visible with the form's colour
                ' hides the now-empty slot.
                ObjLblPic(InIntIndex).BackColor = Me.BackColor
                ObjLblPic(InIntIndex).Visible = True
                ObjStrPicDir(InIntIndex) = ""
                ObjStrPicFileName(InIntIndex) = ""
                '画像情報の退避変数もクリア（クリア前に表示されている画像情報がリフレッシュされた際、誤った画像情報を保持してしまうことを防ぐため　2010/05/07
                ObjStrPicDirOld(InIntIndex) = ""
                ObjStrPicFileNamOld(InIntIndex) = ""
            Case 1
                ' 画像の解放
                If Not (ObjPicImage(InIntIndex).Image Is Nothing) Then
                    ObjPicImage(InIntIndex).Image.Dispose()
                    ObjPicImage(InIntIndex).Image = Nothing
                End If

                ' Chr(13) + Chr(10) splits the message over two lines inside the small label.
                ObjLblPic(InIntIndex).Text = "画像" + Chr(13) + Chr(10) + "未設定"
                ObjLblPic(InIntIndex).BackColor = Me.BackColor
                ObjLblPic(InIntIndex).Visible = True
                ObjStrPicDir(InIntIndex) = ""
                ObjStrPicFileName(InIntIndex) = ""
            Case 2
                '画像表示
                'Dir関数でファイルが存在するか確認
                If Dir(InStrFileName, vbNormal) <> "" Then
                    Try
                        ' 画像の解放
                        If Not (ObjPicImage(InIntIndex).Image Is Nothing) Then
                            ObjPicImage(InIntIndex).Image.Dispose()
                            ObjPicImage(InIntIndex).Image = Nothing
                        End If


                        '画像の設定
                        WkFs = New System.IO.FileStream(InStrFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        Try
                            ' An image from Image.FromStream needs its stream to stay open.
                            ' Copying it into a new Bitmap and then disposing the temporary image
                            ' and closing the stream leaves the picture box with its own copy, so
                            ' the file is not kept locked.
                            Using PicTmp As System.Drawing.Image = System.Drawing.Image.FromStream(WkFs)
                                ObjPicImage(InIntIndex).Image = New System.Drawing.Bitmap(PicTmp)
                            End Using
                        Finally
                            WkFs.Close()
                        End Try

                        'パスとファイル名の表示（2010/05/14）
                        wkStrRet = ""
                        ' wkStrRet is reset first. After the call, the return value is stored as
                        ' the slot's file name and wkStrRet as its directory.
                        ObjStrPicFileName(InIntIndex) = P_GetFileAndPathName(InStrFileName, wkStrRet)
                        ObjStrPicDir(InIntIndex) = wkStrRet
                        ObjLblPic(InIntIndex).BackColor = Me.BackColor
                        ObjLblPic(InIntIndex).Text = ""
                        ' Hiding the overlay label is what makes the loaded picture visible.
                        ObjLblPic(InIntIndex).Visible = False

                    Catch Excep As Exception
                        ' A locked file, an unreadable image or a path failure ends here. The old
                        ' image may already have been disposed, so the slot is marked red and its
                        ' paths are emptied to match.
                        Call S_MsgBox("画像表示に失敗しました。" + Chr(13) + Chr(10) + Excep.Message.ToString, "S", 1)
                        ObjLblPic(InIntIndex).BackColor = System.Drawing.Color.Red
                        ObjLblPic(InIntIndex).ForeColor = System.Drawing.Color.Black
                        ObjLblPic(InIntIndex).Visible = True
                        ObjStrPicDir(InIntIndex) = ""
                        ObjStrPicFileName(InIntIndex) = ""
                    End Try
                Else
                    '存在しない画像ファイル名を読みこもうとした場合は画像未設定として処理　2010/05/07
                    ObjPicImage(InIntIndex).Image = Nothing
                    ' A missing file gets its own three-line message in red on light yellow, which
                    ' tells it apart from a load failure (red background) and an unset slot (form
                    ' colour).
                    ObjLblPic(InIntIndex).Text = "設定画像" + Chr(13) + Chr(10) + "が" + Chr(13) + Chr(10) + "有りません"
                    ObjLblPic(InIntIndex).BackColor = System.Drawing.Color.LightYellow
                    ObjLblPic(InIntIndex).ForeColor = System.Drawing.Color.Red
                    ObjLblPic(InIntIndex).Visible = True
                    ObjStrPicDir(InIntIndex) = ""
                    ObjStrPicFileName(InIntIndex) = ""
                End If
        End Select

    End Sub

    '"-------------------------------------------------------------------------------
    '" 機能 : フォームの入力制御処理
    '" 引数 : InReadOnlyMode True  : 読取専用
    '"                       False : 入力可
    '" 戻り値 :
    '"-------------------------------------------------------------------------------
    Private Sub S_FormReadOnly(ByVal InReadOnlyMode As Boolean)
        ' InReadOnlyMode = True gives view mode. WkTabMode is its inverse and drives Enabled and
        ' TabStop, and WkBackColor shades the editable fields.
        Dim WkTabMode As Boolean
        Dim WkBackColor As System.Drawing.Color
        Dim WkI As Integer

        If InReadOnlyMode = True Then
            'Enableプロパティ用
            WkTabMode = False
            'ColorMode
            WkBackColor = System.Drawing.Color.WhiteSmoke
        Else
            'Enableプロパティ用
            WkTabMode = True
            'ColorMode
            WkBackColor = System.Drawing.Color.White
        End If

        ' Caption example: slot index 0 in view mode becomes "SHIFT+F1:表示", and in edit mode the
        ' suffix is "設定" instead.
        For WkI = 0 To UBound(ObjBtnPic)
            ObjBtnPic(WkI).Text = "SHIFT+F" + CStr(WkI + 1) + ":"
            If InReadOnlyMode = True Then
                ObjBtnPic(WkI).Text = ObjBtnPic(WkI).Text + "表示"
            Else
                ObjBtnPic(WkI).Text = ObjBtnPic(WkI).Text + "設定"
            End If
        Next

        ' 背景色設定
        txtHontaiShirePrice.BackColor = WkBackColor      '本体価格
        ' Text fields get ReadOnly as well as Enabled and TabStop below. The combos and the
        ' content/confirm lists only receive Enabled and TabStop.
        txtSokoKyoriShiire.BackColor = WkBackColor      '搬送距離
        txtShireTaxRitsu.BackColor = WkBackColor        '消費税率
        txtMichokaJidoshaZei.BackColor = WkBackColor    '未徴課自動車税
        txtUnpanHiyo.BackColor = WkBackColor            '運搬費
        txtRakusatsuRyo.BackColor = WkBackColor
        txtHokenRyo.BackColor = WkBackColor
        txtRecycleDepoMoney.BackColor = WkBackColor
        txtSalePrice.BackColor = WkBackColor
        txtSalePrice2.BackColor = WkBackColor
        txtJidoshaShutokuZei.BackColor = WkBackColor
        txtSeibiHiyo.BackColor = WkBackColor
        txtDateEstimate.BackColor = WkBackColor         '見積日
        txtDateOrder.BackColor = WkBackColor            '発注日
        txtDateSaled.BackColor = WkBackColor            '起案文書作成日
        txtOrderNo.BackColor = WkBackColor              '発注番号

        For WkI = 0 To UBound(ObjtxtTaShireDate)
            ObjtxtTaShireDate(WkI).BackColor = WkBackColor        '仕入情報日付
            ObjCmbTaShireNaiyo(WkI).BackColor = WkBackColor       '仕入内容
            ObjtxtTaShireMoney(WkI).BackColor = WkBackColor       '仕入金額
        Next

        txtSecretNotes.BackColor = WkBackColor          '秘密欄
        CmbConfirmDoc.BackColor = WkBackColor           '確認書
        txtHoshoMonths.BackColor = WkBackColor          '保証期間（月）
        txtHoshoKyori.BackColor = WkBackColor           '保証期間（距離）

        '2010/04/26
        'ReadOnlyでは表示を過去の文字列と比較するキーイベントで処理がとまってしまうため
        txtHontaiShirePrice.ReadOnly = InReadOnlyMode          '本体価格
        txtSokoKyoriShiire.ReadOnly = InReadOnlyMode           '搬送距離
        txtShireTaxRitsu.ReadOnly = InReadOnlyMode             '消費税率
        txtMichokaJidoshaZei.ReadOnly = InReadOnlyMode         '未徴課自動車税
        txtUnpanHiyo.ReadOnly = InReadOnlyMode                 '運搬費
        txtRakusatsuRyo.ReadOnly = InReadOnlyMode
        txtHokenRyo.ReadOnly = InReadOnlyMode
        txtRecycleDepoMoney.ReadOnly = InReadOnlyMode
        txtSalePrice.ReadOnly = InReadOnlyMode
        txtSalePrice2.ReadOnly = InReadOnlyMode
        txtJidoshaShutokuZei.ReadOnly = InReadOnlyMode
        txtSeibiHiyo.ReadOnly = InReadOnlyMode                 '整備費用
        txtDateEstimate.ReadOnly = InReadOnlyMode              '見積日
        txtDateOrder.ReadOnly = InReadOnlyMode                 '発注日
        txtDateSaled.ReadOnly = InReadOnlyMode                 '起案文書作成日
        txtOrderNo.ReadOnly = InReadOnlyMode                   '発注番号
        For WkI = 0 To UBound(ObjtxtTaShireDate)
            ObjtxtTaShireDate(WkI).ReadOnly = InReadOnlyMode        '仕入情報日付
            ObjtxtTaShireMoney(WkI).ReadOnly = InReadOnlyMode       '仕入金額
        Next

        txtSecretNotes.ReadOnly = InReadOnlyMode                '秘密欄
        txtHoshoMonths.ReadOnly = InReadOnlyMode                '保証期間（月）
        txtHoshoKyori.ReadOnly = InReadOnlyMode                 '保証期間（距離）

        ' Enable/TabStop設定
        txtHontaiShirePrice.Enabled = WkTabMode          '本体価格
        txtSokoKyoriShiire.Enabled = WkTabMode           '搬送距離
        txtShireTaxRitsu.Enabled = WkTabMode             '消費税率
        txtMichokaJidoshaZei.Enabled = WkTabMode         '未徴課自動車税
        txtUnpanHiyo.Enabled = WkTabMode                 '運搬費
        txtRakusatsuRyo.Enabled = WkTabMode
        txtHokenRyo.Enabled = WkTabMode
        txtRecycleDepoMoney.Enabled = WkTabMode
        txtSalePrice.Enabled = WkTabMode
        txtSalePrice2.Enabled = WkTabMode
        txtJidoshaShutokuZei.Enabled = WkTabMode
        txtSeibiHiyo.Enabled = WkTabMode                 '整備費用
        txtDateEstimate.Enabled = WkTabMode              '見積日
        txtDateOrder.Enabled = WkTabMode                 '発注日
        txtDateSaled.Enabled = WkTabMode                 '起案文書作成日
        txtOrderNo.Enabled = WkTabMode                   '発注番号

        For WkI = 0 To UBound(ObjtxtTaShireDate)
            ObjtxtTaShireDate(WkI).Enabled = WkTabMode        '仕入情報日付
            ObjCmbTaShireNaiyo(WkI).Enabled = WkTabMode       '仕入内容
            ObjtxtTaShireMoney(WkI).Enabled = WkTabMode       '仕入金額
        Next

        txtSecretNotes.Enabled = WkTabMode               '秘密欄
        CmbConfirmDoc.Enabled = WkTabMode                '確認書
        txtHoshoMonths.Enabled = WkTabMode               '保証期間（月）
        txtHoshoKyori.Enabled = WkTabMode                '保証期間（距離）

        txtHontaiShirePrice.TabStop = WkTabMode          '本体価格
        txtSokoKyoriShiire.TabStop = WkTabMode           '搬送距離
        txtShireTaxRitsu.TabStop = WkTabMode             '消費税率
        txtMichokaJidoshaZei.TabStop = WkTabMode         '未徴課自動車税
        txtUnpanHiyo.TabStop = WkTabMode                 '運搬費
        txtRakusatsuRyo.TabStop = WkTabMode
        txtHokenRyo.TabStop = WkTabMode
        txtRecycleDepoMoney.TabStop = WkTabMode
        txtSalePrice.TabStop = WkTabMode
        txtSalePrice2.TabStop = WkTabMode
        txtJidoshaShutokuZei.TabStop = WkTabMode
        txtSeibiHiyo.TabStop = WkTabMode                 '整備費用
        For WkI = 0 To UBound(ObjtxtTaShireDate)
            ObjtxtTaShireDate(WkI).TabStop = WkTabMode        '仕入情報日付
            ObjCmbTaShireNaiyo(WkI).TabStop = WkTabMode       '仕入内容
            ObjtxtTaShireMoney(WkI).TabStop = WkTabMode       '仕入金額
        Next

        txtSecretNotes.TabStop = WkTabMode               '秘密欄
        CmbConfirmDoc.TabStop = WkTabMode                '確認書
        txtHoshoMonths.TabStop = WkTabMode               '保証期間（月）
        txtHoshoKyori.TabStop = WkTabMode                '保証期間（距離）

        ' The header supplier button follows the same switch as the inputs, so S_SetCustomer
        ' cannot be reached by clicking it in view mode.
        CmdCust00.Enabled = WkTabMode

        CmbTenkenboUmu.Enabled = WkTabMode
        CmbShuriRekiUmu.Enabled = WkTabMode
        CmbManualUmu.Enabled = WkTabMode
        CmbHoshoDocUmu.Enabled = WkTabMode
        CmbShireKbn.Enabled = WkTabMode                  '区分
        CmbHontaiPriceTaxKbn.Enabled = WkTabMode         '本体価格消費税区分
        CmbUnpanHiyoTaxKbn.Enabled = WkTabMode           '運搬費消費税区分
        CmbRakusatsuRyoTaxKbn.Enabled = WkTabMode        '落札料消費税区分
        CmbShiyoKbn.Enabled = WkTabMode                  '仕入区分
        CmbCarPrice.Enabled = WkTabMode                  '車両価格

        For WkI = 0 To UBound(ObjCmbTaShireTaxKbn)
            ' The row supplier buttons are looped with the bound of ObjCmbTaShireTaxKbn, so
            ' ObjCmdCustT needs at least that many elements. Their hint text is removed while they
            ' are disabled.
            ObjCmdCustT(WkI).Enabled = WkTabMode
            ObjCmbTaShireTaxKbn(WkI).Enabled = WkTabMode
            If WkTabMode Then
                ToolTip1.SetToolTip(ObjCmdCustT(WkI), "クリックするか、カーソルが対象行にある時に[CTRL]+[F6]で選択画面が表示できます。")
            Else
                ToolTip1.SetToolTip(ObjCmdCustT(WkI), "")

            End If
        Next
        For WkI = 0 To UBound(ObjCmdDel)
            ObjCmdDel(WkI).Enabled = WkTabMode
        Next
        CmbStaffName.Enabled = WkTabMode                 '担当者
        CmbHoshoKbn.Enabled = WkTabMode                  '保証対象区分

        ' TabStop設定
        CmbTenkenboUmu.TabStop = WkTabMode
        CmbShuriRekiUmu.TabStop = WkTabMode
        CmbManualUmu.TabStop = WkTabMode
        CmbHoshoDocUmu.TabStop = WkTabMode
        CmbShireKbn.TabStop = WkTabMode                  '区分
        CmbHontaiPriceTaxKbn.TabStop = WkTabMode         '本体価格消費税区分
        CmbUnpanHiyoTaxKbn.TabStop = WkTabMode           '運搬費消費税区分
        CmbRakusatsuRyoTaxKbn.TabStop = WkTabMode        '落札料消費税区分
        CmbShiyoKbn.TabStop = WkTabMode                  '仕入区分
        CmbCarPrice.TabStop = WkTabMode                  '車両価格

        For WkI = 0 To UBound(ObjCmbTaShireTaxKbn)
            ObjCmbTaShireTaxKbn(WkI).TabStop = WkTabMode
        Next
        CmbStaffName.TabStop = WkTabMode                 '担当者
        CmbHoshoKbn.TabStop = WkTabMode                  '保証対象区分

        ' The exit key stays enabled in both modes, so the form can always be closed.
        CmdFkey12.Enabled = True                               '終了

        ' Only edit mode moves focus to the distance field and turns on the register key. View
        ' mode leaves CmdFkey10 in whatever state it already had.
        If InReadOnlyMode Then
        Else
            txtSokoKyoriShiire.Focus()
            CmdFkey10.Enabled = True                                       '登録
        End If

        For WkI = 0 To UBound(ObjCmdFkeyWk)
            ' Appending a space before Trim makes a Nothing caption behave like an empty one, and
            ' any function key with a blank caption is disabled.
            If Trim(ObjCmdFkeyWk(WkI).Text & Space(1)) = "" Then
                ObjCmdFkeyWk(WkI).Enabled = False
            Else
                ObjCmdFkeyWk(WkI).Enabled = True
            End If
        Next WkI
    End Sub

    Private Sub S_SetCustomer(ByVal InIntTarget As Integer)
        ' InIntTarget is a row index, -1 to use the row that has focus, or a value of 10 or more
        ' for the header supplier.
        Dim WkI As Integer
        Dim WkIntTarget As Integer

        '仕入入力中以外は動作しない  2010/04/22
        If (PubIntEntryMode <> 2) And _
           (PubIntEntryMode <> 3) Then
            ' Outside entry modes 2 and 3 the dialog is never opened.
            Exit Sub
        End If

        ' WkIntTarget starts one past the last row as a marker that no focused row was found.
        If InIntTarget = -1 Then
            'フォーカスのある行のCDにセットする
            WkIntTarget = UBound(ObjtxtTaShireDate) + 1
            For WkI = 0 To UBound(ObjtxtTaShireDate)
                If ObjtxtTaShireDate(WkI).Focused = True Or _
                ObjCmbTaShireNaiyo(WkI).Focused = True Or _
                ObjtxtTaShireMoney(WkI).Focused = True Or _
                ObjCmbTaShireTaxKbn(WkI).Focused = True Then
                    WkIntTarget = WkI
                    ' Pushing the counter past the bound ends the For loop after the first focused
                    ' row. The Next step makes it exceed UBound, so the loop exits.
                    WkI = UBound(ObjtxtTaShireDate) + 1
                End If
            Next
            'ヘッダーの場合は処理を終える
            If WkIntTarget > UBound(ObjtxtTaShireDate) Then
                ' No detail control had focus, so a -1 call does nothing rather than writing to
                ' the header.
                Exit Sub
            End If
        Else
            WkIntTarget = InIntTarget
        End If

        'コントロールNo44"仕入先" -> MfCusomerLineの出力 2009/07/08
        PubIntCtrl002 = 100
        PubStrCustomerEntryAreaKbn = "1000"   '明細用(最後の頭に$が付く)
        PubStrSelectIndex2 = ""
        PubStrCtrl001 = ""
        ComFrmMfCustomerLine.ShowDialog()
        If PubStrSelectIndex2 <> "" Then
            ' The literal 10 divides rows from the header. For example, target 3 fills row 3 and
            ' moves focus to its content combo, while target 10 fills lblShiresakiCd and
            ' lblShiresakiName.
            If WkIntTarget < 10 Then
                'CD,名称を表示
                ObjlblTaShiresakiCd(WkIntTarget).Text = PubStrSelectIndex2
                ObjlblTaShiresakiName(WkIntTarget).Text = PubStrCtrl001
                '内容にフォーカスをセット
                ObjCmbTaShireNaiyo(WkIntTarget).Focus()
            Else
                lblShiresakiCd.Text = PubStrSelectIndex2
                lblShiresakiName.Text = PubStrCtrl001
            End If
        End If
    End Sub

    Private Sub S_ReCalcShiirePrice()
        ' Each non-zero numeric amount is added to two running sums, the total and the base, plus
        ' a tax sum. The tax class of each amount and the purchase class decide how tax is split
        ' out.
        Dim WkDblSumTotalPrice As Double        '仕入計（内税の場合は税込、外税の場合は税抜）
        Dim WkDblSumHontaiPrice As Double       '仕入計（本体のみ）
        Dim WkDblSumTax As Double               '消費税（仕入に対する消費税）
        Dim WkDblPriceWoTax As Double           '価格（消費税抜き）
        Dim WkDblTax As Double                  '消費税
        Dim WkDblPrice As Double                '入力された価格
        Dim WkDblTaxRitsu As Double             '消費税率
        Dim WkIntI As Integer

        '消費税率
        If Microsoft.VisualBasic.IsNumeric(VB.Trim(Me.txtShireTaxRitsu.Text & Space(1))) = False Then
            WkDblTaxRitsu = PubDblTaxRitsu
        Else
            WkDblTaxRitsu = CDbl(VB.Trim(Me.txtShireTaxRitsu.Text & Space(1)))
        End If

        Dim WkIntShireKbn As Integer     '仕入区分
        '仕入区分
        WkIntShireKbn = CmbShireKbn.SelectedIndex
        ' A SelectedIndex of -1 (nothing chosen) or anything above 1 is replaced by
        ' PubIntZeiShori. WkIntShireKbn is also passed to P_GetShohizeigaku, so it affects how
        ' each tax amount is derived.
        If WkIntShireKbn <> 0 And WkIntShireKbn <> 1 Then
            WkIntShireKbn = PubIntZeiShori
        End If

        WkDblSumTotalPrice = 0
        WkDblSumHontaiPrice = 0
        WkDblSumTax = 0
        'コントロールNo:31 2008/12/16
        'コントロールNo:43 2008/12/16
        '仕入情報
        For WkIntI = 0 To UBound(ObjtxtTaShireDate)
            ' Blank, non-numeric and zero row amounts are skipped entirely. Only rows whose tax
            ' combo is at index 1 get a tax amount, rounded according to PubIntHasuShori inside
            ' P_GetShohizeigaku.
            If Microsoft.VisualBasic.IsNumeric(VB.Trim(ObjtxtTaShireMoney(WkIntI).Text & Space(1))) = True Then
                WkDblPrice = CDbl(VB.Trim(ObjtxtTaShireMoney(WkIntI).Text & Space(1)))
                If WkDblPrice <> 0 Then
                    If ObjCmbTaShireTaxKbn(WkIntI).SelectedIndex = 1 Then
                        ' 対象額から消費税を求める
                        WkDblTax = P_GetShohizeigaku(WkDblPrice.ToString, WkDblTaxRitsu.ToString, PubIntHasuShori, WkIntShireKbn.ToString)
                    Else
                        WkDblTax = 0
                    End If
                    ' In class 0 the entered amount is the pre-tax base, so the total gains amount
                    ' plus tax. Otherwise the amount already contains tax, so the base gains
                    ' amount minus tax. For example, 10000 with a tax of 1000 under class 0 adds
                    ' 11000 to the total and 10000 to the base. Under class 1, an entry of 11000
                    ' whose tax comes back as 1000 adds 11000 to the total and 10000 to the base.
                    If WkIntShireKbn = 0 Then
                        WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice + WkDblTax
                        WkDblSumHontaiPrice = WkDblSumHontaiPrice + WkDblPrice
                    Else
                        WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice
                        WkDblSumHontaiPrice = WkDblSumHontaiPrice + (WkDblPrice - WkDblTax)
                    End If
                    WkDblSumTax = WkDblSumTax + WkDblTax
                End If
            End If
        Next WkIntI

        '本体価格
        'コントロールNo:73 2008/12/16
        If Microsoft.VisualBasic.IsNumeric(VB.Trim(Me.txtHontaiShirePrice.Text & Space(1))) = True Then
            ' The body price follows the same split as a detail row, using its own tax combo.
            WkDblPrice = CDbl(VB.Trim(Me.txtHontaiShirePrice.Text & Space(1)))
            If WkDblPrice <> 0 Then
                If CmbHontaiPriceTaxKbn.SelectedIndex = 1 Then
                    ' 対象額から消費税を求める
                    WkDblTax = P_GetShohizeigaku(WkDblPrice.ToString, WkDblTaxRitsu.ToString, PubIntHasuShori, WkIntShireKbn.ToString)
                Else
                    WkDblTax = 0
                End If
                If WkIntShireKbn = 0 Then
                    WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice + WkDblTax
                    WkDblSumHontaiPrice = WkDblSumHontaiPrice + WkDblPrice
                Else
                    WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice
                    WkDblSumHontaiPrice = WkDblSumHontaiPrice + (WkDblPrice - WkDblTax)
                End If
                WkDblSumTax = WkDblSumTax + WkDblTax
            End If
        End If

        '運搬費
        'コントロールNo:74 2008/12/16
        If Microsoft.VisualBasic.IsNumeric(VB.Trim(Me.txtUnpanHiyo.Text & Space(1))) = True Then
            ' Transport cost follows the same split, using CmbUnpanHiyoTaxKbn.
            WkDblPrice = CDbl(VB.Trim(Me.txtUnpanHiyo.Text & Space(1)))
            If WkDblPrice <> 0 Then
                If CmbUnpanHiyoTaxKbn.SelectedIndex = 1 Then
                    ' 対象額から消費税を求める
                    WkDblTax = P_GetShohizeigaku(WkDblPrice.ToString, WkDblTaxRitsu.ToString, PubIntHasuShori, WkIntShireKbn.ToString)
                Else
                    WkDblTax = 0
                End If
                If WkIntShireKbn = 0 Then
                    WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice + WkDblTax
                    WkDblSumHontaiPrice = WkDblSumHontaiPrice + WkDblPrice
                Else
                    WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice
                    WkDblSumHontaiPrice = WkDblSumHontaiPrice + (WkDblPrice - WkDblTax)
                End If
                WkDblSumTax = WkDblSumTax + WkDblTax
            End If
        End If

        '落札料
        'コントロールNo:75 2008/12/16
        If Microsoft.VisualBasic.IsNumeric(VB.Trim(Me.txtRakusatsuRyo.Text & Space(1))) = True Then
            ' The auction fee follows the same split, using CmbRakusatsuRyoTaxKbn.
            WkDblPrice = CDbl(VB.Trim(Me.txtRakusatsuRyo.Text & Space(1)))
            If WkDblPrice <> 0 Then
                If CmbRakusatsuRyoTaxKbn.SelectedIndex = 1 Then
                    ' 対象額から消費税を求める
                    WkDblTax = P_GetShohizeigaku(WkDblPrice.ToString, WkDblTaxRitsu.ToString, PubIntHasuShori, WkIntShireKbn.ToString)
                Else
                    WkDblTax = 0
                End If
                If WkIntShireKbn = 0 Then
                    WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice + WkDblTax
                    WkDblSumHontaiPrice = WkDblSumHontaiPrice + WkDblPrice
                Else
                    WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice
                    WkDblSumHontaiPrice = WkDblSumHontaiPrice + (WkDblPrice - WkDblTax)
                End If
                WkDblSumTax = WkDblSumTax + WkDblTax
            End If
        End If

        '未徴課自動車税
        'すでに非課税である為税込価格と非課税価格加算対象
        '2009/03/06 CoNo137 UPD
        If Microsoft.VisualBasic.IsNumeric(VB.Trim(Me.txtMichokaJidoshaZei.Text & Space(1))) = True Then
            ' This and the next two charges never produce tax: they are added unchanged to both
            ' the total and the base, in either purchase class.
            WkDblPrice = CDbl(VB.Trim(Me.txtMichokaJidoshaZei.Text & Space(1)))
            If WkDblPrice <> 0 Then
                WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice
                WkDblSumHontaiPrice = WkDblSumHontaiPrice + WkDblPrice

            End If
        End If

        '保険料
        'すでに非課税である為税込価格と非課税価格加算対象
        '2009/03/06 CoNo138 UPD
        If Microsoft.VisualBasic.IsNumeric(VB.Trim(Me.txtHokenRyo.Text & Space(1))) = True Then
            WkDblPrice = CDbl(VB.Trim(Me.txtHokenRyo.Text & Space(1)))
            If WkDblPrice <> 0 Then
                WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice
                WkDblSumHontaiPrice = WkDblSumHontaiPrice + WkDblPrice

            End If
        End If

        'リサイクル預託金
        'すでに非課税である為税込価格と非課税価格加算対象
        '2009/03/06 CoNo139 UPD
        If Microsoft.VisualBasic.IsNumeric(VB.Trim(Me.txtRecycleDepoMoney.Text & Space(1))) = True Then
            WkDblPrice = CDbl(VB.Trim(Me.txtRecycleDepoMoney.Text & Space(1)))
            If WkDblPrice <> 0 Then
                ' Sale prices, acquisition tax and maintenance cost are not part of these sums. In
                ' both classes the base plus tax equals the total, so the purchase label shown
                ' below holds the tax-inclusive sum either way.
                WkDblSumTotalPrice = WkDblSumTotalPrice + WkDblPrice
                WkDblSumHontaiPrice = WkDblSumHontaiPrice + WkDblPrice

            End If
        End If

        ' 合計仕入れの画面表示
        If WkIntShireKbn = 0 Then
            ' 内税の場合は外税で表示しなおす。
            lblShirePrice.Text = P_NumFormatVB((WkDblSumHontaiPrice + WkDblSumTax).ToString, "#,##0")
        Else
            ' 外税の場合は本体税込みを表示
            'コントロールNo:84 2008/12/16
            lblShirePrice.Text = P_NumFormatVB(WkDblSumTotalPrice.ToString, "#,##0")
        End If

        ' 仕入れ計（消費税）の画面表示
        ' コントロールNo:85 2008/12/16
        lblShireTax.Text = P_NumFormatVB(WkDblSumTax.ToString, "#,##0")
    End Sub
End Class
