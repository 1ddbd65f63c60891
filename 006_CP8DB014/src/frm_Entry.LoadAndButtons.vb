' Drives the entry form for used-goods ledger records (古物台帳データ作成). On load it sets up the twelve
' function-key buttons, a fixed tab order and either new-entry or view mode. ObjIntJobMode holds
' the form's state across handlers: 0 idle or closing, 1 view, 2 new, 3 change. Every function-key
' press, whether typed or clicked, goes through CmdFkey_Click. Most keys hand off to the matching
' on-form button in BtnOwner_Click. That handler opens a lookup dialog and exchanges values with
' it through shared ComMjVariable fields: a field is set to a sentinel before ShowDialog and
' checked for a new value afterwards.
Option Strict Off
Option Explicit On
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Class frm_Entry
    Inherits System.Windows.Forms.Form

	#Region "フォームメソッド"

    ''' <summary>
    ''' Catches F10 before the focused control sees it and runs the update routine directly;
    ''' returning True marks the key as handled, so it gets no further default processing. Every
    ''' other key goes to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Setup runs in a fixed order: buttons and captions, tab order, combo lists, a form clear,
    ''' then the mode choice, and finally the IME helpers. The mode depends on whether the caller
    ''' left a record key in ComMjVariable.PubStrSelectIndex1.
    ''' </summary>
    Private Sub frm_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        KeyPreview = True   'これがないとファンクションキーイベントが定義できない  

        ' ■F1～F12の初期化 
        Dim objCmdFkey() As System.Windows.Forms.Button = {CmdFkey1, CmdFkey2, CmdFkey3, _
            CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        ' All twelve captions are blanked first, and only the keys this form uses get a caption
        ' below. A blank caption makes CmdFkey_Click ignore that button, so F1, F4 and any
        ' unassigned key do nothing.
        For intCnt As Short = 0 To objCmdFkey.Length - 1
            objCmdFkey(intCnt).Text = ""
            objCmdFkey(intCnt).TabStop = False
        Next

        'ファンクションキーのタイトル設定
        OjbStrOldControlName = ""

        ' strFrmTitla keeps this base title. Later mode switches rebuild Text as strFrmTitla plus
        ' a suffix, so the mode labels never pile up on each other.
        Text = P_GetVersion(0) & " " & "古物台帳データ作成" & " "
        strFrmTitla = Text
        lblTitle.Text = "古物台帳データ作成"
        CmdFkey2.Text = "F2:変更"
        CmdFkey3.Text = "F3:車台No"
        ' Each tooltip goes on both the function-key button and the on-form button, because both
        ' reach the same code in BtnOwner_Click.
        ToolTip1.SetToolTip(CmdFkey3, "F3:車台No:型式から車台番号の頭文字列を取得し車台番号にせっていします。" & vbCrLf & _
                            "※車台番号が空値の場合に利用できます。")
        ToolTip1.SetToolTip(BtnF3, "F3:車台No:型式から車台番号の頭文字列を取得し車台番号にせっていします。" & vbCrLf & _
                            "※車台番号が空値の場合に利用できます。")

        CmdFkey5.Text = "F5:客車"
        ToolTip1.SetToolTip(CmdFkey5, "F5:受入車両を顧客車両情報から設定します。")
        ToolTip1.SetToolTip(BtnF5, "F5:受入車両を顧客車両情報から設定します。")

        CmdFkey6.Text = "F6:仕車"
        ToolTip1.SetToolTip(CmdFkey6, "F6:受入車両を仕入車両情報から設定します。")
        ToolTip1.SetToolTip(BtnF6, "F6:受入車両を仕入車両情報から設定します。")
        CmdFkey7.Text = "F7:下取"
        ToolTip1.SetToolTip(CmdFkey7, "F7:受入車両を車販データの下取車両情報から設定します。")
        ToolTip1.SetToolTip(BtnF7, "F7:受入車両を車販データの下取車両情報から設定します。")
        ' F8 and F9 get tooltips only on the function-key buttons. Their on-form buttons come in
        ' receiving and paying-out pairs, and the key picks one by the selected tab.
        CmdFkey8.Text = "F8:顧客"

        ToolTip1.SetToolTip(CmdFkey8, "F8:顧客マスタの情報から受入相手または払出相手を設定します。")
        CmdFkey9.Text = "F9:郵便"
        ToolTip1.SetToolTip(CmdFkey9, "F9:郵便番号辞書の情報から受入相手または払出相手の住所を設定します。")

        CmdFkey10.Text = "F10:更新"

        CmdFkey11.Text = "F11:中止"

        CmdFkey12.Text = "F12:戻る"

        ObjIntJobMode = 0

        ' intNUM is a running counter, so each control takes the next index after the one above
        ' it: txtBoughtDate gets 0, CmbBoughtKbn 1, txtBoughtPrice 2. Inserting a line shifts
        ' every index after it.
        Dim intNUM As Integer = 0

        '''明細行 1 TABINDEX値設定
        '車両情報入力項目()
        txtBoughtDate.TabIndex = intNUM: intNUM = intNUM + 1                        '入力TABIndex 1
        CmbBoughtKbn.TabIndex = intNUM: intNUM = intNUM + 1                    '入力TABIndex 2
        txtBoughtPrice.TabIndex = intNUM: intNUM = intNUM + 1                '入力TABIndex 3
        txtSuryo.TabIndex = intNUM: intNUM = intNUM + 1                               '入力TABIndex 4

        txtCarShameiBoughtName1.TabIndex = intNUM: intNUM = intNUM + 1
        txtCarShashuBoughtName2.TabIndex = intNUM: intNUM = intNUM + 1
        txtKatashikiBoughtName4.TabIndex = intNUM: intNUM = intNUM + 1
        txtShadaiBangoBoushtNotes1.TabIndex = intNUM: intNUM = intNUM + 1

        txtGradeTypeBoughtName3.TabIndex = intNUM: intNUM = intNUM + 1

        txtColorBoushtNotes2.TabIndex = intNUM: intNUM = intNUM + 1
        txtSokoKyoriBoushtNotes5.TabIndex = intNUM: intNUM = intNUM + 1

        CmbGengoBoushtNotes3.TabIndex = intNUM: intNUM = intNUM + 1
        txtNenshiki_KatashikiEEBoushtNotes4.TabIndex = intNUM: intNUM = intNUM + 1
        CmbRikuunKyokuBoushtNotes6.TabIndex = intNUM: intNUM = intNUM + 1
        txtNumber1BoushtNotes8.TabIndex = intNUM: intNUM = intNUM + 1
        txtNumberKigoBoushtNotes7.TabIndex = intNUM: intNUM = intNUM + 1
        txtNumber2BoushtNotes9.TabIndex = intNUM: intNUM = intNUM + 1
        txtSobihinBoushtNotes10.TabIndex = intNUM: intNUM = intNUM + 1
        txtKizuBoushtNotes11.TabIndex = intNUM: intNUM = intNUM + 1
        txtNotesBoushtNotes12.TabIndex = intNUM: intNUM = intNUM + 1

        ' TabControl1 and Panel02UkeAite are numbered among the top-level vehicle fields. The
        ' customer fields below carry on the same count.
        TabControl1.TabIndex = intNUM: intNUM = intNUM + 1
        Panel02UkeAite.TabIndex = intNUM: intNUM = intNUM + 1


        ''見積もり（顧客）都合上ここに定義
        ''↓↓  Boughtタブの顧客情報欄（左)
        CmbBoughtKbnCustomer.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtCutomerName.TabIndex = intNUM: intNUM = intNUM + 1
        CmbSaledKbnCustomer.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtCustomerKana.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtCustomerGroupName.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtCustomerStaffName.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtAge.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtKindOfWork.TabIndex = intNUM: intNUM = intNUM + 1

        txtBoughtPostNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtChoikiName.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtBanchi.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtBuillName.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtRoomNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtTelNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtTel_InSideNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtTel_FaxNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtBoughtTel_CellNo.TabIndex = intNUM: intNUM = intNUM + 1
        CmbKakuninMethod1.TabIndex = intNUM: intNUM = intNUM + 1
        txtKakuninMethod2.TabIndex = intNUM: intNUM = intNUM + 1

        ''↓↓  Saledタブの顧客情報欄（右)
        CmbSaledKbnCustomer.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledCutomerName.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledCustomerKana.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledCustomerGroupName.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledCustomerStaffName.TabIndex = intNUM: intNUM = intNUM + 1

        txtSaledPostNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledChoikiName.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledBanchi.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledBuillName.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledRoomNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledTelNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledTel_InSideNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledTel_FaxNo.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledTel_CellNo.TabIndex = intNUM: intNUM = intNUM + 1

        txtSaledDate.TabIndex = intNUM: intNUM = intNUM + 1
        CmbSaledKbn.TabIndex = intNUM: intNUM = intNUM + 1
        txtSaledPrice.TabIndex = intNUM: intNUM = intNUM + 1
        ' ChkFlg1 takes the last index, so the counter is not advanced after it.
        ChkFlg1.TabIndex = intNUM

        '''''モード別処理
        '-------------------------------------------------------
        '   １：参照時処理
        '   ２：新規作成時処理
        '---------------------------------------------------------
        ' 明細コンボボックスの内容を作成
        S_SettingComboList()

        S_FormClear(True)

        ' An empty key means the caller asked for a new record: mode 2, editable, focus on the
        ' first field. Any other value is kept in txtIdKey as the key of the record to display.
        If ComMjVariable.PubStrSelectIndex1 = "" Then
            ObjIntJobMode = 2
            Text = Text & " (新規作成モード)"
            S_FormReadOnly(False)
            S_SetFormAfterKokyakuKbn(0)
            S_SetFormAfterKokyakuKbn(1)

            '初期フォーカス
            txtBoughtDate.Focus()
            ''''''新規モード
        Else
            ObjIntJobMode = 1
            txtIdKey.Text = ComMjVariable.PubStrSelectIndex1

            ' If the record cannot be shown, a message appears and the form closes from inside
            ' Load. The suffix and read-only view mode are set only after a successful load.
            If Not P_FormSet() Then
                S_MsgBox("データ表示に失敗しました。前画面に戻ります。", "S", 1)
                Me.Close()
            Else
                Text = Text & " (照会モード)"
                lblInfo.Text = "データを変更するには[F2:変更]をクリックして下さい。"
                lblInfo.ForeColor = System.Drawing.Color.Blue
                ''''''照会モード
                S_FormReadOnly(True)
            End If

        End If

        ' IMEの初期化
        clsTextBox1FuriB = New ClsComMjIMEcontrol.Furigana(txtBoughtCutomerName)
        ' Both Furigana helpers are created last, after the mode is decided. Their Converted
        ' events reach the two handlers below through Handles.
        clsTextBox1FuriS = New ClsComMjIMEcontrol.Furigana(txtSaledCutomerName)
    End Sub

    ''' <summary>
    ''' Builds the kana reading of the receiving-side customer name from IME conversions. Nothing
    ''' happens while the name box is read-only or disabled, so view mode never changes the kana.
    ''' Each accepted reading is widened and appended with a full-width space, so several
    ''' conversions build up. For example, a reading of ｱｲｳ adds アイウ followed by a full-width space.
    ''' </summary>
    Private Sub clsFurigana_ConvertedBought(ByVal sender As Object, ByVal e As ClsComMjIMEcontrol.ConvertedEventArgs) Handles clsTextBox1FuriB.Converted
        '' 顧客名賞
        With txtBoughtCutomerName

            If .ReadOnly = True Or .Enabled = False Then Exit Sub

            If sender.Equals(txtBoughtCutomerName) Then
                If IsNarrow(e.FuriganaString) = True Then
                    txtBoughtCustomerKana.Text &= StrConv(e.FuriganaString & "　", vbWide)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same as the receiving-side handler, but it reads txtSaledCutomerName and appends to
    ''' txtSaledCustomerKana.
    ''' </summary>
    Private Sub clsFurigana_ConvertedSaled(ByVal sender As Object, ByVal e As ClsComMjIMEcontrol.ConvertedEventArgs) Handles clsTextBox1FuriS.Converted
        With txtSaledCutomerName
            If .ReadOnly = True Or .Enabled = False Then Exit Sub

            If sender.Equals(txtSaledCutomerName) Then
                If IsNarrow(e.FuriganaString) = True Then
                    txtSaledCustomerKana.Text &= StrConv(e.FuriganaString & "　", vbWide)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when every character's Asc code is in 0–255, that is, a single-byte
    ''' character in the system code page. The first code outside that range, as with a multi-byte
    ''' character, stops the loop and returns False. An empty string skips the loop and returns
    ''' True.
    ''' </summary>
    Private Function IsNarrow(ByVal s As String) As Boolean
        Dim f As Boolean = True
        Dim i As Integer

        For i = 1 To Len(s)
            Dim a As Integer = Asc(Mid(s, i, 1))

            If a < 0 Or 255 < a Then
                f = False
                Exit For
            End If
        Next

        Return f


    End Function

    ''' <summary>
    ''' Keeps the form at or above IntMinWidth and IntMinHeigt, stretches Panel1 to the form width
    ''' minus 14, and lays the twelve buttons out in one row of equal widths.
    ''' </summary>
    Private Sub frm_Entry_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' パネル幅の設定
        If Me.Width < IntMinWidth Then Me.Width = IntMinWidth
        If Me.Height < IntMinHeigt Then Me.Height = IntMinHeigt

        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14

        Dim intLoopCount As Integer     ' LOOP文制御用
        Dim intWidth As Integer         ' F1-12の幅

        Dim objCmdFkey() As System.Windows.Forms.Button = {CmdFkey1, CmdFkey2, CmdFkey3, _
                    CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        ' 初期設定
        ' 横幅設定: (パネル幅 - 65) / 12

        ' 横幅の計算
        intWidth = CInt(VB.Int((Panel1.Width - 65) / 12))

        ' Button width is Int((Panel1.Width - 65) / 12). With a form 1000 wide, Panel1 is 986 and
        ' the width is Int(921 / 12) = 76. The 65 covers the 5-pixel left margin, the eleven
        ' 5-pixel gaps and 5 to spare: 5 + 12*76 + 55 = 972, which fits in 986.
        objCmdFkey(0).Left = 5
        objCmdFkey(0).Top = 5
        objCmdFkey(0).Width = intWidth
        objCmdFkey(0).Height = 20
        objCmdFkey(0).TabStop = False

        ' The loop stops one short of the end because each pass places button i+1 from button i.
        ' Only the first button is set explicitly.
        For intLoopCount = 0 To objCmdFkey.Length - 2
            objCmdFkey(intLoopCount + 1).Left = objCmdFkey(intLoopCount).Left + objCmdFkey(intLoopCount).Width + 5
            objCmdFkey(intLoopCount + 1).Top = objCmdFkey(intLoopCount).Top
            objCmdFkey(intLoopCount + 1).Width = objCmdFkey(intLoopCount).Width
            objCmdFkey(intLoopCount + 1).Height = objCmdFkey(intLoopCount).Height
        Next

    End Sub
	#End Region
	#Region "コントロールメソッド"
	
    ''' <summary>
    ''' One handler for all twelve function-key buttons, chosen by control name. ProcessCmdKey calls
    ''' the update routine directly for a typed F10, so only a clicked CmdFkey10 reaches that
    ''' routine through here.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click

        Dim strMsg As String
        Dim strMode As String
        lblInfo.Text = ""


        ' A button with a blank caption, or one that is disabled or hidden, does nothing.
        ' Appending a space before Trim makes a Nothing caption compare as empty. If that button
        ' is CmdFkey10, an Escape keystroke is sent instead, and any error from SendKeys is
        ' ignored.
        If VB.Trim(CType(sender, System.Windows.Forms.Button).Text & Space(1)) = "" Or CType(sender, System.Windows.Forms.Button).Enabled = False Or CType(sender, System.Windows.Forms.Button).Visible = False Then
            If CType(sender, System.Windows.Forms.Button).Name = CmdFkey10.Name Then '初期値はVB.KeyCodes.vbKeyF10
                On Error Resume Next
                System.Windows.Forms.SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        Select Case CType(sender, System.Windows.Forms.Button).Name

            Case CmdFkey1.Name

            ' F2 switches view mode (1) to change mode (3), but only when
            ' frm_Main.ObjBlnMenteAccount allows it. It does nothing in any other mode.
            Case CmdFkey2.Name
                '照会モードでのみ有効
                If ObjIntJobMode <> 1 Then Exit Sub
                If My.Forms.frm_Main.ObjBlnMenteAccount = False Then
                    S_MsgBox("操作権限がありません。", "S", 1)
                    Exit Sub
                End If

                ObjIntJobMode = 3
                Me.Text = strFrmTitla & " 変更 モード"

                S_FormReadOnly(False)
                S_SetFormAfterKokyakuKbn(0)

                S_SetFormAfterKokyakuKbn(1)

            ' F3 does two jobs. In new or change mode it runs the chassis-number helper through
            ' BtnF3. In any other mode it checks ObjBlnMenteAccount, clears the form and starts a
            ' new record in mode 2.
            Case CmdFkey3.Name
                '型式から車台番号の先頭数桁を取得し車台番号に設定します。
                '新規追加モード、変更モードで有効
                If ObjIntJobMode = 2 Or ObjIntJobMode = 3 Then

                    If BtnF3.Enabled = True Then
                        Call BtnOwner_Click(BtnF3, e)
                    End If
                Else

                    If My.Forms.frm_Main.ObjBlnMenteAccount = False Then
                        S_MsgBox("操作権限がありません。", "S", 1)
                        Exit Sub
                    End If

                    ObjIntJobMode = 2
                    Me.Text = strFrmTitla & " 追加 モード"
                    S_FormClear(True)
                    S_FormReadOnly(False)
                    S_SetFormAfterKokyakuKbn(0)

                    S_SetFormAfterKokyakuKbn(1)
                End If

            ' F5, F6 and F7 rely only on the Enabled state of the matching on-form button; this
            ' handler makes no mode check of its own.
            Case CmdFkey5.Name
                '顧客保有車両から引用します。
                '新規追加モード、変更モードで有効                
                If BtnF5.Enabled = True Then
                    Call BtnOwner_Click(BtnF5, e)
                End If

            Case CmdFkey6.Name
                '仕入車両から引用します。
                '新規追加モード、変更モードで有効               
                If BtnF6.Enabled = True Then
                    Call BtnOwner_Click(BtnF6, e)
                End If


            Case CmdFkey7.Name
                '車販データの下取り車両情報から引用します。
                '新規追加モード、変更モードで有効                
                If BtnF7.Enabled = True Then
                    Call BtnOwner_Click(BtnF7, e)
                End If

            ' Tab 0 sends F8 to the receiving-side button BtnF8uke; any other tab sends it to
            ' BtnF8Haraide. F9 below makes the same choice for the postal lookup.
            Case CmdFkey8.Name
                '顧客マスタから引用します。
                '新規追加モード、変更モードで有効              
                If TabControl1.SelectedIndex = 0 Then
                    If BtnF8uke.Enabled = True Then
                        Call BtnOwner_Click(BtnF8uke, e)
                    End If
                Else
                    If BtnF8Haraide.Enabled = True Then
                        Call BtnOwner_Click(BtnF8Haraide, e)
                    End If


                End If

            Case CmdFkey9.Name
                '郵便マスタから引用します。
                '新規追加モード、変更モードで有効
                If TabControl1.SelectedIndex = 0 Then
                    If BtnF9PostNoUke.Enabled = True Then
                        Call BtnOwner_Click(BtnF9PostNoUke, e)
                    End If
                Else
                    If BtnF9PostNoHaraide.Enabled = True Then
                        Call BtnOwner_Click(BtnF9PostNoHaraide, e)
                    End If

                End If

            Case CmdFkey10.Name
                '登録更新依頼
                If CmdFkey10.Enabled = True Then
                    Call S_CmdF10KeyRun()
                End If
            ' F11 cancels only in new (2) or change (3) mode, and only after the user confirms.
            ' Cancelling a new record clears the form. Cancelling a change reloads the record with
            ' P_FormSet and returns to view mode, but it stops early if the reload fails. In both
            ' cases the form ends with a message and a Close.
            Case CmdFkey11.Name
                '中止
                Select Case ObjIntJobMode
                    Case 2
                        strMode = "新規追加"
                    Case 3
                        strMode = "更新"
                    Case Else
                        Exit Sub
                End Select

                strMsg = strMode & " を中止しますか？"

                If Not P_MsgYorN(strMsg, 1, 1) Then
                    Exit Sub
                End If

                If ObjIntJobMode = 2 Then

                    S_FormClear(True)

                    ObjIntJobMode = 0
                    Me.Close()


                Else

                    If Not P_FormSet() Then
                        S_MsgBox("データ表示エラー", "S", 1)
                        Exit Sub
                    End If

                    ObjIntJobMode = 1
                    Me.Text = strFrmTitla & " 照会 モード"


                End If

                S_FormReadOnly(True)
                lblInfo.Text = "中止 しました。"
                lblInfo.ForeColor = System.Drawing.Color.Blue
                S_MsgBox("中止 しました。", "I", 1)
                Me.Close()

            ' F12 resets the mode to 0 and closes without asking, whatever the current mode.
            Case CmdFkey12.Name

                ObjIntJobMode = 0

                Me.Text = strFrmTitla & ""
                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' Carries out the on-form buttons, and the function keys that delegate here. The lookup
    ''' branches share ComMjVariable fields with their dialogs: they set a field to a sentinel, show
    ''' the dialog modally, and use the result only if the field has changed.
    ''' </summary>
    Private Sub BtnOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF3.Click, BtnF8Haraide.Click, BtnF9PostNoHaraide.Click, BtnF6.Click, BtnF5.Click, BtnF7.Click, BtnF8uke.Click, BtnF9PostNoUke.Click

        Select Case CType(sender, System.Windows.Forms.Button).Name

            Case BtnF3.Name
                '新規追加モード、変更モードでのみ有効  F3:車台番号
                If BtnF3.Enabled = False Then Exit Sub

                ' The chassis helper runs only while the chassis field is blank, so typed data is
                ' never overwritten. The prefix comes from the model field, and the caret is
                ' placed after it so the user can type the rest.
                If VB.Trim(Me.txtShadaiBangoBoushtNotes1.Text & Space(1)) <> "" Then
                    S_MsgBox("車台番号欄にデータがある場合は使用できません。", "S", 1)
                    Exit Sub
                End If

                txtShadaiBangoBoushtNotes1.Text = P_GetShadaiNoHeadFrmKatashiki(Me.txtKatashikiBoughtName4.Text)
                Me.txtShadaiBangoBoushtNotes1.Focus()
                'テキストボックス内文字列の選択
                txtShadaiBangoBoushtNotes1.Select(txtShadaiBangoBoushtNotes1.Text.Length, 0)

            ' PubStrSelectIndex1 is the same shared field Load read the record key from; by now
            ' that key is already held in txtIdKey. The value "0" stands for no selection, so the
            ' vehicle is copied in only if the dialog left a different value.
            Case BtnF5.Name
                '新規追加モード、変更モードで有効
                '顧客保有車両から引用します。
                ComMjVariable.PubStrSelectIndex1 = "0"
                ComMjVariable.PubStrSelectIndex2 = ""

                My.Forms.ComFrmMfCustomerCarLine.ShowDialog()

                If ComMjVariable.PubStrSelectIndex1 <> "0" Then
                    Call P_FormSetTblMfCustomerCarNew(0, ComMjVariable.PubStrSelectIndex1, "")                    '' チェック処理 0:OK 
                End If

            Case BtnF6.Name
                '新規追加モード、変更モードで有効
                '仕入車両から引用します。
                ComMjVariable.PubStrSelectIndex1 = "0"

                ' Besides the "0" sentinel, PubStrArg0 is set to "3" before the stock-vehicle
                ' dialog opens.
                ComMjVariable.PubStrArg0 = "3" '' ステータスは３で仕掛りを表示

                My.Forms.ComFrmDtZaikoCarLine.ShowDialog()
                If ComMjVariable.PubStrSelectIndex1 <> "0" Then
                    Call P_FormSetTblDtZaikoCar(ComMjVariable.PubStrSelectIndex1)                    '' チェック処理 0:OK 
                End If

            ' Here the sentinel is an empty string rather than "0", so the result is used only
            ' when it is neither "" nor "0". PubIntCtrl002 is set to 21 for this dialog.
            Case BtnF7.Name
                '新規追加モード、変更モードで有効
                '車販データの下取り車両情報から引用します。

                ComMjVariable.PubStrSelectIndex1 = ""
                ComMjVariable.PubIntCtrl002 = 21        '' 下取り車両絞込み

                My.Forms.ComFrmDtShahanLine.ShowDialog()

                If ComMjVariable.PubStrSelectIndex1 <> "0" And ComMjVariable.PubStrSelectIndex1 <> "" Then
                    Call P_FormSetTblDtShitadori(ComMjVariable.PubStrSelectIndex1)                    'ﾁｪｯｸ処理 0:OK 
                End If

            ' One branch serves both customer buttons. PubIntCtrl002 is 1 for the receiving side
            ' and 120 for the paying-out side. On the paying-out side, PubStrCtrl010 is filled
            ' from P_GetTransDtShahanFrmShireSharyoKey only when txtShireSharyoKey is numeric and
            ' not "0". The chosen customer comes back in PubStrSelectIndex2 and is applied as side
            ' 1 or side 2.
            Case BtnF8uke.Name, BtnF8Haraide.Name
                ' F8:顧客

                If CType(sender, System.Windows.Forms.Button).Name = BtnF8uke.Name Then
                    ComMjVariable.PubIntCtrl002 = 1
                    ComMjVariable.PubStrCtrl010 = ""
                Else
                    ComMjVariable.PubStrCtrl010 = ""

                    ComMjVariable.PubIntCtrl002 = 120
                    If VB.Trim(txtShireSharyoKey.Text & "") <> "0" And IsNumeric(VB.Trim(txtShireSharyoKey.Text & "")) Then
                        ComMjVariable.PubStrCtrl010 = P_GetTransDtShahanFrmShireSharyoKey(VB.Trim(txtShireSharyoKey.Text & ""))
                    End If
                End If

                ComMjVariable.PubStrCustomerEntryAreaKbn = "1000"
                ComMjVariable.PubStrSelectIndex2 = ""

                My.Forms.ComFrmMfCustomerLine.ShowDialog()

                If ComMjVariable.PubStrSelectIndex2 <> "" Then
                    If CType(sender, System.Windows.Forms.Button).Name = BtnF8uke.Name Then
                        S_SetCustomerInfo(ComMjVariable.PubStrSelectIndex2, 1)
                    Else
                        S_SetCustomerInfo(ComMjVariable.PubStrSelectIndex2, 2)
                    End If

                End If


            ' PubStrPostNo is cleared first, so a non-empty value after the dialog means a postal
            ' code was chosen. PubStrArg0 receives the number 1, which Option Strict Off turns
            ' into a string. The code, prefecture, city, city code and district are copied into
            ' the side that was clicked, and focus moves to that side's Banchi field.
            Case BtnF9PostNoUke.Name, BtnF9PostNoHaraide.Name
                '郵便番号
                ComMjVariable.PubStrPostNo = ""
                ComMjVariable.PubStrArg0 = 1         '' 1 画面コントロール
                My.Forms.ComFrmPostLine.ShowDialog()

                If ComMjVariable.PubStrPostNo <> "" Then

                    Select Case CType(sender, System.Windows.Forms.Button).Name
                        Case BtnF9PostNoUke.Name
                            txtBoughtPostNo.Text = ComMjVariable.PubStrPostNo
                            txtBoughtPrefName.Text = ComMjVariable.PubStrResultPrefNm
                            txtBoughtCityName.Text = ComMjVariable.PubStrResultCityNm
                            txtBoughtCityCd.Text = ComMjVariable.PubStrCITY_CD
                            txtBoughtChoikiName.Text = ComMjVariable.PubStrResultChoiki
                            txtBoughtBanchi.Focus()
                        Case BtnF9PostNoHaraide.Name
                            txtSaledPostNo.Text = ComMjVariable.PubStrPostNo
                            txtSaledPrefName.Text = ComMjVariable.PubStrResultPrefNm
                            txtSaledCityName.Text = ComMjVariable.PubStrResultCityNm
                            txtSaledCityCd.Text = ComMjVariable.PubStrCITY_CD
                            txtSaledChoikiName.Text = ComMjVariable.PubStrResultChoiki
                            txtSaledBanchi.Focus()
                    End Select

                End If

        End Select
    End Sub
#End Region

End Class
