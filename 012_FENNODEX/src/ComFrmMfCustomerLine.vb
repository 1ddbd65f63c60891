' Sets up a customer-master list screen when it loads. It opens the main and postal-code databases
' unless they are already open, and closes the screen if either open fails. It then gathers the
' designer controls into shared arrays, sizes the window, labels the function keys and fills the
' search-field, date and category combo boxes. The value of PubIntCtrl002 selects a screen variant
' that changes titles, visibility and defaults. Last, it either restores saved search conditions
' from INI files or, when a customer code was passed in, puts that code in the first search row
' and fills the list at once through P_FormSet.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole setup in a fixed order: databases first, then control arrays, size, buttons,
    ''' combo contents, variant settings, restored or passed-in conditions, spread key map, and the
    ''' immediate search last, so every control is populated before it is read back.
    ''' </summary>
    Private Sub ComFrmMfCustomerLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ObjCmdFkey() As System.Windows.Forms.Button
        Dim ObjSpdInputMap As FarPoint.Win.Spread.InputMap

        Dim IntCnt As Integer
        Dim IntCtrlObj As Integer

        Dim StrCmbSelFldDispNm As String
        Dim StrCmbSelFldStrSQL As String
        Dim StrCmbSelFldConditin As String

        Dim ObjStrCmbSelFldDispNm() As String
        Dim ObjStrCmbSelFldStrSQL() As String
        Dim ObjStrCmbSelFldConditin() As String

        Dim StrConvLineFile As String

        Dim IntIdx As Short
        Dim IntCtrlX As Short
        Dim IntCtrlWk As Short
        Dim IntCtrlObj2 As Short
        Dim IntCtrlObj1 As Short

        Dim StrMsg As String
        Dim StrMsgTitle As String
        Dim IntBtn As Integer

        ' KeyPreview lets the form see key presses before the focused control does, so the F1–F12
        ' shortcuts work wherever the cursor is; the spread's own F-key actions are cleared near
        ' the end of this method for the same reason.
        KeyPreview = True
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ' ObjBlnDbMyOpen becomes True only when this form opened the data database itself; when
        ' PubBlnOpenModeData says it is already open, the flag stays False so the connection is
        ' not treated as this form's own.
        ObjBlnDbMyOpen = False
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                ' On failure, a database-open error message is shown, then the form closes and the
                ' method exits at once, so no control set-up runs without a database.
                StrMsg = "データベースOPENエラー" & vbCrLf &
                         "処理を中止します。"
                StrMsgTitle = "S"
                IntBtn = 1
                Call S_MsgBox(StrMsg, StrMsgTitle, IntBtn)
                Close()
                Exit Sub
            End If
            ObjBlnDbMyOpen = True
        End If
        'データベースOpen処理(郵便番号参照用)
        ObjblnPostNoMdbMyOpen = False
        ' Same pattern for the postal-code database, tracked separately in ObjblnPostNoMdbMyOpen;
        ' if this open fails after the data database was opened here, the form closes with
        ' ObjBlnDbMyOpen already True.
        If PubBlnOpenModePostNo = False Then
            If P_JetMdbOpenPostNoMDB() = False Then
                StrMsg = "データベースOPENエラー" & vbCrLf &
                         "処理を中止します。"
                StrMsgTitle = "S"
                IntBtn = 1
                Call S_MsgBox(StrMsg, StrMsgTitle, IntBtn)
                Close()
                Exit Sub
            End If
            ObjblnPostNoMdbMyOpen = True
        End If

        'Field選択用コンボボックスをオブジェクトにセットする（ルーチン内で利用）
        ReDim ObjCmbSel(3)
        ' Index 0 to 3 of ObjCmbSel are search rows 1 to 4; the restore loop below maps saved
        ' records 2 to 5 onto these slots by subtracting 2, so the order here must not change.
        ObjCmbSel(0) = CmbSelField1
        ObjCmbSel(1) = CmbSelField2
        ObjCmbSel(2) = CmbSelField3
        ObjCmbSel(3) = CmbSelField4

        'テキストボックスをオブジェクトにセットする
        ReDim ObjTxtSel(3)
        ObjTxtSel(0) = txtSelString1
        ObjTxtSel(1) = txtSelString2
        ObjTxtSel(2) = txtSelString3
        ObjTxtSel(3) = txtSelString4

        'チェックボックス（その他検索項目）
        ReDim ObjChkEtcFlg(10)
        ' Slot 0 is left empty and the check boxes sit in 1 to 10, because every loop over
        ' ObjChkEtcFlg runs from 1 to UBound and saved records 12 to 21 map here by subtracting
        ' 11.
        ObjChkEtcFlg(1) = ChkEtcFlg01
        ObjChkEtcFlg(2) = ChkEtcFlg02
        ObjChkEtcFlg(3) = ChkEtcFlg03
        ObjChkEtcFlg(4) = ChkEtcFlg04
        ObjChkEtcFlg(5) = ChkEtcFlg05
        ObjChkEtcFlg(6) = ChkEtcFlg06
        ObjChkEtcFlg(7) = ChkEtcFlg07
        ObjChkEtcFlg(8) = ChkEtcFlg08
        ObjChkEtcFlg(9) = ChkEtcFlg09
        ObjChkEtcFlg(10) = ChkEtcFlg10

        '選択項目・日付 タイトル
        ObjCmbSelFldDate(0) = CmbSelFldDate1
        ' ObjCmbSelFldDate is not resized in this method, so it must already hold at least six
        ' elements; slots 0 to 5 match saved records 22 to 27.
        ObjCmbSelFldDate(1) = CmbSelFldDate2
        ObjCmbSelFldDate(2) = CmbSelFldDateSE1
        ObjCmbSelFldDate(3) = CmbSelFldDateSE2
        ObjCmbSelFldDate(4) = CmbSelFldDateSEType1
        ObjCmbSelFldDate(5) = CmbSelFldDateSEType2

        '選択項目・日付 開始日/終了日/範囲開始日/範囲終了日
        ObjTxtBoxTab3Date(0) = txtDateSta1
        ' Slots 0 to 7 are start/end pairs: two single-date ranges, then two date-range filters,
        ' matching saved records 28 to 35.
        ObjTxtBoxTab3Date(1) = txtDateEnd1
        ObjTxtBoxTab3Date(2) = txtDateSta2
        ObjTxtBoxTab3Date(3) = txtDateEnd2
        ObjTxtBoxTab3Date(4) = txtDateSEsta1
        ObjTxtBoxTab3Date(5) = txtDateSEend1
        ObjTxtBoxTab3Date(6) = txtDateSEsta2
        ObjTxtBoxTab3Date(7) = txtDateSEend2

        '最小のサイズをオブジェクトにセットする（ルーチン内で利用）
        ObjIntMinWidth = CInt(800 * PubDblAdjustFactor)
        ObjIntMinHeigt = CInt(600 * PubDblAdjustFactor)
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt

        '前回のフォームサイズを取得
        On Error Resume Next
        If P_GetBeforeFormSizeData(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width) = False Then
            '前回の記憶データがない場合
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End If
        '画面中央表示
        S_MoveFormCenter(Me)
        On Error GoTo 0

        '
        '    ルーチン内で利用できるようにコマンドボタンをオブジェクトにセットする
        '

        ObjCmdFkey = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        '
        '    コマンドボタンを初期化（F1:表示  F3:クリア  F5:選択  F7:CSV出力  F8:印刷  F10:記憶  F12:戻る)
        '
        For IntIdx = 0 To ObjCmdFkey.Length - 1
            ' Every one of the twelve buttons is first blanked, disabled and removed from tab
            ' order, so any key not re-enabled below (F2, F4, F6, F9, F11) stays inert.
            ObjCmdFkey(IntIdx).Text = ""
            ObjCmdFkey(IntIdx).TabStop = False
            ObjCmdFkey(IntIdx).Enabled = False
        Next

        CmdFkey1.Text = "F1:表示"
        CmdFkey1.Enabled = True
        ToolTip1.SetToolTip(CmdFkey1, "F1:表示　抽出条件で画面にデータを表示します。")

        CmdFkey3.Text = "F3:ｸﾘｱ"
        CmdFkey3.Enabled = True
        ToolTip1.SetToolTip(CmdFkey3, "F3:ｸﾘｱ　抽出条件を全てクリアして初期化します。")

        CmdFkey5.Text = "F5:選択"
        CmdFkey5.Enabled = True
        ToolTip1.SetToolTip(CmdFkey5, "F5:選択　カーソルがある行のデータを選択します。")

        CmdFkey7.Text = "F7:CSV出力"
        CmdFkey7.Enabled = True
        ToolTip1.SetToolTip(CmdFkey7, "F7:CSV出力　表示しているデータをテキストファイル(CSV形式)で出力します。")

        CmdFkey8.Text = "F8:印刷"
        CmdFkey8.Enabled = True
        ToolTip1.SetToolTip(CmdFkey8, "F8:印刷　表示しているデータを印刷します。")

        CmdFkey10.Text = "F10:記憶"
        CmdFkey10.Enabled = True
        ToolTip1.SetToolTip(CmdFkey10, "F10:記憶　抽出条件の選択項目を記憶し初期値にします。")

        CmdFkey12.Text = "F12:戻る"
        CmdFkey12.Enabled = True
        ToolTip1.SetToolTip(CmdFkey12, "F12:戻る　前画面に戻ります。")

        '顧客表示エリア区分
        Select Case PubIntProductOfKind
            Case 2
                ' PubStrCustomerEntryAreaKbn is a four-character switch string read position by
                ' position further down. Each "0" adds extra search fields, so with "1000" only
                ' the branch-name field is left out.
                PubStrCustomerEntryAreaKbn = "1000"
            Case Else
                PubStrCustomerEntryAreaKbn = "1000"
        End Select

        '条件指定は[番号]指定とする。
        RadioButton1.Checked = True

        'タブ制御
        IntCtrlObj = 0

        ' Tab order is numbered from 0 in reading order: the four combo/text rows take 0 to 7, the
        ' category combos 8 to 10, the AND/OR group and its two buttons 11 to 13, the check boxes
        ' 14 to 23, and the date controls 24 to 37.
        CmbSelField1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtSelString1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbSelField2.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtSelString2.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbSelField3.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtSelString3.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbSelField4.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtSelString4.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1

        CmbKbnTraide.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbKbnCustomer.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbBillKubun.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1

        GrpAndOr.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        RbtnAndOr1And.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        RbtnAndOr2Or.TabIndex = IntCtrlObj

        ' The counter still holds the AND/OR button's number, so each pass increments before
        ' assigning; this leaves no gap and no duplicate index.
        For IntCnt = 1 To UBound(ObjChkEtcFlg)
            IntCtrlObj = IntCtrlObj + 1
            ObjChkEtcFlg(IntCnt).TabIndex = IntCtrlObj
        Next

        IntCtrlObj = IntCtrlObj + 1
        CmbSelFldDate1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtDateSta1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtDateEnd1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbSelFldDate2.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtDateSta2.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtDateEnd2.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbSelFldDateSE1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbSelFldDateSEType1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtDateSEsta1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtDateSEend1.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbSelFldDateSE2.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        CmbSelFldDateSEType2.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtDateSEsta2.TabIndex = IntCtrlObj
        IntCtrlObj = IntCtrlObj + 1
        txtDateSEend2.TabIndex = IntCtrlObj

        ' The three label arrays are reset to one element before P_GetTransCommonCustLabel fills
        ' them; on failure they are resized to default sizes further down.
        ReDim ObjStrFldNm1(0)
        ReDim ObjStrFldNm2(0)
        ReDim ObjStrFldNm3(0)

        '選択項目・日付 クリア
        CmbSelFldDate1.Items.Clear()
        ' Each date combo starts with a single blank item at index 0, meaning no date condition,
        ' so a label at array position n lands at combo index n.
        CmbSelFldDate1.Items.Add(" ")
        CmbSelFldDate2.Items.Clear()
        CmbSelFldDate2.Items.Add(" ")

        '選択項目・日付範囲 クリア
        CmbSelFldDateSE1.Items.Clear()
        CmbSelFldDateSE1.Items.Add(" ")
        CmbSelFldDateSE2.Items.Clear()
        CmbSelFldDateSE2.Items.Add(" ")

        ' DropDownList stops free typing, so a selection is always an index into the item list;
        ' the restore code below depends on this when it sets SelectedIndex.
        CmbSelFldDate1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbSelFldDate2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbSelFldDateSE1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbSelFldDateSE2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbSelFldDateSEType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbSelFldDateSEType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList

        '---カスタムリテラルファイル読込み　総称名称出力
        '顧客名称などの総称名称で、カスタマイズされた名称
        If P_GetTransCommonCustLabel(ObjStrFldNm1, ObjStrFldNm2, ObjStrFldNm3) = True Then
            'チェックボックス名称
            For IntCnt = 1 To UBound(ObjChkEtcFlg)
                ' Blank custom check-box labels fall back to "CheckBox01" to "CheckBox10" and are
                ' written back into ObjStrFldNm1. The loop runs to ObjChkEtcFlg's bound (10), so
                ' the loaded array needs at least 11 elements.
                If Trim(ObjStrFldNm1(IntCnt) & "") = "" Then
                    ObjStrFldNm1(IntCnt) = "CheckBox" & P_NumFormatVB(IntCnt, "00")
                End If
                ObjChkEtcFlg(IntCnt).Text = ObjStrFldNm1(IntCnt)
            Next

            '日付名称
            For IntCnt = 1 To UBound(ObjStrFldNm2)
                ' A blank date label shows as "日付n" in both combos; unlike the check-box loop, the
                ' fallback text is not stored back into ObjStrFldNm2.
                If Trim(ObjStrFldNm2(IntCnt) & "") = "" Then
                    CmbSelFldDate1.Items.Add("日付" & IntCnt)
                    CmbSelFldDate2.Items.Add("日付" & IntCnt)
                Else
                    CmbSelFldDate1.Items.Add(ObjStrFldNm2(IntCnt))
                    CmbSelFldDate2.Items.Add(ObjStrFldNm2(IntCnt))
                End If
            Next

            '日付範囲名称
            For IntCnt = 1 To UBound(ObjStrFldNm3)
                If Trim(ObjStrFldNm3(IntCnt) & "") = "" Then
                    CmbSelFldDateSE1.Items.Add("日付範囲" & IntCnt)
                    CmbSelFldDateSE2.Items.Add("日付範囲" & IntCnt)
                Else
                    CmbSelFldDateSE1.Items.Add(ObjStrFldNm3(IntCnt))
                    CmbSelFldDateSE2.Items.Add(ObjStrFldNm3(IntCnt))
                End If
            Next
        Else
            '顧客名称などの総称名称を取得できなかった場合
            'すべてデフォルト名称をセットする
            'チェックボックス名称
            ReDim ObjStrFldNm1(UBound(ObjChkEtcFlg))
            ' With no custom labels the fixed defaults give 10 check boxes, 5 date names and 8
            ' date-range names. The date combos then hold 6 items and the range combos 9, counting
            ' the leading blank.
            For IntCnt = 1 To UBound(ObjChkEtcFlg)
                ObjStrFldNm1(IntCnt) = "CheckBox" & P_NumFormatVB(IntCnt, "00")
                ObjChkEtcFlg(IntCnt).Text = ObjStrFldNm1(IntCnt)
            Next
            '日付名称
            ReDim ObjStrFldNm2(5)
            For IntCnt = 1 To UBound(ObjStrFldNm2)
                ObjStrFldNm2(IntCnt) = "日付" & IntCnt
                CmbSelFldDate1.Items.Add(ObjStrFldNm2(IntCnt))
                CmbSelFldDate2.Items.Add(ObjStrFldNm2(IntCnt))
            Next
            '日付範囲名称
            ReDim ObjStrFldNm3(8)
            For IntCnt = 1 To UBound(ObjStrFldNm3)
                ObjStrFldNm3(IntCnt) = "日付範囲" & IntCnt
                CmbSelFldDateSE1.Items.Add(ObjStrFldNm3(IntCnt))
                CmbSelFldDateSE2.Items.Add(ObjStrFldNm3(IntCnt))
            Next
        End If

        'ドロップダウンリストの初期表示行を設定します。
        CmbSelFldDate1.SelectedIndex = 0
        ' Index 0 is the blank item added above, so every date filter starts unselected.
        CmbSelFldDate2.SelectedIndex = 0
        CmbSelFldDateSE1.SelectedIndex = 0
        CmbSelFldDateSE2.SelectedIndex = 0
        '---カスタムリテラルファイル読込み　総称名称出力　終了

        '選択項目・抽出項目の表示名、項目名、種別
        StrCmbSelFldDispNm = "抽出無,顧客CD,顧客名,顧客カナ,顧客所属名,顧客担当者名,所在地,電話番号,FAX,携帯番号,自社担当者名,PCメアド,携帯メアド"
        ' These are three parallel comma lists: display name, field key and a one-letter condition
        ' type. They are split and matched by position, so an entry added to one must be added to
        ' all three at the same place. The base set has 13 entries.
        StrCmbSelFldStrSQL = "NONE,CustomerCd,CutomerName,CustomerKana,CustomerGroupName,CustomerStaffName,AllAdress,TelNo,Tel_FaxNo,Tel_CellNo,StaffName,PC_Mail,Cell_Mail"
        StrCmbSelFldConditin = "D,D,H,K,H,H,H,O,O,O,H,O,O"

        'メール配信
        StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",PCメール配信OK,PCメール配信NO"
        ' The PC and mobile mail on/off pairs are always appended, giving 17 entries before the
        ' optional groups.
        StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",MailPC_ON,MailPC_OFF"
        StrCmbSelFldConditin = StrCmbSelFldConditin & ",V,V"
        StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",携帯メール配信OK,携帯メール配信NO"
        StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",MailMobile_ON,MailMobile_OFF"
        StrCmbSelFldConditin = StrCmbSelFldConditin & ",V,V"

        ' 管理支店名を参照する
        If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
            ' Each Substring(n, 1) test reads one position of the switch string, which must be at
            ' least four characters long or Substring throws. With "1000" this group is skipped
            ' and the other three are added, for 17 + 1 + 1 + 8 = 27 items.
            StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",管理支店名"
            StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",BlanchNm"
            StrCmbSelFldConditin = StrCmbSelFldConditin & ",H"
        End If

        ' 経理連携コードを参照する
        If PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then
            ' Position 1 of the switch string controls the accounting-link code field.
            StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",経理連携CD"
            StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",KeiriCd"
            StrCmbSelFldConditin = StrCmbSelFldConditin & ",D"
        End If

        ' 請求先名を参照する
        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
            ' Position 2 controls the billing-name field.
            StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",請求先名"
            StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",BillingNm"
            StrCmbSelFldConditin = StrCmbSelFldConditin & ",H"
        End If

        ' 宛名で「一般」、「年賀」、「暑中見舞い」、「催事案内」を抽出条件に追加する
        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
            ' Position 3 adds four on/off pairs (eight entries) for the address-label categories,
            ' each with condition type V.
            StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",宛名一般出す,宛名一般出さない"
            StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",AtenaIppanON,AtenaIppanOFF"
            StrCmbSelFldConditin = StrCmbSelFldConditin & ",V,V"
            StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",年賀状出す,年賀状出さない"
            StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",AtenaNengaON,AtenaNengaOFF"
            StrCmbSelFldConditin = StrCmbSelFldConditin & ",V,V"
            StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",暑中見舞出す,暑中見舞出さない"
            StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",AtenaShochuON,AtenaShochuOFF"
            StrCmbSelFldConditin = StrCmbSelFldConditin & ",V,V"
            StrCmbSelFldDispNm = StrCmbSelFldDispNm & ",催事案内出す,催事案内出さない"
            StrCmbSelFldStrSQL = StrCmbSelFldStrSQL & ",AtenaEventON,AtenaEventOFF"
            StrCmbSelFldConditin = StrCmbSelFldConditin & ",V,V"
        End If

        ' Splitting on commas means a display name must never contain a comma. If the three lists
        ' differ in length, the shorter key or type array throws at the indexing below.
        ObjStrCmbSelFldDispNm = StrCmbSelFldDispNm.Split(","c)
        ObjStrCmbSelFldStrSQL = StrCmbSelFldStrSQL.Split(","c)
        ObjStrCmbSelFldConditin = StrCmbSelFldConditin.Split(","c)

        '選択項目・抽出項目コンボボックスの設定
        For IntCtrlX = 0 To ObjCmbSel.Length - 1
            ObjCmbSel(IntCtrlX).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            ObjCmbSel(IntCtrlX).Items.Clear()
            For IntCtrlWk = 0 To ObjStrCmbSelFldDispNm.Length - 1
                ' Each item is the display name, then 100 spaces, then the field key and type
                ' letter. For example "顧客CD" + 100 spaces + "CustomerCd" + "D". The padding keeps
                ' the key out of view while it stays in the item text.
                ObjCmbSel(IntCtrlX).Items.Add(ObjStrCmbSelFldDispNm(IntCtrlWk) & Space(100) & ObjStrCmbSelFldStrSQL(IntCtrlWk) & ObjStrCmbSelFldConditin(IntCtrlWk))
            Next
        Next

        '取引区分　コンボボックス設定 登録番号名が必要なので直接
        Call P_SetComboBox_MF_COMMON(CmbKbnTraide, 15, 1, 0)
        ' Category combos are filled by P_SetComboBox_MF_COMMON with the numbers passed through
        ' unchanged, then set to their first item.
        CmbKbnTraide.SelectedIndex = 0

        '顧客区分　コンボボックス設定 登録番号名が必要なので直接
        Call P_SetComboBox_MF_COMMON(CmbKbnCustomer, 16, 1, 0)
        CmbKbnCustomer.SelectedIndex = 0

        '請求区分　コンボボックス設定
        Call P_SetComboBox_MF_COMMON(CmbBillKubun, 12, 1, 0)
        CmbBillKubun.SelectedIndex = 0

        '選択項目・抽出項目初期値設定
        ObjCmbSel(0).SelectedIndex = 1
        ' The default rows pick items 1 to 4 (customer code, name, kana, group name), skipping
        ' item 0, which means no extraction.
        ObjCmbSel(1).SelectedIndex = 2
        ObjCmbSel(2).SelectedIndex = 3
        ObjCmbSel(3).SelectedIndex = 4

        '削除行表示
        lblInfo.Text = ""

        'FORM上のオブジェクトを初期化する
        Call S_FormClear()
        'スプレッドのオプションを設定
        Call S_SpdInit()

        'ダイアログTopに顧客CDが渡された場合
        ObjInitCustomerCd = 0

        ' The job mode from PubIntCtrl002 is kept in ObjIntJobMode and also keys the
        ' saved-condition flag below. Mode 0 is the only one that shows GroupBox1 and the
        ' deleted-data label. Mode 10 refills the billing combo, 100 preselects trade item 3, 110
        ' hides the billing combo, and 120 accepts a passed-in customer code.
        ObjIntJobMode = PubIntCtrl002
        Select Case ObjIntJobMode
            '0=顧客マスタ
            Case 0
                GroupBox1.Visible = True
                lblDeleteData.Visible = True
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタメンテ "
                lblTitle.Text = "顧客マスタ一覧"
            '10=請求先顧客マスタ
            Case 10
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 請求先顧客マスタ一覧 "
                lblTitle.Text = "請求先顧客マスタ一覧"
                Call P_SetComboBox_MF_COMMON_BillKubunOnly(CmbBillKubun, 1, 1, 0)
                CmbBillKubun.SelectedIndex = 0
            '100=取引先顧客マスタ
            Case 100
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 取引先顧客マスタ一覧 "
                lblTitle.Text = "取引先顧客マスタ一覧"
                CmbKbnTraide.SelectedIndex = 3
            '110=一括請求売掛残額調整対象 顧客選択
            Case 110
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 一括請求売掛残額調整対象 顧客選択 "
                lblTitle.Text = "取引先顧客一括請求売掛残額調整対象 顧客選択一覧"
                CmbKbnTraide.SelectedIndex = 0
                CmbBillKubun.Visible = False
                lblBillKubun.Visible = False
            '顧客マスタの呼び出しの場合
            Case 120
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタ一覧 "
                lblTitle.Text = "顧客マスタ一覧"
                '呼び出し元から渡された顧客CDをセット
                If IsNumeric(Trim(PubStrCtrl010 & "")) And Not Trim(PubStrCtrl010 & "") = "0" Then
                    ' Only a numeric value other than "0" is taken; for example " 123 " gives 123,
                    ' while "0", blank or "abc" leave 0, which later means that no code was
                    ' passed.
                    ObjInitCustomerCd = CLng(Trim(PubStrCtrl010 & ""))
                End If

            Case Else
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタ一覧 "
                lblTitle.Text = "顧客マスタ一覧"
        End Select

        '----------INIファイルより検索条件、検索項目を取得
        For IntCtrlObj2 = 0 To UBound(ObjStrSelectRec)
            ' Element n of ObjStrSelectRec is read from key n+1 in section "title-formname" of the
            ' application-named INI; element 0 is replaced right after.
            ObjStrSelectRec(IntCtrlObj2) = P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name,
                                                    CStr(IntCtrlObj2 + 1), "")
        Next
        ' LineFormJobMode defaults to "0"; saved conditions are restored only when it is "1".
        StrConvLineFile = P_IniRead(PubStrCurrentPath & "Environ.ini", My.Application.Info.Title, "LineFormJobMode", "0")

        ' The restore flag is kept per form and per job mode, for example key
        ' "title-ChkJyokenRec-100" in mode 100, so each variant remembers conditions separately.
        ObjStrSelectRec(0) = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString,
                                        My.Application.Info.Title & "-ChkJyokenRec" & "-" & ObjIntJobMode, "0")

        ' A passed customer code takes priority, so saved conditions are ignored in that case.
        If ObjInitCustomerCd = 0 Then
            '前回記憶条件を復元
            If Trim(ObjStrSelectRec(0) & "") = "1" And StrConvLineFile = "1" Then
                ChkJyokenRec.Checked = True

                ' Record positions map to fixed controls. Numeric entries are checked against
                ' Items.Count - 1, so an index saved when a list was longer is skipped and the
                ' default stays.
                For IntCtrlObj1 = 1 To UBound(ObjStrSelectRec)
                    Select Case IntCtrlObj1
                        Case 1
                            '抽出条件指定
                            If Trim(ObjStrSelectRec(IntCtrlObj1) & "") = "2" Then
                                ' Only "2" selects the second condition mode; anything else, blank
                                ' included, falls back to the first.
                                RadioButton2.Checked = True
                            Else
                                RadioButton1.Checked = True
                            End If
                        Case 2, 3, 4, 5
                            '選択項目or抽出項目(コンボボックス)
                            If IsNumeric(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                ' For example, with 27 items a saved "5" passes (26 >= 5) and is
                                ' selected, while a saved "30" is ignored.
                                If ObjCmbSel(IntCtrlObj1 - 2).Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                    ObjCmbSel(IntCtrlObj1 - 2).SelectedIndex = CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & ""))
                                End If
                            End If
                        Case 6
                            '取引区分(コンボボックス)
                            If IsNumeric(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                If CmbKbnTraide.Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                    CmbKbnTraide.SelectedIndex = CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & ""))
                                End If
                            End If
                        Case 7
                            '顧客区分(コンボボックス)
                            If IsNumeric(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                If CmbKbnCustomer.Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                    CmbKbnCustomer.SelectedIndex = CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & ""))
                                End If
                            End If
                        Case 8, 9, 10, 11
                            '選択項目or抽出項目(テキスト)
                            If Not RTrim(ObjStrSelectRec(IntCtrlObj1) & "") = "" Then
                                ' Only trailing spaces are removed, so leading spaces typed into a
                                ' search value are kept.
                                ObjTxtSel(IntCtrlObj1 - 8).Text = RTrim(ObjStrSelectRec(IntCtrlObj1) & "")
                            End If
                        Case 12, 13, 14, 15, 16, 17, 18, 19, 20, 21
                            'その他検索項目(チェックボックス)
                            If Trim(ObjStrSelectRec(IntCtrlObj1) & "") = "1" Then
                                ' Records 12 to 21 drive check boxes 1 to 10; only "1" checks a
                                ' box, and any other value, blank included, clears it.
                                ObjChkEtcFlg(IntCtrlObj1 - 11).Checked = True
                            Else
                                ObjChkEtcFlg(IntCtrlObj1 - 11).Checked = False
                            End If
                        Case 22, 23, 24, 25, 26, 27
                            '選択項目・日付 タイトル(コンボボックス)
                            If IsNumeric(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                ' Records 22 to 27 also cover the two SEType combos, whose items
                                ' are not filled in this method, so the bound check protects them
                                ' as well.
                                If ObjCmbSelFldDate(IntCtrlObj1 - 22).Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                    ObjCmbSelFldDate(IntCtrlObj1 - 22).SelectedIndex = CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & ""))
                                End If
                            End If
                        Case 28, 29, 30, 31, 32, 33, 34, 35
                            '選択項目・日付 開始日/終了日/範囲開始日/範囲終了日(テキスト)
                            If Not Trim(ObjStrSelectRec(IntCtrlObj1) & "") = "" Then
                                ' Emptiness is tested with Trim but the value is stored with
                                ' RTrim, so leading spaces survive.
                                ObjTxtBoxTab3Date(IntCtrlObj1 - 28).Text = RTrim(ObjStrSelectRec(IntCtrlObj1) & "")
                            End If
                        Case 36
                            '請求区分(コンボボックス)
                            If IsNumeric(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                If CmbBillKubun.Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & "")) Then
                                    CmbBillKubun.SelectedIndex = CInt(Trim(ObjStrSelectRec(IntCtrlObj1) & ""))
                                End If
                            End If
                        Case 37
                            '"指定項目AND,OR条件"
                            If Trim(ObjStrSelectRec(IntCtrlObj1) & "") = "2" Then
                                ' Only "2" selects OR between the search rows; any other value
                                ' selects AND.
                                RbtnAndOr2Or.Checked = True
                            Else
                                RbtnAndOr1And.Checked = True
                            End If
                    End Select
                Next
            End If
        Else
            CmbSelField1.Text = "顧客CD"
            ' The item's full text also carries the padded field key, so the index comes from
            ' P_SearchComboTextDelCode9 instead of a plain text match.
            CmbSelField1.SelectedIndex = P_SearchComboTextDelCode9(CmbSelField1, "顧客CD")
            txtSelString1.Text = CStr(ObjInitCustomerCd)
        End If

        ' スプレッド初期化
        ObjSpdInputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        'ファンクションキー無効化
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F1, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ' Mapping F1 to F12 to SpreadActions.None while focus is inside the spread stops the grid
        ' from consuming these keys, so they reach the form's function-key handling.
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F5, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F6, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F7, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F8, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F9, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F10, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F11, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjSpdInputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F12, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)

        ' This search runs last because it needs the filled combos and the code placed in the
        ' first row; a False result is shown as zero matching records.
        If Not ObjInitCustomerCd = 0 Then
            If P_FormSet() = False Then
                lblInfo.Text = "対象データは0件です。"
            End If
        End If
    End Sub
End Class
