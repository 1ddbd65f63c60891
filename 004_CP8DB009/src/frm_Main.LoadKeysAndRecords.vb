Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' frm_Main（仕入車両メンテ）の欠けていた部分
'   起動（コマンドライン）、Ｆキー、P_DataCheck、P_FormSetTblDtZaikoCar、
'   P_FormSetTblMfCustomerCarNew、P_UpdateTblMfCustomerCarNew(入力モード)、メニューの結合、
'   Resize（Ｆキーの並び）、FormClosing、F7（仕入車両: 仕入詳細 frm_DtlShiireCar / 顧客車両: 印刷）、
'   所有者・使用者・使用の本拠の位置の参照ボタン、関連顧客の名称・住所の表示
'   （どこにも書かれていなかったものを、呼び出し側と同じフォルダのファイルから最も素直な形で補ったもの）
' 引数: 基本9項目 + Ctrl001 = "1" メンテ権限, Ctrl002 = "1" 仕入車両 / "2" 顧客車両,
'       Ctrl003 = 期限日付, Ctrl004 = 顧客コード（顧客メンテから起動時のみ）
'----------------------------------------------------------------------
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Startup runs in a fixed order: the minimum size is taken, the command-line arguments are
    ''' checked one by one, and the data database is opened. Any failed step shows its message and
    ''' closes the form before later steps run. After that the menus, captions and lists are set up,
    ''' and the form starts empty, locked and in entry mode 1. PubIntEntryMode values are 1 照会, 2
    ''' 新規, 3 変更 and 4 削除, as the title suffixes set throughout this class show.
    ''' </summary>
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim shtCnt As Integer
        Dim strMsgString As String

        ' With KeyPreview on, the form's KeyDown handler sees the F-keys before the focused input
        ' control does, so the keys work from any field.
        KeyPreview = True
        '最小サイズ（frm_Main_Resize）
        ObjIntMinWidth = Me.Width
        ' The designer size at load becomes the lower bound that frm_Main_Resize enforces.
        ObjIntMinHeight = Me.Height

        'コマンドラインから、パラメータ取得
        shtCnt = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)

        'グローバルパスを取得
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        '画面の DPI 補正係数（車名・車種の一覧などが PubDblAdjustFactor で大きさを決める）
        Call ComMjVariable.S_SetDpiAdjustmentFactor(CurrentAutoScaleDimensions.Width.ToString())

        ' shtCnt is an Integer, so comparing it with Nothing is the same as comparing it with 0.
        ' The check fails only when the split reported no arguments.
        If shtCnt = Nothing Then
            strMsgString = "引数エラー 1"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)
            Me.Close()
            Exit Sub
        End If

        ' Only the exact string "1" grants maintenance rights. An empty argument or any other
        ' value leaves ObjBlnMenteAccount False.
        If ComMjVariable.PubStrCtrl001 = "1" Then
            ObjBlnMenteAccount = True
        Else
            ObjBlnMenteAccount = False
        End If

        '対象データ（1:仕入車両 TblDtZaikoCarNew  2:顧客車両 TblMfCustomerCarNew）
        If ComMjVariable.PubStrCtrl002 <> "1" And ComMjVariable.PubStrCtrl002 <> "2" Then
            ' Any Ctrl002 other than "1" or "2" stops startup here, so the CInt below only ever
            ' sees "1" or "2", and PubIntTargetData is always 1 or 2 afterwards.
            strMsgString = "引数エラー 2"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)
            Me.Close()
            Exit Sub
        End If
        MjMyPrj.PubIntTargetData = CInt(ComMjVariable.PubStrCtrl002)
        '製品種別: 起動元（メインメニュー・P_GlobalMenuControlStart）は製品種別 4 の時だけこのプログラムを起動する
        ComMjVariable.PubIntProductOfKind = 4

        ' Ctrl003 must parse as a date, because it is kept as PubStrLimitMaxDate. The database is
        ' opened only after all three argument checks pass.
        If MjComStringProc.P_IsDate(ComMjVariable.PubStrCtrl003) = False Then
            strMsgString = "引数エラー 3"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)
            Me.Close()
            Exit Sub
        End If
        ComMjVariable.PubStrLimitMaxDate = ComMjVariable.PubStrCtrl003

        'データベースオープン
        If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
            ' When the open fails the form closes here, and FormClosed still calls
            ' S_JetMdbCloseDataMdb.
            strMsgString = "データベースOPENエラー"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)
            Me.Close()
            Exit Sub
        End If

        '消費税率・課税区分・端数処理（仕入詳細と税込⇔税抜の一括変換が使う）
        ComMjVariable.PubDblTaxRitsu = MjComTranslator.P_GetZeiritu(1, ComMjVariable.PubIntZeiShori, ComMjVariable.PubIntHasuShori)

        'メニューの結合
        For Each TsmItem As System.Windows.Forms.ToolStripMenuItem In New System.Windows.Forms.ToolStripMenuItem() { _
            TSM_11Hanbairireki, TSM_21RinkuunMnt, TSM_22HensokukiMnt, TSM_23SobihinMnt, TSM_24HaikiryoUnitMnt, _
            TSM_25CarNameMnt, TSM_26CustomerMnt, TSM_27_1InportCustCarText, TSM_27_2InportCustCarTextOnLineHelp, _
            TSM_28SalePriceConvert}
            ' The handlers are attached once, when the form loads. All ten menu items share
            ' TSM__Click, which must tell them apart by its sender.
            AddHandler TsmItem.Click, AddressOf TSM__Click
        Next

        If MjMyPrj.PubIntTargetData = 1 Then
            lblTitle.Text = "仕入車両メンテ"
        Else
            lblTitle.Text = "顧客車両メンテ"
        End If
        ' strFrmTitla keeps the version-plus-title base, so each mode change rebuilds Me.Text from
        ' this base plus one suffix instead of adding suffixes to the previous title.
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " " & lblTitle.Text
        strFrmTitla = Me.Text

        ' The KeyDown handler routes F1, F2, F3, F5, F7, F9, F11 and F12 to these buttons. F4, F6
        ' and F8 have blank captions, and F10 is not in that list, so the update runs only through
        ' a click on CmdFkey10.
        CmdFkey1.Text = "F1:読込"
        CmdFkey2.Text = "F2:変更"
        CmdFkey3.Text = "F3:新規"
        CmdFkey4.Text = ""
        CmdFkey5.Text = "F5:顧客"
        CmdFkey6.Text = ""
        If MjMyPrj.PubIntTargetData = 1 Then
            CmdFkey7.Text = "F7:仕入詳細"   '照会中も開ける（S_FormReadOnly は仕入車両の F7 を触らない）
            CmdFkey7.Enabled = True
        Else
            CmdFkey7.Text = "F7:印刷"       '照会中のみ（S_FormReadOnly）
        End If
        CmdFkey8.Text = ""
        CmdFkey9.Text = "F9:削除"
        CmdFkey10.Text = "F10:更新"
        CmdFkey11.Text = "F11:中止"
        CmdFkey12.Text = "F12:終了"

        ' The combo lists are filled before S_FormClear so that clearing works on populated lists.
        ' The form is then locked for browsing.
        Call S_SettingComboList()
        Call S_FormClear(True)
        Call S_FormReadOnly(True)

        MjMyPrj.PubIntEntryMode = 1
        Me.Text = strFrmTitla & " 照会 モード"

        '顧客メンテから起動：顧客コードを設定
        If Trim(ComMjVariable.PubStrCtrl004 & "") <> "" Then
            ' When the program is started from customer maintenance, the customer code is preset.
            ' F3 applies the same code again after each clear.
            lblCustomerCd.Text = ComMjVariable.PubStrCtrl004
            Call S_SetCustomerInfo()
        End If

    End Sub

    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call ComMjOLE.S_JetMdbCloseDataMdb()
    End Sub

    '新規・変更の入力中は閉じない（F12 も入力中は使えない）
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled in new and change mode. This covers F12 (Me.Close), the window's
        ' close box and any other close request. Mode 4 is set only for the length of a delete, so
        ' it does not block closing.
        If MjMyPrj.PubIntEntryMode = 2 Or MjMyPrj.PubIntEntryMode = 3 Then
            e.Cancel = True
        End If
    End Sub

    '最小サイズを守り、Ｆキーボタン 12 個をパネルの幅に並べる（設計時の位置はパネルの外まで並んでいる）
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Setting Width or Height here raises Resize again. On that second pass the size is
        ' already at the minimum, so the adjustment stops after one round.
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        Panel1.Height = 33
        Dim ArFkey() As System.Windows.Forms.Button = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                                       CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' The 65 pixels are a 5-pixel left margin, eleven 5-pixel gaps and a 5-pixel right margin.
        ' For example, a form width of 1000 gives a panel of 986, and Int((986-65)/12) = 76. The
        ' buttons then start 81 pixels apart, and the twelfth ends at 5+11*81+76 = 972, five
        ' pixels inside the panel.
        Dim IntWidth As Integer = CInt(Int((Panel1.Width - 65) / 12))
        For IntIdx As Integer = 0 To ArFkey.Length - 1
            ArFkey(IntIdx).SetBounds(5 + IntIdx * (IntWidth + 5), 5, IntWidth, 20)
        Next
    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Ctrl+F5：入力位置の参照入力（装備品・車名・車種・塗色）
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.F5 Then
            ' Modifiers equals Control only when Ctrl is the sole modifier, so Ctrl+Shift+F5 does
            ' not take this path.
            Call S_SetFromNrkHojoPre()
            Exit Sub
        End If
        ' Every other combination with Shift, Ctrl or Alt is ignored, so only bare F-keys reach
        ' the buttons.
        If e.Modifiers <> Keys.None Then Exit Sub
        Select Case e.KeyCode
            ' The key is routed through the same click handler as the on-screen button. That
            ' handler's Enabled check makes a disabled button's key do nothing.
            Case Keys.F1 : Call CmdFkey_Click(CmdFkey1, e)
            Case Keys.F2 : Call CmdFkey_Click(CmdFkey2, e)
            Case Keys.F3 : Call CmdFkey_Click(CmdFkey3, e)
            Case Keys.F5 : Call CmdFkey_Click(CmdFkey5, e)
            Case Keys.F7 : Call CmdFkey_Click(CmdFkey7, e)
            Case Keys.F9 : Call CmdFkey_Click(CmdFkey9, e)
            Case Keys.F11 : Call CmdFkey_Click(CmdFkey11, e)
            Case Keys.F12 : Call CmdFkey_Click(CmdFkey12, e)
        End Select
    End Sub

    '画面上の [F5] ボタンと車台番号の頭文字ボタン（編集中のみ有効）
    Private Sub BtnFormF5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFormF5.Click, CmdGetShadaiHead.Click
        ' The two buttons are told apart by control name. The chassis-head button replaces the
        ' whole chassis number with the head derived from the current model code (txtKatashiki).
        If CType(sender, System.Windows.Forms.Button).Name = BtnFormF5.Name Then
            Call CmdFkey_Click(CmdFkey5, e)
        Else
            txtShadaiBango.Text = MjComTranslator.P_GetShadaiNoHeadFrmKatashiki(txtKatashiki.Text)
        End If
    End Sub

    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, _
        CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, _
        CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click

        Dim CmdButton As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
        ' Clicking a disabled button raises no Click event, but the KeyDown handler calls this
        ' method directly. This check keeps keys and buttons consistent.
        If CmdButton.Enabled = False Then Exit Sub

        Select Case CmdButton.Name
            Case CmdFkey1.Name   '読込
                ' The selection is reset to "0" before the list opens, so closing the list without
                ' choosing reads as "0" (or blank) and exits at the check below. For customer
                ' cars, the list also receives PubStrArg0 = "1" and the current customer code.
                ComMjVariable.PubStrSelectIndex1 = "0"
                If MjMyPrj.PubIntTargetData = 1 Then
                    Call ComFrmDtZaikoCarLine.ShowDialog()
                Else
                    ComMjVariable.PubStrArg0 = "1" : ComMjVariable.PubStrArg1 = lblCustomerCd.Text
                    Call ComFrmMfCustomerCarLine.ShowDialog()
                End If
                Call ComFrmMsgDummy.ShowDialog()
                Me.Activate()
                ' Both a blank result and "0" mean that nothing was chosen.
                If Trim(ComMjVariable.PubStrSelectIndex1 & "") = "" Or ComMjVariable.PubStrSelectIndex1 = "0" Then Exit Sub
                ' A chosen record replaces whatever was on screen and returns the form to browse
                ' mode.
                Call S_FormSetSelected(ComMjVariable.PubStrSelectIndex1)

            Case CmdFkey2.Name   '変更
                ' A blank txtCarIdKey or one holding "0" counts as no record loaded. Change needs
                ' a loaded record because the UPDATE is keyed on this value.
                If Trim(txtCarIdKey.Text & "") = "" Or Trim(txtCarIdKey.Text & "") = "0" Then
                    Call ComMjMsgBox.S_MsgBox("変更するデータを読み込んで下さい。", "S", 1)
                    Exit Sub
                End If
                ' The mode is set before the form is unlocked, so S_FormReadOnly and the later
                ' checks see mode 3.
                MjMyPrj.PubIntEntryMode = 3
                Call S_FormReadOnly(False)
                Me.Text = strFrmTitla & " 変更 モード"

            Case CmdFkey3.Name   '新規 / 車台
                ' While editing, F3 does the same job as the chassis-head button. Only in browse
                ' mode does it start a new entry.
                If MjMyPrj.PubIntEntryMode = 2 Or MjMyPrj.PubIntEntryMode = 3 Then
                    txtShadaiBango.Text = MjComTranslator.P_GetShadaiNoHeadFrmKatashiki(txtKatashiki.Text)
                    Exit Sub
                End If
                ' The form is cleared first, so the new record starts empty except for the preset
                ' customer code.
                Call S_FormClear(True)
                If Trim(ComMjVariable.PubStrCtrl004 & "") <> "" Then
                    lblCustomerCd.Text = ComMjVariable.PubStrCtrl004
                    Call S_SetCustomerInfo()
                End If
                MjMyPrj.PubIntEntryMode = 2
                Call S_FormReadOnly(False)
                Me.Text = strFrmTitla & " 新規 モード"

            Case CmdFkey5.Name   '顧客
                ' An empty result (the picker was closed without a choice) leaves the current
                ' customer unchanged.
                Dim StrCustomerCd As String = P_SelectCustomerCd()
                If StrCustomerCd <> "" Then
                    lblCustomerCd.Text = StrCustomerCd
                    Call S_SetCustomerInfo()
                End If

            Case CmdFkey7.Name   '仕入詳細 / 印刷
                ' For stock cars, F7 opens the purchase detail dialog in every mode and returns
                ' straight away. The loaded-record check below applies only to printing customer
                ' cars.
                If MjMyPrj.PubIntTargetData = 1 Then
                    '仕入詳細（frm_DtlShiireCar: 新規・変更中は入力、それ以外は照会。値は MjMyPrj の Pub* で受け渡す）
                    Call frm_DtlShiireCar.ShowDialog()
                    Me.Activate()
                    Exit Sub
                End If
                If Trim(txtCarIdKey.Text & "") = "" Or Trim(txtCarIdKey.Text & "") = "0" Then
                    Call ComMjMsgBox.S_MsgBox("印刷するデータを読み込んで下さい。", "S", 1)
                    Exit Sub
                End If
                ' The print array has to be filled before the report viewer opens, because the
                ' report reads PubStrArgTable1.
                Call S_SetPrintTable()
                Call ComRptFrmViewDtlShiireCar.ShowDialog()
                Me.Activate()

            Case CmdFkey9.Name   '削除
                ' Delete works only in change mode, so the user loads a record, presses F2 and
                ' then F9.
                If MjMyPrj.PubIntEntryMode <> 3 Then Exit Sub
                If ComMjMsgBox.P_MsgYorN("表示中のデータを削除します。" & vbCrLf & "よろしいですか？", 0, 1) = False Then Exit Sub
                ' The mode is set to 4 before the update call, because the update functions choose
                ' their SQL from PubIntEntryMode. Argument 0 means "delete the record on screen".
                MjMyPrj.PubIntEntryMode = 4
                Dim BlnHand As Boolean
                If MjMyPrj.PubIntTargetData = 1 Then
                    BlnHand = P_UpdateTblDtZaikoCar(0)
                Else
                    BlnHand = P_UpdateTblMfCustomerCarNew(0)
                End If
                If BlnHand = False Then
                    ' On failure the form goes back to change mode with the user's input still in
                    ' place.
                    MjMyPrj.PubIntEntryMode = 3
                    Exit Sub
                End If
                Me.lblInfo.Text = "削除 しました。"
                ' After a successful delete the form is cleared and locked, so the deleted record
                ' cannot be edited further.
                Call S_FormClear(True)
                Call S_FormReadOnly(True)
                MjMyPrj.PubIntEntryMode = 1
                Me.Text = strFrmTitla & " 照会 モード"

            Case CmdFkey10.Name  '更新
                Call S_CmdF10KeyRun()

            Case CmdFkey11.Name  '中止
                ' Cancel asks for no confirmation. In browse mode it also clears the displayed
                ' record.
                Call S_FormClear(True)
                Call S_FormReadOnly(True)
                MjMyPrj.PubIntEntryMode = 1
                Me.Text = strFrmTitla & " 照会 モード"

            Case CmdFkey12.Name  '終了
                ' In new or change mode, frm_Main_FormClosing cancels this close.
                Me.Close()
        End Select
    End Sub

    '------------------------------------
    ' 顧客車両の印刷値（RptViewMfCutomerCar.PageHeader_Format が読む PubStrArgTable1 の添字どおり）
    '------------------------------------
    Private Sub S_SetPrintTable()
        ' ReDim(53) gives slots 0 to 53, which is exactly the 54 values below. Adding a value
        ' needs this bound raised too, or CopyTo throws because the target is too short.
        ReDim ComMjVariable.PubStrArgTable1(53)
        ' Position is meaning: slot 0 is the car ID, 24 the chassis number and 53 the body shape.
        ' Slots 1, 13 and 49 are deliberately blank. The era is stored as the combo's
        ' SelectedIndex, so no selection prints "-1".
        Dim ArValues() As String = { _
            txtCarIdKey.Text, "", CmbRikuunKyoku.Text, txtNumber1.Text, txtNumberKigo.Text, txtNumber2.Text, _
            txtDateToroku.Text, CStr(CmbGengo.SelectedIndex), txtNenshiki_KatashikiEE.Text, CmbNenshiki_KatashikiMM.Text, _
            CmbJidoshaShubetsu.Text, CmbYouto.Text, CmbJikaJigyoKbn.Text, "", txtCarShamei.Text, txtCarShashu.Text, _
            txtGradeType.Text, txtJoshaTeiin1.Text, txtJoshaTeiin2.Text, txtSadaiSekisai1.Text, txtSadaiSekisai2.Text, _
            txtSharyoJuryo.Text, txtsharyoSojuryo1.Text, txtsharyoSojuryo2.Text, txtShadaiBango.Text, _
            txtSizeNagasa.Text, txtSizeHaba.Text, txtSizeTakasa.Text, _
            txtJikuJuMaeMae.Text, txtJikuJuMaeAto.Text, txtJikuJuAtoMae.Text, txtJikuJuAtoAto.Text, _
            txtHaikiryo1.Text, CmbHaikiryoUnit1.Text, txtHaikiryo2.Text, CmbHaikiryoUnit2.Text, CmbHensokuki.Text, _
            CmbNenryoShurui.Text, txtKatashikiNo.Text, txtRuibetsuNo.Text, txtOwnerName.Text, txtOwnerAddress.Text, _
            txtOperaterName.Text, txtOperaterAddress.Text, txtSiyoHonkyoti.Text, txtShakenYukoKigen.Text, _
            P_ConverNumricTypeDelComma(txtSokoKyori.Text), txtNotes.Text, txtSobihin.Text, "", _
            txtKatashiki.Text, txtGendokiKatashiki.Text, txtColor.Text, ComMjComboBox.P_GetTextFrmComboBox(CmbShataiKeijo.Text & "")}
        ArValues.CopyTo(ComMjVariable.PubStrArgTable1, 0)
    End Sub

    '------------------------------------
    ' 顧客マスタから顧客を選ぶ（ComFrmMfCustomerLine、選んだ顧客コード。選ばなければ ""）
    '------------------------------------
    Private Function P_SelectCustomerCd() As String
        ' Both shared values are reset before the picker opens, so a stale selection from an
        ' earlier dialog can never come back as a result.
        ComMjVariable.PubIntCtrl002 = 0
        ComMjVariable.PubStrSelectIndex1 = ""
        Call ComFrmMfCustomerLine.ShowDialog()
        Call ComFrmMsgDummy.ShowDialog()
        Me.Activate()
        Return Trim(ComMjVariable.PubStrSelectIndex1 & "")
    End Function

    '顧客の名称(0)と住所(1)
    Private Function P_GetCustomerNameAddress(ByVal InStrCustomerCd As String) As String()
        ' Appending a tab before the split makes sure the array has at least two elements. For
        ' example, "Name<TAB>Addr" gives {"Name","Addr",""}, and "" gives {"",""}, so reading
        ' index 1 never goes out of range.
        Return (MjComTranslator.P_GetTransCustomer(InStrCustomerCd, 5) & vbTab).Split(CChar(vbTab))
    End Function

    '関連顧客の名称・住所の表示
    Private Sub S_SetCustomerInfo()
        ' The customer code is read from the label, so callers set lblCustomerCd before calling
        ' this.
        Dim ArInfo() As String = P_GetCustomerNameAddress(lblCustomerCd.Text)
        lblCustomerName.Text = Trim(ArInfo(0))
        lblCustomerAdress.Text = Trim(ArInfo(1))
    End Sub

    '------------------------------------
    ' 所有者・使用者・使用の本拠の位置の参照ボタン（番号: 1 関連顧客に同じ 2 顧客MF参照 3 〒辞書参照 4 所有者に同じ 5 使用者に同じ）
    '------------------------------------
    Private Sub BtnOwnerUserState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        BtnOwner1.Click, BtnOwner2.Click, BtnOwner3.Click, BtnUser1.Click, BtnUser2.Click, BtnUser3.Click, BtnUser4.Click, _
        BtnState1.Click, BtnState2.Click, BtnState3.Click, BtnState4.Click, BtnState5.Click

        ' The last character of the button name picks the source, and the name prefix picks the
        ' target. For example, BtnUser4 copies the owner into the user fields, and BtnState5
        ' copies the user's address into the base-location field. Every handled button ends in 1
        ' to 5, so ArValue is always set.
        Dim StrBtnName As String = CType(sender, System.Windows.Forms.Button).Name
        Dim ArValue() As String = Nothing    '名称(0)・住所(1)

        Select Case Microsoft.VisualBasic.Right(StrBtnName, 1)
            Case "1"
                ArValue = New String() {lblCustomerName.Text, lblCustomerAdress.Text}
            Case "2"
                Dim StrCustomerCd As String = P_SelectCustomerCd()
                If StrCustomerCd = "" Then Exit Sub
                ArValue = P_GetCustomerNameAddress(StrCustomerCd)
            Case "3"
                ComMjVariable.PubStrArg0 = ""
                ComMjVariable.PubStrPostNo = ""
                Call ComFrmPostLine.ShowDialog()
                Me.Activate()
                ' Appending a space before trimming turns a Nothing postal code into "", so
                ' closing the postal dialog without a choice exits here.
                If Trim(ComMjVariable.PubStrPostNo & Space(1)) = "" Then Exit Sub
                ' The name element stays Nothing, so the postal lookup fills only the address and
                ' leaves any name already entered untouched.
                ArValue = New String() {Nothing, ComMjVariable.PubStrResultPrefNm & ComMjVariable.PubStrResultCityNm & ComMjVariable.PubStrResultChoiki}
            Case "4"
                ArValue = New String() {txtOwnerName.Text, txtOwnerAddress.Text}
            Case "5"
                ArValue = New String() {txtOperaterName.Text, txtOperaterAddress.Text}
        End Select

        If StrBtnName.StartsWith("BtnOwner") Then
            ' Only the postal lookup leaves the name Nothing. Every other source overwrites the
            ' name, even with an empty string.
            If ArValue(0) IsNot Nothing Then txtOwnerName.Text = Trim(ArValue(0))
            txtOwnerAddress.Text = Trim(ArValue(1))
        ElseIf StrBtnName.StartsWith("BtnUser") Then
            If ArValue(0) IsNot Nothing Then txtOperaterName.Text = Trim(ArValue(0))
            txtOperaterAddress.Text = Trim(ArValue(1))
        Else
            '使用の本拠の位置は住所のみ
            txtSiyoHonkyoti.Text = Trim(ArValue(1))
        End If
    End Sub

    '------------------------------------
    ' 選択されたデータの表示
    '------------------------------------
    Private Sub S_FormSetSelected(ByVal InStrIndex As String)
        Dim BlnHand As Boolean
        ' Clearing before loading means fields that one table lacks do not keep values from the
        ' previously shown record.
        Call S_FormClear(True)
        If MjMyPrj.PubIntTargetData = 1 Then
            BlnHand = P_FormSetTblDtZaikoCar(InStrIndex)
        Else
            BlnHand = P_FormSetTblMfCustomerCarNew(InStrIndex)
        End If
        ' On a failed load the form stays cleared, and the entry mode and title are left as they
        ' were.
        If BlnHand = False Then
            Call ComMjMsgBox.S_MsgBox("データ表示エラー", "S", 1)
            Exit Sub
        End If
        MjMyPrj.PubIntEntryMode = 1
        Me.Text = strFrmTitla & " 照会 モード"
    End Sub

    '------------------------------------
    ' 入力チェック（車名と車台番号は必須、日付は日付であること）
    '------------------------------------
    Private Function P_DataCheck(ByVal InIntIndex As Integer) As Boolean
        ' Delete (mode 4) skips all input checks. Browse mode or any other mode returns False, so
        ' nothing is saved outside new or change mode.
        P_DataCheck = False
        If MjMyPrj.PubIntEntryMode = 4 Then
            P_DataCheck = True
            Exit Function
        End If
        If MjMyPrj.PubIntEntryMode <> 2 And MjMyPrj.PubIntEntryMode <> 3 Then Exit Function
        ' The checks run in a fixed order: car name, then chassis number, then dates. Only the
        ' first failure is reported, and focus moves to its field.
        If Trim(txtCarShamei.Text & "") = "" Then
            Call ComMjMsgBox.S_MsgBox("車名を入力して下さい。", "S", 1)
            txtCarShamei.Focus()
            Exit Function
        End If
        If Trim(txtShadaiBango.Text & "") = "" Then
            Call ComMjMsgBox.S_MsgBox("車台番号を入力して下さい。", "S", 1)
            txtShadaiBango.Focus()
            Exit Function
        End If
        ' Blank date boxes pass; only text that is not a valid date fails.
        Dim DateBox As System.Windows.Forms.TextBox = P_GetBadDateTextBox(New System.Windows.Forms.TextBox() {txtDateNoki, txtDateToroku, txtShakenYukoKigen})
        If Not DateBox Is Nothing Then
            Call ComMjMsgBox.S_MsgBox("日付に誤りがあります。", "S", 1)
            DateBox.Focus()
            Exit Function
        End If
        P_DataCheck = True
    End Function

    '空欄でも日付でもない最初の入力欄（無ければ Nothing）: frm_Main と frm_DtlShiireCar の入力チェック用
    Friend Shared Function P_GetBadDateTextBox(ByVal ParamArray InArBoxes()() As System.Windows.Forms.TextBox) As System.Windows.Forms.TextBox
        ' Boxes are checked group by group, in the order given, and the first offending box is
        ' returned. Callers can pass several arrays at once through the ParamArray.
        For Each ArBoxes As System.Windows.Forms.TextBox() In InArBoxes
            For Each DateBox As System.Windows.Forms.TextBox In ArBoxes
                If Trim(DateBox.Text & "") <> "" AndAlso MjComStringProc.P_IsDate(DateBox.Text) = False Then Return DateBox
            Next
        Next
        Return Nothing
    End Function

    Private Function P_ReadRow(ByVal InStrTable As String, ByVal InStrIndex As String) As System.Data.DataTable
        Dim DtRow As New System.Data.DataTable
        ' Both the main tables and TblDtZaikoCarNewSub are looked up by CustCarIdKey. The table
        ' name comes only from the literal names passed in this class.
        Dim OleDbCommand As New System.Data.OleDb.OleDbCommand("SELECT * FROM " & InStrTable & " WHERE CustCarIdKey = ?", PubCnDat)
        ' Val turns text that is not a number into 0. For example, "12" gives 12 and "" gives 0,
        ' so a blank key searches for ID 0.
        OleDbCommand.Parameters.AddWithValue("?", CLng(Val(InStrIndex)))
        Dim OleDbDataReader As System.Data.OleDb.OleDbDataReader = OleDbCommand.ExecuteReader()
        ' The returned table may have no rows, so callers must check Rows.Count before reading
        ' Rows(0).
        DtRow.Load(OleDbDataReader)
        OleDbDataReader.Close()
        OleDbCommand.Dispose()
        Return DtRow
    End Function

    Private Function P_Fld(ByVal InRow As System.Data.DataRow, ByVal InStrField As String) As String
        ' A missing column gives "", just like DBNull. This lets one setter read both the
        ' stock-car table and the customer-car table, whatever columns each has.
        If InRow.Table.Columns.Contains(InStrField) = False Then Return ""
        If IsDBNull(InRow(InStrField)) Then Return ""
        Return Trim(CStr(InRow(InStrField)))
    End Function

    Private Function P_FldNum(ByVal InRow As System.Data.DataRow, ByVal InStrField As String) As String
        Dim StrValue As String = P_Fld(InRow, InStrField)
        ' Numeric fields that are NULL or missing come back as "0" instead of "".
        If StrValue = "" Then Return "0"
        Return StrValue
    End Function

    '------------------------------------
    ' 両テーブル共通の車両項目を画面に設定
    '------------------------------------
    Private Sub S_FormSetCarCommon(ByVal InRow As System.Data.DataRow)
        txtCarIdKey.Text = P_Fld(InRow, "CustCarIdKey")
        ' A customer code that is zero, NULL or missing leaves lblCustomerCd and the name labels
        ' as they were before this call.
        If P_FldNum(InRow, "CustomerCd") <> "0" Then
            lblCustomerCd.Text = P_Fld(InRow, "CustomerCd")
            Call S_SetCustomerInfo()
        End If
        txtCarShamei.Text = P_Fld(InRow, "CarName")
        txtCarShashu.Text = P_Fld(InRow, "CarKindNm")
        txtGradeType.Text = P_Fld(InRow, "GradeType")
        txtColor.Text = P_Fld(InRow, "BodyColor")
        txtKatashiki.Text = P_Fld(InRow, "Katashiki")
        txtGendokiKatashiki.Text = P_Fld(InRow, "GendokiKatashiki")
        txtDoor.Text = P_Fld(InRow, "Doors")
        txtKatashikiNo.Text = P_Fld(InRow, "KatashikiNo")
        txtRuibetsuNo.Text = P_Fld(InRow, "RuibetsuNo")
        ' The displacement boxes show the View text columns. The numeric SoHaikiryo columns are
        ' written on save but not read back.
        txtHaikiryo1.Text = P_Fld(InRow, "SoHaikiryoView1")
        CmbHaikiryoUnit1.Text = P_Fld(InRow, "HaikiryoUnit1")
        txtHaikiryo2.Text = P_Fld(InRow, "SoHaikiryoView2")
        CmbHaikiryoUnit2.Text = P_Fld(InRow, "HaikiryoUnit2")
        CmbHensokuki.Text = P_Fld(InRow, "Hensokuki")
        txtSobihin.Text = P_Fld(InRow, "Sobihin")
        CmbJidoshaShubetsu.Text = P_Fld(InRow, "JidoshaShubetsu")
        CmbYouto.Text = P_Fld(InRow, "Youto")
        CmbJikaJigyoKbn.Text = P_Fld(InRow, "JikaJigyoKbn")
        txtSadaiSekisai1.Text = P_Fld(InRow, "SaidaiSekisai1")
        txtSadaiSekisai2.Text = P_Fld(InRow, "SaidaiSekisai2")
        txtsharyoSojuryo1.Text = P_Fld(InRow, "sharyoSojuryo1")
        txtsharyoSojuryo2.Text = P_Fld(InRow, "sharyoSojuryo2")
        txtJoshaTeiin1.Text = P_Fld(InRow, "JoshaTeiin1")
        txtJoshaTeiin2.Text = P_Fld(InRow, "JoshaTeiin2")
        txtSharyoJuryo.Text = P_Fld(InRow, "SharyoJuryo")
        txtJikuJuMaeMae.Text = P_Fld(InRow, "JikuJuMaeMae")
        txtJikuJuMaeAto.Text = P_Fld(InRow, "JikuJuMaeAto")
        txtJikuJuAtoMae.Text = P_Fld(InRow, "JikuJuAtoMae")
        txtJikuJuAtoAto.Text = P_Fld(InRow, "JikuJuAtoAto")
        txtSizeNagasa.Text = P_Fld(InRow, "SizeNagasa")
        txtSizeHaba.Text = P_Fld(InRow, "SizeHaba")
        txtSizeTakasa.Text = P_Fld(InRow, "SizeTakasa")
        CmbNenryoShurui.Text = P_Fld(InRow, "NenryoShurui")
        txtNenshiki_KatashikiEE.Text = P_Fld(InRow, "ShonenNen")
        CmbNenshiki_KatashikiMM.Text = P_Fld(InRow, "ShonenTuki")
        txtDateToroku.Text = P_Fld(InRow, "DateToroku")
        txtShadaiBango.Text = P_Fld(InRow, "ShadaiBango")
        CmbRikuunKyoku.Text = P_Fld(InRow, "RikuunKyoku")
        txtNumber1.Text = P_Fld(InRow, "NumPlateNum1")
        txtNumberKigo.Text = P_Fld(InRow, "NumPlateKigo")
        txtNumber2.Text = P_Fld(InRow, "NumPlateNum2")
        txtShakenYukoKigen.Text = P_Fld(InRow, "DateShaken")
        txtSokoKyori.Text = P_Fld(InRow, "SokoKyori")
        txtOwnerName.Text = P_Fld(InRow, "OwnerName")
        txtOwnerAddress.Text = P_Fld(InRow, "OwnerAddress")
        txtOperaterName.Text = P_Fld(InRow, "OperaterName")
        txtOperaterAddress.Text = P_Fld(InRow, "OperaterAddress")
        txtSiyoHonkyoti.Text = P_Fld(InRow, "SiyoHonkyoti")
        txtNotes.Text = P_Fld(InRow, "Notes")
        ' Secret notes are not shown on this form; they are held in PubStrSecretNotes.
        PubStrSecretNotes = P_Fld(InRow, "SecretNotes")
        ' Only picture slots 1 to 5 with a name are copied. NEW starts as a copy of OLD, and an
        ' empty slot leaves both arrays as they were.
        For IntRec As Integer = 1 To 5
            If P_Fld(InRow, "PictureName" & CStr(IntRec)) <> "" Then
                PubStrPictureNameOLD(IntRec) = P_Fld(InRow, "PictureName" & CStr(IntRec))
                PubStrPictureNameNEW(IntRec) = PubStrPictureNameOLD(IntRec)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The purchase and pricing columns are loaded into the Pub* variables for the purchase detail
    ''' dialog, not into controls on this form. Amounts and codes use P_FldNum, so NULL becomes "0".
    ''' </summary>
    Private Function P_FormSetTblDtZaikoCar(ByVal InStrIndex As String) As Boolean
        P_FormSetTblDtZaikoCar = False
        Dim DtRow As System.Data.DataTable = P_ReadRow("TblDtZaikoCarNew", InStrIndex)
        If DtRow.Rows.Count = 0 Then Exit Function
        Dim InRow As System.Data.DataRow = DtRow.Rows(0)
        Call S_FormSetCarCommon(InRow)
        ' The purchase date is shown in the same box (txtDateNoki) that the customer-car table
        ' fills from DateNosha.
        txtDateNoki.Text = P_Fld(InRow, "DateShiire")
        PubStrOrderNo = P_FldNum(InRow, "OrderNo")
        PubStrCmbShiyoKbn = P_Fld(InRow, "ShiyoKbn")
        PubStrCmbTenkenboUmu = P_Fld(InRow, "TenkenboUmu")
        PubStrCmbShuriRekiUmu = P_Fld(InRow, "ShuriRekiUmu")
        PubStrCmbManualUmu = P_Fld(InRow, "ManualUmu")
        PubStrCmbHoshoDocUmu = P_Fld(InRow, "HoshoDocUmu")
        PubStrTxtSokoKyoriShiire = P_Fld(InRow, "SokoKyoriShiire")
        PubStrCmbShireKbn = P_Fld(InRow, "ShireKbn")
        PubStrHoshoKbn = P_Fld(InRow, "HoshoKbn")
        PubStrHoshoMonths = P_FldNum(InRow, "HoshoMonths")
        PubStrHoshoKyori = P_FldNum(InRow, "HoshoKyori")
        PubStrTxtSalePrice = P_FldNum(InRow, "SalePrice")
        PubStrTxtSalePrice2 = P_FldNum(InRow, "SalePrice2")
        PubStrTxtJidoshaShutokuZei = P_FldNum(InRow, "JidoshaShutokuZei")
        PubStrCmbCarPrice = P_FldNum(InRow, "CarPriceKbn")
        PubStrTxtSeibiHiyo = P_FldNum(InRow, "SeibiHiyo")
        PubStrLblShiresakiCd = P_FldNum(InRow, "ShiresakiCd")
        PubStrLblShiresakiName = P_Fld(InRow, "ShiresakiName")
        PubStrLblShirePrice = P_FldNum(InRow, "ShirePrice")
        PubStrLblShireTax = P_FldNum(InRow, "ShireTax")
        PubStrTxtShireTaxRitsu = P_FldNum(InRow, "ShireTaxRitsu")
        PubStrTxtHontaiShirePrice = P_FldNum(InRow, "HontaiShirePrice")
        PubStrCmbHontaiPriceTaxKbn = P_FldNum(InRow, "HontaiPriceTaxKbn")
        PubStrTxtMichokaJidoshaZei = P_FldNum(InRow, "MichokaJidoshaZei")
        PubStrTxtUnpanHiyo = P_FldNum(InRow, "UnpanHiyo")
        PubStrCmbUnpanHiyoTaxKbn = P_FldNum(InRow, "UnpanHiyoTaxKbn")
        PubStrTxtRakusatsuRyo = P_FldNum(InRow, "RakusatsuRyo")
        PubStrCmbRakusatsuRyoTaxKbn = P_FldNum(InRow, "RakusatsuRyoTaxKbn")
        PubStrTxtHokenRyo = P_FldNum(InRow, "HokenRyo")
        PubStrTxtRecycleDepoMoney = P_FldNum(InRow, "RecycleDepoMoney")
        PubStrCmbConfirmDoc = P_Fld(InRow, "ConfirmDoc")
        PubStrTxtDateEstimate = P_Fld(InRow, "DateEstimate")
        PubStrTxtDateOrder = P_Fld(InRow, "DateOrder")
        PubStrTxtDateSaled = P_Fld(InRow, "DateSaled")
        PubStrCmbStaffCd = P_FldNum(InRow, "StaffCd")
        PubStrCmbStaffName = P_Fld(InRow, "StaffName")
        '他仕入（TblDtZaikoCarNewSub の 10 行）
        Dim DtSub As System.Data.DataTable = P_ReadRow("TblDtZaikoCarNewSub", InStrIndex)
        ' The sub-table columns carry index suffixes 0 to UBound(PubStrTxtTaShireDate), for
        ' example TaShireDate0, and each index fills the same slot in all six arrays. If the sub
        ' row is missing, these arrays keep their earlier contents.
        If DtSub.Rows.Count > 0 Then
            For IntRec As Integer = 0 To UBound(PubStrTxtTaShireDate)
                PubStrTxtTaShireDate(IntRec) = P_Fld(DtSub.Rows(0), "TaShireDate" & CStr(IntRec))
                PubStrLblTaShiresakiCd(IntRec) = P_FldNum(DtSub.Rows(0), "TaShiresakiCd" & CStr(IntRec))
                PubStrLblTaShiresakiName(IntRec) = P_Fld(DtSub.Rows(0), "TaShiresakiName" & CStr(IntRec))
                PubStrCmbTaShireNaiyo(IntRec) = P_Fld(DtSub.Rows(0), "TaShireNaiyo" & CStr(IntRec))
                PubStrTxtTaShireMoney(IntRec) = P_FldNum(DtSub.Rows(0), "TaShireMoney" & CStr(IntRec))
                PubStrCmbTaShireTaxKbn(IntRec) = P_FldNum(DtSub.Rows(0), "TaShireTaxKbn" & CStr(IntRec))
            Next
        End If
        ' This loop must run after S_FormSetCarCommon, because it looks at the picture names that
        ' method fills. Stock-car pictures use the sale-car picture path.
        For IntRec As Integer = 1 To 5
            If PubStrPictureNameOLD(IntRec) <> "" Then
                PubStrPictureDirOLD(IntRec) = ComMjVariable.PubStrDataPathPicOfSaleCar
                PubStrPictureDirNEW(IntRec) = PubStrPictureDirOLD(IntRec)
            End If
        Next
        P_FormSetTblDtZaikoCar = True
    End Function

    Private Function P_FormSetTblMfCustomerCarNew(ByVal InStrIndex As String) As Boolean
        P_FormSetTblMfCustomerCarNew = False
        Dim DtRow As System.Data.DataTable = P_ReadRow("TblMfCustomerCarNew", InStrIndex)
        If DtRow.Rows.Count = 0 Then Exit Function
        Dim InRow As System.Data.DataRow = DtRow.Rows(0)
        Call S_FormSetCarCommon(InRow)
        ' DateNosha goes into the same box (txtDateNoki) that holds the purchase date for stock
        ' cars, and P_UpdateTblMfCustomerCarNew writes this box back to DateNosha.
        txtDateNoki.Text = P_Fld(InRow, "DateNosha")
        ' Customer-car pictures use the user-car picture path instead of the sale-car path.
        For IntRec As Integer = 1 To 5
            If PubStrPictureNameOLD(IntRec) <> "" Then
                PubStrPictureDirOLD(IntRec) = ComMjVariable.PubStrDataPathPicOfUserCar
                PubStrPictureDirNEW(IntRec) = PubStrPictureDirOLD(IntRec)
            End If
        Next
        P_FormSetTblMfCustomerCarNew = True
    End Function

    '------------------------------------
    ' 顧客車両（TblMfCustomerCarNew）の追加(2)・更新(3)・削除(4)
    '   MjComFunc.P_UpdateTblMfCustomerCarNew（4引数、車検日のみ更新）とは別物：
    '   frm_Main からの呼び出しは引数1つ（0:表示中データ / 0以外:移動元ID）
    '------------------------------------
    Private Function P_UpdateTblMfCustomerCarNew(ByVal InIntDeleteIndex As Integer) As Boolean
        Dim StrSql As String
        Dim LngMaxCd As Long
        Dim IntRec As Integer
        Dim OleDbTransaction As System.Data.OleDb.OleDbTransaction
        Dim OleDbCommand As System.Data.OleDb.OleDbCommand
        Dim ArFields() As String
        Dim ArValues() As Object

        P_UpdateTblMfCustomerCarNew = False

        ' Only new (2), change (3) and delete (4) modes write; any other mode returns False
        ' without touching the database.
        If MjMyPrj.PubIntEntryMode <> 2 And MjMyPrj.PubIntEntryMode <> 3 And MjMyPrj.PubIntEntryMode <> 4 Then
            Exit Function
        End If

        If MjMyPrj.PubIntEntryMode = 2 Then
            If ComMjVariable.PubBlnDemo Then
                If P_RecordAddNewDemoLimitCheck("TblMfCustomerCarNew", "", True, False, IntRec) = False Then
                    Exit Function
                End If
            End If
            ' A new key is the current maximum plus one. For example, a maximum of 41 gives 42,
            ' which is put into txtCarIdKey before the INSERT so that the form shows the saved ID.
            LngMaxCd = ComMjOLE.P_GetMaxValue("TblMfCustomerCarNew", "CustCarIdKey", "") + 1
            Me.txtCarIdKey.Text = CStr(LngMaxCd)
        End If

        ' ArFields and ArValues are matched by position: ArValues(i) is bound to ArFields(i). A
        ' column added to one must be added at the same position in the other.
        ArFields = New String() {"CustomerCd", "ShinChuKbn", "DateNosha", "CarName", "CarKindNm", "GradeType", "BodyColor", _
            "Katashiki", "GendokiKatashiki", "Doors", "KatashikiNo", "RuibetsuNo", "SoHaikiryo1", "SoHaikiryoView1", _
            "HaikiryoUnit1", "SoHaikiryo2", "SoHaikiryoView2", "HaikiryoUnit2", "Hensokuki", "Sobihin", _
            "JidoshaShubetsu", "Youto", "JikaJigyoKbn", "SaidaiSekisai1", "SaidaiSekisai2", "sharyoSojuryo1", _
            "sharyoSojuryo2", "JoshaTeiin1", "JoshaTeiin2", "SharyoJuryo", "JikuJuMaeMae", "JikuJuMaeAto", _
            "JikuJuAtoMae", "JikuJuAtoAto", "SizeNagasa", "SizeHaba", "SizeTakasa", "NenryoShurui", "ShonenNen", _
            "ShonenTuki", "DateToroku", "ShadaiBango", "RikuunKyoku", "NumPlateNum1", "NumPlateKigo", "NumPlateNum2", _
            "DateShaken", "SokoKyori", "OwnerName", "OwnerAddress", "OperaterName", "OperaterAddress", _
            "SiyoHonkyoti", "Notes", "UpdateDay", "UpdateUser"}
        ' Each numeric box goes through Val, so a blank box is stored as 0. The displacement box
        ' is written twice, as a number to SoHaikiryo and as text to SoHaikiryoView. With no
        ' selection, CmbShinChuKbn is stored as "-1".
        ArValues = New Object() {CLng(Val(lblCustomerCd.Text & "")), CStr(CmbShinChuKbn.SelectedIndex), _
            P_ConvertDateType(txtDateNoki.Text), txtCarShamei.Text, txtCarShashu.Text, txtGradeType.Text, txtColor.Text, _
            txtKatashiki.Text, txtGendokiKatashiki.Text, CInt(Val(P_ConverNumricTypeDelComma(txtDoor.Text))), _
            txtKatashikiNo.Text, txtRuibetsuNo.Text, Val(P_ConverNumricTypeDelComma(txtHaikiryo1.Text)), txtHaikiryo1.Text, _
            CmbHaikiryoUnit1.Text, Val(P_ConverNumricTypeDelComma(txtHaikiryo2.Text)), txtHaikiryo2.Text, _
            CmbHaikiryoUnit2.Text, CmbHensokuki.Text, txtSobihin.Text, _
            CmbJidoshaShubetsu.Text, CmbYouto.Text, CmbJikaJigyoKbn.Text, _
            CLng(Val(P_ConverNumricTypeDelComma(txtSadaiSekisai1.Text))), CLng(Val(P_ConverNumricTypeDelComma(txtSadaiSekisai2.Text))), _
            CLng(Val(P_ConverNumricTypeDelComma(txtsharyoSojuryo1.Text))), CLng(Val(P_ConverNumricTypeDelComma(txtsharyoSojuryo2.Text))), _
            CLng(Val(P_ConverNumricTypeDelComma(txtJoshaTeiin1.Text))), CLng(Val(P_ConverNumricTypeDelComma(txtJoshaTeiin2.Text))), _
            CLng(Val(P_ConverNumricTypeDelComma(txtSharyoJuryo.Text))), CLng(Val(P_ConverNumricTypeDelComma(txtJikuJuMaeMae.Text))), _
            CLng(Val(P_ConverNumricTypeDelComma(txtJikuJuMaeAto.Text))), CLng(Val(P_ConverNumricTypeDelComma(txtJikuJuAtoMae.Text))), _
            CLng(Val(P_ConverNumricTypeDelComma(txtJikuJuAtoAto.Text))), CLng(Val(P_ConverNumricTypeDelComma(txtSizeNagasa.Text))), _
            CLng(Val(P_ConverNumricTypeDelComma(txtSizeHaba.Text))), CLng(Val(P_ConverNumricTypeDelComma(txtSizeTakasa.Text))), _
            CmbNenryoShurui.Text, txtNenshiki_KatashikiEE.Text, CmbNenshiki_KatashikiMM.Text, _
            P_ConvertDateType(txtDateToroku.Text), txtShadaiBango.Text, CmbRikuunKyoku.Text, txtNumber1.Text, _
            txtNumberKigo.Text, txtNumber2.Text, P_ConvertDateType(txtShakenYukoKigen.Text), _
            P_ConverNumricTypeDelComma(txtSokoKyori.Text), txtOwnerName.Text, txtOwnerAddress.Text, txtOperaterName.Text, _
            txtOperaterAddress.Text, txtSiyoHonkyoti.Text, txtNotes.Text, P_GetDayOfNow(1), Trim(ComMjVariable.PubStrUserId & "")}

        OleDbCommand = New System.Data.OleDb.OleDbCommand()
        Select Case MjMyPrj.PubIntEntryMode
            Case 2
                ' OleDb parameters are positional, and the "?" names are ignored. For three
                ' fields, New String("x"c, 3).Replace("x", ", ?") gives ", ?, ?, ?". The statement
                ' then ends with "VALUES (?, ?, ?, ?, ?, ?, '0')", and the values are added in the
                ' same order: key, fields, CreateDay, CreateUser.
                StrSql = "INSERT INTO TblMfCustomerCarNew (CustCarIdKey, " & String.Join(", ", ArFields) & _
                    ", CreateDay, CreateUser, DeleteFlg) VALUES (?" & New String("x"c, ArFields.Length).Replace("x", ", ?") & ", ?, ?, '0')"
                ' txtCarIdKey must hold a number here. In new mode it was set just above; in
                ' change mode F2 required a loaded key.
                OleDbCommand.Parameters.AddWithValue("?", CLng(txtCarIdKey.Text))
                For IntRec = 0 To ArFields.Length - 1
                    OleDbCommand.Parameters.AddWithValue("?", ArValues(IntRec))
                Next
                OleDbCommand.Parameters.AddWithValue("?", P_GetDayOfNow(1))
                OleDbCommand.Parameters.AddWithValue("?", Trim(ComMjVariable.PubStrUserId & ""))
            Case 3
                ' Joining {"A","B"} with "=?, " and appending "=?" gives "A=?, B=?". The key
                ' parameter has to be added last, to match the WHERE placeholder.
                StrSql = "UPDATE TblMfCustomerCarNew SET " & String.Join("=?, ", ArFields) & "=? WHERE CustCarIdKey = ?"
                For IntRec = 0 To ArFields.Length - 1
                    OleDbCommand.Parameters.AddWithValue("?", ArValues(IntRec))
                Next
                OleDbCommand.Parameters.AddWithValue("?", CLng(txtCarIdKey.Text))
            Case Else
                ' Delete is logical: the row stays in the table with DeleteFlg set to '1' and new
                ' update stamps. A nonzero argument deletes that ID instead of the one on screen.
                StrSql = "UPDATE TblMfCustomerCarNew SET DeleteFlg='1', UpdateDay=?, UpdateUser=? WHERE CustCarIdKey = ?"
                OleDbCommand.Parameters.AddWithValue("?", P_GetDayOfNow(1))
                OleDbCommand.Parameters.AddWithValue("?", Trim(ComMjVariable.PubStrUserId & ""))
                If InIntDeleteIndex = 0 Then
                    OleDbCommand.Parameters.AddWithValue("?", CLng(txtCarIdKey.Text))
                Else
                    OleDbCommand.Parameters.AddWithValue("?", CLng(InIntDeleteIndex))
                End If
        End Select

        ' The single statement runs in its own transaction. On an exception it is rolled back, the
        ' message shows the SQL, and the method returns False, which makes F9 return to change
        ' mode.
        OleDbTransaction = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
        Try
            OleDbCommand.CommandText = StrSql
            OleDbCommand.Connection = PubCnDat
            OleDbCommand.Transaction = OleDbTransaction
            OleDbCommand.ExecuteNonQuery()
            OleDbCommand.Dispose()
            OleDbTransaction.Commit()
        Catch OleExcept As Exception
            OleDbCommand.Dispose()
            OleDbTransaction.Rollback()
            Call S_MsgBox(OleExcept.Message.ToString() & vbCrLf & "P_Update Error" & vbCrLf & StrSql, "S", 1)
            Exit Function
        Finally
            OleDbTransaction.Dispose()
        End Try

        ' These lookup-table updates run only after a save, not after a delete. They run after the
        ' commit, outside the transaction.
        If MjMyPrj.PubIntEntryMode <> 4 Then
            '模型車名更新・カラー・陸運局・変速機
            Call S_UpdateSubKatashikiRuibetsuData()
            ' Appending a space before trimming turns Nothing into "", so empty color, office and
            ' transmission values are not added to the lookup tables.
            If Trim(txtColor.Text & Space(1)) <> "" Then
                Call S_UpdateTblMfCarEtc("3200", "0", 0, Trim(txtColor.Text & Space(1)))
            End If
            If Trim(CmbRikuunKyoku.Text & Space(1)) <> "" Then
                Call S_UpdateTblMfCarEtc("8", "0", 0, Trim(CmbRikuunKyoku.Text & Space(1)))
            End If
            If Trim(CmbHensokuki.Text & Space(1)) <> "" Then
                Call S_UpdateTblMfCarEtc("2", "0", 0, Trim(CmbHensokuki.Text & Space(1)))
            End If
        End If

        ' True is returned once the main statement has committed.
        P_UpdateTblMfCustomerCarNew = True
    End Function

End Class
