' Runs an import screen that loads a tab-delimited text file into a spread, shows how each row
' relates to the existing goods master, and then writes the accepted rows. Load sets up the
' captions, the key map and the default radio choices while ObjBlnFirst is True, so the radio
' handlers stay silent until setup ends. F1 reads the file and fills the duplicate and
' out-of-range counters that drive the colour legend, tooltips and which option groups appear. F10
' (button or key) runs S_CmdF10KeyRun, which judges the final rows, updates the goods master, then
' the group-2 and unit masters, and closes the form only when the master update succeeds. The
' radio handlers rerun S_SetOutPutCheckBox so the rows marked for import follow the chosen
' handling.
Partial Public Class frm_InportGoods
    Inherits System.Windows.Forms.Form

#Region "Objects"


    'ToolTip
    '同じ定数は frm_InportGoods.vb に宣言済み（二重宣言のため以下 4 行はコメント）
'    Private Const ObjCnStrToolTiplblCode2Out As String = "取込んだ販売品CDは仕様範囲外です。処理方法を" & vbCrLf & _
'                                                           "[販売品CDが範囲外の場合の処理](背景が空色)をから指定して下さい。"
'    Private Const ObjCnStrToolTiplblCode3DblMf As String = "取込んだ販売品CDは追加先に既に存在してます。処理方法を" & vbCrLf _
'                                  & "[同一販売品CDが既存データに存在する場合の処理](背景が赤色)から指定して下さい。"
    ''取込データ取込データ内で重復あり

    'Form最小の大きさ

#End Region

