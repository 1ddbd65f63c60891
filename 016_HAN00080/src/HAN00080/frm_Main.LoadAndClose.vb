Namespace Global.HAN00080
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "メンバー変数定義"
    'Private ObjIntMinWidth As Integer '038 の frm_Main に同じ宣言があるので外す
    'Private ObjIntMinHeight As Integer '038 の frm_Main に同じ宣言があるので外す
    'Private ObjIntJobMode As Integer '038 の frm_Main に同じ宣言があるので外す
    'Private ObjstrFrmTitla As String '038 の frm_Main に同じ宣言があるので外す
    'Private ObjBlnDataCheckNeed As Boolean          'True:更新必要 False:更新不要 '038 の frm_Main に同じ宣言があるので外す
    'Private ObjBlnMenteAccount As Boolean           '閉処理用設定データ反映チェック '038 の frm_Main に同じ宣言があるので外す

    'Private Const ObjSpdColMax As Integer = 20 '038 の frm_Main に同じ宣言があるので外す
#End Region
    'Private WithEvents Combo As FarPoint.Win.FpCombo '038 の frm_Main に同じ宣言があるので外す

    'Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Panel1 As System.Windows.Forms.Panel '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey12 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey11 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey10 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey9 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey8 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey7 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey6 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey5 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey4 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey3 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey2 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey1 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblTitle As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmbJishaFutanKbn As System.Windows.Forms.ComboBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtJishaFutanKin As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtNyukinGaku As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtNyukinDay As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtYobiTxt1 As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label25 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtBillKubun As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblSeikyuKbn As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Panel2 As System.Windows.Forms.Panel '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label33 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblDatePrintSeikyusho As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label32 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblOkaiageKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label19 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblKurikoshiKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label16 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblNukinKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label14 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblMaeSeikyuKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label10 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblSeikyuKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label21 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmbYobiTxt2 As System.Windows.Forms.ComboBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label1 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblKasanFlg As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents Label9 As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す

    'UPGRADE_WARNING: Form が初期化をシャットダウンするイベントは、Windows フォームでは発生しません。
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Runs on every close, including closes from Load error paths that stop before or after
        ' the database open.
        Call ComMjOLE.S_JetMdbCloseDataMdb() 'テンポラリDBを閉じる
        Me.Dispose()

    End Sub

    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Every close runs this check, including the Me.Close calls on Load errors.
        ' ObjBlnDataCheckNeed is still False then, so those closes skip validation and saving.
        If ObjBlnDataCheckNeed = True Then

            '終了処理 新規／変更処理でデータベースに未反映
            '入力チェック処理
            If P_DataCheck() = False Then
                ' Invalid input keeps the form open so the entry is not lost. The user must
                ' correct it or clear the change flag to leave.
                e.Cancel = True
                Exit Sub
            End If

            If P_Update() = False Then

                ' A failed save shows a message and cancels the close, so the unsaved
                ' entry is kept.
                Call ComMjMsgBox.S_MsgBox("入金データ設定に失敗しました。", "S", 1)
                e.Cancel = True
            End If

        End If
    End Sub

    'UPGRADE_WARNING: Form イベント frm_Main.Load には新しい動作があります。
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Ctl As System.Windows.Forms.Button()
        Dim i As Short
        Dim intPL As Integer
        Dim Tmp(9) As Object
        Dim intTabI As Integer
        Dim Ret As Boolean

        ' Lets frm_Main_KeyDown see function keys before the focused control handles them.
        Me.KeyPreview = True

        'ｺﾏﾝﾄﾞﾗｲﾝ引数 設定
        For i = 0 To 9
            Tmp(i) = ""
        Next i
        'コマンドライン引数を分割(スペースで区切る)
        intPL = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine())

        '引数の設定(メインドライブ・ファイル日付フォーマット・日付項目の設定)
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()
        ' A command line with no arguments cannot supply the control values, so the screen closes
        ' at once.
        If intPL = 0 Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 1", "S", 1)
            Me.Close()
            Exit Sub
        End If

        'No1 引数 取得
        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then

            Call ComMjMsgBox.S_MsgBox("引数エラー 2", "S", 1)
            Me.Close()
            Exit Sub
        Else
            If ComMjVariable.PubStrCtrl001 = "1" Then
                ' Only the exact string "1" sets this flag. Any other non-blank value clears it.
                ObjBlnMenteAccount = True
            Else
                ObjBlnMenteAccount = False
            End If

        End If

        'No2 引数(システム区分) 設定
        'システム区分取得
        If IsNumeric(Trim(ComMjVariable.PubStrCtrl002 & Space(1))) Then
            ' CInt rounds a decimal string, so "3.6" becomes 4 and is accepted below as kind 4.
            ComMjVariable.PubIntProductOfKind = CInt(ComMjVariable.PubStrCtrl002)
        Else
            ComMjVariable.PubIntProductOfKind = 2
        End If
        'システム区分最終チェック
        If ComMjVariable.PubIntProductOfKind <> 2 And ComMjVariable.PubIntProductOfKind <> 4 Then
            ComMjVariable.PubIntProductOfKind = 2
        End If

        'システム区分取得
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        'DBオープン
        If ComMjOLE.P_JetMdbOpenDataMDB() <> True Then
            Call ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
            Me.Close()
            Exit Sub
        End If

        'テンポラリDBオープン OK,NG の両方共
        '固定テーブル定義なのでスキーマーファイル作成無
        Ret = MjComFileCtrl.P_FileCopy(ComMjVariable.PubStrTmpSourceName _
                                       , ComMjVariable.PubStrTmpFullName1, False)
        If Ret <> True Then

            Call ComMjMsgBox.S_MsgBox("テンポラリファイル作成エラー", "S", 1)
            Me.Close()
            Exit Sub
        End If

        '最小ｻｲｽﾞを記憶
        ObjIntMinWidth = Me.Width
        ObjIntMinHeight = Me.Height
        'コントロールの配列
        '変更、追加、削除ボタン
        ReDim Ctl(11)
        Ctl(0) = CmdFkey1
        Ctl(1) = CmdFkey2
        Ctl(2) = CmdFkey3
        Ctl(3) = CmdFkey4
        Ctl(4) = CmdFkey5
        Ctl(5) = CmdFkey6
        Ctl(6) = CmdFkey7
        Ctl(7) = CmdFkey8
        Ctl(8) = CmdFkey9
        Ctl(9) = CmdFkey10
        Ctl(10) = CmdFkey11
        Ctl(11) = CmdFkey12

        '変更ボタンとラベルのTABストップをぬく
        For i = 0 To Ctl.Length - 2
            Ctl(i + 1).Text = ""
            Ctl(i + 1).TabStop = False
        Next i

        'Ｆｷｰ押下時のメッセージセット
        CmdFkey1.Text = "F1:読込"
        CmdFkey2.Text = "F2:変更"
        CmdFkey3.Text = "F3:新規"
        ' F4, F6, F7 and F8 stay without text. F7 and F8 show their meaning only as tooltips.
        CmdFkey5.Text = "F5:選択"
        ToolTip1.SetToolTip(CmdFkey7, "F7:未加算　未加算入金データにします。売掛データの御入金額を減算します。")
        ToolTip1.SetToolTip(CmdFkey8, "F8:加算済　加算済にします。売掛データの御入金額に加算します。")
        CmdFkey9.Text = "F9:削除"
        CmdFkey10.Text = "F10:更新"
        CmdFkey11.Text = "F11:中止"
        CmdFkey12.Text = "F12:終了"
        ToolTip1.SetToolTip(CmdFkey1, "F1:読込　一括請求の売掛データを選択します。")

        ' 初期値設定
        ObjIntJobMode = 0

        intTabI = 0

        'カーソル移動用インデックス設定
        txtNyukinDay.TabIndex = intTabI : intTabI += 1                 '入金日
        txtNyukinGaku.TabIndex = intTabI : intTabI += 1
        CmbYobiTxt2.TabIndex = intTabI : intTabI += 1              '入金区分
        txtJishaFutanKin.TabIndex = intTabI : intTabI += 1
        CmbJishaFutanKbn.TabIndex = intTabI : intTabI += 1
        txtYobiTxt1.TabIndex = intTabI

        ' タイトルの設定
        lblTitle.Text = "一括請求　入金入力"

        ' ウィンドウタイトル設定
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 一括請求　入金入力"
        Select Case ComMjVariable.PubIntProductOfKind
            Case 4
                Me.Text = Me.Text & "(CarPrint8DB)"
            Case Else
                Me.Text = Me.Text & "(VELVORA)"
        End Select
        ObjstrFrmTitla = Me.Text
        'コンボボックス初期化
        '入金区分コンボボックス設定
        Call ComMjComboBox.S_SetComboBox_ConstNyukinOnlyKbn(CmbYobiTxt2)
        Call ComMjComboBox.S_SetComboBox_ConstSonkinOnlyKbn(CmbJishaFutanKbn)

        ' 画面のクリア
        S_FormClear(0)
        ' スプレットシートの初期化
        Call S_SpdInit()

        ' The form starts disabled and is enabled later by other code.
        S_FormEnabled(False) '使用権限チェック結果時、初期設定前のため

        With FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
            ' ファンクションキーをクリア 
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        End With

    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim key As Short
        Dim vbShiftMask As Short
        Dim shift As Short


        key = e.KeyCode
        ' Modifier bits shift down: Shift gives 1, Ctrl gives 2, Alt gives 4, and Ctrl+Shift gives
        ' 3.
        shift = e.KeyData \ &H10000
        ' Only Ctrl alone takes the Ctrl branch. Ctrl combined with other modifiers falls to the
        ' shift branch, which does nothing.
        If e.Modifiers = Keys.Control Then
            vbShiftMask = 1
        Else
            vbShiftMask = 0
        End If

        If vbShiftMask = 0 Then

            If shift = 0 Then

                Select Case key
                    Case Keys.Return     'Enterキー押下
                        '行数が０の場合は処理終了
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then
                            Exit Sub
                        End If

                        '入力チェック
                        If Me.ActiveControl.Name <> FpSpread1.Name Then
                            Exit Sub
                        End If

                        '選択列が０以外の場合は処理終了
                        If FpSpread1.ActiveSheet.ActiveColumn.Index <> 0 Then
                            Exit Sub
                        End If

                        If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            '選択
                            S_SelectedGrid(FpSpread1.ActiveSheet.ActiveRow.Index)
                        End If
                    Case Keys.F1
                        Call CmdFkey_Click(CmdFkey1, e)
                    Case Keys.F2
                        Call CmdFkey_Click(CmdFkey2, e)
                    Case Keys.F3
                        Call CmdFkey_Click(CmdFkey3, e)
                    Case Keys.F4

                    Case Keys.F5
                        Call CmdFkey_Click(CmdFkey5, e)
                    Case Keys.F6

                    Case Keys.F7

                    Case Keys.F8

                    Case Keys.F9
                        Call CmdFkey_Click(CmdFkey9, e)
                    Case Keys.F10      '更新
                        '登録処理実行
                        Call S_CmdF10KeyRun()
                    Case Keys.F11
                        Call CmdFkey_Click(CmdFkey11, e)
                    Case Keys.F12
                        Call CmdFkey_Click(CmdFkey12, e)

                End Select
            Else
                Select Case key
                    Case Keys.F1

                    Case Keys.F2

                    Case Keys.F3

                    Case Keys.F4

                    Case Keys.F5

                    Case Keys.F6

                End Select
            End If
        Else
            Select Case key
                Case Keys.F11


                Case Keys.F12


                Case Keys.F1


                Case Keys.F2

                Case Keys.F3

                Case Keys.F4

                Case Keys.F5

                Case Keys.F6

                Case Keys.F7

                Case Keys.F8

                Case Keys.F9


                Case Keys.F10

            End Select
        End If

    End Sub

    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim Ctl As System.Windows.Forms.Button()
        Dim i As Short
        Dim ControlW As Integer

        'ウィンドウのサイズ変更を禁止する
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If

        'スプレット親コントロールのリサイズ
        FpSpread1.Width = (Me.Width - 30)
        ' The spread keeps a fixed 335 px band below it for the input fields and the key panel.
        FpSpread1.Height = (Me.Height - 335)

        '分析メニューフレームコントロールのリサイズ
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = (Me.Width - 14)
        ' The key panel is pinned 75 px above the form's bottom edge.
        Panel1.Top = (Me.Height - 75)

        'コントロールの配列
        '変更、追加、削除ボタン
        ReDim Ctl(11)
        Ctl(0) = CmdFkey1
        Ctl(1) = CmdFkey2
        Ctl(2) = CmdFkey3
        Ctl(3) = CmdFkey4
        Ctl(4) = CmdFkey5
        Ctl(5) = CmdFkey6
        Ctl(6) = CmdFkey7
        Ctl(7) = CmdFkey8
        Ctl(8) = CmdFkey9
        Ctl(9) = CmdFkey10
        Ctl(10) = CmdFkey11
        Ctl(11) = CmdFkey12

        '変更、追加、削除ボタン
        ControlW = Int((Panel1.Width - 65) / 12)
        Ctl(0).Left = 5
        Ctl(0).Top = 5
        Ctl(0).Width = ControlW
        ' The button height takes the value of ObjSpdColMax, which is 20.
        Ctl(0).Height = ObjSpdColMax
        Ctl(0).TabStop = False

        For i = 0 To (Ctl.Length - 2)
            Ctl(i + 1).Left = Ctl(i).Left + Ctl(i).Width + 5
            Ctl(i + 1).Top = Ctl(i).Top
            Ctl(i + 1).Width = Ctl(i).Width
            Ctl(i + 1).Height = Ctl(i).Height
        Next i

    End Sub
End Class
End Namespace
