' Runs a dialog for registering, choosing and deleting saved sets of detail lines. Each set is
' stored in the chosen table as one header record (BlcNo 0, with the set's name in HINMEI) plus
' one record per line (BlcNo 1, 2, ...), and all of them share one TeikeiNo. Before showing the
' form, the caller sets ComMjVariable values: PubStrArg0 picks the mode (0 register, 1 select, 2
' delete), PubIntArg1 picks the table, and in mode 0 PubStrArgTable1 carries the tab-separated
' lines to save. Load builds the grid with S_SpdInit, fills it from those lines (P_FormSetToroku)
' or from the database for the combo selection (P_FormSet), and S_ReCalc then refreshes the line
' totals and summary labels. F10 runs S_CmdF10KeyRun, which either checks and inserts a new set
' (P_DataCheck, P_Update) or hands the chosen set back through ComMjVariable; F9 in mode 2 removes
' a set with P_Delete.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class ComFrmMfHanTeikeiMemLine
    Inherits System.Windows.Forms.Form

    '*******************************************************************************
    '*　処　理　名：自動車管理システム 商品管理マスタメンテナンス
    '*　ﾓｼﾞｭｰﾙ名　：
    '*　ﾊﾟﾗﾒｰﾀ　　：
    '*　　　　　　：IN
    '*　　　　　　：OUT
    '*　　　　　　：IN/OUT
    '*　機　能　　：
    '*　補　足　説　明　：
    '*
    '*　作　成　日：2007/02/01
    '*　更　新　日：
    '*　備　　　考：+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '*
    '*******************************************************************************

#Region "変数定義/構造体定義"

    '変数定義

    Private ObjIntMinWidth As Integer   'フォームの最小横幅(但し、MDIのみ)
    ''' <summary>
    ''' Load sets both minimums from 800 by 600 scaled by PubDblAdjustFactor, so a factor of 1.25
    ''' gives 1000 by 750. Resize enforces them by snapping the form back whenever it is made
    ''' smaller.
    ''' </summary>
    Private ObjIntMinHeight As Integer  'フォームの最小縦幅(但し、MDIのみ)

    Private ObjblnMyDbOpen As Boolean                               'MyDBのOpen状態  

    ''' <summary>
    ''' S_SpdInit gives the four number types 0, 1, 2 and 3 decimal places, each with a limit just
    ''' under 100,000,000 at its own precision.
    ''' </summary>
    Private ObjNumEntryShosu0 As New NumberCellType  'NumberCellTypeオブジェクト
    Private ObjNumEntryShosu1 As New NumberCellType  'NumberCellTypeオブジェクト
    Private ObjNumEntryShosu2 As New NumberCellType  'NumberCellTypeオブジェクト
    Private ObjNumEntryShosu3 As New NumberCellType  'NumberCellTypeオブジェクト

    ''' <summary>
    ''' In mode 0 this comes from PubStrArg1; otherwise P_FormSet reads it from the header record's
    ''' Suryo field. P_FormSet uses it to format quantities, and P_Update writes it back into the
    ''' header's Suryo field.
    ''' </summary>
    Private ObjIntMeisaiTankaShosu As Integer   '明細単価小数点以下桁数
    ''' <summary>
    ''' Assigned only in mode 0, from PubStrArg3, and passed to P_GetShohizeigaku in S_ReCalc as the
    ''' rounding setting.
    ''' </summary>
    Private ObjIntHasuShori As Integer          '端数処理 0:四捨五入 1:切捨て 2:切上げ
    ''' <summary>
    ''' Set from PubStrArg2 in mode 0 or from the header record's GENKA field in P_FormSet. It
    ''' chooses the branch in S_ReCalc and the caption in P_FormSetToroku, and P_Update stores it in
    ''' the header's GENKA field.
    ''' </summary>
    Private ObjIntZeishori As Integer           '内税外税区分 0:内税 1:外税
    ''' <summary>
    ''' Assigned from PubStrArg4 through CInt, so the stored rate is always a whole number. S_ReCalc
    ''' passes it as a string to P_GetShohizeigaku.
    ''' </summary>
    Private ObjDblZeiritsu As Double            '消費税率

    ''' <summary>
    ''' Set in Load from PubStrArg0. It decides which function key gets a caption, what F9 and F10
    ''' do, and whether the name text box or the combo is shown.
    ''' </summary>
    Private ObjIntShoriMode As Integer  '処理モード(0:定型登録　1:定型選択　2:定型削除)

    ''' <summary>
    ''' Grid column positions, numbered 0 to 33. They must stay in step with ObjSpdColMax, the
    ''' header captions in S_SpdInit and the field order of P_FormSetToroku's tab-separated input.
    ''' Much of the code uses raw column numbers rather than these names, so renumbering here alone
    ''' would separate the names from the columns the code actually reads.
    ''' </summary>
    Enum ObjSpd
        MfShohinIdKey = 0
        Grp1 = 1
        Grp2 = 2
        HINMEI = 3
        PRICE = 4
        Suryo = 5
        UNIT_NM = 6
        TotalPRICE = 7
        MIN_UNIT = 8
        MAX_SHOSU = 9
        KazeiKbnNm = 10
        YobiNum1 = 11
        YobiNum2 = 12
        YobiNum3 = 13
        YobiText1 = 14
        YobiText2 = 15
        YobiText3 = 16
        HINMEI_KANA = 17
        HINMEI_HIDE = 18
        HINMEI_NOTE = 19
        KazeiKbn = 20
        TaxHoho = 21
        TaxRitsu = 22
        ZaikoKanriKbn = 23
        TotalSP_PRICE1 = 24
        TotalSP_PRICE2 = 25
        TotalGENKA = 26
        SP_PRICE1 = 27
        SP_PRICE2 = 28
        GENKA = 29
        ''' <summary>
        ''' P_FormSet fills this column with the stored set number and P_FormSetToroku with 0.
        ''' P_Update ignores both TeikeiNo and BlcNo cells and numbers the records itself.
        ''' </summary>
        TeikeiNo = 30
        BlcNo = 31
        Grp3 = 32
        Grp4 = 33
    End Enum

    ''' <summary>
    ''' S_SpdInit creates the three header renderers and stores them here along with the line
    ''' borders.
    ''' </summary>
    Private gc1 As GradientHeaderRenderer
    Private gc2 As GradientHeaderRenderer
    Private gc3 As GradientHeaderRenderer

    ''' <summary>
    ''' The borders are 1-pixel silver lines built in S_SpdInit, one each for the column header row,
    ''' the row header column and the corner cell.
    ''' </summary>
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder

    ''' <summary>
    ''' Set once in Load from PubIntArg1. Every SELECT, INSERT, DELETE and count in this form is
    ''' built against this table name, and the combo fill chooses its list kind by comparing against
    ''' it.
    ''' </summary>
    Private ObjStrTargetTable As String    '対象のマスタ

#End Region

#Region "定数定義"

    'スプレッドの列数
    Private Const ObjSpdColMax As Integer = 34

    '行高さ
    Const ObjCnIntSpdRowHeight As Integer = 27

#End Region

