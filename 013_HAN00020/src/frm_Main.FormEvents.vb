Imports System.Data.OleDb
Imports System.Math

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "frm_Loadイベント"
    ''' <summary>
    ''' Runs once as the form opens. It reads and checks the command line, picks the target table
    ''' and picture folder, opens the database, copies the temporary file, and then sets up the
    ''' keys, tooltips, control arrays, tab order, title and combo boxes. It ends with a cleared,
    ''' read-only screen. Each failure shows a message, closes the form and exits, so none of the
    ''' later setup runs on a form that is closing.
    ''' </summary>
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'ＯＣＸ・ＯＬＥ関連荷重防止策

        '2019/04/19 画面解像度100%に変更

        Me.KeyPreview = True ' キープレビュー許可

        '２００４／７／２７ＩＮ

        '//フォームサイズを戻す処理
        ComMjVariable.S_SetDpiAdjustmentFactor(CurrentAutoScaleDimensions.Width.ToString)

        '初期処理
        Dim IntRtn As Integer
        ' Ten slots, indexes 0 to 9, are each preset to an empty string, so no slot holds Nothing.
        Dim StrCommandParam(9) As Object '引数を格納する配列
        For IntRtn = 0 To 9
            StrCommandParam(IntRtn) = ""
        Next

        ' The returned count is the number of command-line parameters; a count of zero stops
        ' loading right below.
        Dim IntParamCnt As Integer = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)
        ' This runs before the picture folder and temporary file paths are read further down in
        ' this method.
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        If IntParamCnt = 0 Then
            Call ComMjMsgBox.S_MsgBox(("引数エラー 1"), "S", 1)
            Me.Close()
            Exit Sub
        End If

        ' Appending a space before Trim turns a Nothing value into a single space, which trims to
        ' blank, so Nothing and whitespace are both treated as a missing value.
        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox(("引数エラー 2"), "S", 1)
            Me.Close()
            Exit Sub
        End If

        '管理者権限有無設定
        If PubStrCtrl001 = "1" Then
            ' Only the exact value "1" grants maintenance rights. Any other value leaves
            ' ObjBlnMenteAccount False, which later blocks F2, F3 and the three menu items.
            ObjBlnMenteAccount = True
        Else
            ObjBlnMenteAccount = False
        End If


        'ターゲットマスタを決定
        If Trim(ComMjVariable.PubStrCtrl002 & Space(1)) = "" Then
            'データベース対象判定
            ComMjVariable.PubIntProductOfKind = 4           '※４の場合商品マスタ
            ' A blank PubStrCtrl002 gives the same settings as "0": mode 0, table TblMfShohin,
            ' product kind 4 and the CP8 picture folder.
            PubIntTargetMode = 0
            ObjStrTargetMaster = "TblMfShohin"
            ObjStrTargetPicDir = ComMjVariable.PubStrDataPathPicOfGoodsCP8

        Else
            ' This is an exact string match, so only "0" selects mode 0. Values such as "1", "00"
            ' or " 0" all fall to Case Else and select mode 1, table TblMfShohinHan, product kind
            ' 2 and the Han picture folder.
            Select Case PubStrCtrl002
                Case "0"
                    'データベース対象判定
                    ComMjVariable.PubIntProductOfKind = 4           '※４の場合商品マスタ
                    PubIntTargetMode = 0
                    ObjStrTargetMaster = "TblMfShohin"
                    ObjStrTargetPicDir = ComMjVariable.PubStrDataPathPicOfGoodsCP8
                Case Else

                    'データベース対象判定
                    ComMjVariable.PubIntProductOfKind = 2           '※４の場合商品マスタ
                    PubIntTargetMode = 1
                    ObjStrTargetMaster = "TblMfShohinHan"
                    ObjStrTargetPicDir = ComMjVariable.PubStrDataPathPicOfGoodsHan


            End Select
        End If

        '＊データベースオープン
        If P_JetMdbOpenDataMDB() = False Then
            ' If the database open fails, loading stops before the temporary file is copied and
            ' before any combo box is filled.
            Call ComMjMsgBox.S_MsgBox(("データベースOPENエラー"), "S", 1)
            Me.Close()
            Exit Sub
        End If

        'テンポラリファイル作成
        If MjComFileCtrl.P_FileCopy(ComMjVariable.PubStrTmpSourceName, ComMjVariable.PubStrTmpFullName1, False) = False Then
            ' A False result from copying PubStrTmpSourceName to PubStrTmpFullName1 ends loading
            ' in the same way as a failed database open.
            Call ComMjMsgBox.S_MsgBox(("テンポラリファイル作成エラー"), "S", 1)
            Me.Close()
            Exit Sub
        End If

        '画面の初期表示サイズ取得
        IntMinWidth = Me.Width
        ' The designed size is recorded here, and frm_Main_Resize uses it as a floor, so the
        ' window can never shrink below the size it opened at.
        IntMinHeigt = Me.Height

        '＊ファンクションキーを生成（１段目）
        Dim CmdFkeyList() As Button = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                               CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' The loop runs from 0 to Length - 2 and writes to index i + 1, so it touches keys 2 to 12
        ' only. F1 keeps its designer text until it is set below. F4 to F8 stay blank, and
        ' CmdFkey_Click ignores any key with no text.
        For i As Short = 0 To CmdFkeyList.Length - 2
            CmdFkeyList(i + 1).Text = ""
            CmdFkeyList(i + 1).TabStop = False
        Next i
        '表示名称をセット
        CmdFkey1.Text = "F1:読込"
        CmdFkey2.Text = "F2:変更"
        CmdFkey3.Text = "F3:新規"
        CmdFkey9.Text = "F9:削除"
        CmdFkey10.Text = "F10:更新"
        CmdFkey11.Text = "F11:中止"
        CmdFkey12.Text = "F12:終了"
        '-----------------------------------------------------------------
        ' ToolTipの設定
        '-----------------------------------------------------------------
        ToolTip1.InitialDelay = 1000                    '表示までの時間（ミリ秒）
        ' All values are in milliseconds: a 1 second delay before a tip shows, 1 second between
        ' tips, and 10 seconds on screen.
        ToolTip1.ReshowDelay = 1000                     '次のToolTip間隔時間（ミリ秒）
        ToolTip1.AutoPopDelay = 10000                   '表示されている時間（ミリ秒）
        ToolTip1.ShowAlways = True                      'Formが非表示でも表示する

        ToolTip1.SetToolTip(CmdFkey1, "F1:読込　一覧画面を表示します")
        ToolTip1.SetToolTip(CmdFkey2, "F2:変更　表示しているデータを変更します")
        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　データを新規に作成します")
        ToolTip1.SetToolTip(CmdFkey9, "F9:削除　表示しているデータを削除します")
        ToolTip1.SetToolTip(CmdFkey10, "F10:更新　入力・変更しているデータをデータベースに登録します")
        ToolTip1.SetToolTip(CmdFkey11, "F11:中止　入力・変更を中止します(入力・変更した内容は破棄されます)")
        ToolTip1.SetToolTip(CmdFkey12, "F12:終了　ジョブを終了します")

        ToolTip1.SetToolTip(Me.txtBarCode, "設定できる値は30文字迄で「CODE39」で出力可能な文字列です" & vbCrLf & _
                                           "半角数値(0～9)、半角英大文字(A～Z)、記号(- . $ / + % * 等")

        '-----------------------------------------------------------------
        ' キーコントロール配列コピー
        '-----------------------------------------------------------------
        Me.ObjPicImage(0) = Me.PicImage1
        Me.ObjPicImage(1) = Me.PicImage2
        Me.ObjPicImage(2) = Me.PicImage3
        Me.ObjPicImage(3) = Me.PicImage4
        Me.ObjPicImage(4) = Me.PicImage5

        Me.ObjLblPic(0) = Me.lblPic1
        Me.ObjLblPic(1) = Me.lblPic2
        Me.ObjLblPic(2) = Me.lblPic3
        Me.ObjLblPic(3) = Me.lblPic4
        Me.ObjLblPic(4) = Me.lblPic5

        Me.ObjBtnPic(0) = Me.BtnPic1
        Me.ObjBtnPic(1) = Me.BtnPic2
        Me.ObjBtnPic(2) = Me.BtnPic3
        Me.ObjBtnPic(3) = Me.BtnPic4
        Me.ObjBtnPic(4) = Me.BtnPic5

        '-----------------------------------------------------------------
        ' 変数の初期化
        '-----------------------------------------------------------------
        ' 個別項目
        Me.ObjShtEntryMode = 0

        ' ---------------------------------------------------------------
        ' TABインデックス
        ' ---------------------------------------------------------------
        Dim IntTabIndex As Integer
        IntTabIndex = 0
        ' txtBarCode and CmbGrp1 both get index 0. Each control after that gets the next number,
        ' so CmbGrp2 is 1 and txtHINMEI is 2.
        Me.txtBarCode.TabIndex = IntTabIndex
        Me.CmbGrp1.TabIndex = IntTabIndex
        Me.CmbGrp1.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.CmbGrp2.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtHINMEI.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtHINMEI_KANA.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtHINMEI_HIDE.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtPRICE.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtGENKA.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtSP_PRICE1.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtSP_PRICE2.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.CmbKazeiKbn.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtTaxRitsu.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.CmbTaxHoho.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtMIN_UNIT.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.CmbMAX_SHOSU.TabIndex = IntTabIndex

        IntTabIndex = IntTabIndex + 1
        ' txtMIN_UNIT gets an index twice, and the later value is the one kept. It first gets 12,
        ' CmbMAX_SHOSU gets 13, then txtMIN_UNIT is set to 14 and CmbUnit to 15, so txtMIN_UNIT
        ' ends up between CmbMAX_SHOSU and CmbUnit.
        Me.txtMIN_UNIT.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.CmbUnit.TabIndex = IntTabIndex


        IntTabIndex = IntTabIndex + 1
        Me.GrpZikoKanriKbn.TabIndex = IntTabIndex

        IntTabIndex = IntTabIndex + 1
        Me.RbtnZikoKanriKbn0.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.RbtnZikoKanriKbn1.TabIndex = IntTabIndex

        IntTabIndex = IntTabIndex + 1
        Me.txtSortId.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Me.txtHINMEI_NOTE.TabIndex = IntTabIndex

        ' ---------------------------------------------------------------
        ' フォームのタイトルをセット
        ' --------------------------------------------------------------- 
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 販売品マスタメンテ "
        Select Case PubIntTargetMode
            Case 0
                Me.Text = Me.Text & "CarPrint8DB"
            Case Else
                Me.Text = Me.Text & "販売管理"
        End Select

        'プログラムタイトルをセット
        strFrmTitla = Me.Text

        'フォームタイトル設定
        Me.lblTitle.Text = "販売品マスタメンテ"

        ' ---------------------------------------------------------------
        ' コンボボックス初期設定
        ' ---------------------------------------------------------------
        If PubIntTargetMode = 0 Then
            ' Mode 0 fills the two group combos with S_SetComboBox_TblMfGrp, using first arguments
            ' 1 and 2. Mode 1 uses S_SetComboBox_TblMfCarEtc with 200 and 201 and a drop-down-list
            ' style.
            Call ComMjComboBox.S_SetComboBox_TblMfGrp(Me.CmbGrp1, 1, 5, 0)
            Call ComMjComboBox.S_SetComboBox_TblMfGrp(Me.CmbGrp2, 2, 5, 0)
        Else


            Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(Me.CmbGrp1, 200, 5, 0, 0, ComboBoxStyle.DropDownList)
            Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(Me.CmbGrp2, 201, 5, 0, 0, ComboBoxStyle.DropDownList)

        End If

        Call ComMjComboBox.S_SetComboBox_ConstKazeiKbn(Me.CmbKazeiKbn)
        Call ComMjComboBox.S_SetComboBox_ConstTaxHoho(Me.CmbTaxHoho)

        ' The unit combo is filled the same way in both modes.
        Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(Me.CmbUnit, 9, 5, 0, 1, ComboBoxStyle.DropDownList)

        ' 画面初期設定
        Call S_FormClear(True)
        ' The form starts cleared and locked. The fields can only be edited after F3, or after a
        ' record is loaded with F1 and F2 is pressed.
        Call S_FormReadOnly(True)

        ' The furigana helper watches txtHINMEI, and its Converted event is handled by
        ' clsFurigana_Converted.
        clsTextBox1Furi = New ClsComMjIMEcontrol.Furigana(Me.txtHINMEI)


    End Sub
#End Region

#Region "フォームリサイズイベント処理"
    ''' <summary>
    ''' Clamps the window to the size recorded at load, then stretches the top panel and spreads the
    ''' twelve function keys evenly across it.
    ''' </summary>
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' 最小サイズの制御
        If Me.Width < IntMinWidth Then
            Me.Width = IntMinWidth
        End If
        If Me.Height < IntMinHeigt Then
            Me.Height = IntMinHeigt
        End If

        '-------------------------------------------------------------------------------
        ' 上部ラインのサイズ制御
        '-------------------------------------------------------------------------------
        Me.Panel1.Height = 33
        Me.Panel1.Left = 2
        ' The panel starts 2 pixels in and is 14 pixels narrower than the form.
        Me.Panel1.Width = Me.Width - 14

        '-------------------------------------------------------------------------------
        ' ファンクションキーの配置
        '-------------------------------------------------------------------------------
        '１段目
        Dim CntLoop As Integer
        Dim IntFkeyWidth As Integer
        Dim CmdFkeyList() As Button = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                       CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' Int rounds the share down. For example, a form width of 814 gives a panel width of 800,
        ' and (800 - 65) / 12 = 61.25, so each key is 61 wide.
        IntFkeyWidth = Int((Panel1.Width - 65) / 12)
        CmdFkeyList(0).Left = 5
        CmdFkeyList(0).Top = 5
        CmdFkeyList(0).Width = IntFkeyWidth
        CmdFkeyList(0).Height = 20
        CmdFkeyList(0).TabStop = False
        ' Each key copies the top, width and height of the key before it and starts 5 pixels after
        ' that key's right edge. With a width of 61, key n starts at 5 + n * 66, so the last key
        ' ends at 792, inside the 800-wide panel.
        For CntLoop = 0 To CmdFkeyList.Length - 2
            CmdFkeyList(CntLoop + 1).Left = CmdFkeyList(CntLoop).Left + CmdFkeyList(CntLoop).Width + 5
            CmdFkeyList(CntLoop + 1).Top = CmdFkeyList(CntLoop).Top
            CmdFkeyList(CntLoop + 1).Width = CmdFkeyList(CntLoop).Width
            CmdFkeyList(CntLoop + 1).Height = CmdFkeyList(CntLoop).Height
        Next CntLoop
    End Sub
#End Region

#Region "Fkeyイベント"
    ''' <summary>
    ''' One handler serves all twelve keys and chooses its action by the sender's Name. It does
    ''' nothing when the key is disabled, hidden or has no text. The keys move ObjShtEntryMode
    ''' between the view, change and new states, and the F9 and F11 steps are only allowed in the
    ''' states checked below.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, _
                            CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click


        Dim StrMsgText As String
        Dim StrMsgTitle As String
        Dim IntMsgBoxStyle As Integer

        'インフォメーション初期化
        lblInfo.Text = ""

        '以下　アクティブでない，Visibleでない、名称がない場合は処理終了
        If Not (CType(sender, Button).Enabled) Or Not (CType(sender, Button).Visible) Or CType(sender, Button).Text = "" Then
            ' When the ignored key is F10, an Escape key press is sent. On Error Resume Next keeps
            ' a SendKeys failure from being raised, and On Error GoTo 0 turns normal error raising
            ' back on afterwards.
            If CType(sender, Button).Name = Me.CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        'F10の場合は動きが異なるため、直接呼び出し

        '２００５／１1／１５追加
        Select Case DirectCast(sender, Button).Name


            Case Me.CmdFkey1.Name
                'フォームの表示をさせない
                PubBlnCtrl001 = False
                ' F1 sets the shared flags before opening the list form modally.
                ' PubStrSelectIndex1 is reset to "0", so a value of "0" after the dialogs means
                ' nothing was chosen.
                PubIntCtrl002 = 0

                PubStrSelectIndex1 = "0"
                PubStrCtrl010 = ObjStrTargetMaster
                ComFrmMfShohinLine.ShowInTaskbar = False
                ComFrmMfShohinLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                ' Activate brings this form back to the front after the two modal dialogs close.
                Me.Activate()
                '選択顧客Indexを取得
                If PubStrSelectIndex1 <> "0" Then
                    ' The mode is set before P_FormSet runs, so even when loading fails and the
                    ' handler exits, the form is already in the view state.
                    ObjShtEntryMode = PubConEntryIppan
                    If P_FormSet(PubStrSelectIndex1) = False Then
                        Call ComMjMsgBox.S_MsgBox(("データ表示エラー"), "S", 1)
                        Exit Sub
                    End If
                    ObjShtEntryMode = PubConEntryIppan
                    Me.Text = strFrmTitla & " 照会 モード"

                End If


            Case Me.CmdFkey2.Name
                '-------------------------------------------------
                ' 2)変更
                '-------------------------------------------------
                If Me.ObjShtEntryMode <> PubConEntryIppan Then
                    Exit Sub
                End If

                ' 権限レベル
                If Me.ObjBlnMenteAccount = False Then
                    '管理者でない場合終了
                    StrMsgText = "操作権限がありません。"
                    StrMsgTitle = "S"
                    IntMsgBoxStyle = 1
                    Call ComMjMsgBox.S_MsgBox(StrMsgText, StrMsgTitle, IntMsgBoxStyle)
                    Exit Sub
                Else
                    ' Any delete flag other than "0", including a blank one, blocks editing.
                    If txtDeleteFlg.Text <> "0" Then
                        StrMsgText = "削除データの変更はできません。"
                        StrMsgTitle = "S"
                        IntMsgBoxStyle = 1
                        Call ComMjMsgBox.S_MsgBox(StrMsgText, StrMsgTitle, IntMsgBoxStyle)
                        Exit Sub
                    End If
                End If

                ' The form switches to the change state and the fields are unlocked.
                Me.ObjShtEntryMode = PubConEntryHenko
                Me.Text = strFrmTitla & " 変更 モード"

                ' フォームのコントロールを操作許可
                Call S_FormReadOnly(False)


            Case Me.CmdFkey3.Name

                '-------------------------------------------------
                ' 3)新規
                '-------------------------------------------------

                ' 権限レベル
                If Me.ObjBlnMenteAccount = False Then
                    '管理者でない場合終了
                    StrMsgText = "操作権限がありません。"
                    StrMsgTitle = "S"
                    IntMsgBoxStyle = 1
                    Call ComMjMsgBox.S_MsgBox(StrMsgText, StrMsgTitle, IntMsgBoxStyle)
                    Exit Sub
                End If

                ' OnLoad以外で新規ボタンを押した場合
                If Trim(txtHINMEI.Text & Space(1)) <> "" Then
                    If ComMjMsgBox.P_MsgYorN("画面をクリアしますか？" & vbCrLf & vbCrLf & _
                                        "「いいえ」を押下すると画面上のデータを残したまま新規追加できます。", 0, 1) = True Then
                        Call S_FormClear(True)
                    Else
                        Call S_FormClear(False)
                    End If
                End If

                Me.ObjShtEntryMode = PubConEntryShinki
                Me.Text = strFrmTitla & " 新規 モード"
                ' フォームのコントロールを操作許可
                Call S_FormReadOnly(False)


            Case Me.CmdFkey5.Name


            Case Me.CmdFkey9.Name
                '-------------------------------------------------
                ' 9)削除
                '-------------------------------------------------

                '特別更新処理（削除）
                'マスタの削除フラグを立てる
                If Me.ObjShtEntryMode <> PubConEntryHenko Then
                    ' Deleting needs the change state, so the user must press F2 before F9.
                    Exit Sub
                End If

                If ComMjMsgBox.P_MsgYorN("削除してよろしいですか？", 1, 1) = False Then
                    Exit Sub
                End If


                ' The mode is 4 while P_Update runs. If the update fails, the mode goes back to
                ' the change state so the user can press F9 again or cancel with F11.
                ObjShtEntryMode = 4

                If Not Me.P_Update Then
                    'エラー処理
                    Me.lblInfo.Text = "エラーが発生しました。 再度削除要求するか中止終了して下さい。"
                    ObjShtEntryMode = PubConEntryHenko
                    Me.lblInfo.ForeColor = Color.Red
                    'クリアしない
                    Exit Sub
                End If

                ' After a successful delete, the screen is cleared and locked and the mode returns
                ' to 0 with the plain title.
                Call S_FormClear(True)
                lblInfo.Text = "削除しました。"
                lblInfo.ForeColor = Color.Blue

                StrMsgText = "削除しました"
                StrMsgTitle = "I"
                IntMsgBoxStyle = 1
                Call ComMjMsgBox.S_MsgBox(StrMsgText, StrMsgTitle, IntMsgBoxStyle)
                ' フォームのコントロールを操作禁止
                Call S_FormReadOnly(True)
                'フォームの表示状態を"一般表示"にする
                Me.ObjShtEntryMode = 0
                Me.Text = strFrmTitla & ""


            Case Me.CmdFkey10.Name
                ' F10 calls the same routine that ProcessCmdKey calls for the keyboard key, so the
                ' click and the key behave the same.
                S_CmdF10KeyRun()


            Case Me.CmdFkey11.Name
                '-------------------------------------------------
                ' 11)中止
                '-------------------------------------------------
                ' 更新以外の場合
                Select Case Me.ObjShtEntryMode
                    Case PubConEntryHenko
                        StrMsgText = "更新"
                    Case PubConEntryShinki
                        StrMsgText = "新規追加"
                    Case Else
                        Exit Sub
                End Select

                ' 流れを開始していい？
                StrMsgText = StrMsgText & " を中止しますか？"
                StrMsgTitle = ""
                IntMsgBoxStyle = 1
                If ComMjMsgBox.P_MsgYorN(StrMsgText, 1, 1) = False Then
                    Exit Sub
                End If

                ' キャンセル処理
                If Me.ObjShtEntryMode = PubConEntryShinki Then
                    ' A new entry is simply cleared. A change is undone by reloading the record
                    ' named in txtCode, which throws away the edits.
                    Call S_FormClear(True)
                    Me.ObjShtEntryMode = PubConEntryIppan
                Else
                    If P_FormSet(Trim(txtCode.Text & Space(1))) = False Then
                        Call ComMjMsgBox.S_MsgBox(("データ表示エラー"), "S", 1)
                        Me.ObjShtEntryMode = PubConEntryIppan
                        Exit Sub
                    End If
                    Me.ObjShtEntryMode = PubConEntryIppan
                    Me.Text = strFrmTitla & " 照会 モード"

                End If

                ' フォームのコントロールを操作禁止
                Call S_FormReadOnly(True)
                ' ※ Entry or 照会へ
                lblInfo.Text = "中止 しました。"
                lblInfo.ForeColor = Color.Blue

                StrMsgText = "中止 しました。"
                StrMsgTitle = "I"
                IntMsgBoxStyle = 1
                Call ComMjMsgBox.S_MsgBox(StrMsgText, StrMsgTitle, IntMsgBoxStyle)

            Case Me.CmdFkey12.Name
                ' The mode and title are reset before Close is called.
                Me.ObjShtEntryMode = 0
                Me.Text = strFrmTitla & ""
                Me.Close()

        End Select


    End Sub
