' Handles the form-level events of a screen that imports a tab-separated text file into the
' customer vehicle master. Load opens the postal-code database only when it is not already open
' and records that in ObjblnPostNoMdbMyOpen, so FormClosed closes only a connection this form
' opened. Load also labels the F1, F10 and F12 buttons, sets tooltips and tab order, and hides the
' result panels, grid and progress bar. With KeyPreview on, KeyDown turns unmodified F1–F12 into
' CmdFkey_Click calls for enabled buttons and turns Escape into the shared ObjBlnStop flag.
' FormClosing blocks closing in modes 2 and 3, and Resize keeps at least 800x600 and lays out the
' controls.
Option Strict Off
Option Explicit On
Partial Public Class frm_InportCar
    Inherits System.Windows.Forms.Form

#Region "コントロール"
#End Region 'コントロール

#Region "メンバー変数"

#Region "テキストボックスふりがな"
    ''' <summary>テキストボックスふりがな</summary>
    Private WithEvents clsTextBox1Furi As CP8DB009.ClsComMjIMEcontrol.Furigana

#End Region 'テキストボックスふりがな

#End Region 'メンバー変数

#Region "フォーム　クローズ"

    '   フォームがクローズされた時
    '　引数    ：sender  =このオブジェクトを発生させたオブジェクトへの参照
    '          ：e       =クローズ・イベントに関するデータを含んでいるオブジェクト
    '    戻り値    ：NON
    '　機能      ：
    '　備考      ：

    Private Sub frm_InportCar_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '-------------------------------------------------------------------------------
        '   データベースマイＯＰＥＮフラグ＝Trueの場合クローズ処理
        '       (データベースオープンしていた場合)
        '-------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------
        '   カーソルを砂時計に変える（SAND CURSOR)
        '-------------------------------------------------------------------------------
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        '--------------------------------------
        '   データベースマイＯＰＥＮフラグ=True
        '          =データベースオープン
        '----------------------------------------
        If ObjblnPostNoMdbMyOpen = True Then
            'データベースＣＬＯＳＥ
            Call ComMjOLE.S_JetMdbClosePostNoMdb()
        End If
        '-------------------------------------------------------------------------------
        '   カーソルを元に戻す
        '-------------------------------------------------------------------------------
        Cursor.Current = System.Windows.Forms.Cursors.Default

        '-------------------------------------------------------------------
        '   作業ファイルの消去
        '-------------------------------------------------------------------
        Try
            '   アプリケーションのタイトルの取得
            If Dir(My.Application.Info.Title & ".ini", FileAttribute.Normal) <> "" Then
                '   ワーク・ファイルの削除
                Kill(My.Application.Info.Title & ".ini")
            End If

        Catch ex As Exception
            '   エラーは無視

        End Try

        '   画面中断
        Me.Dispose()
    End Sub

    '   フォームがクローズされる前
    '　機能      ：処理中の場合はクローズを取り消す
    Private Sub frm_InportCar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close request is cancelled while ObjShtEntryMode is 2 or 3; Load sets it to 0, so at
        ' that value the close proceeds and FormClosed runs.
        If ObjShtEntryMode = 2 Or ObjShtEntryMode = 3 Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
#End Region

#Region "フォーム キーダウン"

    ' KeyDown イベントは、ユーザーがキーボードからキーを押すとき、
    ' フォーカスがあるコントロールのいずれかに対して発生します。

    '　引数　　：sender  =このオブジェクトを発生させたオブジェクトへの参照
    '          ：e       =キー・イベントに関するデータを含んでいるオブジェクト
    '    戻り値    ：NON
    '　機能    ：キーダウンした時の処理
    '　備考      ：ｴｽｸﾘｰﾝﾊﾟｽ対応

    Private Sub frm_InportCar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '   各変数の宣言
        Dim sConP As Short
        ' a_KeyCode holds the key without modifiers; a_shift holds only the modifier bits.
        Dim a_KeyCode, a_shift As Short
        '   KEY値のセット
        a_KeyCode = CShort(e.KeyCode)
        ' KeyData keeps modifier flags above the low 16 bits (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division by &H10000 leaves just those flags: plain F5 gives 0,
        ' Shift+F5 gives 1, Ctrl+Shift+F5 gives 3.
        a_shift = CShort(e.KeyData \ &H10000)
        'CTRLキーチェック
        If e.Modifiers = Keys.Control Then
            ' The test is an exact match, so only Ctrl with no other modifier is treated as a Ctrl
            ' press, and nothing below handles it.
            sConP = 1
        Else
            ' Ctrl combined with Shift or Alt also reaches this branch, but a_shift is then
            ' nonzero, so no function key is dispatched.
            sConP = 0
        End If
        '   CTRLでない場合
        If sConP = 0 Then
            '   シフトキーなしの場合
            If a_shift = 0 Then
                ' Each key acts only while its button is enabled, so disabling a button also
                ' disables its key. Keys other than F1–F12 and Escape are ignored.
                Select Case a_KeyCode

                    'F1～F12キー押下処理（コマンドボタンＣｌｉｃｋイベント）
                    Case System.Windows.Forms.Keys.F1 'ファンクション１（Ｆ１）が押された場合
                        If CmdFkey1.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey1, e)
                        End If
                    Case System.Windows.Forms.Keys.F2 'ファンクション２（Ｆ２）が押された場合
                        If CmdFkey2.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey2, e)
                        End If
                    Case System.Windows.Forms.Keys.F3 'ファンクション３（Ｆ３）が押された場合
                        If CmdFkey3.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey3, e)
                        End If
                    Case System.Windows.Forms.Keys.F4 'ファンクション４（Ｆ４）が押された場合
                        If CmdFkey4.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey4, e)
                        End If
                    Case System.Windows.Forms.Keys.F5 'ファンクション５（Ｆ５）が押された場合
                        If CmdFkey5.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey5, e)
                        End If
                    Case System.Windows.Forms.Keys.F6 'ファンクション６（Ｆ６）が押された場合
                        If CmdFkey6.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey6, e)
                        End If
                    Case System.Windows.Forms.Keys.F7 'ファンクション７（Ｆ７）が押された場合
                        If CmdFkey7.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey7, e)
                        End If
                    Case System.Windows.Forms.Keys.F8 'ファンクション８（Ｆ８）が押された場合
                        If CmdFkey8.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey8, e)
                        End If
                    Case System.Windows.Forms.Keys.F9 'ファンクション９（Ｆ９）が押された場合
                        If CmdFkey9.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey9, e)
                        End If
                    Case System.Windows.Forms.Keys.F10 'ファンクション１０（Ｆ１０）が押された場合
                        If CmdFkey10.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey10, e)
                        Else
                            ' When the start button is disabled, F10 sends an Escape keystroke
                            ' instead, and any SendKeys error is ignored. Because KeyPreview is
                            ' on, that Escape can come back through this handler and set
                            ' ObjBlnStop.
                            On Error Resume Next
                            System.Windows.Forms.SendKeys.Send("{ESC}")
                            On Error GoTo 0
                        End If
                    Case System.Windows.Forms.Keys.F11 'ファンクション１１（Ｆ１１）が押された場合
                        If CmdFkey11.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey11, e)
                        End If
                    Case System.Windows.Forms.Keys.F12 'ファンクション１２（Ｆ１２）が押された場合
                        If CmdFkey12.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey12, e)
                        End If
                    Case System.Windows.Forms.Keys.Escape
                        'ｴｽｸﾘｰﾝﾊﾟｽ
                        If ObjBlnStop = False Then
                            ' The flag is only raised here and is never cleared by this form's
                            ' events.
                            ObjBlnStop = True
                        End If
                End Select

                Exit Sub
            Else
                '   シフトキー等が押されている場合
                Select Case a_KeyCode
                    ' F1–F8 with Shift or Alt are matched but do nothing, the same as every other
                    ' modified key.
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                End Select
            End If
        End If
    End Sub

#End Region 'フォーム キーダウン

#Region "フォーム ロード"
    '------------------------------
    'フォームロード（Form Load)イベント
    '------------------------------
    '   発生条件
    '       アプリケーションの起動時、
    '       フォームがロードされた場合
    '
    '   イベント発生時の処理
    '       フォームに初期値を代入してきます。
    '       （変数及び項目の初期化)

    Private Sub frm_InportCar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iTabIdx As Integer 'タブ移動用インデックス
        Dim btn As System.Windows.Forms.Button() 'ファンクションキー（ボタン配列）
        Dim i As Short '汎用カウンタ対応
        '-------------------------------------------------------------------
        '   キープレビューの設定
        '-------------------------------------------------------------------
        Me.KeyPreview = True    '   キープレビュー＝真
        '-------------------------------------------------------------------
        '   データベースマイＯＰＥＮフラグ＝Ｆａｌｓｅ
        '-------------------------------------------------------------------
        '   理由：Ｆｆｒｍ_ＰＯＳＴＮＯＫＥＹ（郵便基本住所マスター参照）
        '           へフォームロード出来なくなるため、マイＯＰＥＮ対応
        '-------------------------------------------------------------------
        ObjblnPostNoMdbMyOpen = False           '   ＭＹＯＰＥＮフラグ＝Ｆａｌｓｅ
        '----------------------------------------------------------
        '   郵便番号マスタオープン
        '----------------------------------------------------------
        If ComMjOLE.PubBlnOpenModePostNo = False Then
            '   データベースをオープンする
            If ComMjOLE.P_JetMdbOpenPostNoMDB() = False Then 'ADODB化対応による変更 2014/06/02
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & Chr(13) & Chr(10) & "処理を中止します。", "S", 1)
                ' Close is posted with BeginInvoke so it runs after Load returns, not during it.
                ' The ownership flag stays False, so FormClosed does not try to close the
                ' database.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                Exit Sub
            Else
                ' Set only when this form did the opening. If PubBlnOpenModePostNo was already
                ' True, the flag stays False and the connection is left for its existing owner to
                ' close.
                ObjblnPostNoMdbMyOpen = True    '   マイＯＰＥＮフラグ＝True
            End If
        End If
        '----------------------------------------------------------
        '   画面サイズを設定(最小サイズ 800 * 600)
        '   フォーム項目ロケーション設定・サイズの設定のための基本位置を設定する
        '-----------------------------------------------------------
        ObjIntMinWidth = 800    '   画面幅最小値セット
        ObjIntMinHeigt = 600    '   画面高さ最小値セット
        ' Assigning Width and Height raises Resize, which lays out the grid, progress bar, panel
        ' and buttons from these sizes.
        Width = ObjIntMinWidth  '   フォーム幅（最小値とイコール設定）
        Height = ObjIntMinHeigt '   フォーム高さ（最小値とイコール設定）
        '----------------------------------------------------------
        '   ファンクションキーパラメータ表示
        '----------------------------------------------------------
        btn = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' The loop runs i from 0 to 10 and touches indices 1 to 11, which clears CmdFkey2 through
        ' CmdFkey12. CmdFkey1 is labelled just below, and its TabStop is turned off in Resize.
        For i = 0 To CInt(btn.Length - 2)
            btn(i + 1).Text = ""
            btn(i + 1).TabStop = False
        Next
        'F1キー使用可
        CmdFkey1.Text = "F1:選択" '選択
        ' Only F1, F10 and F12 get captions and tooltips. The other nine buttons keep empty text.
        ToolTip1.SetToolTip(CmdFkey1, "F1:選択　取込ファイルを選択します。（ＴＡＢ区切りのテキストファイル）")
        'F10使用可
        CmdFkey10.Text = "F10:開始" '開始
        ToolTip1.SetToolTip(CmdFkey10, "F10:開始　取込を開始します。")
        'F12使用可
        CmdFkey12.Text = "F12:終了" '終了
        ToolTip1.SetToolTip(CmdFkey12, "F12:終了　終了します。")

        '============================================================================
        '   処理モードをクリア（０：処理中・指示待ち)。この値によって処理を制止する。
        '============================================================================
        ObjShtEntryMode = 0     '   処理モードを０（処理中）とする
        '============================================================================
        '   タブインデックスのセット
        '============================================================================
        iTabIdx = 0         'タブインデックスを初期化

        ' Tab order runs from 0 to 5: GroupBox1, its two option buttons, GroupBox2, then its two
        ' option buttons.
        GroupBox1.TabIndex = iTabIdx '   取込データを取込OK以外の時の処理方法のグループ
        iTabIdx = iTabIdx + 1 '   タブ移動番号（１をプラス）
        Rbtn1Skip.TabIndex = iTabIdx '   車台番号キーを追加・更新しない場合のタブ移動
        iTabIdx = iTabIdx + 1 '   タブ移動番号（１をプラス）
        Rbtn2NewCd.TabIndex = iTabIdx '   車台番号キーを追加する場合のタブ移動
        iTabIdx = iTabIdx + 1 '   タブ移動番号（１をプラス）

        GroupBox2.TabIndex = iTabIdx '   取込データを取込OK以外の時の処理方法のグループ
        iTabIdx = iTabIdx + 1 '   タブ移動番号（１をプラス）
        RbtnDbl2_1Skip.TabIndex = iTabIdx '   ２行目はスキップする場合のタブ移動
        iTabIdx = iTabIdx + 1 '   タブ移動番号（１をプラス）
        RbtnDbl2_2NewCd.TabIndex = iTabIdx '   ２行目を採用する場合のタブ移動

        ' The result panels and both option groups start hidden.
        PnlCustCarNoResult.Visible = False  'コードの存在確認パネルを非表示
        GroupBox1.Visible = False           '取込データを取込OK以外の時の処理方法のグループ
        GroupBox2.Visible = False           '取込データを取込OK以外の時の処理方法のグループ

        ToolTip1.SetToolTip(lblCode1Ok, "取込んだ車台番号に重複値はありません。")
        ToolTip1.SetToolTip(lblCode2Out, "取込んだ車台番号は空値です。")

        ' The group caption is copied into the tooltip once, at load time, so a later change to
        ' GroupBox1.Text or GroupBox2.Text does not update these tooltips.
        ToolTip1.SetToolTip(lblCode3DblMf, "取込んだ車台番号は追加先に既に存在しているので処理方法を" & vbNewLine & GroupBox1.Text & " から指定して下さい。")
        ToolTip1.SetToolTip(lblCode4DblImpData, "取込んだ車台番号は取込データ内に複数存在しているので処理方法を" & vbNewLine & GroupBox2.Text & " から指定して下さい。")

        PnlCustCdResult.Visible = False     'コードの存在確認パネルを非表示

        ToolTip1.SetToolTip(lblCustCode1, "取込んだ関連顧客コードの対象顧客マスタが有りました。")
        ToolTip1.SetToolTip(lblCustCode2, "取込んだ関連顧客コードの対象顧客マスタは有りません。" & vbCrLf & "取込後に顧客車両メンテで関連付を行えます。")
        ToolTip1.SetToolTip(lblCustCode3, "取込んだ関連顧客コードの対象顧客マスタは有りませんでしたが、" & vbCrLf & "顧客マスタ外部データ取込で取込んだ際の旧顧客コードに対象コードが有りました。" & vbCrLf & "取込後に顧客車両メンテで関連付を行えます。")

        '--------------------------------------------------------------------------------
        '   タイトルの設定
        '　　【最後に、バージョンｉｎｆｏの文字列をタイトルの左に付加】
        '--------------------------------------------------------------------------------
        '   引数
        '     ０：バージョン・リビジョン編集、１：バージョンのみ、２：リビジョンのみ
        '--------------------------------------------------------------------------------
        Text = MjComFileCtrl.P_GetVersion(0) & " 外部データ取込　顧客車両マスタ"
        ' The on-form label omits the version prefix that the window title carries.
        lblTitle.Text = "外部データ取込　顧客車両マスタ"
        ' strFrmTitla keeps the full window text, including the version prefix.
        strFrmTitla = Text      'フォームのタイトルをセット
        'ｴｽｸﾘｰﾝﾊﾟｽ
        lblInfo.Text = "F1:選択 で取込むテキストファイルを選択して下さい。"
        ' The path is joined directly to the file name, so PubStrDataPath must already end with a
        ' path separator.
        lblFile.Text = "対象データベース=" & PubStrDataPath & "AllData.mdb"  '2020/04/01 ﾌｫﾙﾀﾞ変更
        lblInfoSpd.Text = ""

        ' The grid starts with zero rows and stays hidden until there is data to show.
        FpSpread1.ActiveSheet.RowCount = 0
        FpSpread1.Visible = False
        ProgressBar1.Visible = False
    End Sub
#End Region 'フォーム　ロード


#Region "フォーム Resize対応"
    '=======================================================
    '   フォームサイズ変更の場合の対応
    '   　コントロールリサイズ処理
    '------------------------------------------------------
    '   引数　:sender =このオブジェクトを発生させたオブジェクトへの参照
    '           e     =イベントに関するデータを含んでいるオブジェクト
    '   機能　:サイズ変更時の処理
    '   備考　:フォーム項目の再サイズ設定は、
    '          ObjIntMinWidth,ObjIntMinHeigt にセットされている
    '          最小フォームサイズをもとに、行う。
    '------------------------------------------------------
    Private Sub frm_InportCar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '----------------------------------------
        '   最小フォーム幅＞現在のフォーム幅
        '----------------------------------------
        If Me.Width < ObjIntMinWidth Then
            ' Setting Width here raises Resize again. The nested call sees a width at or above the
            ' minimum and lays out the controls normally.
            Me.Width = ObjIntMinWidth
        End If
        '----------------------------------------
        '   最小フォーム高さ＞現在のフォーム高さ
        '----------------------------------------
        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt
        End If
        '---------------------------------------------------------
        'SPREAD（メインデータ表示SPREADのサイズ設定）
        '---------------------------------------------------------
        FpSpread1.Height = Me.Height - 200
        ' The grid is sized from the form's outer dimensions, leaving 200 px of height for the
        ' header area, progress bar and button panel.
        FpSpread1.Width = Me.Width - 30
        '---------------------------------------------------------
        'PROGRESSBAR
        '---------------------------------------------------------
        ProgressBar1.Top = FpSpread1.Top + FpSpread1.Height + 5
        ' The progress bar sits 5 px below the grid and matches its left edge and width.
        ProgressBar1.Left = FpSpread1.Left
        ProgressBar1.Width = FpSpread1.Width
        '---------------------------------------------------------
        'パネル
        '---------------------------------------------------------
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        ' The button panel is placed 5 px below the progress bar, so its position follows the grid
        ' height.
        Panel1.Top = ProgressBar1.Top + ProgressBar1.Height + 5    'パネル１th Position
        '---------------------------------------------------------
        'ファンクションボタン調整
        '---------------------------------------------------------
        Dim btnFuns() As System.Windows.Forms.Button        'コマンドボタン配列
        Dim i As Integer                                    '汎用カウンタ
        Dim BtnFunsW As Integer                             'ボタン幅

        btnFuns = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12} 'ファンクションスイッチをButton配列へ代入
        '-------------------------------------------------------------
        '   ボタンの幅を計算
        '-------------------------------------------------------------
        BtnFunsW = CInt(Int((Panel1.Width - 65) / 12))
        btnFuns(0).Left = 5
        btnFuns(0).Top = 5
        btnFuns(0).Width = BtnFunsW
        btnFuns(0).Height = 20
        btnFuns(0).TabStop = False
        ' Each later button is placed 5 px to the right of the previous one and copies its top,
        ' width and height, so all twelve match CmdFkey1.
        For i = 0 To CInt(btnFuns.Length - 2)
            btnFuns(i + 1).Left = btnFuns(i).Left + btnFuns(i).Width + 5
            btnFuns(i + 1).Top = btnFuns(i).Top
            btnFuns(i + 1).Width = btnFuns(i).Width
            btnFuns(i + 1).Height = btnFuns(i).Height
        Next
    End Sub
#End Region

End Class