#Region "イベントサブルーチン"

    '*******************************************************************************
    '*　処　理　名：[Cmdボタン]クリック時処理
    '*　ﾓｼﾞｭｰﾙ名　：CmdFkey_Click
    '*　機　能　　：                      
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '*******************************************************************************
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                        Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, _
                                                                CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click
        ' A button with no caption counts as disabled. Load blanks all twelve captions and gives
        ' text back only to F12 always, F10 in modes 0 and 1, and F9 in mode 2. An unused key,
        ' whether clicked or passed on from KeyDown, therefore ends here.
        If CType(sender, Button).Enabled = False Or CType(sender, Button).Visible = False Or CType(sender, Button).Text = "" Then
            '## Visible オフ、　Enable オフ、　Textがなしのキーは動作しない
            If CType(sender, Button).Name = CmdFkey10.Name Then
                ' ""　は　[ESC]キーファンクション
                On Error Resume Next
                ' A blank F10 button is turned into an Escape keystroke. On Error Resume Next
                ' stops a SendKeys failure from interrupting the click, and On Error GoTo 0
                ' restores normal error handling straight after. Only a click on the button
                ' reaches this, because the F10 key itself is routed to S_CmdF10KeyRun.
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If
        ' Dispatch by button name. Only F9, F10 and F12 carry actions; the other cases do nothing.
        Select Case CType(sender, Button).Name

            Case CmdFkey1.Name

            Case CmdFkey2.Name


            Case CmdFkey3.Name

            Case CmdFkey4.Name


            Case CmdFkey5.Name


            Case CmdFkey6.Name


            Case CmdFkey7.Name


            Case CmdFkey8.Name


            Case CmdFkey9.Name
                '## F9:削除で対象データが選択中ならば削除して再表示 
                If ObjIntShoriMode = 2 Then
                    If FpSpread1.ActiveSheet.RowCount > 0 Then

                        ' Answering No leaves the grid, the combo list and the database as they
                        ' were.
                        If ComMjMsgBox.P_MsgYorN("削除して宜しいですか？", 1, 1) = False Then
                            Exit Sub
                        End If

                        ' The key is the set number taken from the combo entry text. P_Delete
                        ' removes the header and every line in one go because they share that
                        ' TeikeiNo. On failure P_Delete has already shown the exception, and this
                        ' adds a general failure message.
                        If P_Delete(Int(ComMjComboBox.P_GetCodeFrmComboBox9(CmbTeikeiMeisaiNm.Text))) = False Then
                            Call ComMjMsgBox.S_MsgBox("削除に失敗しました。", "S", 1)
                        End If
                    End If

                    ' The data database is closed and reopened before the combo list is rebuilt.
                    ' If reopening fails, the form closes rather than continue without a
                    ' connection.
                    Call ComMjOLE.S_JetMdbCloseDataMdb()                     '開いてるMDBを閉じる
                    If ComMjOLE.P_JetMdbOpenDataMDB() = False Then            'MDBを開く
                        '## データベースOPENエラー
                        Call ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
                        ' Exit Sub matters here: without it the combo refill below would run with
                        ' no open database.
                        Me.Close()
                        Exit Sub
                    End If

                    ' The refill uses list kind 2 for TblMfHanbaiTeikeiMemHan and 1 otherwise, the
                    ' same choice Load makes, so a deleted set disappears from the list.
                    Select Case ObjStrTargetTable
                        Case "TblMfHanbaiTeikeiMemHan"
                            Call ComMjComboBox.S_SetComboBox_MfHanbaiTeikeiMem(CmbTeikeiMeisaiNm, 2)
                        Case Else
                            Call ComMjComboBox.S_SetComboBox_MfHanbaiTeikeiMem(CmbTeikeiMeisaiNm, 1)
                    End Select
                End If

            Case CmdFkey10.Name
                ' A click on the F10 button runs the same routine as the F10 key.
                Call S_CmdF10KeyRun()


            Case CmdFkey11.Name


            Case CmdFkey12.Name
                ' Closing raises FormClosed, which disposes this instance.
                Me.Close()

        End Select

    End Sub

    '*******************************************************************************
    '*　処　理　名：フォームクローズ
    '*　ﾓｼﾞｭｰﾙ名　：ComFrmMfHanTeikeiMemLine_FormClosed
    '*　機　能　　：フォームクローズ時処理                    
    '*　補　足　　：フォームのインスタンスをメモリに残さない
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '*******************************************************************************
    Private Sub ComFrmMfHanTeikeiMemLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' After Dispose this instance cannot be shown again, so each use of the dialog needs a new
        ' instance.
        Me.Dispose() '後片づけ
    End Sub

    '*******************************************************************************
    '*　処　理　名：キー押下時処理
    '*　ﾓｼﾞｭｰﾙ名　：ComFrmMfHanTeikeiMemLine_KeyDown
    '*　機　能　　：                    
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '*******************************************************************************
    Private Sub ComFrmMfHanTeikeiMemLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This handler fires only because Load sets KeyPreview, which lets function keys reach the
        ' form while the grid or a text box has focus. Load also clears the grid's own F1 to F12
        ' bindings for the same purpose.
        Dim ctrlKey As Short
        Dim keyCode As Short = CShort(e.KeyCode)
        ' Keys keeps modifier flags above the low 16 bits, so dividing KeyData by &H10000 leaves 0
        ' only when no Shift, Control or Alt is held. Shift+F5, for example, gives a non-zero
        ' value and skips the plain function-key branch.
        Dim shiftKey As Short = CShort(e.KeyData \ &H10000)

        ' ctrlKey is 1 only for Control alone. Control together with Shift or Alt gives 0 here but
        ' a non-zero shiftKey, so it reaches the empty branch below.
        If (e.Modifiers = Keys.Control) Then
            ctrlKey = 1
        Else
            ctrlKey = 0
        End If

        If ctrlKey = 0 Then
            If shiftKey = 0 Then
                ' Plain function keys are passed to CmdFkey_Click with their button as sender, so
                ' the caption, enabled and visible check there also decides whether the key does
                ' anything.
                Select Case keyCode

                    Case System.Windows.Forms.Keys.F1
                        CmdFkey_Click(CmdFkey1, e)


                    Case System.Windows.Forms.Keys.F2
                        CmdFkey_Click(CmdFkey2, e)


                    Case System.Windows.Forms.Keys.F3
                        CmdFkey_Click(CmdFkey3, e)


                    Case System.Windows.Forms.Keys.F4
                        CmdFkey_Click(CmdFkey4, e)

                    Case System.Windows.Forms.Keys.F5
                        CmdFkey_Click(CmdFkey5, e)

                    Case System.Windows.Forms.Keys.F6
                        CmdFkey_Click(CmdFkey6, e)

                    Case System.Windows.Forms.Keys.F7
                        CmdFkey_Click(CmdFkey7, e)

                    Case System.Windows.Forms.Keys.F8
                        CmdFkey_Click(CmdFkey8, e)


                    Case System.Windows.Forms.Keys.F9
                        CmdFkey_Click(CmdFkey9, e)

                    Case System.Windows.Forms.Keys.F10
                        ' F10 calls S_CmdF10KeyRun directly. ProcessCmdKey already takes F10 and
                        ' marks it handled, so this case is a second route to the same routine.
                        Call S_CmdF10KeyRun()

                    Case System.Windows.Forms.Keys.F11
                        CmdFkey_Click(CmdFkey11, e)

                    Case System.Windows.Forms.Keys.F12
                        CmdFkey_Click(CmdFkey12, e)

                End Select
            Else
                ' F-keys held with Shift, Alt or combined modifiers have no action; these cases
                ' are empty.
                Select Case keyCode
                    Case System.Windows.Forms.Keys.F7

                    Case System.Windows.Forms.Keys.F8

                    Case System.Windows.Forms.Keys.F1

                    Case System.Windows.Forms.Keys.F2

                    Case System.Windows.Forms.Keys.F3

                    Case System.Windows.Forms.Keys.F4

                    Case System.Windows.Forms.Keys.F5

                    Case System.Windows.Forms.Keys.F6

                End Select
            End If
        End If

    End Sub

    '*******************************************************************************
    '*　処　理　名：フォームロード時処理
    '*　ﾓｼﾞｭｰﾙ名　：ComFrmMfHanTeikeiMemLine_Load
    '*　機　能　　：
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '*******************************************************************************
    Private Sub ComFrmMfHanTeikeiMemLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        ' Required for ComFrmMfHanTeikeiMemLine_KeyDown to see function keys pressed inside the
        ' grid, the combo or the text box.
        Me.KeyPreview = True  'キープレビューをTrue

        ' Both sizes scale with PubDblAdjustFactor. With a factor of 1.25 the form opens at 1000
        ' by 750, and Resize will not let it get smaller than that.
        ObjIntMinWidth = CInt(800 * ComMjVariable.PubDblAdjustFactor)   '最小横幅設定
        ObjIntMinHeight = CInt(600 * ComMjVariable.PubDblAdjustFactor)  '最小縦幅設定
        Me.Width = ObjIntMinWidth                   'フォームの横幅
        Me.Height = ObjIntMinHeight                 'フォームの縦幅

        ' The caption starts from the version text from P_GetVersion; the table suffix and the
        ' mode instructions are added to it below.
        Me.Text = MjComFileCtrl.P_GetVersion(0)   'Form名にバージョン付加

        ' When PubIntArg1 is 2, the form works on TblMfHanbaiTeikeiMemHan, hides the technical-fee
        ' and parts totals, and relabels two captions as the taxable and non-taxable totals. Any
        ' other value uses TblMfHanbaiTeikeiMem. The choice is kept in ObjStrTargetTable for every
        ' later query.
        Select Case ComMjVariable.PubIntArg1

            Case 2
                ObjStrTargetTable = "TblMfHanbaiTeikeiMemHan"
                Me.Text = Me.Text & " (HHK)"
                lblTotalGijutsu.Visible = False
                Me.lblTotalGijutsu2.Visible = False
                lblTotalBuhin.Visible = False
                Me.lblTotalBuhin2.Visible = False
                lblTotalSonota2.Text = "課税対象計"
                lblTotalZeiHoken2.Text = "非課税対象計"
            Case Else
                ObjStrTargetTable = "TblMfHanbaiTeikeiMem"
                Me.Text = Me.Text & " (CarPrint8DB)"
        End Select

        ' The grid must exist before any rows are loaded, because S_SpdInit sets the 34 columns
        ' that P_FormSetToroku and P_FormSet write into and starts with zero rows.
        Call S_SpdInit()   'ｽﾌﾟﾚｯﾄﾞの初期化処理

        ' In mode 0 the caller passes the quantity decimals, tax handling, rate and rounding as
        ' strings, so the name text box is used and the combo and read-option group are hidden.
        ' Modes 1 and 2 use the combo instead and restore the read-option radio buttons from the
        ' ini file.
        Select Case ComMjVariable.PubStrArg0
            Case "0"
                '##01 定型登録等の起動時で単価小数点桁数、端数処理等を直接受ける
                CmbTeikeiMeisaiNm.Visible = False
                ObjIntMeisaiTankaShosu = CInt(ComMjVariable.PubStrArg1)
                ObjIntZeishori = CInt(ComMjVariable.PubStrArg2)
                ' PubStrArg4 is the rate and PubStrArg3 the rounding setting; the CInt calls throw
                ' if the caller passes non-numeric text.
                ObjDblZeiritsu = CInt(ComMjVariable.PubStrArg4)
                ObjIntHasuShori = CInt(ComMjVariable.PubStrArg3)
                Me.GrpMfReadKbn.Visible = False
            Case "1", "2"
                '##定型呼び出し時にマスタから 端数処理等を取得する場合
                '単価小数点桁数等の設定内容をマスタから参照するかどうか
                Me.txtTeikeiMeisaiNm.Visible = False
                Me.GrpMfReadKbn.Visible = True
                Dim StrIniKbn As String

                ' The ini file sits in PubStrCurrentPath and its name is the application title, a
                ' hyphen, and the title again. The section is this form's name and the default is
                ' "0". Rbtn1No is therefore chosen unless S_CmdF10KeyRun saved "1" on an earlier
                ' use.
                StrIniKbn = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & "-" & My.Application.Info.Title & ".ini", _
                 Me.Name.ToString, "GrpMfReadKbn", "0")

                If StrIniKbn = "1" Then
                    Me.Rbtn0Yes.Checked = True
                Else
                    Me.Rbtn1No.Checked = True
                End If

        End Select

        ' Every function-key caption is cleared and taken out of the tab order. The mode switch
        ' below gives captions back only to the keys it uses, and a caption is what makes a key
        ' active in CmdFkey_Click.
        Dim ArrCmd As System.Windows.Forms.Button() = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                    CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        For i = 0 To UBound(ArrCmd)
            ArrCmd(i).Text = ""
            ArrCmd(i).TabStop = False
        Next i

        CmdFkey12.Text = "F12:Exit"

        ' Both get tab index 0 because only one of them is visible in any mode.
        CmbTeikeiMeisaiNm.TabIndex = 0
        txtTeikeiMeisaiNm.TabIndex = 0

        '## 処理モードの設定
        ObjIntShoriMode = CInt(ComMjVariable.PubStrArg0)

        ' Mode 0 sets the decimals and tax handling from the same arguments as above, then loads
        ' the passed lines and totals them. There is no Exit Sub after Close, so if loading fails
        ' the rest of this handler still runs, including the input-map setup.
        Select Case ObjIntShoriMode
            Case 0  '## 定型登録

                Me.Text = Me.Text & "定型明細登録　定型明細の名前を設定して[F10]を押下して下さい。"
                ObjIntMeisaiTankaShosu = CInt(ComMjVariable.PubStrArg1)
                ObjIntZeishori = CInt(ComMjVariable.PubStrArg2)

                CmdFkey10.Text = "F10:登録"

                ' A False result shows a stop message and closes the form.
                If P_FormSetToroku() = False Then
                    Call ComMjMsgBox.S_MsgBox("処理を中止します。", "S", 1)
                    Me.Close()
                End If

                ' P_FormSetToroku does not recalculate by itself, unlike P_FormSet, so the line
                ' totals and labels are computed here.
                Call S_ReCalc()

                txtTeikeiMeisaiNm.Focus()

            Case 1  '## 定型選択

                ' Mode 1 only sets its caption and enables F10 here; the combo-based loading below
                ' fills the grid.
                Me.Text = Me.Text & "定型選択　定型明細を選択して[F10]を押下して下さい。"

                CmdFkey10.Text = "F10:選択"

            Case 2  '## 定型削除

                ' In mode 2, F9 deletes and F10 keeps no caption, so S_CmdF10KeyRun does nothing
                ' in this mode.
                Me.Text = Me.Text & "定型削除　削除したい定型明細を選択して[F9]を押下して下さい。"
                CmdFkey9.Text = "F9:削除"

        End Select

        ' Both combo modes fill the list for the current table. An empty list shows a message and
        ' closes the form. Otherwise the first entry is selected and its lines are loaded through
        ' P_FormSet.
        If ObjIntShoriMode = 1 Or ObjIntShoriMode = 2 Then

            Select Case ObjStrTargetTable
                Case "TblMfHanbaiTeikeiMemHan"
                    Call ComMjComboBox.S_SetComboBox_MfHanbaiTeikeiMem(CmbTeikeiMeisaiNm, 2)
                Case Else
                    Call ComMjComboBox.S_SetComboBox_MfHanbaiTeikeiMem(CmbTeikeiMeisaiNm, 1)
            End Select

            If CmbTeikeiMeisaiNm.Items.Count = 0 Then
                Call ComMjMsgBox.S_MsgBox("設定データは０件です。", "S", 1)
                Me.Close()
            End If

            If CmbTeikeiMeisaiNm.Items.Count > 0 Then
                CmbTeikeiMeisaiNm.SelectedIndex = 0
                ' The set number taken from the entry text by P_GetCodeFrmComboBox9 is the
                ' TeikeiNo that P_FormSet queries.
                Call P_FormSet(ComMjComboBox.P_GetCodeFrmComboBox9(Me.CmbTeikeiMeisaiNm.Text))
            End If

        End If

        Dim inputMap As InputMap
        ' 処理対象のスプレッドのキー割り当てを取得し、ファンクションキーを無効にします
        inputMap = FpSpread1.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        inputMap.Put(New Keystroke(Keys.F1, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F2, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F3, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F4, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F5, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F6, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F7, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F8, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F9, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F10, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F11, Keys.None), SpreadActions.None)
        inputMap.Put(New Keystroke(Keys.F12, Keys.None), SpreadActions.None)

    End Sub

    '*******************************************************************************
    '*　処　理　名：リサイズ処理
    '*　ﾓｼﾞｭｰﾙ名　：ComFrmMfHanTeikeiMemLine_Resize
    '*　機　能　　：リサイズ後の位置調整を行う
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '*******************************************************************************
    Private Sub ComFrmMfHanTeikeiMemLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Dim ArrCmd As System.Windows.Forms.Button()
        Dim ObjCmdSpace As Integer       'コマンドボタン幅設定
        Dim ObjCmdClearance As Integer   'コマンドボタンクリアランス
        Dim ObjCmdPanelHeight As Integer 'コマンドパネルサイズ
        Dim ObjCmdPanelLeft As Integer   'コマンドパネル位置
        Dim ObjCmdPanelRight As Integer  'コマンドパネル位置

        Dim ObjIntCmbWidth As Integer    '個別処理の設定
        Dim i As Integer

        ' All layout sizes scale with PubDblAdjustFactor. With factor 1 and a form 800 wide, the
        ' panel is 786 wide (800 minus 14) and each button is Int((786 - 13 x 5) / 12) = 60 wide.
        ' The buttons start at 5, 70, 135 and so on, and the last one ends at 780, inside the
        ' panel.
        ObjCmdSpace = CInt(20 * ComMjVariable.PubDblAdjustFactor)  'コマンドボタン幅設定
        ObjCmdClearance = CInt(5 * ComMjVariable.PubDblAdjustFactor) 'コマンドボタンクリアランス
        ObjCmdPanelHeight = CInt(33 * ComMjVariable.PubDblAdjustFactor)
        ObjCmdPanelLeft = CInt(2 * ComMjVariable.PubDblAdjustFactor)
        ObjCmdPanelRight = CInt(70 * ComMjVariable.PubDblAdjustFactor)
        ObjIntCmbWidth = CInt(14 * ComMjVariable.PubDblAdjustFactor)

        ' Resetting the size raises Resize again. The second pass finds the size in range and lays
        ' out normally.
        If Me.Width < ObjIntMinWidth Then   '横幅が最小値より少なければ
            Me.Width = ObjIntMinWidth
        End If

        If Me.Height < ObjIntMinHeight Then  '縦幅が最小値より少なければ
            Me.Height = ObjIntMinHeight
        End If

        ' The button panel sits 70 scaled units above the bottom edge. The grid takes the form
        ' width minus 30 and height minus 175, so both follow the form as it grows.
        Panel1.Height = ObjCmdPanelHeight    'コマンドパネル高さ設定
        Panel1.Left = ObjCmdPanelLeft        'コマンドパネル位置設定
        Panel1.Width = Me.Width - ObjIntCmbWidth   'コマンドパネル幅設定
        Panel1.Top = Me.Height - ObjCmdPanelRight    'コマンドパネル位置設定

        FpSpread1.Width = CInt(Me.Width - 30 * ComMjVariable.PubDblAdjustFactor)
        FpSpread1.Height = CInt(Me.Height - 175 * ComMjVariable.PubDblAdjustFactor)

        ArrCmd = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                    CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        Dim ObjCmdWidth As Integer
        ' Thirteen gaps are reserved: one before each of the twelve buttons and one after the
        ' last. Int drops the remainder, so the buttons never overrun the panel.
        ObjCmdWidth = CInt(Int((Panel1.Width - (13 * ObjCmdClearance)) / 12))

        ArrCmd(0).Left = ObjCmdClearance
        ArrCmd(0).Top = ObjCmdClearance
        ArrCmd(0).Width = ObjCmdWidth
        ArrCmd(0).Height = ObjCmdSpace
        ArrCmd(0).TabStop = False
        ' Each later button copies the size of the one before it and is placed one gap to its
        ' right, so all twelve share the first button's width and height.
        For i = 0 To ArrCmd.Length - 2
            ArrCmd(i + 1).Left = ArrCmd(i).Left + ArrCmd(i).Width + ObjCmdClearance
            ArrCmd(i + 1).Top = ArrCmd(i).Top
            ArrCmd(i + 1).Width = ArrCmd(i).Width
            ArrCmd(i + 1).Height = ArrCmd(i).Height
        Next i

    End Sub

    ''' <summary>
    ''' Any change of selection reloads the grid and totals for the chosen set, including changes
    ''' made by code such as Load setting SelectedIndex.
    ''' </summary>
    Private Sub CmbTeikeiMeisaiNm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTeikeiMeisaiNm.SelectedIndexChanged
        Call P_FormSet(ComMjComboBox.P_GetCodeFrmComboBox9(Me.CmbTeikeiMeisaiNm.Text))
    End Sub

    ''' <summary>
    ''' The F10 button click, the F10 case in KeyDown and ProcessCmdKey all call this routine. The
    ''' caption check mirrors CmdFkey_Click, so it does nothing in mode 2, where F10 has no caption.
    ''' An empty grid also makes it do nothing in every mode.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '## Clickと同じ処理を行う

        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If

        If FpSpread1.ActiveSheet.RowCount > 0 Then

            ' In mode 0 a failed check keeps the form open so the name can be changed. Once the
            ' check passes, the form closes after P_Update whether the insert succeeded or not,
            ' with a message if it failed.
            If ObjIntShoriMode = 0 Then
                If P_DataCheck() = False Then
                    Exit Sub
                End If

                If P_Update() = False Then
                    Call ComMjMsgBox.S_MsgBox("登録に失敗しました。", "S", 1)
                End If
                ' Closing is the only signal to the caller in mode 0; nothing is written to
                ' ComMjVariable.
                Me.Close()

            Else
                ' Mode 1 hands back its result through ComMjVariable: the set number in
                ' PubStrArg5, the entry text from P_GetTextFrmComboBox in PubStrArg4, and
                ' PubIntArg5 = 1 when Rbtn0Yes is checked, otherwise 0.
                ComMjVariable.PubStrArg5 = CStr(ComMjComboBox.P_GetCodeFrmComboBox9(Me.CmbTeikeiMeisaiNm.Text))
                ComMjVariable.PubStrArg4 = ComMjComboBox.P_GetTextFrmComboBox(Me.CmbTeikeiMeisaiNm.Text)

                If Me.Rbtn0Yes.Checked Then
                    ComMjVariable.PubIntArg5 = 1
                Else
                    ComMjVariable.PubIntArg5 = 0
                End If

                ' The radio choice is saved under the same ini key that Load reads, so the next
                ' opening starts with it.
                ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & "-" & My.Application.Info.Title & ".ini", _
               Me.Name.ToString, "GrpMfReadKbn", _
                ComMjVariable.PubIntArg5.ToString)

                ' The form closes right after the values are set, so the caller reads them once
                ' the dialog has gone.
                Me.Close()
            End If

        End If

    End Sub

    ''' <summary>
    ''' This runs before KeyDown for keys pressed anywhere in the form. Returning True for F10 marks
    ''' it handled so it is not processed further. Every other key goes on to the base class as
    ''' usual.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    '*******************************************************************************
    '*　処　理　名：ｽﾌﾟﾚｯﾄﾞの初期処理
    '*　ﾓｼﾞｭｰﾙ名　：
    '*　機　能　　：
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '*******************************************************************************
    Private Sub S_SpdInit()

        ' Builds the empty grid once, before any data is loaded. It sets up 34 columns in ObjSpd
        ' order with captions, read-only text cells throughout, fonts, alignment, header colours
        ' and borders, and turns off column sorting. Columns left at width 0 are hidden but still
        ' hold the values that P_Update writes and S_ReCalc reads.
        Dim MyStyle As StyleInfo
        Dim MyTypeTxte As TextCellType, MyTypeTxtl As TextCellType

        MyStyle = New StyleInfo
        '金額項目の初期設定
        ObjNumEntryShosu0.ReadOnly = False                        '読み取り専用を設定します。
        ' The four number types differ only in decimal places and limits. Each limit is just under
        ' 100,000,000 at its precision: 99,999,999 with no decimals and 99,999,999.999 with three.
        ObjNumEntryShosu0.DecimalPlaces = 0                       '小数部桁数を設定します。
        ObjNumEntryShosu0.Separator = ","                         '整数部セパレータを設定します。
        ObjNumEntryShosu0.ShowSeparator = True                    '区切り記号を追加します。
        ObjNumEntryShosu0.SpinButton = False                      'スピンボタンを使うかどうか
        ' The same bound is applied with a minus sign as the minimum, so each type is symmetric
        ' around zero.
        ObjNumEntryShosu0.MaximumValue = 9.9999999E+7             '最大値を設定します。 集計セルで必要
        ObjNumEntryShosu0.MinimumValue = -9.9999999E+7            '最少値を設定します。

        ObjNumEntryShosu1.ReadOnly = False                        '読み取り専用を設定します。
        ObjNumEntryShosu1.DecimalPlaces = 1                       '小数部桁数を設定します。
        ObjNumEntryShosu1.Separator = ","                         '整数部セパレータを設定します。
        ObjNumEntryShosu1.ShowSeparator = True                    '区切り記号を追加します。
        ObjNumEntryShosu1.SpinButton = False                      'スピンボタンを使うかどうか
        ObjNumEntryShosu1.MaximumValue = 9.99999999E+7            '最大値を設定します。 集計セルで必要
        ObjNumEntryShosu1.MinimumValue = -9.99999999E+7           '最少値を設定します。

        ObjNumEntryShosu2.ReadOnly = False                        '読み取り専用を設定します。
        ObjNumEntryShosu2.DecimalPlaces = 2                       '小数部桁数を設定します。
        ObjNumEntryShosu2.Separator = ","                         '整数部セパレータを設定します。
        ObjNumEntryShosu2.ShowSeparator = True                    '区切り記号を追加します。
        ObjNumEntryShosu2.SpinButton = False                      'スピンボタンを使うかどうか
        ObjNumEntryShosu2.MaximumValue = 9.999999999E+7           '最大値を設定します。 集計セルで必要
        ObjNumEntryShosu2.MinimumValue = -9.999999999E+7          '最少値を設定します。

        ObjNumEntryShosu3.ReadOnly = False                        '読み取り専用を設定します。
        ObjNumEntryShosu3.DecimalPlaces = 3                       '小数部桁数を設定します。
        ObjNumEntryShosu3.Separator = ","                         '整数部セパレータを設定します。
        ObjNumEntryShosu3.ShowSeparator = True                    '区切り記号を追加します。
        ObjNumEntryShosu3.SpinButton = False                      'スピンボタンを使うかどうか
        ObjNumEntryShosu3.MaximumValue = 9.9999999999E+7          '最大値を設定します。 集計セルで必要
        ObjNumEntryShosu3.MinimumValue = -9.9999999999E+7         '最少値を設定します。

        '行の初期設定
        With FpSpread1.ActiveSheet

            ' ObjSpdColMax (34) must cover the highest ObjSpd index, 33. RowCount 0 leaves the
            ' sheet empty until P_FormSetToroku or P_FormSet adds rows.
            .ColumnCount = ObjSpdColMax
            .RowCount = 0

            ' Visible columns are the code, two groups, the item name (widest at 255), price,
            ' quantity, unit and amount, plus the tax-class text in column 10.
            .SetColumnWidth(0, 80)
            .SetColumnWidth(1, 45)
            .SetColumnWidth(2, 45)
            .SetColumnWidth(3, 255)

            .SetColumnWidth(4, 80)
            .SetColumnWidth(5, 50)
            .SetColumnWidth(6, 50)
            .SetColumnWidth(7, 75)

            ' Width 0 hides MIN_UNIT, MAX_SHOSU and every column from 11 to 33. The loaders still
            ' fill them and P_Update still reads them.
            .SetColumnWidth(8, 0)
            .SetColumnWidth(9, 0)

            .SetColumnWidth(10, 45)

            .SetColumnWidth(11, 0)
            .SetColumnWidth(12, 0)
            .SetColumnWidth(13, 0)
            .SetColumnWidth(14, 0)
            .SetColumnWidth(15, 0)
            .SetColumnWidth(16, 0)
            .SetColumnWidth(17, 0)
            .SetColumnWidth(18, 0)
            .SetColumnWidth(19, 0)
            .SetColumnWidth(20, 0)
            .SetColumnWidth(21, 0)
            .SetColumnWidth(22, 0)
            .SetColumnWidth(23, 0)

            .SetColumnWidth(24, 0)
            .SetColumnWidth(25, 0)
            .SetColumnWidth(26, 0)

            .SetColumnWidth(27, 0)
            .SetColumnWidth(28, 0)
            .SetColumnWidth(29, 0)

            .SetColumnWidth(30, 0)
            .SetColumnWidth(31, 0)
            .SetColumnWidth(32, 0)
            .SetColumnWidth(33, 0)

            'Alternating Rows Color
            .AlternatingRows(0).BackColor = Color.LightCyan

            '列タイトル
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            ' AutoText Blank above suppresses the automatic letters, so these captions are the
            ' only header text. Column 30's caption reads OrderNo, but it holds the TeikeiNo
            ' value.
            .ColumnHeader.Cells(0, 0).Text = "CD"
            .ColumnHeader.Cells(0, 1).Text = "分類1"
            .ColumnHeader.Cells(0, 2).Text = "分類2"
            .ColumnHeader.Cells(0, 3).Text = "品名"

            .ColumnHeader.Cells(0, 4).Text = "単価"
            .ColumnHeader.Cells(0, 5).Text = "数量"
            .ColumnHeader.Cells(0, 6).Text = "単位"
            .ColumnHeader.Cells(0, 7).Text = "金額"
            .ColumnHeader.Cells(0, 8).Text = "MIN_UNIT"
            .ColumnHeader.Cells(0, 9).Text = "MAX_SHOSU"
            .ColumnHeader.Cells(0, 10).Text = "消費税"


            .ColumnHeader.Cells(0, 11).Text = "YobiNum1"
            .ColumnHeader.Cells(0, 12).Text = "YobiNum2"
            .ColumnHeader.Cells(0, 13).Text = "YobiNum3"
            .ColumnHeader.Cells(0, 14).Text = "YobiText1"
            .ColumnHeader.Cells(0, 15).Text = "YobiText2"
            .ColumnHeader.Cells(0, 16).Text = "YobiText3"
            .ColumnHeader.Cells(0, 17).Text = "HINMEI_KANA"
            .ColumnHeader.Cells(0, 18).Text = "HINMEI_HIDE"
            .ColumnHeader.Cells(0, 19).Text = "HINMEI_NOTE"
            .ColumnHeader.Cells(0, 20).Text = "KazeiKbn"
            .ColumnHeader.Cells(0, 21).Text = "TaxHoho"
            .ColumnHeader.Cells(0, 22).Text = "TaxRitsu"
            .ColumnHeader.Cells(0, 23).Text = "ZaikoKanriKbn"

            .ColumnHeader.Cells(0, 24).Text = "TotalSP_PRICE1"
            .ColumnHeader.Cells(0, 25).Text = "TotalSP_PRICE2"
            .ColumnHeader.Cells(0, 26).Text = "TotalGENKA"

            .ColumnHeader.Cells(0, 27).Text = "SP_PRICE1"
            .ColumnHeader.Cells(0, 28).Text = "SP_PRICE2"
            .ColumnHeader.Cells(0, 29).Text = "GENKA"

            .ColumnHeader.Cells(0, 30).Text = "OrderNo"
            .ColumnHeader.Cells(0, 31).Text = "BlcNo"
            .ColumnHeader.Cells(0, 32).Text = "Grp3"
            .ColumnHeader.Cells(0, 33).Text = "Grp4"
        End With

        ' A NamedStyle object is created.  Certain properties are then 
        'specified for the style, and the style is added to the 
        ' NamedStyle collection and assigned to the spreadsheet.
        Dim style As New NamedStyle("StyleData")
        ' A named style with a 9-point font is made the parent of the sheet's default style and
        ' added to the collection, so every data cell inherits it unless a column sets its own
        ' font below.
        style.Font = New Font("ＭＳ Ｐゴシック", 9)
        style.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(style)

        ' Get the style information for the data zone.  Change the 
        ' font size in the data zone and add it back to the zone.  Add 
        ' the style information to the spreadsheet.
        MyStyle = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        MyStyle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9, System.Drawing.FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, MyStyle)

        With FpSpread1.ActiveSheet
            .RowHeader.Visible = False                             '行ヘッダを見えなくします。
        End With

        ' There are two read-only text types: a single-line one for most columns and a wrapping
        ' multi-line one with a vertical scroll bar for the item-name column. Every column gets
        ' one of them, so nothing in the grid can be edited by the user.
        MyTypeTxte = New TextCellType              'テキストセル 省略
        MyTypeTxte.Multiline = False
        MyTypeTxte.WordWrap = False
        MyTypeTxte.ReadOnly = True

        MyTypeTxtl = New TextCellType              'テキストセル 長い文字
        MyTypeTxtl.Multiline = True
        MyTypeTxtl.WordWrap = True
        MyTypeTxtl.ScrollBars = ScrollBars.Vertical           '垂直スクロールバーを表示します。

        MyTypeTxtl.ReadOnly = True

        FpSpread1.ActiveSheet.Columns(0).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(0).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
        FpSpread1.ActiveSheet.Columns(1).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(1).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
        FpSpread1.ActiveSheet.Columns(2).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(2).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)

        FpSpread1.ActiveSheet.Columns(7).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(7).Font = New System.Drawing.Font("ＭＳ 明朝", 10)

        FpSpread1.ActiveSheet.Columns(8).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(8).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
        FpSpread1.ActiveSheet.Columns(9).CellType = MyTypeTxte  '列CD

        FpSpread1.ActiveSheet.Columns(10).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(10).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)

        FpSpread1.ActiveSheet.Columns(11).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(12).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(13).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(14).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(15).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(16).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(17).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(18).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(19).CellType = MyTypeTxte  '列CD

        FpSpread1.ActiveSheet.Columns(20).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(21).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(22).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(23).CellType = MyTypeTxte  '列CD

        FpSpread1.ActiveSheet.Columns(24).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(25).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(26).CellType = MyTypeTxte  '列CD

        FpSpread1.ActiveSheet.Columns(27).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(28).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(29).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(29).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)

        FpSpread1.ActiveSheet.Columns(30).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(31).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(32).CellType = MyTypeTxte  '列CD
        FpSpread1.ActiveSheet.Columns(33).CellType = MyTypeTxte  '列CD

        FpSpread1.ActiveSheet.Columns(3).CellType = MyTypeTxtl   '列品名所属
        FpSpread1.ActiveSheet.Columns(3).CellType = MyTypeTxtl   '列品名
        FpSpread1.ActiveSheet.Columns(3).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)

        FpSpread1.ActiveSheet.Columns(4).CellType = MyTypeTxte   '列単価
        FpSpread1.ActiveSheet.Columns(5).CellType = MyTypeTxte   '列数量
        ' Price, quantity and amount use the 10-point mincho font and right alignment, matching
        ' the numeric text the loaders and S_ReCalc put into them.
        FpSpread1.ActiveSheet.Columns(4).Font = New System.Drawing.Font("ＭＳ 明朝", 10)
        FpSpread1.ActiveSheet.Columns(5).Font = New System.Drawing.Font("ＭＳ 明朝", 10)
        FpSpread1.ActiveSheet.Columns(6).CellType = MyTypeTxte   '列単位
        FpSpread1.ActiveSheet.Columns(6).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)

        FpSpread1.ActiveSheet.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Right
        FpSpread1.ActiveSheet.Columns(4).HorizontalAlignment = CellHorizontalAlignment.Right
        FpSpread1.ActiveSheet.Columns(5).HorizontalAlignment = CellHorizontalAlignment.Right
        FpSpread1.ActiveSheet.Columns(7).HorizontalAlignment = CellHorizontalAlignment.Right
        FpSpread1.ActiveSheet.Columns(10).HorizontalAlignment = CellHorizontalAlignment.Center

        Dim i As Integer
        ' Every column is centred vertically, which matters because rows are set to 27 pixels high
        ' when loaded.
        For i = 0 To FpSpread1.ActiveSheet.ColumnCount - 1
            FpSpread1.ActiveSheet.Columns(i).VerticalAlignment = CellVerticalAlignment.Center
        Next

        'First, construct the GradientHeaderRenderer objects
        gc1 = New GradientHeaderRenderer( _
                Drawing.SystemColors.ControlDark, _
                Drawing.SystemColors.ControlLightLight, _
                Drawing.Color.FromArgb(255, 80, 0), _
                Drawing.Color.FromArgb(255, 200, 0), _
                Drawing2D.LinearGradientMode.Vertical)

        'Second, set the renderer to a column header row in a spreadsheet
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        ' The column header row, the hidden row header column and the corner cell each get a
        ' gradient renderer and a silver 1-pixel line border; the four flags pick which sides are
        ' drawn.
        lBorder1 = New FarPoint.Win.LineBorder( _
                                        System.Drawing.Color.Silver, _
                                        1, _
                                        False, _
                                        False, _
                                        True, _
                                        False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1    '行のボーダーを変更します。

        gc2 = New GradientHeaderRenderer( _
                Drawing.SystemColors.ControlDark, _
                Drawing.SystemColors.ControlLightLight, _
                Drawing.Color.FromArgb(255, 80, 0), _
                 Drawing.Color.FromArgb(255, 200, 0), _
                 Drawing2D.LinearGradientMode.Horizontal)
        'Second, set the renderer to a header column in a spreadsheet
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder( _
                                        System.Drawing.Color.Silver, _
                                        1, _
                                        False, _
                                        False, _
                                        False, _
                                        True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2    '列のボーダーを変更します。


        gc3 = New GradientHeaderRenderer( _
                Drawing.SystemColors.ControlDark, _
                Drawing.SystemColors.ControlLightLight, _
                Drawing.Color.FromArgb(255, 80, 0), _
                 Drawing.Color.FromArgb(255, 200, 0), _
                 Drawing2D.LinearGradientMode.Horizontal)
        'Second, set the renderer to a corner header in a spreadsheet
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder( _
                                        System.Drawing.Color.Silver, _
                                        1, _
                                        False, _
                                        False, _
                                        True, _
                                        True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3    'コーナーセルのボーダーを変更します。
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue  ' 前景色を設定します。
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue     ' 前景色を設定します。
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)        'コーナーセルの水平罫線を設定します。
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)         'コーナーセルの垂直罫線を設定します。
        FpSpread1.BorderStyle = BorderStyle.Fixed3D
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True               '列のサイズ変更を設定します。
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False                 '行のサイズ変更を設定します。
        FpSpread1.ActiveSheet.ShowNotes(True)                            '備考を表示します。



        ' The first two columns, code and first group, stay fixed while scrolling sideways when
        ' PubIntJobMode is 2, or when it is 3 and PubInJobCtrlHAN00010 is 0 to 4. Otherwise
        ' nothing is frozen.
        If ComMjVariable.PubIntJobMode = 2 Or _
                    (ComMjVariable.PubIntJobMode = 3 And _
                               (ComMjVariable.PubInJobCtrlHAN00010 = 0 Or _
                               ComMjVariable.PubInJobCtrlHAN00010 = 1 Or _
                               ComMjVariable.PubInJobCtrlHAN00010 = 2 Or _
                               ComMjVariable.PubInJobCtrlHAN00010 = 3 Or _
                               ComMjVariable.PubInJobCtrlHAN00010 = 4)) Then
            FpSpread1.ActiveSheet.FrozenColumnCount = 2
        End If

        ' Sorting is off on every column. P_Update numbers lines by their grid position, so a
        ' re-sorted grid would save the lines in the new order.
        For i = 0 To FpSpread1.ActiveSheet.ColumnCount - 1
            FpSpread1.ActiveSheet.Columns(i).AllowAutoSort = False
        Next


        ' Floating tips show a cell's full text when it is cut off, which helps with the narrow
        ' code and group columns.
        FpSpread1.TextTipPolicy = TextTipPolicy.Floating            'ツールチップを表示します。

    End Sub

#End Region

#Region "関数"

    '*******************************************************************************
    '*　処　理　名：データチェック
    '*　ﾓｼﾞｭｰﾙ名　：P_DataCheck
    '*　機　能　　：
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '* Return     :処理結果(True/False)
    '*            :           True :データチェックエラーなし
    '*                        :           False:データチェックエラーあり
    '*******************************************************************************
    Private Function P_DataCheck() As Boolean
        ' Returns True only when the name passes P_CheckString and no header record in the current
        ' table already has it. A rejection by P_CheckString returns False with no message here. A
        ' duplicate returns False after asking the user to choose another name or delete the old
        ' set first.
        Dim ObjIntCount As Long
        Dim ObjBlnRtn As Boolean

        ObjBlnRtn = False
        '## 定型明細名の空白除去
        txtTeikeiMeisaiNm.Text = Trim(txtTeikeiMeisaiNm.Text & Space(1))
        '## 空白チェック
        If MjComStringProc.P_CheckString(txtTeikeiMeisaiNm.Text, _
                1, "定型明細名", 127, True) = False Then

            '## 定型明細の定型明細名が複数設定されていたりすると困る

        Else

            ' Only header records (BlcNo 0) are searched, because HINMEI holds the set name on
            ' those rows but the item name on line rows. A line item with the same text as the new
            ' set name therefore does not count as a duplicate. The name goes through
            ' P_GetForDbSetString before it is placed between quotes.
            Dim ObjStrWhere As String = "WHERE((BlcNo = 0) AND (HINMEI = '" & MjComStringProc.P_GetForDbSetString(txtTeikeiMeisaiNm.Text) & "')) "
            ObjIntCount = ComMjOLE.P_GetRecCount(ObjStrTargetTable, ObjStrWhere)

            If ObjIntCount > 0 Then

                Call ComMjMsgBox.S_MsgBox("定型明細名が " & txtTeikeiMeisaiNm.Text & _
                                            " は既に存在してます。" & vbNewLine & _
                                            "別名で登録するか既存の " & txtTeikeiMeisaiNm.Text & vbNewLine & _
                                            " を削除してから再登録して下さい。", _
                                    "S", _
                                    1)
            Else
                ObjBlnRtn = True
            End If

        End If

        Return ObjBlnRtn

    End Function

    '*******************************************************************************
    '*　処　理　名：更新処理
    '*　ﾓｼﾞｭｰﾙ名　：P_Update
    '*　機　能　　：
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '* Return     :処理結果(True/False)
    '*            :           True :更新成功
    '*                        :           False:更新失敗
    '*******************************************************************************
    Private Function P_Update() As Boolean
        ' Inserts one new set: a header record plus one record per grid row, all with TeikeiNo one
        ' above the table's current highest. Every statement shares one INSERT prefix and differs
        ' only in its value list, kept in ObjStrArrSQLSAVE with element 0 as the header. All
        ' inserts run in one transaction, so a set is stored completely or not at all. True is
        ' returned only after a commit.
        Dim ObjBlnRtn As Boolean
        Dim ObjLngMaxBlcNo As Long
        Dim ObjIntRowCount As Integer
        Dim ObjIntErrCount As Integer    '##エラー件数

        Dim ObjIntCount As Integer    '##Whileカウンタを設定します。
        Dim ObjIntTrueCount As Integer   '##Whileカウンタを設定します。

        Dim ObjStrSQLSAVE As String   '##SQL文保持用変数を設定します。
        Dim ObjCmdSave As OleDb.OleDbCommand   '##コマンドオブジェクト
        Dim ObjTrsSave As OleDb.OleDbTransaction   '##トランザクションオブジェクト
        Dim ObjStrArrSQLSAVE() As String  'SQL文保持用配列を設定します。
        ObjBlnRtn = False
        '##01 定型明細を新規登録する場合の最大番号を取得する
        ObjLngMaxBlcNo = ComMjOLE.P_GetMaxValue(ObjStrTargetTable, "TeikeiNo", "")
        '## 新規登録する値は、最大値に1を加える
        ObjLngMaxBlcNo = ObjLngMaxBlcNo + 1

        ' Example: if the highest TeikeiNo in the table is 7, the new set gets 8, with header
        ' BlcNo 0 and lines BlcNo 1, 2, 3 in grid order. The column list fixes the order every
        ' value list below must follow: 33 columns from TeikeiNo to YobiText3.
        ObjStrSQLSAVE = "INSERT INTO " & ObjStrTargetTable
        ObjStrSQLSAVE = ObjStrSQLSAVE & " ("
        ObjStrSQLSAVE = ObjStrSQLSAVE & "TeikeiNo, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "BlcNo, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "MfShohinIdKey, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "Grp1, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "Grp2, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "Grp3, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "Grp4, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "HINMEI, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "HINMEI_KANA, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "HINMEI_HIDE, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "HINMEI_NOTE, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "PRICE, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "SP_PRICE1, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "SP_PRICE2, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "GENKA, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "Suryo, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "TotalPRICE, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "TotalSP_PRICE1, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "TotalSP_PRICE2, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "TotalGENKA, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "UNIT_NM, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "MIN_UNIT, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "MAX_SHOSU, "

        ObjStrSQLSAVE = ObjStrSQLSAVE & "KazeiKbn, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "TaxHoho, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "TaxRitsu, "


        ObjStrSQLSAVE = ObjStrSQLSAVE & "ZaikoKanriKbn, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "YobiNum1, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "YobiNum2, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "YobiNum3, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "YobiText1, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "YobiText2, "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "YobiText3) "
        ObjStrSQLSAVE = ObjStrSQLSAVE & "values ("

        ObjIntCount = 0
        ' The header record has code 0, empty groups and texts, the set name in HINMEI and zero
        ' amounts. It also stores two settings: ObjIntZeishori in GENKA and ObjIntMeisaiTankaShosu
        ' in Suryo. P_FormSet reads them back from those same fields.
        ReDim ObjStrArrSQLSAVE(ObjIntCount)
        ' CInt narrows the Long set number for the SQL text; the number is read before the
        ' transaction begins.
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CInt(ObjLngMaxBlcNo) & ", "   '定型No
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & ObjIntCount & ", "   'BlcNo
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        '品名
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(txtTeikeiMeisaiNm.Text) & "', "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        '単価
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "

        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & ObjIntZeishori & ", "   '内税外税区分
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & ObjIntMeisaiTankaShosu & ", "  '明細単価小数点以下桁数

        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "

        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "  '単位
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "

        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "0, "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'', "
        ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'') "

        ' There is one value list per grid row, and its BlcNo equals the list index, which is the
        ' row index plus 1. Numeric cells are converted with CDbl or Int; text cells go through
        ' P_GetForDbSetString and are quoted. The tax class comes from hidden column 20, not from
        ' the display text in column 10.
        For ObjIntRowCount = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ObjIntCount = ObjIntCount + 1
            ReDim Preserve ObjStrArrSQLSAVE(ObjIntCount)
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CInt(ObjLngMaxBlcNo) & ", "   '定型No
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & ObjIntCount & ", "    '枝番
            ' Int on the code cell turns text such as "15" into the number 15; a non-numeric code
            ' raises an exception here, before the transaction starts.
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & Int(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 0).Value) & ", " '商品CD1
            '　分類１　分類２
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 1).Value)) & "', " '分類１
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 2).Value)) & "', " '分類２
            '
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, ObjSpd.Grp3).Value)) & "', " '分類３
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, ObjSpd.Grp4).Value)) & "', " '分類４

            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 3).Value)) & "', " '品名

            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 17).Value)) & "', " 'HINMEI_KANA
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 18).Value)) & "', " 'HINMEI_HIDE
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 19).Value)) & "', " 'HINMEI_NOTE
            '　PRICE　SP_PRICE1　SP_PRICE2    GENKA    Suryo
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 4).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 27).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 28).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 29).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 5).Value) & ", "
            '　TotalPRICE    TotalSP_PRICE1    TotalSP_PRICE2    TotalGENKA    UNIT_NM    MIN_UNIT    MAX_SHOSU    KazeiKbn
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value) & ", "

            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 24).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 25).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value) & ", "

            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 6).Value)) & "', " '単位

            ' MIN_UNIT is written as a Double, while MAX_SHOSU and the tax and stock codes below
            ' go through Int as whole numbers.
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 8).Value) & ", "
            '　MAX_SHOSU    
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & Int(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 9).Value) & ", "

            '消費税
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & Int(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 20).Value) & ", "  '課税区分
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & Int(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 21).Value) & ", "  '税計算方法　0:請求毎  1:納品書毎  2:明細毎
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 22).Value) & ", "  '税率
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & Int(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 23).Value) & ", "  '在庫管理　0:在庫管理する　1:在庫管理しない

            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 11).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 12).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 13).Value) & ", "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 14).Value)) & "', "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 15).Value)) & "', "
            ObjStrArrSQLSAVE(ObjIntCount) = ObjStrArrSQLSAVE(ObjIntCount) & "'" & MjComStringProc.P_GetForDbSetString(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 16).Value)) & "') "

        Next ObjIntRowCount

        ' The transaction is opened on the shared connection ComMjOLE.PubCnDat, which must already
        ' be open. Every command below is attached to it, as ADO.NET requires for commands on a
        ' connection with an active transaction.
        ObjTrsSave = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        ObjIntErrCount = 0
        ObjIntTrueCount = 0
        For ObjIntCount = 0 To UBound(ObjStrArrSQLSAVE)
            Try
                ' Concatenating Space(1) before Trim turns a Nothing element into an empty string,
                ' so an empty slot would be skipped instead of executed.
                If Trim(CStr(ObjStrArrSQLSAVE(ObjIntCount)) & Space(1)) <> "" Then

                    ObjCmdSave = New OleDb.OleDbCommand(ObjStrSQLSAVE & ObjStrArrSQLSAVE(ObjIntCount), ComMjOLE.PubCnDat)
                    ObjCmdSave.Transaction = ObjTrsSave

                    ObjCmdSave.ExecuteNonQuery()
                    ObjCmdSave.Dispose()

                    ObjIntTrueCount = ObjIntTrueCount + 1

                End If


            Catch exc As Exception
                ' On the first failure the user sees the message and the failing statement. The
                ' loop index is then pushed to the last element so the For loop ends after this
                ' pass, and the error count forces a rollback below.
                Call ComMjMsgBox.S_MsgBox(exc.Message.ToString & vbNewLine & "P_Update Error2" & vbNewLine & ObjStrSQLSAVE & ObjStrArrSQLSAVE(ObjIntCount), _
                             "S", 1)
                Debug.Print(exc.Message.ToString & vbNewLine & "P_Update Error2" & vbNewLine & ObjStrSQLSAVE & ObjStrArrSQLSAVE(ObjIntCount))
                ObjIntCount = UBound(ObjStrArrSQLSAVE)
                ObjIntErrCount = ObjIntErrCount + 1
            End Try
        Next ObjIntCount

        ' The transaction is rolled back if any insert failed and committed only if at least one
        ' ran. Element 0 is always filled, so a run without errors always commits.
        If ObjIntErrCount > 0 Then
            ObjTrsSave.Rollback()

        ElseIf ObjIntTrueCount > 0 Then

            ObjTrsSave.Commit()
            ObjBlnRtn = True
        End If

        ' False means nothing was stored; S_CmdF10KeyRun then shows its failure message and closes
        ' the form anyway.
        Return ObjBlnRtn


    End Function

    '*******************************************************************************
    '*　処　理　名：削除処理
    '*　ﾓｼﾞｭｰﾙ名　：P_Delete
    '*　機　能　　：
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '* Return     :処理結果(True/False)
    '*            :           True :削除成功
    '*                        :           False:削除失敗
    '*******************************************************************************
    Private Function P_Delete(ByVal InIntTargetKey As Integer) As Boolean
        ' Deletes every record with the given TeikeiNo, so the header and all its lines go in one
        ' statement inside one transaction. On an exception the transaction is rolled back, the
        ' statement is shown to the user and False is returned.
        Dim ObjBlnRtn As Boolean
        Dim ObjStrSQLSAVE As String    '##SQL文保持用変数を設定します。
        Dim ObjCmdSave As OleDb.OleDbCommand   '##コマンドオブジェクト
        Dim ObjTrsSave As OleDb.OleDbTransaction   '##トランザクションオブジェクト

        ObjBlnRtn = False
        '##01 削除SQL文の作成
        ObjStrSQLSAVE = "DELETE FROM " & ObjStrTargetTable & " "
        ' Example: for key 8 against TblMfHanbaiTeikeiMem the statement is DELETE FROM
        ' TblMfHanbaiTeikeiMem WHERE TeikeiNo= 8.
        ObjStrSQLSAVE = ObjStrSQLSAVE & "WHERE TeikeiNo= " & InIntTargetKey & " "

        ObjTrsSave = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            ObjCmdSave = New OleDb.OleDbCommand(ObjStrSQLSAVE, ComMjOLE.PubCnDat)
            ObjCmdSave.Transaction = ObjTrsSave
            ObjCmdSave.ExecuteNonQuery()
            ObjCmdSave.Dispose()
            ObjTrsSave.Commit()
            ObjBlnRtn = True

        Catch exc As Exception
            ObjTrsSave.Rollback()
            Call ComMjMsgBox.S_MsgBox(exc.Message.ToString & vbNewLine & "P_Delete Error" & vbNewLine & ObjStrSQLSAVE, _
                    "S", 1)
            Debug.Print(exc.Message.ToString & vbNewLine & "P_Delete Error" & vbNewLine & ObjStrSQLSAVE)
        End Try

        Return ObjBlnRtn

    End Function

    '*******************************************************************************
    '*　処　理　名：再計算
    '*　ﾓｼﾞｭｰﾙ名　：S_ReCalc
    '*　機　能　　：
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '*******************************************************************************
    Private Sub S_ReCalc()
        '##01  定型明細の右下合計欄を計算し直す
        Dim ObjIntRowCount As Integer

        ' Recomputes each row's line totals in place, then the summary labels. First, non-numeric
        ' price, quantity, GENKA, SP_PRICE1 and SP_PRICE2 cells in each row are replaced by 0, so
        ' the products and CDbl sums below never meet text. The rows must already be loaded, which
        ' is why Load and P_FormSet call this last.
        Dim ObjDblTotalShohizei As Double   '消費税
        Dim ObjDblZeinukiGokeiGaku As Double  '税抜合計額
        Dim ObjDblZeikomiGokeiGaku As Double  '税込合計額
        Dim ObjDblGijutsuGaku As Double      '技術料合計額
        Dim ObjDblGijutsuGenkaGaku As Double      '技術料原価合計額
        Dim ObjDblBuhinGaku As Double      '部品額
        Dim ObjDblBuhinGenkaGaku As Double      '部品原価額
        Dim ObjDblSonotaGaku As Double  'その他合計額
        Dim ObjDblSonotaGenkaGaku As Double  'その他原価合計額
        Dim ObjDblNebikiGaku As Double  '値引合計額
        Dim ObjDblZeiHokenGaku As Double
        Dim ObjDblZeiHokenGenkaGaku As Double
        Dim ObjDblKazei_Gokei As Double   '課税対象合計額(課税区分0以外)
        Dim ObjDblKazeiGenka_Gokei As Double   '課税対象原価合計額(課税区分0以外)
        Dim ObjDblHikazei_Gokei As Double   '課税区分0の合計額
        Dim ObjDblHikazeiGenka_Gokei As Double   '課税区分0の原価合計額
        Dim ObjDblGenkaGokeiGaku As Double   '原価合計額

        ObjDblZeikomiGokeiGaku = 0
        ObjDblZeinukiGokeiGaku = 0
        ObjDblKazei_Gokei = 0
        ObjDblHikazei_Gokei = 0
        ObjDblKazeiGenka_Gokei = 0
        ObjDblHikazeiGenka_Gokei = 0
        ObjDblTotalShohizei = 0
        ObjDblGijutsuGaku = 0
        ObjDblBuhinGaku = 0
        ObjDblSonotaGaku = 0
        ObjDblZeiHokenGaku = 0
        ObjDblNebikiGaku = 0
        ObjDblGenkaGokeiGaku = 0
        ObjDblGijutsuGenkaGaku = 0
        ObjDblBuhinGenkaGaku = 0
        ObjDblSonotaGenkaGaku = 0
        ObjDblZeiHokenGenkaGaku = 0
        For ObjIntRowCount = 0 To FpSpread1.ActiveSheet.RowCount - 1

            '##01 単価項目が数字でなければ強制的に数字を設定する
            If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 4).Value & Space(1)))) = False Then
                FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 4).Value = 0
            End If

            '##02 数量が数字でなければ強制的に数字を設定する
            If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 5).Value & Space(1)))) = False Then
                ' Price and quantity are now numeric text. With Option Strict Off, the product is
                ' computed from the two trimmed strings and formatted with "#,##0". Example: price
                ' 850.00 and quantity 2 put "1,700" in column 7.
                FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 5).Value = 0
            End If

            '##03 単価 x 数量　の再計算
            FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value = MjComStringProc.P_NumFormatVB(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 4).Value & Space(1))) * _
                    Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 5).Value & Space(1))), "#,##0")

            '##04 原価項目が数字でなくば強制的に数字を設定する
            If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 29).Value & Space(1)))) = False Then
                ' Columns 26, 24 and 25 are filled the same way, from GENKA, SP_PRICE1 and
                ' SP_PRICE2 each multiplied by the quantity in column 5.
                FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 29).Value = 0
            End If

            '##05 原価 x 数量　の再計算
            FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value = MjComStringProc.P_NumFormatVB(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 29).Value & Space(1))) * _
                    Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 5).Value & Space(1))), "#,##0")

            '##06
            If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, ObjSpd.SP_PRICE1).Value & Space(1)))) = False Then
                FpSpread1.ActiveSheet.Cells(ObjIntRowCount, ObjSpd.SP_PRICE1).Value = 0
            End If

            '##07
            FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 24).Value = MjComStringProc.P_NumFormatVB(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, ObjSpd.SP_PRICE1).Value & Space(1))) * _
                    Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 5).Value & Space(1))), "#,##0")

            '##08
            If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, ObjSpd.SP_PRICE2).Value & Space(1)))) = False Then
                FpSpread1.ActiveSheet.Cells(ObjIntRowCount, ObjSpd.SP_PRICE2).Value = 0
            End If

            '##09
            FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 25).Value = MjComStringProc.P_NumFormatVB(Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, ObjSpd.SP_PRICE2).Value & Space(1))) * _
                    Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 5).Value & Space(1))), "#,##0")

            '##10
            If CInt(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 0).Value) = 2000000000 Then

                ' Rows whose code cell equals 2000000000 only add their amount to
                ' ObjDblNebikiGaku. They are left out of the group, taxable, non-taxable and cost
                ' totals.
                ObjDblNebikiGaku = ObjDblNebikiGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value)
            Else
                ' Other rows are grouped by the text of the first group column. 技術料, 部品 and 税金・保険
                ' each have their own amount and cost totals; any other text, including an empty
                ' cell, goes to the その他 totals.
                Select Case Trim(CStr(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 1).Value & Space(1)))

                    Case "技術料"
                        ObjDblGijutsuGaku = ObjDblGijutsuGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value)
                        ObjDblGijutsuGenkaGaku = ObjDblGijutsuGenkaGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value)
                    Case "部品"
                        ObjDblBuhinGaku = ObjDblBuhinGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value)
                        ObjDblBuhinGenkaGaku = ObjDblBuhinGenkaGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value)
                    Case "税金・保険"
                        ObjDblZeiHokenGaku = ObjDblZeiHokenGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value)
                        ObjDblZeiHokenGenkaGaku = ObjDblZeiHokenGenkaGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value)
                    Case Else
                        ObjDblSonotaGaku = ObjDblSonotaGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value)
                        ObjDblSonotaGenkaGaku = ObjDblSonotaGenkaGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value)
                End Select

                ' The hidden tax-class code in column 20 splits the amounts: 0 goes to the
                ' non-taxable total and any other code to the taxable one.
                If CInt(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 20).Value) = 0 Then
                    ObjDblHikazei_Gokei = ObjDblHikazei_Gokei + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value)
                    ObjDblHikazeiGenka_Gokei = ObjDblHikazeiGenka_Gokei + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value)

                Else
                    ObjDblKazei_Gokei = ObjDblKazei_Gokei + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 7).Value)
                    ObjDblKazeiGenka_Gokei = ObjDblKazeiGenka_Gokei + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value)
                End If

                ObjDblGenkaGokeiGaku = ObjDblGenkaGokeiGaku + CDbl(FpSpread1.ActiveSheet.Cells(ObjIntRowCount, 26).Value)
            End If

        Next ObjIntRowCount

        ' The ObjDblNebikiGaku total is added to the taxable total before tax is worked out, so it
        ' changes the base the tax is computed on.
        ObjDblKazei_Gokei = ObjDblKazei_Gokei + ObjDblNebikiGaku
        '消費税額
        ObjDblTotalShohizei = MjComFunc.P_GetShohizeigaku(CStr(ObjDblKazei_Gokei), CStr(ObjDblZeiritsu), CStr(ObjIntHasuShori), CStr(ObjIntZeishori))

        ' P_GetShohizeigaku receives the taxable total, rate, rounding and tax handling as
        ' strings. When ObjIntZeishori is 0 the tax is added on top; otherwise the summed amounts
        ' already include it, and it is subtracted for the pre-tax figure. Example with taxable
        ' 10,000, non-taxable 2,000 and tax 1,000: setting 0 gives 12,000 before and 13,000 after
        ' tax, and any other setting gives 11,000 and 12,000.
        If ObjIntZeishori = 0 Then
            ObjDblZeinukiGokeiGaku = ObjDblKazei_Gokei + ObjDblHikazei_Gokei
            ObjDblZeikomiGokeiGaku = ObjDblZeinukiGokeiGaku + ObjDblTotalShohizei
        Else
            ObjDblZeinukiGokeiGaku = ObjDblKazei_Gokei + ObjDblHikazei_Gokei - ObjDblTotalShohizei
            ObjDblZeikomiGokeiGaku = ObjDblKazei_Gokei + ObjDblHikazei_Gokei
        End If

        ' Each label gets its total formatted as a whole number with thousands separators; the
        ' grand-total label shows the tax-included figure from either branch above.
        Me.lblTotalGijutsu.Text = MjComStringProc.P_NumFormatVB(CStr(ObjDblGijutsuGaku), "#,##0")
        Me.lblTotalBuhin.Text = MjComStringProc.P_NumFormatVB(CStr(ObjDblBuhinGaku), "#,##0")
        Me.lblTotalSonota.Text = MjComStringProc.P_NumFormatVB(CStr(ObjDblSonotaGaku), "#,##0")
        Me.lblTotalNebiki.Text = MjComStringProc.P_NumFormatVB(CStr(ObjDblNebikiGaku), "#,##0")
        Me.lblTotalZeiHoken.Text = MjComStringProc.P_NumFormatVB(CStr(ObjDblZeiHokenGaku), "#,##0")

        '消費税
        Me.lblTotalTaxGaku.Text = MjComStringProc.P_NumFormatVB(CStr(ObjDblTotalShohizei), "#,##0")
        '合計金額
        Me.lblTotalGokeiGaku.Text = MjComStringProc.P_NumFormatVB(CStr(ObjDblZeikomiGokeiGaku), "#,##0")

    End Sub

    '*******************************************************************************
    '*　処　理　名：表示処理
    '*　ﾓｼﾞｭｰﾙ名　：P_FormSet
    '*　機　能　　：                      
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '* Return     :処理結果(True/False)
    '*            :           True :データ取得成功
    '*                        :           False:データ取得失敗
    '*******************************************************************************
    Private Function P_FormSet(ByVal InIntIndex As Integer) As Boolean
        ' Loads set InIntIndex from the current table into the grid and then calls S_ReCalc.
        ' Records are read in BlcNo order, so the header (BlcNo 0) comes first and sets
        ' ObjIntMeisaiTankaShosu and ObjIntZeishori before any line uses them for formatting. An
        ' index with no records leaves the grid empty.
        Dim ObjBlnRtn As Boolean
        Dim ObjBlnMyDbOpen As Boolean      '##Access  DB Open状態取得用変数を設定します。
        Dim ObjCmdSelect As OleDb.OleDbCommand  '##コマンドオブジェクト
        Dim ObjDrSelect As OleDb.OleDbDataReader '##データリーダオブジェクト
        Dim ObjIntSpdRowCount As Integer '##スプレッド行数カウント変数

        ObjBlnRtn = False

        Dim ObjStrSQL As String
        Dim ObjStrSQL1 As String
        Dim ObjStrSQL2 As String
        Dim ObjStrSQL3 As String
        Dim ObjStrSQL4 As String
        ObjBlnMyDbOpen = False

        ' The data database is opened only if it is not already open, and at the end it is closed
        ' only in that case. A connection opened elsewhere therefore stays open after this call.
        If ComMjOLE.PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then            'MDBを開く
                '## データベースOPENエラー
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
                Return ObjBlnRtn
            End If
            ObjBlnMyDbOpen = True
        End If

        ObjStrSQL1 = "SELECT * "  '商品TBLから該当レコードを引く
        ObjStrSQL2 = "FROM " & ObjStrTargetTable & " "  '商品テーブル
        ' Example: for InIntIndex 8 against TblMfHanbaiTeikeiMem the query is SELECT * FROM
        ' TblMfHanbaiTeikeiMem WHERE (TeikeiNo=8) ORDER BY BlcNo;.
        ObjStrSQL3 = "WHERE (TeikeiNo=" & InIntIndex & ") "  '該当するレコードID(複数レコードあり)
        ObjStrSQL4 = "ORDER BY BlcNo;"            'コードを昇順に並び替え
        ObjStrSQL = ObjStrSQL1 & ObjStrSQL2 & ObjStrSQL3 & ObjStrSQL4

        '## SELECT文の設定
        ObjCmdSelect = New OleDb.OleDbCommand(ObjStrSQL, ComMjOLE.PubCnDat)
        ObjDrSelect = ObjCmdSelect.ExecuteReader
        ObjIntSpdRowCount = 0                           'スプレッドカウンタ クリア
        ' The grid is emptied before reading. Each line record then grows RowCount by one and
        ' fills the new last row.
        FpSpread1.Sheets(0).RowCount = ObjIntSpdRowCount        'スプレッド行の設定

        Try

            While ObjDrSelect.Read
                ' Header record: its Suryo field holds the quantity decimals and its GENKA field
                ' the tax handling, exactly where P_Update puts them. No grid row is made for it.
                If Int(ObjDrSelect("BlcNo").ToString & "") = 0 Then     '##定型NOの場合の操作
                    ObjIntMeisaiTankaShosu = Int(ObjDrSelect("Suryo").ToString)
                    ObjIntZeishori = Int(ObjDrSelect("GENKA").ToString)

                Else     '##定型NO以外の場合は明細を表示する場合

                    ' Each line record adds one row; the row index is the count minus 1, and every
                    ' row gets the fixed height ObjCnIntSpdRowHeight.
                    ObjIntSpdRowCount = ObjIntSpdRowCount + 1               '行数加算
                    FpSpread1.Sheets(0).RowCount = ObjIntSpdRowCount        'スプレッド行の設定
                    FpSpread1.ActiveSheet.Rows(ObjIntSpdRowCount - 1).Height = ObjCnIntSpdRowHeight '行の高さSet

                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 0).Value = ObjDrSelect("MfShohinIdKey").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 1).Value = ObjDrSelect("Grp1").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 2).Value = ObjDrSelect("Grp2").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 3).Value = ObjDrSelect("HINMEI").ToString
                    ' Price gets two decimals and quantity gets the decimals read from the header.
                    ' Column 7 is filled from TotalSP_PRICE1 here, but S_ReCalc overwrites it with
                    ' price times quantity at the end.
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 4).Value = MjComStringProc.P_NumFormatVB(ObjDrSelect("PRICE").ToString, "#,##0.00")
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 5).Value = MjComStringProc.P_NumFormatVB(ObjDrSelect("Suryo").ToString, "#,##0" & MjComStringProc.P_GetNumFormatShosu(ObjIntMeisaiTankaShosu))
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 7).Value = MjComStringProc.P_NumFormatVB(ObjDrSelect("TotalSP_PRICE1").ToString, "#,##0")

                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 6).Value = ObjDrSelect("UNIT_NM").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 8).Value = ObjDrSelect("MIN_UNIT").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 9).Value = ObjDrSelect("MAX_SHOSU").ToString
                    ' Column 10 gets the display text for the tax class from
                    ' P_TransComboConst_KazeiKbn. The raw code goes to hidden column 20, which is
                    ' the one S_ReCalc and P_Update use.
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 10).Value = ComMjComboBox.P_TransComboConst_KazeiKbn(CInt(ObjDrSelect("KazeiKbn").ToString))

                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 11).Value = ObjDrSelect("YobiNum1").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 12).Value = ObjDrSelect("YobiNum2").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 13).Value = ObjDrSelect("YobiNum3").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 14).Value = ObjDrSelect("YobiText1").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 15).Value = ObjDrSelect("YobiText2").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 16).Value = ObjDrSelect("YobiText3").ToString

                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 17).Value = ObjDrSelect("HINMEI_KANA").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 18).Value = ObjDrSelect("HINMEI_HIDE").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, 19).Value = ObjDrSelect("HINMEI_NOTE").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.KazeiKbn).Value = ObjDrSelect("KazeiKbn").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.TaxHoho).Value = ObjDrSelect("TaxHoho").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.TaxRitsu).Value = ObjDrSelect("TaxRitsu").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.ZaikoKanriKbn).Value = ObjDrSelect("ZaikoKanriKbn").ToString

                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.TotalSP_PRICE1).Value = ObjDrSelect("TotalSP_PRICE1").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.TotalSP_PRICE2).Value = ObjDrSelect("TotalSP_PRICE2").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.TotalGENKA).Value = ObjDrSelect("TotalGENKA").ToString

                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.SP_PRICE1).Value = ObjDrSelect("SP_PRICE1").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.SP_PRICE2).Value = ObjDrSelect("SP_PRICE2").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.GENKA).Value = ObjDrSelect("GENKA").ToString

                    ' The stored TeikeiNo and BlcNo are kept in hidden columns for reference;
                    ' P_Update does not read them back.
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.TeikeiNo).Value = ObjDrSelect("TeikeiNo").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.BlcNo).Value = ObjDrSelect("BlcNo").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.Grp3).Value = ObjDrSelect("Grp3").ToString
                    FpSpread1.ActiveSheet.Cells(ObjIntSpdRowCount - 1, ObjSpd.Grp4).Value = ObjDrSelect("Grp4").ToString

                End If

            End While

        Catch exc As Exception
            ' A read error is shown, but the cleanup below still runs. The rows loaded so far stay
            ' in the grid and the function still returns True.
            Call ComMjMsgBox.S_MsgBox(exc.Message.ToString & vbNewLine & "P_FormSet", _
                           "S", 1)
        End Try

        ' The reader must be closed before the database is closed, and both happen whether or not
        ' the loop raised an error.
        ObjDrSelect.Close()
        ObjCmdSelect.Dispose()
        If ObjBlnMyDbOpen = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()         '開いてるMDBを閉じる
        End If

        ' Recalculation replaces the loaded line amounts and updates the summary labels for the
        ' newly shown set.
        Call S_ReCalc() '再計算

        ObjBlnRtn = True
        Return ObjBlnRtn

    End Function

    '*******************************************************************************
    '*　処　理　名：表示処理
    '*　ﾓｼﾞｭｰﾙ名　：P_FormSetToroku
    '*　機　能　　：                      
    '*　補　足　　：
    '*  
    '*　作　成　日：2007/02/01
    '*　更新　日付：YYYY/MM/DD
    '*
    '* Return     :処理結果(True/False)
    '*            :           True :データ取得成功
    '*                        :           False:データ取得失敗
    '*******************************************************************************
    Private Function P_FormSetToroku() As Boolean
        ' Fills the grid for mode 0 from ComMjVariable.PubStrArgTable1, using entries from index 1
        ' upward, each split on tabs. Fields 0 to 29 go to the columns with the same numbers and
        ' fields 30 and 31 go to Grp3 and Grp4, so each entry needs at least 32 fields. TeikeiNo
        ' is set to 0 and BlcNo to the row number, because P_Update assigns the stored numbers
        ' when it saves.
        Dim ObjBlnRtn As Boolean
        Dim ObjIntSpdRowCount As Integer '##スプレッド行数カウント変数
        Dim ObjStrArrSQLSAVE() As String  '明細項目の分割結果
        Dim i As Integer

        ObjBlnRtn = False

        ObjIntSpdRowCount = 0                           'スプレッドカウンタ クリア
        FpSpread1.Sheets(0).RowCount = ObjIntSpdRowCount        'スプレッド行の設定

        For i = 1 To UBound(ComMjVariable.PubStrArgTable1)
            ObjStrArrSQLSAVE = ComMjVariable.PubStrArgTable1(i).Split(vbTab)
            ' The row count follows the entry index; entry 3, for example, creates the third row,
            ' at index 2.
            FpSpread1.Sheets(0).RowCount = i

            ' Rows get the same fixed height as in P_FormSet, so both loaders produce the same
            ' layout.
            FpSpread1.ActiveSheet.Rows(i - 1).Height = ObjCnIntSpdRowHeight '行の高さSet

            FpSpread1.ActiveSheet.Cells(i - 1, 0).Value = ObjStrArrSQLSAVE(0)
            FpSpread1.ActiveSheet.Cells(i - 1, 1).Value = ObjStrArrSQLSAVE(1)
            FpSpread1.ActiveSheet.Cells(i - 1, 2).Value = ObjStrArrSQLSAVE(2)
            FpSpread1.ActiveSheet.Cells(i - 1, 3).Value = ObjStrArrSQLSAVE(3)
            FpSpread1.ActiveSheet.Cells(i - 1, 4).Value = MjComStringProc.P_NumFormatVB(ObjStrArrSQLSAVE(4), "#,##0.00")
            ' The quantity's decimals come from the row's own field 9 (MAX_SHOSU), so precision
            ' can differ from row to row here. Field 9 must hold numeric text for CInt to succeed.
            FpSpread1.ActiveSheet.Cells(i - 1, 5).Value = MjComStringProc.P_NumFormatVB(ObjStrArrSQLSAVE(5), "#,##0" & MjComStringProc.P_GetNumFormatShosu(CInt(ObjStrArrSQLSAVE(9))))
            FpSpread1.ActiveSheet.Cells(i - 1, 6).Value = ObjStrArrSQLSAVE(6)
            FpSpread1.ActiveSheet.Cells(i - 1, 7).Value = MjComStringProc.P_NumFormatVB(ObjStrArrSQLSAVE(7), "#,##0")
            FpSpread1.ActiveSheet.Cells(i - 1, 8).Value = ObjStrArrSQLSAVE(8)
            FpSpread1.ActiveSheet.Cells(i - 1, 9).Value = ObjStrArrSQLSAVE(9)
            FpSpread1.ActiveSheet.Cells(i - 1, 10).Value = ObjStrArrSQLSAVE(10)

            FpSpread1.ActiveSheet.Cells(i - 1, 11).Value = ObjStrArrSQLSAVE(11)
            FpSpread1.ActiveSheet.Cells(i - 1, 12).Value = ObjStrArrSQLSAVE(12)
            FpSpread1.ActiveSheet.Cells(i - 1, 13).Value = ObjStrArrSQLSAVE(13)
            FpSpread1.ActiveSheet.Cells(i - 1, 14).Value = ObjStrArrSQLSAVE(14)
            FpSpread1.ActiveSheet.Cells(i - 1, 15).Value = ObjStrArrSQLSAVE(15)
            FpSpread1.ActiveSheet.Cells(i - 1, 16).Value = ObjStrArrSQLSAVE(16)
            FpSpread1.ActiveSheet.Cells(i - 1, 17).Value = ObjStrArrSQLSAVE(17)
            FpSpread1.ActiveSheet.Cells(i - 1, 18).Value = ObjStrArrSQLSAVE(18)
            FpSpread1.ActiveSheet.Cells(i - 1, 19).Value = ObjStrArrSQLSAVE(19)
            FpSpread1.ActiveSheet.Cells(i - 1, 20).Value = ObjStrArrSQLSAVE(20)
            FpSpread1.ActiveSheet.Cells(i - 1, 21).Value = ObjStrArrSQLSAVE(21)
            FpSpread1.ActiveSheet.Cells(i - 1, 22).Value = ObjStrArrSQLSAVE(22)
            FpSpread1.ActiveSheet.Cells(i - 1, 23).Value = ObjStrArrSQLSAVE(23)

            FpSpread1.ActiveSheet.Cells(i - 1, 24).Value = ObjStrArrSQLSAVE(24)
            FpSpread1.ActiveSheet.Cells(i - 1, 25).Value = ObjStrArrSQLSAVE(25)
            FpSpread1.ActiveSheet.Cells(i - 1, 26).Value = ObjStrArrSQLSAVE(26)

            FpSpread1.ActiveSheet.Cells(i - 1, 27).Value = ObjStrArrSQLSAVE(27)
            FpSpread1.ActiveSheet.Cells(i - 1, 28).Value = ObjStrArrSQLSAVE(28)
            FpSpread1.ActiveSheet.Cells(i - 1, 29).Value = ObjStrArrSQLSAVE(29)

            ' These placeholders only fill the hidden columns; P_Update numbers the records itself
            ' when saving.
            FpSpread1.ActiveSheet.Cells(i - 1, ObjSpd.TeikeiNo).Value = 0
            FpSpread1.ActiveSheet.Cells(i - 1, ObjSpd.BlcNo).Value = i
            FpSpread1.ActiveSheet.Cells(i - 1, ObjSpd.Grp3).Value = ObjStrArrSQLSAVE(30)
            FpSpread1.ActiveSheet.Cells(i - 1, ObjSpd.Grp4).Value = ObjStrArrSQLSAVE(31)

        Next

        ' The tax caption follows ObjIntZeishori, which Load has already set from PubStrArg2
        ' before this runs.
        If ObjIntZeishori = 0 Then
            Me.lblTax.Text = "消費税等"
        Else
            Me.lblTax.Text = "内消費税"
        End If

        ObjBlnRtn = True

        Return ObjBlnRtn

    End Function

#End Region

End Class