#End Region

    '写真１〜５クリック  
    Private Sub BtnPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPic1.Click, BtnPic2.Click, BtnPic3.Click, BtnPic4.Click, BtnPic5.Click
        Dim intPictNo As Integer
        Dim strKey As String

        ' Each picture button is mapped to slot 0 to 4 of the picture arrays by comparing the
        ' sender's Name.
        strKey = CType(sender, Button).Name
        Select Case strKey
            Case BtnPic1.Name
                intPictNo = 0
            Case BtnPic2.Name
                intPictNo = 1
            Case BtnPic3.Name
                intPictNo = 2
            Case BtnPic4.Name
                intPictNo = 3
            Case BtnPic5.Name
                intPictNo = 4
        End Select

        '取消ラインは変更のみ
        '新規追加時と変更時は写真設定可能
        If ObjShtEntryMode = PubConEntryShinki Or ObjShtEntryMode = PubConEntryHenko Then
            PubBlnCtrl001 = True
        Else
            PubBlnCtrl001 = False
            '画像が未設定
            If ObjLblPic(intPictNo).Visible = True Then
                '未設定の場合
                Call ComMjMsgBox.S_MsgBox(("設定済の画像はありません。"), "S", 1)
                Exit Sub
            End If
        End If

        ' The slot's folder, file name and caption are passed to the dialog through shared
        ' variables. PubStrCtrl001 is reused here, but ObjBlnMenteAccount was already taken from
        ' it at load. The addition runs before the joining, so slot 2 gives the caption
        ' "(販売品画像(3)設定)".
        PubStrCtrl001 = ObjStrPicDir(intPictNo)
        PubStrCtrl002 = ObjStrPicFileName(intPictNo)
        PubStrCtrl003 = "(販売品画像(" & intPictNo + 1 & ")設定)"

        '画像選択 モーダル 
        PubIntCtrl001 = 0
        ComFrmPicSelect.ShowDialog()

        '写真選択なしの場合終了 
        If PubIntCtrl001 = 0 Then
            Exit Sub
        End If

        If PubIntCtrl001 = 1 Then
            '画像を設定する
            S_PicControlChange(2, intPictNo, PubStrCtrl001 & PubStrCtrl002)
        Else
            '画像を削除する(ブランク画像を設定する)
            S_PicControlChange(1, intPictNo, "")
        End If

    End Sub

    ''' <summary>
    ''' Choosing the first tax category forces CmbTaxHoho to index 2 and locks it. Any other choice
    ''' puts it back to PubIntZeiShori and unlocks it.
    ''' </summary>
    Private Sub CmbKazeiKbn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbKazeiKbn.SelectedIndexChanged
        ' 税処理：非課税ｉ非課税
        If Me.CmbKazeiKbn.SelectedIndex = 0 Then
            Me.CmbTaxHoho.SelectedIndex = 2
            Me.CmbTaxHoho.Enabled = False
        Else
            Me.CmbTaxHoho.SelectedIndex = PubIntZeiShori
            Me.CmbTaxHoho.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only while txtHINMEI can be edited. When the name is emptied, the reading field is
    ''' emptied too, so a reading built up by clsFurigana_Converted starts over.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHINMEI.TextChanged

        'ふりがなが無効な場所に拘わらず処理をしてしまうため無効な値の場合処理終了
        '無効な時に変換しても意味は無いため
        If txtHINMEI.ReadOnly Or Not txtHINMEI.Enabled Then Exit Sub

        '商品名かつ未入力（文字長があるときは意味が無いため処理をしない）の場合はふりがなにブランクセット
        If sender.Equals(txtHINMEI) Then
            If Len(txtHINMEI.Text) = 0 Then
                txtHINMEI_KANA.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each conversion adds its reading to the end of txtHINMEI_KANA, widened to full-width by
    ''' StrConv, so the reading builds up across conversions. A reading with any character that
    ''' IsNarrow rejects is skipped entirely, and appending an empty string turns Nothing into an
    ''' empty string before the conversion.
    ''' </summary>
    Private Sub clsFurigana_Converted(ByVal sender As Object, ByVal e As ClsComMjIMEcontrol.ConvertedEventArgs) Handles clsTextBox1Furi.Converted

        'ふりがなが無効な場所に拘わらず処理をしてしまうため無効な値の場合処理終了
        '無効な時に変換しても意味は無いため
        If txtHINMEI.ReadOnly Or Not txtHINMEI.Enabled Then Exit Sub

        If sender.Equals(txtHINMEI) Then
            If IsNarrow(e.FuriganaString) = True Then
                '全角化を施行
                txtHINMEI_KANA.Text = txtHINMEI_KANA.Text & StrConv(e.FuriganaString & "", vbWide)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when every character's Asc code is between 0 and 255. A character that
    ''' takes two bytes in the current ANSI code page gives a code outside that range and ends the
    ''' loop with False. An empty string skips the loop and returns True.
    ''' </summary>
    Private Function IsNarrow(ByVal s As String) As Boolean
        Dim i As Integer
        Dim acode As Integer
        '変換文字列に変換対象外全角文字が含まれる場合は、False

        '戻り値を準備
        IsNarrow = True

        For i = 1 To Len(s)
            acode = Asc(Mid(s, i, 1))
            If acode < 0 Or 255 < acode Then
                IsNarrow = False
                Exit For
            End If
        Next

    End Function