#Region "Form_Load"
    Private Sub frm_InportGoods_Load(ByVal sender As Object, _
                                ByVal e As System.EventArgs) _
                                Handles MyBase.Load

        Dim strMsg1 As String '2007.02.28
        Me.KeyPreview = True    '2007.03.05

        ' Stays False when PubBlnOpenModePostNo was already True, so the flag is True only when
        ' this form performed the open itself.
        ObjblnPostNoMdbMyOpen = False '20080602
        ' If the open fails, the message is shown and the rest of Load is skipped.
        If ComMjOLE.PubBlnOpenModePostNo = False Then
        If ComMjOLE.P_JetMdbOpenPostNoMDB() = False Then
            strMsg1 = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
            ComMjMsgBox.S_MsgBox(strMsg1, "S", 1)
            Exit Sub
        End If
            ObjblnPostNoMdbMyOpen = True '20080602
        End If '20080602

        '2007.03.23 レイアウト非依存にする
        ObjIntMinWidth = 800 '2007.02.28
        ObjIntMinHeigt = 600
        'Formの最小のサイズを設定
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt

        'ファンクションキーボタンをまとめる
        Dim CmdFkey(11) As Button                  '*ボタンを管理する配列
        ' The same twelve-button array is built again in Resize, because each handler keeps its
        ' own local copy.
        CmdFkey(0) = Me.CmdFkey1 '
        CmdFkey(1) = Me.CmdFkey2 '
        CmdFkey(2) = Me.CmdFkey3 '
        CmdFkey(3) = Me.CmdFkey4 '
        CmdFkey(4) = Me.CmdFkey5 '
        CmdFkey(5) = Me.CmdFkey6 '
        CmdFkey(6) = Me.CmdFkey7 '
        CmdFkey(7) = Me.CmdFkey8 '
        CmdFkey(8) = Me.CmdFkey9 '
        CmdFkey(9) = Me.CmdFkey10 '
        CmdFkey(10) = Me.CmdFkey11 '
        CmdFkey(11) = Me.CmdFkey12 '

        'Tabストップ不要
        Dim i As Short
        ' The loop writes CmdFkey(i + 1), so it clears the text and tab stop of buttons 2 to 12
        ' only; button 1 gets its text on the next lines. A button left with blank text is treated
        ' as inactive by CmdFkey_Click.
        For i = 0 To CmdFkey.Length - 2
            CmdFkey(i + 1).Text = ""        '2007.02.27
            CmdFkey(i + 1).TabStop = False
        Next i

        '*ファンクション機能を設定
        Me.CmdFkey1.Text = "F1:選択"
        ToolTip1.SetToolTip(Me.CmdFkey1, "F1:選択　取込ファイルを選択します。（ＴＡＢ区切りのテキストファイル）")
        Me.CmdFkey10.Text = "F10:開始"
        ToolTip1.SetToolTip(Me.CmdFkey10, "F10:開始　取込を開始します。")
        '
        Me.CmdFkey12.Text = "F12:終了"
        ToolTip1.SetToolTip(Me.CmdFkey12, "F12:終了　終了します。")
        '画面変数
        ObjBlnFirst = True

        ObjShtEntryMode = 0

        'タブオーダー
        Dim intTabIndex As Integer = 0
        ' Tab indexes run from 0 to 7 in the order listed, which is also the order Enter moves
        ' through in S_EnterKeyToNextControl.
        Me.GroupBox1.TabIndex = intTabIndex
        intTabIndex += 1
        Me.Rbtn1Skip.TabIndex = intTabIndex
        intTabIndex += 1
        Me.Rbtn2NewCd.TabIndex = intTabIndex
        intTabIndex += 1
        Me.Rbtn3OW.TabIndex = intTabIndex
        intTabIndex += 1
        Me.GroupBox2.TabIndex = intTabIndex
        intTabIndex += 1
        Me.RbtnDbl2_1Skip.TabIndex = intTabIndex
        intTabIndex += 1
        Me.RbtnDbl2_2NewCd.TabIndex = intTabIndex
        intTabIndex += 1
        Me.ChkTopRowNonGet.TabIndex = intTabIndex


        '件数、結果を表示するパネルは消す
        Me.PnlCustCdResult.Visible = False
        'ラジオボタンを不可視とする
        Me.GroupBox1.Visible = False
        Me.GroupBox2.Visible = False

        ''ラジオボタンのツールチップを設定
        ToolTip1.SetToolTip(lblCode1Ok, ObjCnStrToolTiplblCode1Ok)
        ' These give the colour labels their base text; after a file is read, CmdFkey_Click
        ' replaces them with the same text plus a count.
        ToolTip1.SetToolTip(lblCode2Out, ObjCnStrToolTiplblCode2Out)
        ToolTip1.SetToolTip(lblCode3DblMf, ObjCnStrToolTiplblCode3DblMf)
        ToolTip1.SetToolTip(lblCode4DblImpData, ObjCnStrToolTiplblCode4DblImpData)
        ' オンラインヘルプボタン
        ToolTip1.SetToolTip(Me.BtnHelp, "オンラインヘルプ　オンラインヘルプサイトを" & _
                             vbCrLf & "既定のインターネットブラウザーで開きます。" & _
                             vbCrLf & "インターネット接続環境下で利用できます。")

        ' Product kinds 2 and 4 get their own caption and title; any other kind keeps only the
        ' version text and an empty title label.
        Select Case ComMjVariable.PubIntProductOfKind
            Case 2
                '取込元MDBをひとつにする20080728
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 外部データ取込　販売品マスタ HHK"
                Me.lblTitle.Text = "外部データ取込　販売品マスタ HHK"
            Case 4 'CP8DB
                '取込元MDBをひとつにする20080728
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 外部データ取込　販売品マスタ CP8DB"
                Me.lblTitle.Text = "外部データ取込　販売品マスタ CP8DB"

            Case Else
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " "
                Me.lblTitle.Text = ""
        End Select
        ' Keeps the composed caption so it can be reused after Me.Text has changed.
        strFrmTitla = Me.Text

        Me.lblInfo.Text = "F1:選択 で取込むテキストファイルを選択して下さい。"

        Me.lblFile.Text = "対象データベース=" & ComMjVariable.PubStrDataPath & "AllData.mdb"

        Me.lblInfoSpd.Text = ""
        ' The spread starts empty and hidden; it is shown again only after a file read returns
        ' rows.
        Me.FpSpread1.ActiveSheet.RowCount = 0
        Me.FpSpread1.Visible = False
        Me.ChkTopRowNonGet.Checked = False

        'CheckedはFile読込後代入
        Me.Rbtn1Skip.Checked = True
        Me.RbtnDbl2_1Skip.Checked = True

        ' From here on, any radio change reruns S_SetOutPutCheckBox.
        ObjBlnFirst = False

        'Arrow Key無効
        Dim im As FarPoint.Win.Spread.InputMap '*使用は不可で
        ' Mapping F1 to F12 to no action means the spread itself performs no built-in action for
        ' them while it or one of its children has focus.
        im = Me.FpSpread1.GetInputMap( _
             FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused) '
        '上下左右ファンクション上下使用 Actionを割り当ない時は何も行われません。
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                Keys.F1, Keys.None), _
                FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
               Keys.F2, Keys.None), _
               FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                 Keys.F3, Keys.None), _
                 FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                  Keys.F4, Keys.None), _
                  FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                  Keys.F5, Keys.None), _
                  FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                 Keys.F6, Keys.None), _
                 FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                 Keys.F7, Keys.None), _
                 FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                 Keys.F8, Keys.None), _
                 FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                 Keys.F9, Keys.None), _
                 FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                 Keys.F10, Keys.None), _
                 FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                 Keys.F11, Keys.None), _
                 FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke( _
                Keys.F12, Keys.None), _
                FarPoint.Win.Spread.SpreadActions.None)

    End Sub
