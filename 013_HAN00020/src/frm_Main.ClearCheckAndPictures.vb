' Resets, locks or unlocks, and validates the product-entry fields of the main form, and loads
' product pictures into a row of picture slots. S_FormClear reloads the tax settings, resets the
' hidden keys and the previous-image paths, and, when asked, returns every data field to its
' default and empties each picture slot through S_PicControlChange mode 0. S_FormReadOnly switches
' the form between browse and edit state by changing ReadOnly, TabStop and Enabled together,
' relabelling the picture buttons and swapping which function-key buttons can be used. P_DataCheck
' tidies and checks the fields in screen order, stopping at the first failure with focus on that
' control. It asks for confirmation when the bar code already exists on another undeleted record.
' The arrays ObjPicImage, ObjLblPic, ObjStrPicDir and ObjStrPicFileName are shared state, indexed
' by slot number.
Option Strict Off
Option Explicit On

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '汎用(ASTERISK:売上用)
    '***20050216追加***
    '商品画像ボタン用
    '*************************

    '----------------------------------------------------------------------------------------------------
    '機能      :画面の内容をクリアする
    '返り値    :なし
    '機能説明  :
    '引数      :InClearMode : 画面クリア処理を行うか(True:する、False:しない)
    '更新履歴  :NEW YYYY/MM/DD XXXXXX 機能説明
    '----------------------------------------------------------------------------------------------------
    Private Sub S_FormClear(ByVal InClearMode As Boolean)
        '消費税情報を各端末から取得
        PubDblZeiritsu = P_GetZeiritu((1), PubIntZeiShori, PubIntHasuShori)

        '内部キー設定
        txtCode.Text = "0"
        ' Together with txtCode set to "0" just above, these reset the hidden record keys.
        ' P_DataCheck treats a code of "0" or blank as a new record when it builds its duplicate
        ' bar-code search.
        txtCreateInfo.Text = ""
        txtDeleteFlg.Text = "0"

        '商品画像関連
        Dim IntBtnCount As Integer
        ' This loop clears slots 0 to 4 of the previous-directory and previous-file-name arrays on
        ' every call, even when InClearMode is False. The record of earlier pictures is therefore
        ' dropped whenever the form is reset.
        For IntBtnCount = 0 To 4
            '=== 20070626 === ADD START
            ObjStrPicDirOld(IntBtnCount) = ""
            ObjStrPicFileNamOld(IntBtnCount) = ""
            '=== 20070626 === ADD E N D

        Next

        ' When InClearMode is False, only the hidden keys, the previous-image paths and lblInfo
        ' are reset, and the visible data and pictures stay as they are.
        If InClearMode = True Then
            'データ部クリア
            'コンボボックスプロパティ部クリア
            CmbGrp1.SelectedIndex = 0
            CmbGrp2.SelectedIndex = 0
            '文字型プロパティ部クリア
            txtHINMEI.Text = ""
            txtHINMEI_KANA.Text = ""
            txtHINMEI_HIDE.Text = ""
            '数値型プロパティ部クリア
            txtPRICE.Text = "0"
            txtGENKA.Text = "0"
            txtSP_PRICE1.Text = "0"
            txtSP_PRICE2.Text = "0"
            ' The tax method combo is positioned using PubIntZeiShori as an index, and the rate
            ' text comes from PubDblZeiritsu. Both are filled by the P_GetZeiritu call at the top
            ' of this method, so that call has to stay before this block.
            CmbKazeiKbn.SelectedIndex = 1
            CmbTaxHoho.SelectedIndex = PubIntZeiShori
            txtTaxRitsu.Text = CStr(PubDblZeiritsu)
            CmbMAX_SHOSU.SelectedIndex = 0
            txtMIN_UNIT.Text = "1"
            CmbUnit.SelectedIndex = 0
            RbtnZikoKanriKbn0.Checked = True
            ' This default sort value is the upper limit accepted by the sort-order check in
            ' P_DataCheck, so a freshly cleared form passes that check.
            txtSortId.Text = "9999999"
            txtHINMEI_NOTE.Text = ""
            '生鮮ラクポス用商品マスタ
            txtBarCode.Text = ""

            ''''''''''''商品画像用PictureBoxの画像をクリアして初期化
            For IntBtnCount = 0 To UBound(ObjPicImage)
                '商品画像ラベルを初期化
                S_PicControlChange((0), IntBtnCount, "")
            Next
        End If

        ' The message label is emptied in both modes, after any picture slots have been cleared.
        lblInfo.Text = ""

    End Sub
    '----------------------------------------------------------------------------------------------------
    '機能      : フォーム部品の入力可否設定を行う
    '返り値    : なし
    '機能説明  :
    '引数      : InReadOnlyMode（True : 読込のみ、False : 更新あり）
    '更新履歴  : NEW YYYY/MM/DD XXXXXX 機能説明
    '----------------------------------------------------------------------------------------------------
    Private Sub S_FormReadOnly(ByVal InReadOnlyMode As Boolean)
        Dim WvarReadOnly As Boolean
        Dim WvarTabStop As Boolean
        Dim WvarCount As Integer

        ' WvarReadOnly actually holds the value given to Enabled, and WvarTabStop the value given
        ' to TabStop. Both are the inverse of InReadOnlyMode: for example, InReadOnlyMode True
        ' gives False, which disables the controls and removes them from the tab order.
        If InReadOnlyMode = True Then
            WvarReadOnly = False
            WvarTabStop = False
        Else
            WvarReadOnly = True
            WvarTabStop = True
        End If

        '文字型項目
        txtBarCode.ReadOnly = InReadOnlyMode
        txtHINMEI.ReadOnly = InReadOnlyMode
        txtHINMEI_KANA.ReadOnly = InReadOnlyMode
        txtHINMEI_HIDE.ReadOnly = InReadOnlyMode

        '数値型項目
        txtPRICE.ReadOnly = InReadOnlyMode
        txtGENKA.ReadOnly = InReadOnlyMode
        txtSP_PRICE1.ReadOnly = InReadOnlyMode
        txtSP_PRICE2.ReadOnly = InReadOnlyMode
        txtTaxRitsu.ReadOnly = InReadOnlyMode
        txtMIN_UNIT.ReadOnly = InReadOnlyMode
        txtSortId.ReadOnly = InReadOnlyMode

        txtHINMEI_NOTE.ReadOnly = InReadOnlyMode

        ' ReadOnly above takes InReadOnlyMode directly, while TabStop and Enabled take the
        ' inverted flags. In browse mode the text boxes therefore end up both read-only and
        ' disabled. The combos have no ReadOnly setting and rely on Enabled alone.
        CmbGrp1.TabStop = WvarTabStop
        CmbGrp2.TabStop = WvarTabStop

        txtBarCode.TabStop = WvarTabStop
        txtHINMEI.TabStop = WvarTabStop
        txtHINMEI_KANA.TabStop = WvarTabStop
        txtHINMEI_HIDE.TabStop = WvarTabStop
        txtPRICE.TabStop = WvarTabStop
        txtGENKA.TabStop = WvarTabStop
        txtSP_PRICE1.TabStop = WvarTabStop
        txtSP_PRICE2.TabStop = WvarTabStop
        CmbKazeiKbn.TabStop = WvarTabStop
        CmbTaxHoho.TabStop = WvarTabStop
        txtTaxRitsu.TabStop = WvarTabStop
        CmbMAX_SHOSU.TabStop = WvarTabStop
        txtMIN_UNIT.TabStop = WvarTabStop
        CmbUnit.TabStop = WvarTabStop

        txtSortId.TabStop = WvarTabStop

        txtHINMEI_NOTE.TabStop = WvarTabStop

        CmbGrp1.Enabled = WvarReadOnly
        CmbGrp2.Enabled = WvarReadOnly

        txtBarCode.Enabled = WvarReadOnly
        txtHINMEI.Enabled = WvarReadOnly
        txtHINMEI_KANA.Enabled = WvarReadOnly
        txtHINMEI_HIDE.Enabled = WvarReadOnly
        txtPRICE.Enabled = WvarReadOnly
        txtGENKA.Enabled = WvarReadOnly
        txtSP_PRICE1.Enabled = WvarReadOnly
        txtSP_PRICE2.Enabled = WvarReadOnly
        CmbKazeiKbn.Enabled = WvarReadOnly
        CmbTaxHoho.Enabled = WvarReadOnly
        txtTaxRitsu.Enabled = WvarReadOnly
        CmbMAX_SHOSU.Enabled = WvarReadOnly
        txtMIN_UNIT.Enabled = WvarReadOnly
        CmbUnit.Enabled = WvarReadOnly
        ' Only Enabled is switched for the two radio buttons; their TabStop is left unchanged.
        RbtnZikoKanriKbn0.Enabled = WvarReadOnly
        RbtnZikoKanriKbn1.Enabled = WvarReadOnly

        txtSortId.Enabled = WvarReadOnly

        txtHINMEI_NOTE.Enabled = WvarReadOnly

        '20090323
        '商品画像の更新/表示ボタンの表示を変える
        For WvarCount = 0 To UBound(ObjPicImage)
            ' In edit mode (WvarReadOnly True) each button reads ":設定", and in browse mode ":表示".
            ' Addition binds tighter than &, so slot 2 shows "SHIFT+F3:設定".
            If WvarReadOnly = True Then
                ObjBtnPic(WvarCount).Text = "SHIFT+F" & WvarCount + 1 & ":設定"
            Else
                ObjBtnPic(WvarCount).Text = "SHIFT+F" & WvarCount + 1 & ":表示"
            End If
        Next

        ' Browse mode enables F1 to F3 and F12 and disables F9 to F11, and edit mode does the
        ' reverse. Focus goes to lblInfo in browse mode and to CmbGrp1 in edit mode.
        If InReadOnlyMode = True Then
            CmdFkey1.Enabled = True
            CmdFkey2.Enabled = True
            CmdFkey3.Enabled = True
            CmdFkey9.Enabled = False
            CmdFkey10.Enabled = False
            CmdFkey11.Enabled = False
            CmdFkey12.Enabled = True
            lblInfo.Focus()
        Else
            '消費税率セット（課税区分コードが非課税の場合としても同じ）=== 20070726 ===
            If CmbKazeiKbn.SelectedIndex = 0 Then
                ' This runs after the blanket Enabled assignments above, so it overrides
                ' CmbTaxHoho. When the tax category index is 0 and the tax method index is 2, the
                ' method combo stays disabled in edit mode; any other combination leaves it
                ' enabled.
                If CmbTaxHoho.SelectedIndex = 2 Then
                    CmbTaxHoho.Enabled = False
                Else
                    CmbTaxHoho.Enabled = True
                End If
            Else
                CmbTaxHoho.Enabled = True
            End If

            CmbGrp1.Focus()

            CmdFkey1.Enabled = False
            CmdFkey2.Enabled = False
            CmdFkey3.Enabled = False
            CmdFkey9.Enabled = True
            CmdFkey10.Enabled = True
            CmdFkey11.Enabled = True
            CmdFkey12.Enabled = False
        End If


    End Sub
    '----------------------------------------------------------------------------------------------------
    '機能      : 入力された内容に抜けや、規定外の内容がある場合エラーとする
    '返り値    : 正しい場合 True,不当の場合 False
    '機能説明  : P-Check*を使った書き方にしています
    '引数      : なし
    '更新履歴  : NEW YYYY/MM/DD XXXXXX 機能説明
    '----------------------------------------------------------------------------------------------------
    Private Function P_DataCheck() As Boolean
        ' WobjControl is typed Object, so with Option Strict Off its .text and .Focus calls are
        ' late-bound onto whichever control it currently points to. The one variable is reused for
        ' every field.
        Dim WobjControl As Object
        Dim WintGetPos As String
        Dim WstrWhere As String

        'デフォールト値
        P_DataCheck = False

        'CheckData
        WobjControl = txtHINMEI
        ' Appending a space before Trim turns a Nothing text into an empty string rather than
        ' failing. The trimmed value is written back, so the box shows exactly what was checked.
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckString(WobjControl.text, 1, "品名", 125, True) = False Then
            '-------------------------------------------------------------------------------------------------------
            WobjControl.Focus()
            ' Each failed check puts focus on the control and exits, leaving the default False
            ' result. Later fields are not tidied or checked.
            Exit Function
        End If

        ' The kana field is converted with P_GetFuriganaString and cut to 25 by P_GetStringLeft.
        ' It has no check and cannot make the function fail.
        WobjControl = txtHINMEI_KANA
        WobjControl.text = P_GetFuriganaString(WobjControl.text) '=== 20060131 ===
        WobjControl.text = P_GetStringLeft(WobjControl.text, 25) '20060203
        WobjControl = txtHINMEI_HIDE

        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckString(WobjControl.text, 1, "社内向名称", 125, False) = False Then
            '-------------------------------------------------------------------------------------------------------
            WobjControl.Focus()
            Exit Function
        End If

        ' The price, cost and both spare prices share the same bounds of 999999999 and -999999999.
        WobjControl = txtPRICE
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckNumericWithName("単価", WobjControl.text, 999999999, -999999999, 0, 1, WintGetPos) = False Then
            '===
            WobjControl.Focus()
            Exit Function
        End If

        WobjControl = txtGENKA
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckNumericWithName("原価", WobjControl.text, 999999999, -999999999, 0, 1, WintGetPos) = False Then
            '20060322
            WobjControl.Focus()
            Exit Function
        End If

        WobjControl = txtSP_PRICE1
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckNumericWithName("予備価格1", WobjControl.text, 999999999, -999999999, 0, 1, WintGetPos) = False Then
            '===
            WobjControl.Focus()
            Exit Function
        End If

        WobjControl = txtSP_PRICE2
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckNumericWithName("予備価格2", WobjControl.text, 999999999, -999999999, 0, 1, WintGetPos) = False Then
            '===
            WobjControl.Focus()
            Exit Function
        End If

        ' Minimum sales quantity passes CInt(CmbMAX_SHOSU.Text) where the price checks pass 0, so
        ' the selected entry in CmbMAX_SHOSU must be numeric text. CInt raises an exception on
        ' anything else.
        WobjControl = txtMIN_UNIT
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckNumericWithName("最小販売数量", WobjControl.text, 9999999, 0, CInt(CmbMAX_SHOSU.Text), 1, WintGetPos) = False Then
            '===
            WobjControl.Focus()
            Exit Function
        End If

        ' The sort order is limited to 0 to 9999999, which includes the 9999999 default written by
        ' S_FormClear.
        WobjControl = txtSortId
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckNumericWithName("一覧表示の時の並び", WobjControl.text, 9999999, 0, 0, 1, WintGetPos) = False Then
            '===
            WobjControl.Focus()
            Exit Function
        End If

        WobjControl = txtHINMEI_NOTE
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckString(WobjControl.text, 1, "備考", 250, False) = False Then
            '-------------------------------------------------------------------------------------------------------
            WobjControl.Focus()
            Exit Function
        End If

        ' The bar code is checked with P_CheckStringLenB and a limit of 30, where the other text
        ' fields use P_CheckString.
        WobjControl = txtBarCode
        WobjControl.text = Trim(WobjControl.text & Space(1))
        'スペースのみの場合に備える
        If P_CheckStringLenB(WobjControl.text, 1, "バーコード", 30, False) = False Then
            '-------------------------------------------------------------------------------------------------------
            WobjControl.Focus()
            Exit Function
        End If

        '重複チェック
        If Trim(txtBarCode.Text & "") <> "" Then
            ' The bar code is upper-cased and written back before the Code 39 character check.
            ' Lower-case input is therefore judged, and stored in the box, in upper case.
            txtBarCode.Text = StrConv(txtBarCode.Text, VbStrConv.Uppercase)

            '2:入力チェック
            '相互チェックによる入力内容不整合チェック
            If P_CheckCode39Char(LTrim(txtBarCode.Text & ""), True) = False Then         'True=1バイトスペース不可
                txtBarCode.Focus()
                Exit Function
            End If

            ' An existing record excludes its own IdKey from the duplicate search, while a new
            ' record excludes IdKey 0. For example, txtCode "15" and bar code "ABC" give "WHERE
            ' (IdKey <> 15)  AND (BarCode='ABC')  AND (DeleteFlg='0') ".
            If Trim(txtCode.Text & "") <> "" And Trim(txtCode.Text & "") <> "0" Then
                WstrWhere = "WHERE (IdKey <> " & Trim(txtCode.Text & "") & ") "
            Else
                WstrWhere = "WHERE (IdKey <> 0) "
            End If
            ' Single quotes in the bar code are doubled so they stay inside the SQL string
            ' literal.
            WstrWhere = WstrWhere & " AND (BarCode='" & Replace(Trim(txtBarCode.Text & ""), "'", "''") & "') "
            WstrWhere = WstrWhere & " AND (DeleteFlg='0') "

            '20060322
            If P_GetRecCount(ObjStrTargetMaster, WstrWhere) > 0 Then
                ' Answering No returns False with focus on the bar code. Answering Yes falls
                ' through to True, so a duplicate bar code can still be registered.
                If P_MsgYorN("バーコード = " & Trim(txtBarCode.Text & "") & " は既に存在しています。" & vbCrLf & _
                                "このまま登録して宜しいですか？", 1, 1) = False Then

                    txtBarCode.Focus()
                    Exit Function
                    '-------------------------------------------------------------------------------------------------------
                End If
            End If
        End If


        'データセット
        P_DataCheck = True
    End Function
    '----------------------------------------------------------------------------------------------------
    '機能      : 変更があった画像に画像を設定する為の呼び出し元Proc
    '返り値    :なし
    '機能説明  : 変更があった画像に画像を設定する為の呼び出し元Proc
    '引数      :InIntShoriMode   :処理モード（0:消去/1:初期設定/2:変更反映)
    '引数      :InIntIndex       :イメージのインデックス番号
    '引数      :InStrFileName    :ファイル名（絶対パス）
    '更新履歴  :NEW 20050225
    '----------------------------------------------------------------------------------------------------
    Private Sub S_PicControlChange(ByVal InIntShoriMode As Integer, _
                                    ByVal InIntIndex As Integer, _
                                    ByVal InStrFileName As String)
        ' Mode 0 empties the slot and also forgets its previous path. Mode 1 empties it and shows
        ' the not-set caption. Mode 2 loads the given file. There is no Case Else, so any other
        ' mode only resets the label colours set just below.
        Dim WstrDir As String
        '選択されたイメージ以外を初期化
        ObjLblPic(InIntIndex).BackColor = BackColor
        ObjLblPic(InIntIndex).ForeColor = System.Drawing.Color.Black

        '初期化モード
        Select Case InIntShoriMode
            Case 0  'イメージを消去
                ' The old image is disposed before the reference is dropped, which frees the
                ' bitmap the picture box was holding.
                If Not (ObjPicImage(InIntIndex).Image Is Nothing) Then
                    ObjPicImage(InIntIndex).Image.Dispose()
                    ObjPicImage(InIntIndex).Image = Nothing
                End If
                ObjLblPic(InIntIndex).Text = ""
                ObjLblPic(InIntIndex).BackColor = BackColor
                ObjLblPic(InIntIndex).ForeColor = System.Drawing.Color.Black
                ObjLblPic(InIntIndex).Visible = True
                ObjStrPicDir(InIntIndex) = ""
                ObjStrPicFileName(InIntIndex) = ""
                '=== 20070626 === ADD START
                ObjStrPicDirOld(InIntIndex) = ""
                ObjStrPicFileNamOld(InIntIndex) = ""
                '=== 20070626 === ADD E N D
            Case 1  'イメージ設定（ファイルが無い）
                If Not (ObjPicImage(InIntIndex).Image Is Nothing) Then
                    ObjPicImage(InIntIndex).Image.Dispose()
                    ObjPicImage(InIntIndex).Image = Nothing
                End If
                ObjLblPic(InIntIndex).Text = "画像" & vbCrLf & "未設定"
                ObjLblPic(InIntIndex).BackColor = BackColor
                ObjLblPic(InIntIndex).Visible = True
                ObjStrPicDir(InIntIndex) = ""
                ObjStrPicFileName(InIntIndex) = ""
            Case 2  'イメージ設定
                ' Dir returns a non-empty name only when the file exists; otherwise the slot is
                ' marked as missing below.
                If Dir(InStrFileName) <> "" Then
                    Try
                        '２回目以降のイメージイメージ設定の場合に消す
                        If Not (ObjPicImage(InIntIndex).Image Is Nothing) Then
                            ObjPicImage(InIntIndex).Image.Dispose()
                            ObjPicImage(InIntIndex).Image = Nothing
                        End If

                        'FileStreamオブジェクトを作成する
                        Using fs As New System.IO.FileStream( _
                            InStrFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        'ファイルから画像を読み込む
                        Using PicTmp As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                            ' The image is copied into a new Bitmap inside the Using blocks. The
                            ' stream and the temporary image can then be closed while the picture
                            ' box keeps its own copy. An image from FromStream needs its stream to
                            ' stay open for as long as it is used.
                            ObjPicImage(InIntIndex).Image = New System.Drawing.Bitmap(PicTmp)
                        End Using
                        '閉じる
                        fs.Close()
                        End Using


                        WstrDir = ""
                        ' The file name is returned, and the directory is filled into WstrDir,
                        ' which is reset first. The two parts are stored separately for the slot.
                        ObjStrPicFileName(InIntIndex) = P_GetFileAndPathName(InStrFileName, WstrDir)
                        ObjStrPicDir(InIntIndex) = WstrDir

                        ObjLblPic(InIntIndex).BackColor = BackColor
                        ObjLblPic(InIntIndex).Text = ""
                        ' On success the caption label is hidden so the picture is not covered.
                        ObjLblPic(InIntIndex).Visible = False
                    Catch ex As Exception
                        ' On any failure while loading, a message is shown and the label turns red
                        ' and stays visible. The stored directory and file name are cleared, and
                        ' any earlier image has already been disposed, so the slot is left empty.
                        S_MsgBox("画像表示に失敗しました。" & vbCrLf & ex.Message.ToString, "S", 1)
                        ObjLblPic(InIntIndex).BackColor = System.Drawing.Color.Red
                        ObjLblPic(InIntIndex).ForeColor = System.Drawing.Color.Black
                        ObjLblPic(InIntIndex).Visible = True
                        ObjStrPicDir(InIntIndex) = ""
                        ObjStrPicFileName(InIntIndex) = ""
                    End Try

                Else
                    ' A path that no longer exists is shown as a light-yellow label with red text.
                    ' The slot's stored directory and file name are cleared so it holds no path.
                    ObjPicImage(InIntIndex).Image = Nothing
                    ObjLblPic(InIntIndex).Text = "設定画像" & vbCrLf & "が" & vbCrLf & "有りません"
                    ObjLblPic(InIntIndex).BackColor = System.Drawing.Color.LightYellow
                    ObjLblPic(InIntIndex).ForeColor = System.Drawing.Color.Red
                    ObjLblPic(InIntIndex).Visible = True
                    ObjStrPicDir(InIntIndex) = ""
                    ObjStrPicFileName(InIntIndex) = ""
                End If
        End Select
    End Sub
End Class