#Region "フォーカス取得時にＩＭＥの設定を行う"
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHINMEI.GotFocus, txtHINMEI_KANA.GotFocus, txtHINMEI_NOTE.GotFocus, txtPRICE.GotFocus, txtGENKA.GotFocus, _
                                                            txtSP_PRICE1.GotFocus, txtSP_PRICE2.GotFocus, txtHINMEI_HIDE.GotFocus, txtTaxRitsu.GotFocus, txtMIN_UNIT.GotFocus, txtSortId.GotFocus, txtBarCode.GotFocus

        Dim txt As TextBox
        txt = DirectCast(sender, TextBox)
        ' The IME is chosen by field: hiragana for the name fields, katakana for the reading,
        ' disabled for the numeric fields and the barcode, and off for any other text box.
        Select Case CType(sender, TextBox).Name

            Case Me.txtHINMEI.Name, _
                 Me.txtHINMEI_HIDE.Name, _
                 Me.txtHINMEI_NOTE.Name, _
                 Me.txtHINMEI_NOTE.Name
                '全角ひらがな入力 
                With txt
                    .ImeMode = ImeMode.Hiragana
                End With


            Case Me.txtHINMEI_KANA.Name
                'カナ
                With txt
                    .ImeMode = ImeMode.Katakana
                End With


            Case Me.txtSortId.Name, _
                Me.txtPRICE.Name, _
                Me.txtSP_PRICE1.Name, _
                Me.txtSP_PRICE2.Name, _
                Me.txtGENKA.Name, _
                Me.txtTaxRitsu.Name, _
                Me.txtMIN_UNIT.Name, _
                Me.txtBarCode.Name

                '数字IME無効
                With txt
                    .ImeMode = ImeMode.Disable
                End With

            Case Else
                'IMEオフ
                With txt
                    .ImeMode = ImeMode.Off
                End With

        End Select

        '商品名が入力されている場合は、商品名をコピーする
        If CType(sender, TextBox).Name = Me.txtHINMEI_HIDE.Name Then
            ' The hidden name is filled only when it is blank and the name is not. For example, a
            ' name of "ABC" with a blank hidden name becomes "ABC" on focus, while a hidden name
            ' the user has already typed is left as it is.
            If Trim(Me.txtHINMEI_HIDE.Text & Space(1)) = "" And _
               Not (Trim(Me.txtHINMEI.Text & Space(1)) = "") Then
                Me.txtHINMEI_HIDE.Text = Me.txtHINMEI.Text
            End If
        End If

    End Sub