#End Region

#Region "Form_Resize"
    ''' <summary>
    ''' Setting Width or Height inside this handler raises Resize again; the second pass finds the
    ''' size at the minimum and goes on with the layout.
    ''' </summary>
    Private Sub frm_InportGoods_Resize(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles Me.Resize
        '画面が小さくなり過ぎた時の制御、
        'Formの移動が最小限に押さえる制御

        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If

        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt
        End If

        '画面中央
        Me.PnlCustCdResult.Left = Me.Width - 360
        Me.GroupBox1.Left = Me.Width - 385
        Me.GroupBox2.Left = Me.Width - 385
        '------------------------------------------------------------------
        'SSのサイズを設定
        '------------------------------------------------------------------
        Me.FpSpread1.Height = Me.Height - 215
        ' At the minimum size of 800 by 600, the spread becomes 770 by 385, and the progress bar
        ' sits 5 pixels below it with the same left edge and width.
        Me.FpSpread1.Width = Me.Width - 30
        Me.ProgressBar1.Top = Me.FpSpread1.Top + FpSpread1.Height + 5       '20080107
        Me.ProgressBar1.Left = Me.FpSpread1.Left
        Me.ProgressBar1.Width = Me.FpSpread1.Width


        '-------------------------------------------------------------------
        '画面下部　ファンクションキー
        '-------------------------------------------------------------------
        'ファンクションキー
        Me.Panel1.Height = 33
        ' The function key strip is placed 80 pixels above the bottom edge of the form, for
        ' example at Top 520 when the height is 600.
        Me.Panel1.Left = 2
        Me.Panel1.Width = Me.Width - 14
        Me.Panel1.Top = Me.Height - 80
        'ファンクションキーボタンをまとめる
        Dim CmdFkey(11) As Button                  '*ボタンを管理する配列
        CmdFkey(0) = Me.CmdFkey1 '
        CmdFkey(1) = Me.CmdFkey2 '
        CmdFkey(2) = Me.CmdFkey3 '
        CmdFkey(3) = Me.CmdFkey4 '
        CmdFkey(4) = Me.CmdFkey5 '
        CmdFkey(5) = Me.CmdFkey6 '
        CmdFkey(6) = Me.CmdFkey7 '
        CmdFkey(7) = Me.CmdFkey8 '
        CmdFkey(8) = Me.CmdFkey9 '
        CmdFkey(9) = Me.CmdFkey10 '
        CmdFkey(10) = Me.CmdFkey11 '
        CmdFkey(11) = Me.CmdFkey12 '

        Dim i As Integer
        ' Each of the twelve buttons gets an equal share of the panel width after a 65-pixel
        ' allowance for gaps and margins. At a form width of 800, Panel1 is 786 wide, so the share
        ' is Int(721 / 12) = 60.
        Dim iWidth As Integer
        'ボタン幅を設定
        iWidth = Int((Panel1.Width - 65) / 12)
        'CmdFkey1の座標設定
        CmdFkey(0).Left = 5
        ' Only the first button gets fixed coordinates; the loop places every later one from its
        ' left neighbour.
        CmdFkey(0).Top = 5
        CmdFkey(0).Width = iWidth
        CmdFkey(0).Height = 20
        CmdFkey(0).TabStop = False
        'CmdFkey2以降の座標設定
        For i = 0 To CmdFkey.Length - 2
            ' Each button starts 5 pixels after the previous one ends. With a width of 60, the
            ' lefts are 5, 70, 135 and so on up to 720, so the last button ends at 780, inside the
            ' 786-pixel panel.
            CmdFkey(i + 1).Left = CmdFkey(i).Left + CmdFkey(i).Width + 5
            CmdFkey(i + 1).Top = CmdFkey(i).Top
            CmdFkey(i + 1).Width = CmdFkey(i).Width
            CmdFkey(i + 1).Height = CmdFkey(i).Height
        Next
    End Sub
#End Region

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        ' オンラインヘルプサイトをインターネットブラウザーで表示する
        ComMjMenuCtrl.S_OpenInterNetURL("cp8dbhelp0001-15.html")
    End Sub

#Region "CmdFkey_Click コマンドファンクション処理"
    ''' <summary>
    ''' One handler serves all twelve buttons and branches on the sender's Name; F2 to F9 and F11 do
    ''' nothing.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles CmdFkey1.Click, CmdFkey2.Click, _
                                      CmdFkey3.Click, CmdFkey4.Click, _
                                      CmdFkey5.Click, CmdFkey6.Click, _
                                      CmdFkey7.Click, CmdFkey8.Click, _
                                      CmdFkey9.Click, CmdFkey10.Click, _
                                      CmdFkey11.Click, CmdFkey12.Click

        ' Appending a space before trimming lets a Nothing text still compare as empty; a blank or
        ' disabled button is ignored after this message is cleared.
        Me.lblInfo.Text = ""
        'Enterキーの使用禁止
        '2007.07.12
        If Trim(CType(sender, Button).Text _
                              & Space(1)) = "" Or _
                              CType(sender, Button).Enabled = False Then
            ' For the F10 button only, an Escape keystroke is sent to the active window.
            If CType(sender, Button).Name = CmdFkey10.Name Then
                SendKeys.Send("{ESC}")
            End If
            Exit Sub
        End If

        '次の画面へ行く、又は、終了する。

        Select Case CType(sender, Button).Name
            Case CmdFkey1.Name      '-------------------------------------- F1:選択
                Dim strDir As String
                Dim intRecCnt As Integer
                '前回のフォルダを取得する
                strDir = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & _
                                My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, _
                                    "F1DIR", "")
                ' Starts from the folder saved under key F1DIR (empty the first time); when no
                ' file is chosen, nothing else changes. The lines after a successful pick read the
                ' chosen path from ObjStrFileName.
                If Prv_GetFileName(4, strDir) = False Then
                    Exit Sub
                End If
                'ファイル名取込元
                Me.lblFile.Text = "読込対象ファイル=" & ObjStrFileName

                Me.lblInfo.Text = "対象データベース=" & ComMjVariable.PubStrDataPath & "AllData.mdb"
                intRecCnt = MjComFileCtrl.P_GetRecordCntFrmTextFile(ObjStrFileName)
                ' Declining the prompt leaves the previous spread contents and the option groups
                ' as they were.
                If ComMjMsgBox.P_MsgYorN(ObjStrFileName & vbCrLf & "を読込みますか？", 0, 1) = False Then
                    Exit Sub
                End If
                'ファイルから読込む
                Me.lblInfoSpd.Text = "読込中です。"
                'Spreadの表示を更新します。
                Application.DoEvents()
                ' The form is disabled while the file is read so that no other key or click can
                ' start a second action; it is re-enabled at the end of this case whatever the
                ' result.
                Me.Enabled = False
                Me.FpSpread1.Visible = False
                Me.PnlCustCdResult.Visible = False
                Me.GroupBox1.Visible = False
                Me.GroupBox2.Visible = False

                ' Only a positive row count leads to the post-processing. S_SetDblCodeOnSpread
                ' runs first, because S_SetOutPutCheckBox and the counters used below depend on
                ' the duplicate marks it sets.
                If P_ReadFile(ObjStrFileName, _
                              ObjIoStream) > 0 Then
                    '重複している販売品CDのインデックス番号をリストする
                    S_SetDblCodeOnSpread()
                    '取込モード　次を設定する
                    S_SetOutPutCheckBox()
                    ' Each option group appears only when its case occurs: GroupBox1 for codes
                    ' that already exist in the master (red), and GroupBox2 for codes out of range
                    ' (blue).
                    Me.FpSpread1.Visible = True
                    Me.PnlCustCdResult.Visible = True
                    'ラジオボタンの設定
                    If ObjIntDblIndexCnt > 0 Then
                        ' If Rbtn1Skip was not already checked, this raises CheckedChanged and
                        ' reruns S_SetOutPutCheckBox, because ObjBlnFirst is False by now.
                        Me.GroupBox1.Visible = True
                        Me.Rbtn1Skip.Checked = True
                    End If
                    If ObjIntDblIndexOutCnt > 0 Then
                        Me.GroupBox2.Visible = True
                        Me.RbtnDbl2_1Skip.Checked = True
                    End If

                    '件数設定2007.02.27
                    ToolTip1.SetToolTip(Me.lblCode1Ok, ObjCnStrToolTiplblCode1Ok & vbCrLf _
                        & ObjIntNormalCnt & "件")
                    ' In VB, + binds tighter than &, so the two yellow counters are added before
                    ' being appended; for example, counts of 1 and 2 give "3件", not "12件".
                    ToolTip1.SetToolTip(Me.lblCode2Out, ObjCnStrToolTiplblCode2Out & vbCrLf _
                        & ObjIntDblIndexOutCnt & "件")
                    ToolTip1.SetToolTip(Me.lblCode3DblMf, ObjCnStrToolTiplblCode3DblMf & vbCrLf _
                        & ObjIntDblIndexCnt & "件")
                    ToolTip1.SetToolTip(Me.lblCode4DblImpData, ObjCnStrToolTiplblCode4DblImpData & vbCrLf _
                        & ObjIntDblIndexCntImpData + ObjIntDblAndKizonIndexCntImpData & "件")
                    ' For example, 10 rows with 6 normal, 1 out of range, 2 existing and 1
                    ' duplicated in the file give "10 件表示中 白=6件 青=1件 赤=2件 黄=1件".
                    Me.lblInfoSpd.Text = FpSpread1.ActiveSheet.RowCount & " 件表示中" & _
                        " 白=" & ObjIntNormalCnt & "件" & _
                          " 青=" & ObjIntDblIndexOutCnt & "件" & _
                          " 赤=" & ObjIntDblIndexCnt & "件" & _
                          " 黄=" & ObjIntDblIndexCntImpData + ObjIntDblAndKizonIndexCntImpData & "件"
                    Me.ProgressBar1.Value = Me.ProgressBar1.Maximum '20080107
                Else
                    ' With no rows read, only the row count is shown, and the spread and groups
                    ' stay hidden.
                    Me.lblInfoSpd.Text = FpSpread1.ActiveSheet.RowCount & " 件表示中"
                End If

                ' The folder of the last chosen file is saved whether the read succeeded or not,
                ' so the next F1 starts there.
                ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & _
                                          My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, _
                                          "F1DIR", MjComStringProc.P_GetFileDir(ObjStrFileName))

                Me.Enabled = True    '2007.02.28
                Me.ProgressBar1.Value = 0 '20080107

            Case CmdFkey2.Name      '-------------------------------- F2:
            Case CmdFkey3.Name      '-------------------------------- F3:
            Case CmdFkey5.Name      '-------------------------------- F5:
            Case CmdFkey7.Name      '-------------------------------- F7:
            Case CmdFkey9.Name      '-------------------------------- F9:
            Case CmdFkey10.Name     '------------------------------- F10：開始
                ' S_CmdF10KeyRun repeats this check, together with the visibility and text checks.
                If CmdFkey10.Enabled = True Then
                    S_CmdF10KeyRun()
                End If
            Case CmdFkey11.Name     '-------------------------------- F11:
            Case CmdFkey12.Name     '-------------------------------- F12:終了
                Me.Close()
        End Select

    End Sub

    '販売品マスタへ取込むメソッド
    Private Sub S_CmdF10KeyRun()
        ' Imports the judged rows into the goods master and then the group-2 and unit masters,
        ' reporting the counts. It is reached both from the F10 button and from the F10 key in
        ' ProcessCmdKey.
        Dim strMsg As String
        Dim strMsg1 As String
        Dim intAddUpdCnt As Integer
        Dim intAddCnt As Integer

        ' A hidden, disabled or blank F10 button blocks the key path as well as the click path.
        If CmdFkey10.Enabled = False _
            Or CmdFkey10.Visible = False _
            Or Trim(CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If

        ' ObjIntMaxRec is reset to 0 on every run. In demo mode it is passed to the limit check,
        ' and a False result stops the run before any prompt.
        ObjIntMaxRec = 0 '20101118
        If ComMjVariable.PubBlnDemo Then '20101118
            '件数Limitがある場合の追加件数上限定数を求める
            If MjComFunc.P_RecordAddNewDemoLimitCheck( _
                     frm_Main.ObjStrTargetMaster, _
                     "", _
                 True, _
                 False, _
                 ObjIntMaxRec) = False Then
                Exit Sub
            End If
        End If '20101118

        ' Nothing is written unless the user confirms.
        If ComMjMsgBox.P_MsgYorN("取込を開始します。" & vbCrLf & _
                                 "よろしいですか？", 0, 1) = False Then
            Exit Sub
        End If

        Me.lblInfoSpd.Text = "取込中です。"
        'Spreadの表示を更新します。
        Application.DoEvents()
        ' The form stays disabled through the judgement and all three master updates.
        Me.Enabled = False
        '最終値で検証
        Call S_SetFinalJudge()
        ' The message is cleared first, so an error report shows only the text produced by this
        ' run of P_Update.
        ObjStrUpdMsg = ""
        ' On failure, the group-2 and unit masters are left alone and the form stays open for
        ' another attempt.
        If P_Update() = False Then
            Dim strMsg2 As String
            strMsg2 = "取込エラーが発生しました。" & vbCrLf _
                     & ObjStrUpdMsg
            ComMjMsgBox.S_MsgBox(strMsg2, "S", 1)
        Else
            '分類2マスタを更新する 追加件数
            intAddCnt = P_UpdateGrp2() '20080114

            '単位マスタを更新する 追加件数
            intAddUpdCnt = P_UpdateUnit()

            ' The group-2 and unit counts come from the return values here, while the goods master
            ' counts come from ObjIntAddCnt and ObjIntAddUpd.
            Me.ProgressBar1.Value = Me.ProgressBar1.Maximum '20080107

            '終了メッセージ表示
            If ObjIntAddCnt = 0 Then
                strMsg = "追加対象の 販売品マスタは 0 件でした。" & vbCrLf
            Else
                strMsg = "販売品マスタを " & ObjIntAddCnt & " 件追加しました。" & vbCrLf
            End If

            ' Lines for overwritten rows, added group-2 rows and added unit rows appear only when
            ' their count is above zero. For example, 5 added rows and 2 group-2 rows produce two
            ' lines, and the overwrite and unit lines are left out.
            If ObjIntAddUpd > 0 Then
                strMsg = strMsg & "販売品マスタを " & ObjIntAddUpd & " 件上書きしました。" & vbCrLf
            End If
            If intAddCnt > 0 Then
                strMsg = strMsg & "分類2マスタを " & intAddCnt & " 件 追加しました。" & vbCrLf
            End If
            If intAddUpdCnt > 0 Then
                strMsg = strMsg & "単位マスタを " & intAddUpdCnt & " 件 追加しました。" & vbCrLf
            End If
            strMsg1 = strMsg & vbCrLf & vbCrLf & "終了します。"
            ComMjMsgBox.S_MsgBox(strMsg1, "I", 1)
            ' No product kind triggers any extra step here.
            Select Case ComMjVariable.PubIntProductOfKind
                Case 2
                Case 4 'CP8DB
                Case 3
            End Select
            Me.Enabled = True   '無効のままの画面は閉じない（Mono）ので、閉じる前に有効に戻す
            Me.Close()
        End If

        ' Reached after an import error, so the still-open form can be used again.
        Me.Enabled = True
    End Sub
#End Region

    'F10が入力されたとき
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' F10 is caught before the focused control sees it. Returning True marks the key as
        ' handled so it is not passed on; this path does not clear lblInfo as a button click does.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

#Region "S_EnterKeyToNextControl Enterキーで順に移動する処理"

    ''' <summary>
    ''' Enter on the checkbox or any radio button moves focus to the next tab stop, descending into
    ''' containers and wrapping from the last control to the first. Marking the key handled stops
    ''' the control from processing Enter itself.
    ''' </summary>
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, _
                      ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                      Handles ChkTopRowNonGet.KeyPress, _
                      Rbtn1Skip.KeyPress, Rbtn2NewCd.KeyPress, Rbtn3OW.KeyPress, _
                      RbtnDbl2_1Skip.KeyPress, RbtnDbl2_2NewCd.KeyPress

        Dim sourceCtrl As Control
        If e.KeyChar = ChrW(Keys.Return) Then
            sourceCtrl = CType(sender, Control)
            Me.SelectNextControl(sourceCtrl, True, True, True, True)
            e.Handled = True
        End If


    End Sub
#End Region

#Region "ラジオボタンのディフォルト選択が変わると、処理対象データが大きく変わるので取込モードを設定しなおす"

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set. Acting
    ''' only when the sender is checked runs the recalculation once per switch.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rbtn1Skip.CheckedChanged, Rbtn2NewCd.CheckedChanged, Rbtn3OW.CheckedChanged
        Dim intRet As Integer
        If ObjBlnFirst = True Then
            Exit Sub
        End If
        Dim rbtn As System.Windows.Forms.RadioButton

        rbtn = TryCast(sender, System.Windows.Forms.RadioButton)
        If Not (rbtn Is Nothing) Then
            ' The import mode is rebuilt from the current state of all radio groups, so it makes
            ' no difference which button raised the event.
            If rbtn.Checked Then
                'チェックされている場合
                If Rbtn1Skip.Checked = True Then
                    intRet = 1
                ElseIf Rbtn2NewCd.Checked = True Then
                    intRet = 2
                Else
                    intRet = 3
                End If
                '取込モード　次を設定する
                Call S_SetOutPutCheckBox()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles the second option group, for out-of-range codes, with the same startup guard and
    ''' checked-sender filter as the first.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged2(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnDbl2_1Skip.CheckedChanged, RbtnDbl2_2NewCd.CheckedChanged
        Dim intRet As Integer
        If ObjBlnFirst = True Then
            Exit Sub
        End If

        Dim rbtn As System.Windows.Forms.RadioButton
        rbtn = TryCast(sender, System.Windows.Forms.RadioButton)
        If Not (rbtn Is Nothing) Then
            If rbtn.Checked Then
                'チェックされている場合
                If RbtnDbl2_1Skip.Checked = True Then
                    intRet = 1
                Else
                    intRet = 2
                End If
                '取込モード　次を設定する
                Call S_SetOutPutCheckBox()

            End If
        End If

    End Sub

#End Region

End Class
