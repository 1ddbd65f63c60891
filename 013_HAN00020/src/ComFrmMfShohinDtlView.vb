''' <summary>
''' A read-only detail form that shows one product master record and up to five product pictures. On
''' load it picks the table and picture directory from PubIntProductOfKind, opens the data database
''' only if it is not already open, clears the screen, and then calls P_FormSet with the key held in
''' PubStrCtrl002. P_FormSet fills the text boxes and hands each picture slot to S_PicControlChange,
''' which loads the image or shows a caption label in its place. A visible caption label therefore
''' means that slot has no image, and BtnPic_Click relies on this. F12 closes the form, and closing
''' closes the database only if this form opened it.
''' </summary>
Public Class ComFrmMfShohinDtlView

    '--- 変数宣言
    Private IntMinWidth As Integer
    Private IntMinHeigt As Integer
    ''' <summary>
    ''' True only when this form opened the data database itself, so FormClosed never closes a
    ''' connection that was already open before the form loaded.
    ''' </summary>
    Private ObjblnMyDbOpen As Boolean
    Private ObjStrTargetMaster As String
    Private ObjPicImage(4) As PictureBox
    Private ObjLblPic(4) As Label
    Private ObjBtnPic(4) As Button
    ''' <summary>
    ''' Directory and file name of the image shown in each of the five slots; S_PicControlChange
    ''' sets them on a successful load and blanks them otherwise.
    ''' </summary>
    Private ObjStrPicDir(4) As String
    Private ObjStrTargetPicDir As String
    Private ObjStrPicFileName(4) As String
    ''' <summary>
    ''' Snapshot of the slot directories and file names taken right after the record is displayed;
    ''' only mode 0 of S_PicControlChange and S_FormClear reset it.
    ''' </summary>
    Private ObjStrPicDirOld(4) As String
    Private ObjStrPicFileNamOld(4) As String

    Private Sub ComFrmMfShohinDtlView_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'ComFrmMfShohinDtlView.FormClosed　（FORMのCLOSEDEVENT)
        If ObjblnMyDbOpen = True Then
            ' Mirrors the conditional open in Load, so a connection owned by the caller is left
            ' open.
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Routes function keys to the button handlers, but only for buttons that are enabled.
    ''' </summary>
    Private Sub ComFrmMfShohinDtlView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'ComFrmMfShohinDtlView.KeyDown　（FORMのKEYDOWNEVENT)
        Dim StrShift As Short
        Dim StrKeyCode As Short
        Dim StrKeyData As Short
        StrKeyCode = e.KeyCode
        ' Integer-dividing KeyData by &H10000 leaves only the modifier bits: no modifier gives 0,
        ' Shift gives 1, Ctrl gives 2 and Alt gives 4. For example, Shift+F3 gives 1.
        StrKeyData = e.KeyData \ &H10000  'ビットシフト演算

        '    - Ctrlキーを押した時
        If e.Modifiers = Keys.Control Then
            StrShift = 1
        Else
            StrShift = 0
        End If

        ' StrShift is 1 only when Ctrl is the sole modifier, so Shift and Alt combinations also
        ' take this branch.
        If StrShift = 0 Then
            ' With no modifier, F1 to F12 act as the command buttons; with any other non-Ctrl
            ' modifier, F1 to F5 open picture slots 1 to 5.
            Select Case StrKeyData
                Case 0
                    Select Case StrKeyCode
                        Case System.Windows.Forms.Keys.F1
                            If CmdFkey1.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey1, e)
                            End If
                        Case System.Windows.Forms.Keys.F2
                            If CmdFkey2.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey2, e)
                            End If
                        Case System.Windows.Forms.Keys.F3
                            If CmdFkey3.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey3, e)
                            End If
                        Case System.Windows.Forms.Keys.F4
                            If CmdFkey4.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey4, e)
                            End If
                        Case System.Windows.Forms.Keys.F5
                            If CmdFkey5.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey5, e)
                            End If
                        Case System.Windows.Forms.Keys.F6
                            If CmdFkey6.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey6, e)
                            End If
                        Case System.Windows.Forms.Keys.F7
                            If CmdFkey7.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey7, e)
                            End If
                        Case System.Windows.Forms.Keys.F8
                            If CmdFkey8.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey8, e)
                            End If
                        Case System.Windows.Forms.Keys.F9
                            If CmdFkey9.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey9, e)
                            End If
                        Case System.Windows.Forms.Keys.F10
                            If CmdFkey10.Enabled = True Then
                                Call S_CmdF10KeyRun()
                            End If
                        Case System.Windows.Forms.Keys.F11
                            If CmdFkey11.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey11, e)
                            End If
                        Case System.Windows.Forms.Keys.F12
                            If CmdFkey12.Enabled = True Then
                                Call CmdFkey_Click(CmdFkey12, e)
                            End If
                    End Select

                ' A non-zero modifier value here means Shift, Alt or a mix without Ctrl alone. For
                ' example, Shift+F2 acts as picture button 2.
                Case Else
                    Select Case StrKeyCode
                        Case System.Windows.Forms.Keys.F1
                            If BtnPic1.Enabled = True Then
                                Call BtnPic_Click(BtnPic1, e)
                            End If
                        Case System.Windows.Forms.Keys.F2
                            If BtnPic2.Enabled = True Then
                                Call BtnPic_Click(BtnPic2, e)
                            End If
                        Case System.Windows.Forms.Keys.F3
                            If BtnPic3.Enabled = True Then
                                Call BtnPic_Click(BtnPic3, e)
                            End If
                        Case System.Windows.Forms.Keys.F4
                            If BtnPic4.Enabled = True Then
                                Call BtnPic_Click(BtnPic4, e)
                            End If
                        Case System.Windows.Forms.Keys.F5
                            If BtnPic5.Enabled = True Then
                                Call BtnPic_Click(BtnPic5, e)
                            End If
                        Case System.Windows.Forms.Keys.F6
                        Case System.Windows.Forms.Keys.F7
                        Case System.Windows.Forms.Keys.F8

                   End Select

            End Select

            'Ctrlキーを押した時
        ElseIf StrKeyData = 2 Then
            ' Reached only when Ctrl is held; every function key is matched and does nothing, so
            ' Ctrl+F-keys have no effect.
            Select Case StrKeyCode
                Case System.Windows.Forms.Keys.F12
                Case System.Windows.Forms.Keys.F1
                Case System.Windows.Forms.Keys.F2
                Case System.Windows.Forms.Keys.F3
                Case System.Windows.Forms.Keys.F4
                Case System.Windows.Forms.Keys.F5
                Case System.Windows.Forms.Keys.F6
                Case System.Windows.Forms.Keys.F7
                Case System.Windows.Forms.Keys.F8
                Case System.Windows.Forms.Keys.F9
                Case System.Windows.Forms.Keys.F10
                Case System.Windows.Forms.Keys.F11
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Order matters: the control arrays must be filled before S_FormClear, because the clear
    ''' indexes ObjPicImage, ObjLblPic and the path arrays through S_PicControlChange.
    ''' </summary>
    Private Sub ComFrmMfShohinDtlView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ComFrmMfShohinDtlView.Load　（FORMのLOADEVENT)

        ' タイトル表示
        Me.KeyPreview = True
        ' The title is the version text, then a fixed label, then a suffix chosen by the product
        ' kind below.
        Me.Text = MjComFileCtrl.P_GetVersion(0) + " 販売品マスタメンテ "
        '************共通************
        Select Case PubIntProductOfKind
            ' Kind 2 selects TblMfShohinHan and its picture directory; any other value falls back
            ' to TblMfShohin. ObjStrTargetMaster is later pasted into the SQL text, so it must
            ' stay one of these fixed names.
            Case 2
                ObjStrTargetMaster = "TblMfShohinHan"
                ObjStrTargetPicDir = PubStrDataPathPicOfGoodsHan
                Me.Text = Me.Text + "販売管理"
            Case Else
                ObjStrTargetMaster = "TblMfShohin"
                ObjStrTargetPicDir = PubStrDataPathPicOfGoodsCP8
                Me.Text = Me.Text + "CarPrint8DB"
        End Select
        lblTitle.Text = "販売品マスタ詳細照会 (CD=" + PubStrCtrl002 + ")"

        '   最小ウインドウサイズの設定
        IntMinWidth = 800
        ' These sizes also act as the floor that the Resize handler enforces.
        IntMinHeigt = 570
        Me.Width = IntMinWidth
        Me.Height = IntMinHeigt

        '   ボタンテキストを設定する
        Dim Button() As Button = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                  CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        Dim LngCnt As Short

        ' All twelve command buttons start blank and out of the tab order; only F12 gets a caption
        ' afterwards, so S_CmdF10KeyRun's blank-text guard stops F10.
        For LngCnt = 0 To Button.Length - 1
            Button(LngCnt).Text = ""
            Button(LngCnt).TabStop = False
        Next LngCnt

        '' 使用可能ボタンの表示設定
        CmdFkey12.Text = "F12:戻る"

        ' Index 0 to 4 of each array is one picture slot: image box, caption label and button.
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

        '   画面項目をクリアする
        Call S_FormClear()

        '   DBのオープン
        ObjblnMyDbOpen = False
        ' When PubBlnOpenModeData is True, the shared connection is used as is and ObjblnMyDbOpen
        ' stays False. On an open failure the form stays cleared and no record is read.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー", "S", 1)
                Exit Sub
            Else
                ObjblnMyDbOpen = True
            End If
        End If

        ' PubStrCtrl002 carries the record key from the caller; a missing row and a query error
        ' both report failure here.
        If P_FormSet(PubStrCtrl002) = False Then
            Call S_MsgBox("データ表示に失敗しました。", "S", 1)
        End If


    End Sub

    ''' <summary>
    ''' The form is clamped to the minimum size, and the twelve buttons are laid out in one row
    ''' inside Panel1, all scaled by PubDblAdjustFactor.
    ''' </summary>
    Private Sub ComFrmMfShohinDtlView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'ComFrmMfShohinDtlView.Resize　（FORMのRESIZEEVENT)

        Dim LngCmd_Width As Integer = 20 * PubDblAdjustFactor    '-- ボタンの縦幅
        Dim LngLin_Width As Integer = 5 * PubDblAdjustFactor     '-- コマンドボタン間の幅
        Dim LngPnl_Heigt As Integer = 33 * PubDblAdjustFactor       '-- Panel1の高さ（下にコマンドボタンを表示するため）
        Dim LngRig_Margin As Integer                    '   ボタンの右端マージン
        Dim LngLeft_Pos As Integer                      '''' 2003/07/25
        LngLeft_Pos = 2 * PubDblAdjustFactor             '''' 2003/07/25
        ' With factor 1 and a width of 800, Panel1 is 786 wide; each button is Int((786 -
        ' 5*13)/12) = Int(721/12) = 60 wide with a 5 gap. The last button's left edge is 5 + 11*65
        ' = 720, so the row ends at 780.
        LngRig_Margin = 14 * PubDblAdjustFactor

        Dim IntBtnIdx As Integer
        Dim LngCmd_Width2 As Integer
        ' 画面最小サイズ設定  コモンより
        If Me.Width < IntMinWidth Then
            Me.Width = IntMinWidth
        End If
        If Me.Height < IntMinHeigt Then
            Me.Height = IntMinHeigt
        End If

        '   コマンドパネルの位置
        Panel1.Height = LngPnl_Heigt
        Panel1.Left = LngLeft_Pos
        ' Panel width follows the form width, so the button widths below shrink and grow with the
        ' window.
        Panel1.Width = Me.Width - LngRig_Margin

        '   各ボタンのサイズ等の設定
        Dim Button() As Button = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                  CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        '   ボタンの幅 = （（Panelの幅 - ボタン間の幅計）/ ボタン数）の整数部
        LngCmd_Width2 = Int((Panel1.Width - (LngLin_Width * 13)) / 12)

        '   ボタン1の位置及び幅設定
        Button(0).Left = LngLin_Width
        ' The gap value also serves as the top offset, so the row sits 5 scaled units from both
        ' the panel's left and top edges.
        Button(0).Top = LngLin_Width
        Button(0).Width = LngCmd_Width2
        Button(0).Height = LngCmd_Width
        Button(0).TabStop = False

        '   ボタン2～ボタン12の位置及び幅設定
        For IntBtnIdx = 0 To Button.Length - 2
            ' Each next button starts one gap past the previous button's right edge and copies its
            ' size, so only button 1 needs explicit sizing.
            Button(IntBtnIdx + 1).Left = Button(IntBtnIdx).Left + Button(IntBtnIdx).Width + LngLin_Width
            Button(IntBtnIdx + 1).Top = Button(IntBtnIdx).Top
            Button(IntBtnIdx + 1).Width = Button(IntBtnIdx).Width
            Button(IntBtnIdx + 1).Height = Button(IntBtnIdx).Height
        Next

    End Sub

    ''' <summary>
    ''' Buttons are matched by Name; only buttons 10 and 12 do anything, and the others fall through
    ''' silently.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                              Handles CmdFkey1.Click, _
                                      CmdFkey2.Click, _
                                      CmdFkey3.Click, _
                                      CmdFkey4.Click, _
                                      CmdFkey5.Click, _
                                      CmdFkey6.Click, _
                                      CmdFkey7.Click, _
                                      CmdFkey8.Click, _
                                      CmdFkey9.Click, _
                                      CmdFkey10.Click, _
                                      CmdFkey11.Click, _
                                      CmdFkey12.Click
        'ComFrmMfShohinDtlView.CmdFkey_Click　（各コマンドボタンのクリックイベント)

        Select Case DirectCast(sender, Button).Name

            Case CmdFkey10.Name   'ボタン10
                Call S_CmdF10KeyRun()

            ' Closing raises FormClosed, which closes the database if owned and disposes the form.
            Case CmdFkey12.Name   'ボタン12
                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' Passes one slot's picture to the picture dialog through shared public variables, then shows
    ''' the dialog modally.
    ''' </summary>
    Private Sub BtnPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                Handles BtnPic1.Click, _
                                        BtnPic2.Click, _
                                        BtnPic3.Click, _
                                        BtnPic4.Click, _
                                        BtnPic5.Click
        Dim IntBTN As Integer
        ' IntBTN starts at 0, so an unknown sender would fall back to slot 0.
        Select Case DirectCast(sender, Button).Name

            Case BtnPic1.Name   'ボタン1
                IntBTN = 0

            Case BtnPic2.Name   'ボタン2
                IntBTN = 1

            Case BtnPic3.Name   'ボタン3
                IntBTN = 2

            Case BtnPic4.Name   'ボタン4
                IntBTN = 3

            Case BtnPic5.Name   'ボタン5
                IntBTN = 4

        End Select
        ' PubBlnCtrl001 is reset before the dialog opens, so a value left from an earlier dialog
        ' cannot carry over.
        PubBlnCtrl001 = False

        ' A visible caption label means no image is displayed in this slot (not set, missing file
        ' or load error), so nothing is handed to the dialog.
        If ObjLblPic(IntBTN).Visible = True Then
            Call S_MsgBox("設定済の画像はありません。", "S", 1)
            Exit Sub
        End If

        ' PubStrCtrl002 held the record key at load time and is overwritten here with the picture
        ' file name.
        PubStrCtrl001 = ObjStrPicDir(IntBTN) '写真
        PubStrCtrl002 = ObjStrPicFileName(IntBTN)
        ' IntBTN is zero-based, so one is added and the third picture is captioned with 3.
        PubStrCtrl003 = "(販売品画像(" & CStr(IntBTN + 1) & ")設定)"
        PubIntCtrl001 = 0

        ' ShowDialog blocks until the picture dialog closes.
        ComFrmPicSelect.ShowDialog()

    End Sub

    ''' <summary>
    ''' Returns early when the F10 button is disabled, hidden or has blank text; the Load routine
    ''' leaves that text blank.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '共通　ランタイム処理

        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Plain F10 is caught here before KeyDown and reported as handled, which stops the default F10
    ''' menu activation. Any F10 with a modifier has a different keyData and goes on to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    ''' <summary>
    ''' Loads the row whose IdKey equals InStrIndex into the display controls and picture slots. It
    ''' returns True only when a row was found and filled without an exception.
    ''' </summary>
    Private Function P_FormSet(ByVal InStrIndex As String) As Boolean
        Dim strSql As String
        Dim strSqlSelect As String
        Dim strSqlFrom As String
        Dim strSqlWhere As String
        Dim MyOleDbCommand As System.Data.OleDb.OleDbCommand
        Dim MyOleDbDataReader As System.Data.OleDb.OleDbDataReader
        Dim Buff As String
        Dim Buff2 As String

        Dim dteStart As DateTime
        Dim IntLoop_L1 As Integer

        Dim blnOK As Boolean
        blnOK = False

        dteStart = Now

        '------------- SELECT 項目設定
        strSqlSelect = "SELECT " & ObjStrTargetMaster & ".* "
        '------------- FROM 項目設定 データソース
        strSqlFrom = "FROM " & ObjStrTargetMaster & " "
        '------------- WHERE 設定
        strSqlWhere = "WHERE ("
        ' The key goes in as an OleDb positional parameter, while the table name is concatenated
        ' because it comes from the fixed names set in Load.
        strSqlWhere = strSqlWhere & ObjStrTargetMaster & ".IdKey=?"
        strSqlWhere = strSqlWhere & ") "

        'SQL文の完成
        strSql = strSqlSelect & strSqlFrom & strSqlWhere

        ' Any exception shows the message together with the SQL text, and blnOK stays False.
        Try
            'DBアクセス
            MyOleDbCommand = New System.Data.OleDb.OleDbCommand(strSql, PubCnDat)
            MyOleDbCommand.Parameters.AddWithValue("?", InStrIndex)
            MyOleDbDataReader = MyOleDbCommand.ExecuteReader()

            ' Only the first row is used. After Read, HasRows tells whether any row matched; when
            ' none did, every field keeps its cleared value.
            MyOleDbDataReader.Read()
            If MyOleDbDataReader.HasRows = True Then

                ''キー項目
                txtCode.Text = ("" & MyOleDbDataReader("IdKey") & "")
                ' Wrapping each column in empty-string concatenation turns a null column into an
                ' empty text instead of raising an error.
                txtBarCode.Text = ("" & MyOleDbDataReader("BarCode") & "")
                txtGrp1.Text = ("" & MyOleDbDataReader("Grp1") & "")
                txtGrp2.Text = ("" & MyOleDbDataReader("Grp2") & "")
                txtHINMEI.Text = ("" & MyOleDbDataReader("HINMEI") & "")
                txtHINMEI_KANA.Text = ("" & MyOleDbDataReader("HINMEI_KANA") & "")
                txtHINMEI_HIDE.Text = ("" & MyOleDbDataReader("HINMEI_HIDE") & "")
                txtSecretNotes.Text = ("" & MyOleDbDataReader("HINMEI_NOTE") & "")
                ' Money columns are formatted with thousands separators and no decimals; for
                ' example, 12345 is shown as 12,345.
                txtPRICE.Text = P_NumFormatVB("" & MyOleDbDataReader("PRICE") & "", "#,##0")
                txtGENKA.Text = P_NumFormatVB("" & MyOleDbDataReader("GENKA") & "", "#,##0")
                txtSP_PRICE1.Text = P_NumFormatVB("" & MyOleDbDataReader("SP_PRICE1") & "", "#,##0")
                txtSP_PRICE2.Text = P_NumFormatVB("" & MyOleDbDataReader("SP_PRICE2") & "", "#,##0")


                ' A null or non-numeric tax category is shown as code 1; a null tax method is
                ' shown blank instead.
                If IsNumeric(MyOleDbDataReader("KazeiKbn")) = False Then
                    '課税区分：初期設定値"1"
                    txtKazeiKbn.Text = P_TransComboConst_KazeiKbn(1)
                Else
                    '課税区分：NULL値以外
                    txtKazeiKbn.Text = P_TransComboConst_KazeiKbn(MyOleDbDataReader("KazeiKbn"))
                End If

                If IsNumeric(MyOleDbDataReader("TaxHoho")) = False Then
                    txtTaxHoho.Text = ""
                Else
                    txtTaxHoho.Text = P_TransComboConst_TaxHoho(MyOleDbDataReader("TaxHoho"))
                End If

                txtTaxRitsu.Text = ("" & MyOleDbDataReader("TaxRitsu") & "")
                txtUnit.Text = ("" & MyOleDbDataReader("UNIT_NM").ToString & "")
                ' Appending a space before Trim keeps a null value from failing; only an exact "1"
                ' shows as する, and anything else, null included, shows as しない.
                If Trim(MyOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                    txtZikoKanriKbn.Text = "する"
                Else
                    txtZikoKanriKbn.Text = "しない"
                End If

                ' The minimum-unit format is built from "#,##0" followed by a decimal part taken
                ' from MAX_SHOSU.
                txtMIN_UNIT.Text = P_NumFormatVB("" & MyOleDbDataReader("MIN_UNIT") & "", "#,##0" & P_GetNumFormatShosu(MyOleDbDataReader("MAX_SHOSU")))
                txtMAX_SHOSU.Text = ("" & MyOleDbDataReader("MAX_SHOSU") & "")
                txtSortId.Text = ("" & MyOleDbDataReader("SortId") & "")
                txtDeleteFlg.Text = ("" & MyOleDbDataReader("DeleteFlg") & "")

                ''画像表示
                For IntLoop_L1 = 1 To 5
                    ' Columns PictureName1 to PictureName5 map to slots 0 to 4. The stored name is
                    ' appended directly to the picture directory with no separator, so the
                    ' directory must already end with one.
                    If Trim(MyOleDbDataReader("PictureName" & IntLoop_L1) & Space(1)) <> "" Then
                        Call S_PicControlChange(2, IntLoop_L1 - 1, ObjStrTargetPicDir & MyOleDbDataReader("PictureName" & IntLoop_L1).ToString)
                    Else
                        Call S_PicControlChange(1, IntLoop_L1 - 1, "")
                    End If

                    ' The snapshot is taken after the slot is loaded, so it records what actually
                    ' displayed; a missing or unreadable file leaves it blank.
                    ObjStrPicDirOld(IntLoop_L1 - 1) = ObjStrPicDir(IntLoop_L1 - 1)
                    ObjStrPicFileNamOld(IntLoop_L1 - 1) = ObjStrPicFileName(IntLoop_L1 - 1)
                Next

                ' Audit columns are joined into one line; null values become empty text through
                ' the & operator.
                Buff = " 作成者:" & MyOleDbDataReader("CreateUser") & _
                       " 作成日時:" & MyOleDbDataReader("CreateDay") & _
                       " 更新者:" & MyOleDbDataReader("UpdateUser") & _
                       " 更新日時:" & MyOleDbDataReader("UpdateDay")
                txtCreateInfo.Text = Buff
                blnOK = True
            End If
            ' Reached only when no exception occurred; the catch block releases the same objects
            ' on failure.
            MyOleDbDataReader.Close()
            MyOleDbCommand.Dispose()

        Catch caught As Exception
            ' Either object can still be Nothing if the failure happened before it was created,
            ' hence the checks.
            If MyOleDbDataReader IsNot Nothing Then MyOleDbDataReader.Close()
            If MyOleDbCommand IsNot Nothing Then MyOleDbCommand.Dispose()
            Buff2 = caught.Message.ToString() & vbCrLf & "strSql=" & strSql
            Call S_MsgBox(Buff2, "S", 1)
        End Try


        ' False covers both a missing row and an exception; Load shows one message for either.
        Return blnOK

    End Function

    ''' <summary>
    ''' Resets every display field and empties all five picture slots, including the snapshot
    ''' arrays. The Load routine runs it before any database access.
    ''' </summary>
    Private Sub S_FormClear()
        '    変数
        Dim IntLoop_L1 As Integer

        ' Numeric fields start as "0" and text fields as empty; the assignments of the integer 0
        ' below convert to the text "0".
        txtCode.Text = "0"
        txtBarCode.Text = ""

        txtCreateInfo.Text = ""
        txtDeleteFlg.Text = "0"

        ' This loop and mode 0 below both blank the snapshot arrays.
        For IntLoop_L1 = 0 To 4
            ObjStrPicDirOld(IntLoop_L1) = ""
            ObjStrPicFileNamOld(IntLoop_L1) = ""
        Next

        txtGrp1.Text = ""
        txtGrp2.Text = ""
        txtHINMEI.Text = ""
        txtHINMEI_KANA.Text = ""
        txtHINMEI_HIDE.Text = ""
        txtPRICE.Text = 0
        txtGENKA.Text = 0
        txtSP_PRICE1.Text = 0
        txtSP_PRICE2.Text = 0

        txtKazeiKbn.Text = ""
        txtTaxHoho.Text = ""
        txtTaxRitsu.Text = ""
        txtMAX_SHOSU.Text = ""
        txtMIN_UNIT.Text = ""
        txtUnit.Text = ""
        txtZikoKanriKbn.Text = ""
        txtSortId.Text = ""
        txtSecretNotes.Text = ""

        ' UBound gives 4 here, so every one of the five slots is emptied through mode 0.
        For IntLoop_L1 = 0 To UBound(ObjPicImage)
            Call S_PicControlChange(0, IntLoop_L1, "")
        Next

    End Sub

    ''' <summary>
    ''' Sets one picture slot by mode: 0 empties it fully (snapshot too), 1 marks it not set, and 2
    ''' loads InStrFileName. In every mode, the caption label is visible exactly when no image is
    ''' shown.
    ''' </summary>
    Private Sub S_PicControlChange(ByVal InIntShoriMode As Integer, ByVal InIntIndex As Integer, ByVal InStrFileName As String)
        Select Case InIntShoriMode
            ' Mode 0 shows an empty caption and also blanks the snapshot, unlike mode 1.
            Case 0
                If Not ObjPicImage(InIntIndex).Image Is Nothing Then
                    ObjPicImage(InIntIndex).Image.Dispose()
                    ObjPicImage(InIntIndex).Image = Nothing
                End If
                ObjLblPic(InIntIndex).Text = ""
                ObjLblPic(InIntIndex).BackColor = Me.BackColor
                ObjLblPic(InIntIndex).Visible = True
                ObjStrPicDir(InIntIndex) = ""
                ObjStrPicFileName(InIntIndex) = ""
                ObjStrPicDirOld(InIntIndex) = ""
                ObjStrPicFileNamOld(InIntIndex) = ""
            ' Mode 1 shows the not-set caption and keeps the snapshot arrays unchanged.
            Case 1
                If Not ObjPicImage(InIntIndex).Image Is Nothing Then
                    ObjPicImage(InIntIndex).Image.Dispose()
                    ObjPicImage(InIntIndex).Image = Nothing
                End If

                ObjLblPic(InIntIndex).Text = "画像" & vbCrLf & "未設定"
                ObjLblPic(InIntIndex).BackColor = Me.BackColor
                ObjLblPic(InIntIndex).Visible = True
                ObjStrPicDir(InIntIndex) = ""
                ObjStrPicFileName(InIntIndex) = ""
            ' Mode 2 shows the image, or a red caption when loading fails, or a yellow caption
            ' when the file is missing; only success records the directory and file name.
            Case 2

                ' Dir returns an empty string when no file matches, so this checks that the file
                ' exists before opening it.
                If Dir(InStrFileName) <> "" Then

                    Try
                        If Not ObjPicImage(InIntIndex).Image Is Nothing Then
                            ObjPicImage(InIntIndex).Image.Dispose()
                            ObjPicImage(InIntIndex).Image = Nothing
                        End If
                        Dim PicFs As System.IO.FileStream
                        ' The file is opened read-only; the stream is closed in the Finally block
                        ' even if decoding fails.
                        PicFs = New System.IO.FileStream(InStrFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        Try
                            ' Image.FromStream needs its stream for the image's lifetime, so the
                            ' image is copied into a new Bitmap. This lets the stream and the
                            ' temporary image be released and leaves the file unlocked.
                            Using PicTmp As System.Drawing.Image = System.Drawing.Image.FromStream(PicFs)
                                ObjPicImage(InIntIndex).Image = New System.Drawing.Bitmap(PicTmp)
                            End Using
                        Finally
                            PicFs.Close()
                        End Try

                        Dim StrPath As String
                        Dim StrFile As String

                        StrPath = ""
                        ' The full path is split into the file name returned here and the
                        ' directory in StrPath, which are stored separately.
                        StrFile = P_GetFileAndPathName(InStrFileName, StrPath)
                        ObjStrPicFileName(InIntIndex) = StrFile
                        ObjStrPicDir(InIntIndex) = StrPath

                        ObjLblPic(InIntIndex).BackColor = Me.BackColor
                        ObjLblPic(InIntIndex).Text = ""
                        ' Hiding the label reveals the picture and marks the slot as having an
                        ' image for BtnPic_Click.
                        ObjLblPic(InIntIndex).Visible = False

                    Catch caught As Exception

                        Dim BUFF As String
                        BUFF = "画像表示に失敗しました。" & vbCrLf & caught.Message.ToString()
                        Call S_MsgBox(BUFF, "S", 1)

                        'エラーの時、赤表示
                        ObjLblPic(InIntIndex).BackColor = Color.Red
                        ' On failure the old image was already disposed and the label keeps its
                        ' previous text, shown on red so the broken slot stands out.
                        ObjLblPic(InIntIndex).ForeColor = Color.Black
                        ObjLblPic(InIntIndex).Visible = True
                        ObjStrPicDir(InIntIndex) = ""
                        ObjStrPicFileName(InIntIndex) = ""
                    End Try
                Else
                    ' On a missing file the label shows the not-found caption on light yellow.
                    ObjPicImage(InIntIndex).Image = Nothing
                    ObjLblPic(InIntIndex).Text = "設定画像" & vbCrLf & "が" & vbCrLf & "有りません"
                    ObjLblPic(InIntIndex).BackColor = Color.LightYellow
                    ObjLblPic(InIntIndex).ForeColor = Color.Red

                    ObjLblPic(InIntIndex).Visible = True
                    ObjStrPicDir(InIntIndex) = ""
                    ObjStrPicFileName(InIntIndex) = ""
                End If

        End Select
    End Sub
End Class