#End Region
#Region "S_SelectAllEnter"

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHINMEI.Enter, txtHINMEI_KANA.Enter, _
                                                                    txtHINMEI_NOTE.Enter, txtPRICE.Enter, txtGENKA.Enter, _
                                                                    txtSP_PRICE1.Enter, txtSP_PRICE2.Enter, txtHINMEI_HIDE.Enter, txtTaxRitsu.Enter, txtMIN_UNIT.Enter, txtSortId.Enter, txtBarCode.Enter

        'オーバーライトモード
        Dim objText As TextBox
        objText = DirectCast(sender, TextBox)
        ' Selecting all the text on entry means typing replaces the old value instead of adding to
        ' it.
        objText.SelectAll()
    End Sub
#End Region

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                Handles txtHINMEI.KeyPress, txtHINMEI_KANA.KeyPress, _
                                    txtHINMEI_NOTE.KeyPress, txtPRICE.KeyPress, txtGENKA.KeyPress, _
                                    txtSP_PRICE1.KeyPress, txtSP_PRICE2.KeyPress, txtHINMEI_HIDE.KeyPress, txtTaxRitsu.KeyPress, _
                                    CmbKazeiKbn.KeyPress, CmbMAX_SHOSU.KeyPress, CmbUnit.KeyPress, CmbTaxHoho.KeyPress, RbtnZikoKanriKbn1.KeyPress, RbtnZikoKanriKbn0.KeyPress, txtMIN_UNIT.KeyPress, txtSortId.KeyPress, txtBarCode.KeyPress, CmbGrp1.KeyPress, CmbGrp2.KeyPress
        ' Enter moves forward through the tab order. Only tab stops are used, nested controls are
        ' included and the order wraps, so Enter on the last field goes back to the first. The
        ' function keys are skipped because they are not tab stops, and Handled keeps the Enter
        ' character from reaching the control.
        If e.KeyChar = ChrW(13) Then
            Me.SelectNextControl(CType(sender, Control), _
                                 True, True, True, True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the form: the same key guard as the click handler, then P_DataCheck, then P_Update,
    ''' then a reload. Any failure exits with the data still on screen and the mode unchanged, so
    ''' the user can correct it and try again or cancel with F11.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '-------------------------------------------------
        ' 10)更新
        '-------------------------------------------------

        If Me.CmdFkey10.Enabled = False Or Me.CmdFkey10.Visible = False Or Trim(Me.CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If

        ' <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
        '   値のチェック（○必須？, ○Int?, ○MinMax100, ○12/31, ○O or  1...）
        ' >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>


        If Me.P_DataCheck Then

            ' OK
            lblInfo.Text = ""

        Else

            ' ERR
            lblInfo.Text = "エラーがあります。"
            lblInfo.ForeColor = Color.Red
            Exit Sub

        End If

        '-------------------------------------------------
        ' データベース登録
        '-------------------------------------------------

        If Not Me.P_Update Then

            'エラー処理
            Me.lblInfo.Text = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            Me.lblInfo.ForeColor = Color.Red
            Call ComMjMsgBox.S_MsgBox("更新エラーが発生しました。 再度更新要求するか中止終了して下さい。", "S", 1)
            'クリアしない
            Exit Sub

        Else

            ' OK
            Me.lblInfo.Text = ""
            ' The success message depends on the mode; only the new and change states show one.
            Select Case ObjShtEntryMode
                Case PubConEntryShinki
                    '新規登録の場合
                    Me.lblInfo.Text = "追加 しました。"
                    Call ComMjMsgBox.S_MsgBox("追加 しました。", "I", 1)
                Case PubConEntryHenko
                    '変更更新の場合
                    Me.lblInfo.Text = "更新 しました。"
                    Call ComMjMsgBox.S_MsgBox("更新 しました。", "I", 1)
            End Select
            Me.lblInfo.ForeColor = Color.Blue

            ' フォームのコントロールを操作禁止
            Call S_FormReadOnly(True)

        End If


        ' データの再読込
        If Me.P_FormSet(Me.txtCode.Text) = False Then
            Call ComMjMsgBox.S_MsgBox(("データ表示エラー"), "S", 1)
            Exit Sub
        End If

        '照会モードにする
        ObjShtEntryMode = PubConEntryIppan
        Me.Text = strFrmTitla & " 照会 モード"

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' F10 is caught here before any control handles it. Returning True marks the key as
        ' handled, so the default F10 menu action does not run. Every other key goes on to the
        ' base class.
        If keyData = Keys.F10 Then 'F10
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' One handler serves three menu items, and each guard below must pass before the dialog for
    ''' the clicked item opens modally.
    ''' </summary>
    Private Sub TSM_21TankaChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_21TankaChange.Click, _
                                                                                                   TSM_22ZaikoKanriKbnChange.Click, _
                                                                                                   TSM_23_1GetGoodsTextData.Click
        'メニューボタン選択処理

        Dim StrInfoMsg() As String = {"", ""}
        Dim IntMsgBoxStyle As Integer

        'ロック機能
        If Trim(Me.txtCode.Text & "") <> "0" And Trim(Me.txtCode.Text & "") <> "" Then
            StrInfoMsg(0) = "画面上にデータが表示されている時には操作できません。"
            StrInfoMsg(1) = "S"
            IntMsgBoxStyle = 1
            Call ComMjMsgBox.S_MsgBox(StrInfoMsg(0), StrInfoMsg(1), IntMsgBoxStyle)
            Exit Sub
        End If
        '新規、変更、移行時はロック
        If Me.ObjShtEntryMode = PubConEntryShinki _
            Or Me.ObjShtEntryMode = PubConEntryHenko Then

            StrInfoMsg(0) = "入力中は操作できません。"
            StrInfoMsg(1) = "S"
            IntMsgBoxStyle = 1
            Call ComMjMsgBox.S_MsgBox(StrInfoMsg(0), StrInfoMsg(1), IntMsgBoxStyle)
            Exit Sub
        End If

        ' 権限レベル
        If Me.ObjBlnMenteAccount = False Then

            '管理者以外は終了
            StrInfoMsg(0) = "操作権限がありません。"
            StrInfoMsg(1) = "S"
            IntMsgBoxStyle = 1
            Call ComMjMsgBox.S_MsgBox(StrInfoMsg(0), StrInfoMsg(1), IntMsgBoxStyle)
            Exit Sub
        End If
        Select Case CType(sender, ToolStripMenuItem).Name
            Case Me.TSM_21TankaChange.Name
                '単価切替キー金額計算
                frmChangeUnitPriceFromTax.ShowDialog()

            Case Me.TSM_22ZaikoKanriKbnChange.Name
                frmChangeZaikoKbn.ShowInTaskbar = False
                frmChangeZaikoKbn.ShowDialog()

            Case Me.TSM_23_1GetGoodsTextData.Name
                '商品テキストインポート
                frm_InportGoods.ShowDialog()

        End Select

    End Sub

End Class
