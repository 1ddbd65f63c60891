' Displays one sales-item master record, looked up by the key held in ComMjVariable.PubStrCtrl002,
' together with up to five item pictures. Load first uses ComMjVariable.PubIntProductOfKind to
' pick the table and the picture folder. It then wires the five picture slots into parallel
' arrays, clears the screen, opens the data database if it is not already open, and fills the
' fields through P_FormSet. P_FormSet passes each picture column to S_PicControlChange, which
' keeps a slot's PictureBox, placeholder label and stored path and file name in step. Function
' keys and picture buttons are routed through KeyDown, ProcessCmdKey and the click handlers, and
' closing the form closes the database only when this form opened it.
Option Strict Off
Option Explicit On
Imports System.IO
Public Class ComFrmMfShohinDtlView

    'フォームロードサイズセット用
    Private IntMinWidth As Integer                          'フォーム最小幅サイズ
    ''' <summary>
    ''' Both minimums are captured in Load from the form's size at that moment, and Resize grows the
    ''' form back to them. Before Load they are 0, so no clamp applies.
    ''' </summary>
    Private IntMinHeigt As Integer                          'フォーム最小縦サイズ

    'ローカル変数
    Private ObjblnMyDbOpen As Boolean                       'DBオープンフラグ
    ''' <summary>
    ''' Holds either TblMfShohinHan or TblMfShohin, chosen in Load and spliced into the SQL text in
    ''' P_FormSet.
    ''' </summary>
    Private ObjStrTargetMaster As String                    'MASTER名
    ''' <summary>
    ''' The five arrays indexed 0 to 4 are parallel. Slot n holds picture n+1's PictureBox,
    ''' placeholder label, button, directory and file name, and S_PicControlChange updates them
    ''' together.
    ''' </summary>
    Private ObjPicImage(4) As PictureBox                    '画像格納コントロール
    Private ObjLblPic(4) As Label                           '画像未設定表示用ラベル
    Private ObjBtnPic(4) As Button                          '画像表示ボタン
    Private ObjStrPicDir(4) As String                       '登録ファイルパス
    ''' <summary>
    ''' Prefixed to each PictureName column value in P_FormSet. The value is appended directly, with
    ''' no separator added between folder and name.
    ''' </summary>
    Private ObjStrTargetPicDir As String                    '画像保持場所
    Private ObjStrPicFileName(4) As String                  '画像ファイル名
    ''' <summary>
    ''' Snapshot of each slot's directory and file name as they stood right after P_FormSet loaded
    ''' the record. S_FormClear and mode 0 of S_PicControlChange reset them to empty.
    ''' </summary>
    Private ObjStrPicDirOld(4) As String                    '変更前登録ファイルパス
    Private ObjStrPicFileNamOld(4) As String                '変更前画像ファイル名

    '******************************************************************
    '機能      :閉じれるようになった
    '
    '返り値    :なし
    '
    '機能説明  : 
    '
    '備考      :
    '******************************************************************
    Private Sub ComFrmMfShohinDtlView_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Closes the database only if Load opened it, so a connection that was already open before
        ' this form appeared stays open.
        If ObjblnMyDbOpen = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If
        Me.Dispose()

    End Sub

    '******************************************************************
    '機能      :ファンクション処理
    '
    '返り値    :なし
    '
    '機能説明  :F1～F12までのファンクション処理を行う
    '
    '備考      :
    '******************************************************************
    Private Sub ComFrmMfShohinDtlView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim I As Short
        Dim IntCKey As Short

        ' KeyData carries modifier flags above the low 16 key-code bits. After this division
        ' Shift, Control and Alt give 1, 2 and 4, so IntCKey is 0 for a bare key and, for example,
        ' 1 for Shift+F3.
        IntCKey = CShort(e.KeyData \ &H10000)

        ' Modifiers must equal Control exactly. Ctrl combined with Shift or Alt falls to the other
        ' branch and is then sorted by its IntCKey value.
        If e.Modifiers = Keys.Control Then
            I = 1
        Else
            I = 0
        End If

        If I = 0 Then                                           'コントロールは押されてない
            ' Bare F1 to F12 act like clicking the matching button, but only while that button is
            ' enabled.
            If IntCKey = 0 Then
                Select Case CShort(e.KeyCode)
                    Case Keys.F1                                'F1ファンクション
                        If CmdFkey1.Enabled = True Then
                            CmdFkey_Click(CmdFkey1, e)
                        End If
                    Case Keys.F2                                'F2ファンクション
                        If CmdFkey2.Enabled = True Then
                            CmdFkey_Click(CmdFkey2, e)
                        End If
                    Case Keys.F3                                'F3ファンクション
                        If CmdFkey3.Enabled = True Then
                            CmdFkey_Click(CmdFkey3, e)
                        End If
                    Case Keys.F4                                'F4ファンクション
                        If CmdFkey4.Enabled = True Then
                            CmdFkey_Click(CmdFkey4, e)
                        End If
                    Case Keys.F5                                'F5ファンクション
                        If CmdFkey5.Enabled = True Then
                            CmdFkey_Click(CmdFkey5, e)
                        End If
                    Case Keys.F6                                'F6ファンクション
                        If CmdFkey6.Enabled = True Then
                            CmdFkey_Click(CmdFkey6, e)
                        End If
                    Case Keys.F7                                'F7ファンクション
                        If CmdFkey7.Enabled = True Then
                            CmdFkey_Click(CmdFkey7, e)
                        End If
                    Case Keys.F8                                'F8ファンクション
                        If CmdFkey8.Enabled = True Then
                            CmdFkey_Click(CmdFkey8, e)
                        End If
                    Case Keys.F9                                'F9ファンクション
                        If CmdFkey9.Enabled = True Then
                            CmdFkey_Click(CmdFkey9, e)
                        End If
                    Case Keys.F10                               'F10ファンクション
                        If CmdFkey10.Enabled = True Then
                            ' F10 goes straight to S_CmdF10KeyRun rather than through
                            ' CmdFkey_Click. Plain F10 is also intercepted earlier by
                            ' ProcessCmdKey.
                            Call S_CmdF10KeyRun()
                        End If
                    Case Keys.F11                               'F11ファンクション
                        If CmdFkey11.Enabled = True Then
                            CmdFkey_Click(CmdFkey11, e)
                        End If
                    Case Keys.F12                               'F12ファンクション
                        If CmdFkey12.Enabled = True Then
                            CmdFkey_Click(CmdFkey12, e)
                        End If
                End Select
            Else
                ' With a modifier other than Control alone, for example Shift+F2, F1 to F5 open
                ' picture slots 1 to 5 through BtnPic_Click, provided that slot's button is
                ' enabled.
                Select Case CShort(e.KeyCode)
                    Case Keys.F1
                        If BtnPic1.Enabled = True Then
                            BtnPic_Click(BtnPic1, e)
                        End If
                    Case Keys.F2
                        If BtnPic2.Enabled = True Then
                            BtnPic_Click(BtnPic2, e)
                        End If
                    Case Keys.F3
                        If BtnPic3.Enabled = True Then
                            BtnPic_Click(BtnPic3, e)
                        End If
                    Case Keys.F4
                        If BtnPic4.Enabled = True Then
                            BtnPic_Click(BtnPic4, e)
                        End If
                    Case Keys.F5
                        If BtnPic5.Enabled = True Then
                            BtnPic_Click(BtnPic5, e)
                        End If
                    Case Keys.F6
                    Case Keys.F7
                    Case Keys.F8
                End Select
            End If
        Else                                                    'コントロールは押されている
            If IntCKey = 2 Then
                Select Case CShort(e.KeyCode)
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

                    Case Keys.F11


                End Select
            End If

        End If

    End Sub

    '******************************************************************
    '機能      :フォームLoad
    '
    '返り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '******************************************************************
    Private Sub ComFrmMfShohinDtlView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Short
        Dim ArrCmdFkey() As Button
        Dim StrMessage As String
        Dim StrMsgParam1 As String
        Dim IntParam2 As Integer
        Dim strMstMei As String

        ' KeyPreview lets the form's KeyDown see function keys even while a child control has
        ' focus.
        Me.KeyPreview = True                                                'キーイベントをFormで捕らえる

        'フォームのキャプション
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 販売品マスタメンテ "
        ' Product kind 2 selects the sales-management table and picture folder. Every other value,
        ' including 0, falls to the other table and folder.
        Select Case ComMjVariable.PubIntProductOfKind
            Case 2                                                          '販売管理
                ObjStrTargetMaster = "TblMfShohinHan"
                ObjStrTargetPicDir = ComMjVariable.PubStrDataPathPicOfGoodsHan '画像保持場所
                Me.Text = Me.Text & "販売管理"
            Case Else                                                       'CP8DB
                ObjStrTargetMaster = "TblMfShohin"                          'MASTER名設定
                ObjStrTargetPicDir = ComMjVariable.PubStrDataPathPicOfGoodsCP8 '画像保持場所
                Me.Text = Me.Text & "CarPrint8DB"
        End Select

        'マスタメニュー印字
        Me.lblTitle.Text = "販売品マスタ詳細照会 (CD=" & ComMjVariable.PubStrCtrl002 & ")"

        'フォームの最小幅/高さを設定
        Me.IntMinWidth = Me.Width                                           '最小幅
        Me.IntMinHeigt = Me.Height                                          '最小縦幅

        'ファンクションキー初期化
        ReDim ArrCmdFkey(11)
        ' The same twelve-button list is rebuilt in Resize, and both must keep the F1 to F12
        ' order.
        ArrCmdFkey(0) = Me.CmdFkey1
        ArrCmdFkey(1) = Me.CmdFkey2
        ArrCmdFkey(2) = Me.CmdFkey3
        ArrCmdFkey(3) = Me.CmdFkey4
        ArrCmdFkey(4) = Me.CmdFkey5
        ArrCmdFkey(5) = Me.CmdFkey6
        ArrCmdFkey(6) = Me.CmdFkey7
        ArrCmdFkey(7) = Me.CmdFkey8
        ArrCmdFkey(8) = Me.CmdFkey9
        ArrCmdFkey(9) = Me.CmdFkey10
        ArrCmdFkey(10) = Me.CmdFkey11
        ArrCmdFkey(11) = Me.CmdFkey12
        'ファンクションキーの文字をクリア
        For I = 0 To ArrCmdFkey.Length - 1
            ' All twelve buttons lose their caption and drop out of the tab order, so they are
            ' reached only by click or function key. Only F12 gets its caption back below.
            ArrCmdFkey(I).Text = ""
            ArrCmdFkey(I).TabStop = False
        Next
        'ファンクションキー文字設定
        Me.CmdFkey12.Text = "F12:戻る"

        ' The picture slot arrays must be filled before S_FormClear runs. S_FormClear and
        ' S_PicControlChange index them, and an unfilled slot would be Nothing.
        ObjPicImage(0) = PicImage1
        ObjPicImage(1) = PicImage2
        ObjPicImage(2) = PicImage3
        ObjPicImage(3) = PicImage4
        ObjPicImage(4) = PicImage5

        ObjLblPic(0) = lblPic1
        ObjLblPic(1) = lblPic2
        ObjLblPic(2) = lblPic3
        ObjLblPic(3) = lblPic4
        ObjLblPic(4) = lblPic5

        ObjBtnPic(0) = BtnPic1
        ObjBtnPic(1) = BtnPic2
        ObjBtnPic(2) = BtnPic3
        ObjBtnPic(3) = BtnPic4
        ObjBtnPic(4) = BtnPic5

        '画面項目初期化
        Call S_FormClear()
        ' Reset before the open attempt, so an open that fails or is skipped leaves FormClosed
        ' with nothing to close.
        ObjblnMyDbOpen = False

        'DBオープン
        If ComMjOLE.PubBlnOpenModeData = False Then
            ' The open is attempted only when PubBlnOpenModeData is False. On failure a message is
            ' shown and Load stops with the cleared screen still displayed.
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                StrMessage = "データベースOPENエラー"
                StrMsgParam1 = "S"
                IntParam2 = 1
                ComMjMsgBox.S_MsgBox(StrMessage, StrMsgParam1, IntParam2)
                Exit Sub
            End If
            ObjblnMyDbOpen = True
        End If

        'データ印字
        If P_FormSet(ComMjVariable.PubStrCtrl002) = False Then
            ' Reached when P_FormSet returns False, because no row matched or the read threw. The
            ' screen then keeps the S_FormClear defaults plus any fields read before the failure.
            strMstMei = "データ表示に失敗しました。"
            StrMsgParam1 = "S"
            IntParam2 = 1
            ComMjMsgBox.S_MsgBox(strMstMei, StrMsgParam1, IntParam2)
            Exit Sub
        End If
    End Sub

    '******************************************************************
    '機能      :フォームResizeイベント
    '
    '返り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '******************************************************************
    Private Sub ComFrmMfShohinDtlView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim I As Integer
        Dim ArrCmdFkey() As Button
        Dim IntStep1 As Integer


        ' Growing the form back here keeps it at least as large as it was at Load. While the
        ' minimums are still 0, nothing is clamped.
        If Me.Width < IntMinWidth Then Me.Width = IntMinWidth               '最小幅
        If Me.Height < Me.IntMinHeigt Then Me.Height = Me.IntMinHeigt       '最小縦幅

        'パネルのサイズを変更
        Panel1.Height = 33                                                  'パネル高さ
        Panel1.Left = 2                                                     'パネルLeft位置
        ' The panel spans the form width less 14, and the button row below is laid out within that
        ' width.
        Panel1.Width = Me.Width - 14                                        'パネル幅

        'ファンクションキー初期化
        ReDim ArrCmdFkey(11)
        ArrCmdFkey(0) = Me.CmdFkey1
        ArrCmdFkey(1) = Me.CmdFkey2
        ArrCmdFkey(2) = Me.CmdFkey3
        ArrCmdFkey(3) = Me.CmdFkey4
        ArrCmdFkey(4) = Me.CmdFkey5
        ArrCmdFkey(5) = Me.CmdFkey6
        ArrCmdFkey(6) = Me.CmdFkey7
        ArrCmdFkey(7) = Me.CmdFkey8
        ArrCmdFkey(8) = Me.CmdFkey9
        ArrCmdFkey(9) = Me.CmdFkey10
        ArrCmdFkey(10) = Me.CmdFkey11
        ArrCmdFkey(11) = Me.CmdFkey12

        'ファンクションキーサイズ設定
        IntStep1 = CInt(Int((Panel1.Width - 65) / 12))                      '1ボタンの幅
        ArrCmdFkey(0).Left = 5                                              '起点

        'Index0のファンクションキーを設定
        ArrCmdFkey(0).Top = 5                                               '位置
        ArrCmdFkey(0).Width = IntStep1                                      '幅
        ArrCmdFkey(0).Height = 20                                           'デフォルトボタン設定
        ArrCmdFkey(0).TabStop = False

        'Index0以外のファンクションボタンを設定
        For I = 0 To ArrCmdFkey.Length - 2
            ' Each button starts 5 pixels right of the previous one and copies its top, width and
            ' height. With width 76 the lefts are 5, 86, 167 and so on, so F12 starts at 5 + 11 *
            ' 81 = 896 and ends at 972, inside the 986 panel.
            ArrCmdFkey(I + 1).Left = ArrCmdFkey(I).Left + ArrCmdFkey(I).Width + 5
            ArrCmdFkey(I + 1).Top = ArrCmdFkey(I).Top
            ArrCmdFkey(I + 1).Width = ArrCmdFkey(I).Width
            ArrCmdFkey(I + 1).Height = ArrCmdFkey(I).Height
        Next


    End Sub

    '******************************************************************
    '機能      :ボタンクリックイベント
    '
    '返り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '******************************************************************
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        ' The sender is matched by control Name, and only F10 and F12 act. F12 closes the form,
        ' which runs FormClosed and its database close.
        Select Case CType(sender, Button).Name
            Case Me.CmdFkey10.Name
                Call S_CmdF10KeyRun()
            Case Me.CmdFkey12.Name
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the picture dialog for the clicked button's slot, passing the stored directory, file
    ''' name and heading through shared ComMjVariable fields.
    ''' </summary>
    Private Sub BtnPic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPic1.Click, BtnPic2.Click, BtnPic3.Click, BtnPic4.Click, BtnPic5.Click
        Dim IntIndex As Integer
        Dim StrMessage As String
        Dim StrMsgParam1 As String
        Dim IntParam2 As Integer

        Select Case CType(sender, Button).Name                              'ボタン毎の処理
            Case Me.BtnPic1.Name                                            '画像1設定ボタン
                IntIndex = 0
            Case Me.BtnPic2.Name                                            '画像2設定ボタン
                IntIndex = 1
            Case Me.BtnPic3.Name                                            '画像3設定ボタン
                IntIndex = 2
            Case Me.BtnPic4.Name                                            '画像4設定ボタン
                IntIndex = 3
            Case Me.BtnPic5.Name                                            '画像5設定ボタン
                IntIndex = 4
        End Select

        ' PubBlnCtrl001 is reset before the dialog runs, and this form does not read it
        ' afterwards.
        ComMjVariable.PubBlnCtrl001 = False

        ' A visible placeholder label means the slot holds no loaded image: it was cleared, never
        ' set, its file was missing or loading failed. In that case a message is shown and the
        ' dialog is not opened.
        If ObjLblPic(IntIndex).Visible = True Then
            StrMessage = "設定済の画像はありません。"
            StrMsgParam1 = "S"
            IntParam2 = 1
            ComMjMsgBox.S_MsgBox(StrMessage, StrMsgParam1, IntParam2)
            Exit Sub
        End If
        ComMjVariable.PubStrCtrl001 = ObjStrPicDir(IntIndex)                '元フォルダ設定
        ' This overwrites PubStrCtrl002, which held the record key Load read, so after this call
        ' it holds the picture file name.
        ComMjVariable.PubStrCtrl002 = ObjStrPicFileName(IntIndex)           '対象フォルダを設定
        ' IntIndex is 0-based, so one is added and picture 1 appears as "(販売品画像(1)設定)".
        ComMjVariable.PubStrCtrl003 = "(販売品画像(" & CStr(IntIndex + 1) & ")設定)" '見出し文字設定

        ComMjVariable.PubIntCtrl001 = 0                                     'リサイズ用にサイズ保存不要
        ' ShowDialog blocks until the picture form closes. Nothing on this form is re-read or
        ' refreshed afterwards.
        My.Forms.ComFrmPicSelect.ShowDialog()                               'モーダルで画像表示アップロードフォーム表示

    End Sub

    '******************************************************************
    '機能      : F10ファンクション処理
    '
    '返り値    :なし
    '
    '機能説明  :
    '******************************************************************
    Private Sub S_CmdF10KeyRun()

        ' Returns at once when F10 is disabled, hidden or has a blank caption. Appending an empty
        ' string lets Trim also handle a Nothing caption.
        If Me.CmdFkey10.Enabled = False Or Me.CmdFkey10.Visible = False Or Trim(Me.CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Plain F10 is caught here before normal key processing, because Windows otherwise uses
        ' F10 to activate the menu. Returning True marks it handled, while Shift+F10 and other
        ' combinations differ from Keys.F10 and go to the base class.
        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()                                   'FunctionKey F10 キー押下時の処理
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function

    '******************************************************************
    '機能      :画面設定
    '
    '返り値    :エラーコード
    '
    '機能説明  :
    '******************************************************************
    Private Function P_FormSet(ByVal InStrIndex As String) As Boolean
        Dim StartTimes As Date = Now
        Dim IntIndexNo As Integer
        Dim BlnCheck As Boolean
        Dim strSql As String
        Dim strFrom As String
        Dim strWhere As String
        Dim StrMsgParam1 As String
        Dim IntParam2 As Integer

        Dim StrMstMei As String                                                 'マスタ名称保持用
        Dim StrMIN_UNIT As String                                               '最小単位
        Dim OleCmdSql As OleDb.OleDbCommand
        Dim OleDbDR As OleDb.OleDbDataReader                                    'データリーダー
        Dim strNumFormat As String                                              '数値フォーマット

        BlnCheck = False

        '実行SQL定義
        strSql = "SELECT " & ObjStrTargetMaster & ".* "
        strFrom = "FROM " & ObjStrTargetMaster & " "  'テーブル名

        strWhere = "WHERE ("
        strWhere = strWhere & ObjStrTargetMaster & ".IdKey=?"
        strWhere = strWhere & ") "
        ' For TblMfShohin the text becomes "SELECT TblMfShohin.* FROM TblMfShohin WHERE
        ' (TblMfShohin.IdKey=?) ". The table name is spliced in, while the key is supplied through
        ' a parameter.
        strSql = strSql & strFrom & strWhere

        Try

            OleCmdSql = New OleDb.OleDbCommand(strSql, ComMjOLE.PubCnDat)                           'Command文作成
            ' OLE DB binds ? markers by position, so the @IdKey name does not decide the match.
            ' CDbl throws on a non-numeric or empty key, which lands in the Catch and makes the
            ' method return False.
            OleCmdSql.Parameters.AddWithValue("@IdKey", CDbl(InStrIndex))                          '検索キー
            OleDbDR = OleCmdSql.ExecuteReader()                                                     'コマンド実行
            ' Only the first matching row is read. HasRows then tells whether any row matched, and
            ' a miss leaves BlnCheck False.
            OleDbDR.Read()

            If OleDbDR.HasRows = True Then
                ' Appending an empty string turns a null column into empty text instead of raising
                ' an error.
                txtCode.Text = OleDbDR("IdKey") & ""                                'CODE
                txtBarCode.Text = OleDbDR("BarCode") & ""                           'BarCode

                txtGrp1.Text = OleDbDR("Grp1") & ""                                 '分類1
                txtGrp2.Text = OleDbDR("Grp2") & ""                                 '分類2

                txtHINMEI.Text = OleDbDR("HINMEI") & ""                             '品名
                txtHINMEI_KANA.Text = OleDbDR("HINMEI_KANA") & ""                   'フリガナ
                txtHINMEI_HIDE.Text = OleDbDR("HINMEI_HIDE") & ""                   '社内向品名
                txtSecretNotes.Text = OleDbDR("HINMEI_NOTE") & ""                   '備考
                ' Prices are formatted with thousands separators and no decimals through
                ' P_NumFormatVB.
                txtPRICE.Text = MjComStringProc.P_NumFormatVB(OleDbDR("PRICE") & "", "#,##0")      '単価
                txtGENKA.Text = MjComStringProc.P_NumFormatVB(OleDbDR("GENKA") & "", "#,##0")      '原価
                txtSP_PRICE1.Text = MjComStringProc.P_NumFormatVB(OleDbDR("SP_PRICE1") & "", "#,##0") '予備価格1
                txtSP_PRICE2.Text = MjComStringProc.P_NumFormatVB(OleDbDR("SP_PRICE2") & "", "#,##0") '予備価格2

                ' A null or non-numeric tax category shows the label for code 1. A non-numeric tax
                ' method shows blank instead.
                If IsNumeric(OleDbDR("KazeiKbn")) = False Then                      '課税区分
                    txtKazeiKbn.Text = ComMjComboBox.P_TransComboConst_KazeiKbn(1)          '課税区分初期値
                Else
                    txtKazeiKbn.Text = ComMjComboBox.P_TransComboConst_KazeiKbn(CInt(OleDbDR("KazeiKbn")))
                End If
                If IsNumeric(OleDbDR("TaxHoho")) = False Then
                    txtTaxHoho.Text = ""
                Else
                    txtTaxHoho.Text = ComMjComboBox.P_TransComboConst_TaxHoho(CInt(OleDbDR("TaxHoho")))
                End If
                txtTaxRitsu.Text = OleDbDR("TaxRitsu") & ""                         '消費税率
                txtUnit.Text = OleDbDR("UNIT_NM").ToString + ""                     '単位
                ' Adding a space before Trim makes a null column compare as empty. Only the value
                ' 1 shows する, and anything else, null included, shows しない.
                If Trim(OleDbDR("ZikoKanriKbn").ToString + Space(1)) = "1" Then
                    txtZikoKanriKbn.Text = "する"                       '在庫管理
                Else
                    txtZikoKanriKbn.Text = "しない"                       '在庫管理
                End If
                StrMIN_UNIT = OleDbDR("MIN_UNIT") & ""                              '最小販売単位
                ' The format is #,##0 followed by whatever P_GetNumFormatShosu builds from
                ' MAX_SHOSU. A null MAX_SHOSU cannot pass CInt and sends the read to the Catch.
                strNumFormat = "#,##0" + MjComStringProc.P_GetNumFormatShosu(CInt(OleDbDR("MAX_SHOSU"))) '小数計算付き
                txtMIN_UNIT.Text = MjComStringProc.P_NumFormatVB(StrMIN_UNIT, strNumFormat)    '小数まで設定
                txtMAX_SHOSU.Text = OleDbDR("MAX_SHOSU") & ""                       '最大小数桁

                txtSortId.Text = OleDbDR("SortId") & ""                             '商品表示順
                txtDeleteFlg.Text = OleDbDR("DeleteFlg") & ""                       '削除フラグ

                For IntIndexNo = 1 To 5
                    ' Columns PictureName1 to PictureName5 map to slots 0 to 4; for example,
                    ' PictureName3 fills slot 2. A null or blank name marks the slot as not set,
                    ' otherwise folder plus name is loaded.
                    If Trim(OleDbDR("PictureName" & CStr(IntIndexNo)) & Space(1)) <> "" Then '画像有りの場合
                        Call S_PicControlChange(2, IntIndexNo - 1, ObjStrTargetPicDir & OleDbDR("PictureName" & CStr(IntIndexNo)).ToString)
                    Else
                        Call S_PicControlChange(1, IntIndexNo - 1, "")
                    End If
                    ' The snapshot is taken after S_PicControlChange runs, so a missing or
                    ' unreadable file is recorded here as empty, not as the stored column value.
                    ObjStrPicDirOld(IntIndexNo - 1) = Me.ObjStrPicDir(IntIndexNo - 1) '登録前パス設定
                    ObjStrPicFileNamOld(IntIndexNo - 1) = Me.ObjStrPicFileName(IntIndexNo - 1) '登録前画像名設定
                Next
                txtCreateInfo.Text = " 作成者:" & OleDbDR("CreateUser") _
                                    & " 作成日時:" & OleDbDR("CreateDay") _
                                    & " 更新者:" & OleDbDR("UpdateUser") _
                                    & " 更新日時:" & OleDbDR("UpdateDay")
                ' Set last, so True is returned only when every field above was read without an
                ' exception.
                BlnCheck = True

            End If
            OleDbDR.Close()                                                     'データリーダーCLOSE
            OleCmdSql.Dispose()                                                 'コマンドオブジェクト破棄

        Catch ex As Exception
            ' The reader or command is still Nothing if the failure came before it was created,
            ' hence the checks before closing.
            If OleDbDR IsNot Nothing AndAlso OleDbDR.IsClosed = False Then
                OleDbDR.Close()                                                 'データリーダーCLOSE
            End If
            If OleCmdSql IsNot Nothing Then
                OleCmdSql.Dispose()                                             'コマンドオブジェクト破棄
            End If
            ' The message carries the SQL text, which contains the table name and the ? marker but
            ' not the key value.
            StrMstMei = ex.Message.ToString & vbCrLf & "strSql=" & strSql
            StrMsgParam1 = "S"
            IntParam2 = 1
            ComMjMsgBox.S_MsgBox(StrMstMei, StrMsgParam1, IntParam2)
        End Try


        P_FormSet = BlnCheck
    End Function

    '******************************************************************
    '機能      :画面クリア
    '
    '返り値    :なし
    '
    '機能説明  :
    '******************************************************************
    Private Sub S_FormClear()
        Dim I As Integer

        ' Resets every field to its empty or zero default, which is what stays on screen if the
        ' database open or the record read fails.
        txtCode.Text = "0"                                                     'CODE
        txtBarCode.Text = ""                                                   'バーコード

        txtCreateInfo.Text = ""                                                'INFO

        txtDeleteFlg.Text = "0"

        For I = 0 To 4
            ObjStrPicDirOld(I) = ""
            ObjStrPicFileNamOld(I) = ""
        Next

        txtGrp1.Text = ""                                                       '分類1
        txtGrp2.Text = ""                                                       '分類2

        txtHINMEI.Text = ""                                                     '品名
        txtHINMEI_KANA.Text = ""                                                'フリガナ
        txtHINMEI_HIDE.Text = ""                                                '社内向品名

        txtPRICE.Text = CStr(0)                                                     '単価
        txtGENKA.Text = CStr(0)                                                     '原価
        txtSP_PRICE1.Text = CStr(0)                                                 '予備価格1
        txtSP_PRICE2.Text = CStr(0)                                                 '予備価格2
        txtKazeiKbn.Text = ""                                                 '課税区分
        txtTaxHoho.Text = ""                                                 '計算方法
        txtTaxRitsu.Text = ""                                                   '消費税率
        txtMAX_SHOSU.Text = ""                                                 '小数桁数
        txtMIN_UNIT.Text = ""                                                   '最小販売単位
        txtUnit.Text = ""                                                      '単位
        txtZikoKanriKbn.Text = ""                                                 '在庫管理
        txtSortId.Text = ""                                                    '商品表示順

        txtSecretNotes.Text = ""                                                '備考

        ' For each of the five slots, mode 0 disposes any shown image and empties both the current
        ' and snapshot path arrays. UBound gives 4 here.
        For I = 0 To UBound(Me.ObjPicImage)
            Call S_PicControlChange(0, I, "")                                      '画面クリア
        Next
    End Sub

    '******************************************************************
    '機能      :画像コントロール制御処理
    '
    '返り値    :なし
    '
    '機能説明  :画像の状態により制御を行う
    '
    '備考      :
    '******************************************************************
    Private Sub S_PicControlChange(ByVal InIntShoriMode As Integer, ByVal InIntIndex As Integer, ByVal InStrFileName As String)
        Dim StrFileDir As String

        Dim StrMessage As String
        Dim StrMsgParam1 As String
        Dim IntParam2 As Integer

        ' Mode 0 blanks the slot and its snapshot, mode 1 shows the not-set text, and mode 2 loads
        ' the given full path; any other mode changes nothing. Modes 0 and 1 leave the label
        ' visible, which BtnPic_Click reads as no image.
        Select Case InIntShoriMode
            Case 0
                '★クリア時は表示を消去
                If ObjPicImage(InIntIndex).Image Is Nothing = False Then
                    ' Disposing the old Image frees its native bitmap before the reference is
                    ' dropped.
                    ObjPicImage(InIntIndex).Image.Dispose()                     '現在拡大中の内容を削除
                    ObjPicImage(InIntIndex).Image = Nothing
                End If
                ObjLblPic(InIntIndex).Text = ""
                ObjLblPic(InIntIndex).BackColor = Me.BackColor
                ObjLblPic(InIntIndex).Visible = True
                ObjStrPicDir(InIntIndex) = ""
                ObjStrPicFileName(InIntIndex) = ""
                ' Only mode 0 clears the snapshot paths. Mode 1 leaves them for P_FormSet to set.
                ObjStrPicDirOld(InIntIndex) = ""
                ObjStrPicFileNamOld(InIntIndex) = ""
            Case 1
                '★「未設定画像」
                If ObjPicImage(InIntIndex).Image Is Nothing = False Then
                    ObjPicImage(InIntIndex).Image.Dispose()                     '現在拡大中の内容を削除
                    ObjPicImage(InIntIndex).Image = Nothing
                End If
                ObjLblPic(InIntIndex).Text = "画像" & vbCrLf & "未設定"
                ObjLblPic(InIntIndex).BackColor = Me.BackColor
                ObjLblPic(InIntIndex).Visible = True
                ObjStrPicDir(InIntIndex) = ""
                ObjStrPicFileName(InIntIndex) = ""
            Case 2
                '★アップロードされている画像を格納
                StrFileDir = Dir(InStrFileName)                                     '存在するファイルの場合
                If StrFileDir <> "" Then
                    Try
                        If ObjPicImage(InIntIndex).Image Is Nothing = False Then
                            ObjPicImage(InIntIndex).Image.Dispose()             '現在の表示をクリア
                            ObjPicImage(InIntIndex).Image = Nothing         '現在の表示をクリアにする
                        End If
                        Dim InitStream As System.IO.FileStream                  '画像再表示用
                        ' The file is opened read-only and copied into a new Bitmap, so once the
                        ' stream closes the displayed image no longer holds the file open.
                        InitStream = New System.IO.FileStream(InStrFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        Try
                            Using PicTmp As System.Drawing.Image = System.Drawing.Image.FromStream(InitStream)
                                ObjPicImage(InIntIndex).Image = New System.Drawing.Bitmap(PicTmp) '画像再表示
                            End Using
                        Finally
                            ' Finally closes the stream even when decoding throws, and the error
                            ' then reaches the outer Catch.
                            InitStream.Close()
                        End Try
                        Dim StrFilePath As String = ""
                        ' The full path is split in two: the file name comes from the return value
                        ' and the directory from StrFilePath as the call leaves it.
                        ObjStrPicFileName(InIntIndex) = MjComStringProc.P_GetFileAndPathName(InStrFileName, StrFilePath) 'ファイル名取得
                        ObjStrPicDir(InIntIndex) = StrFilePath                  'ファイルパス取得

                        ObjLblPic(InIntIndex).BackColor = Me.BackColor
                        ObjLblPic(InIntIndex).Text = ""
                        ' Hiding the label marks the slot as holding an image, which lets
                        ' BtnPic_Click open the dialog for it.
                        ObjLblPic(InIntIndex).Visible = False


                    Catch ex As Exception
                        '★画像表示エラーの場合
                        StrMessage = "画像表示に失敗しました。" & vbCrLf & ex.Message.ToString
                        StrMsgParam1 = "S"
                        IntParam2 = 1
                        ComMjMsgBox.S_MsgBox(StrMessage, StrMsgParam1, IntParam2)

                        ' A failed load turns the label red and clears the stored path and name,
                        ' so the slot is treated as having no image.
                        ObjLblPic(InIntIndex).BackColor = Color.Red
                        ObjLblPic(InIntIndex).ForeColor = Color.Black
                        ObjLblPic(InIntIndex).Visible = True
                        ObjStrPicDir(InIntIndex) = ""
                        ObjStrPicFileName(InIntIndex) = ""
                    End Try
                Else
                    '存在するファイルがない場合
                    ObjPicImage(InIntIndex).Image = Nothing                     '現在の表示をクリアにする
                    ' A missing file gets a light-yellow label with red text, and its stored path
                    ' and name are emptied.
                    ObjLblPic(InIntIndex).Text = "設定画像" _
                                               & vbCrLf & "が" _
                                               & vbCrLf & "有りません"
                    ObjLblPic(InIntIndex).BackColor = Color.LightYellow
                    ObjLblPic(InIntIndex).ForeColor = Color.Red
                    ObjLblPic(InIntIndex).Visible = True
                    ObjStrPicDir(InIntIndex) = ""   '登録用パスをクリア
                    ObjStrPicFileName(InIntIndex) = ""  '画像ファイル名クリア
                End If
        End Select

    End Sub
End Class
