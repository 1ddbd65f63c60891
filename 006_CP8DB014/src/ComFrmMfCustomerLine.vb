' Sets up a customer master list and search form when it loads. It opens the local data database
' and the postal number database only when the shared `ComMjOLE` flags show them closed, and
' aborts the form if either open fails. It then groups the search, checkbox and date controls into
' arrays and fills the field combos from three parallel comma lists. The job mode in
' `PubIntCtrl002` picks the title and the visible controls. Saved search conditions are restored
' from ini files by fixed record positions that index into those arrays, so the arrays must be
' filled first. When an initial customer code is supplied, the search runs at once.
Imports System.Data.OleDb
Imports ActiveReports3

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    ' フォームロード処理
    '----------------------------------------------------------------------
    Private Sub ComFrmMfCustomerLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' ファンクションキーでのシフト入力を有効に設定
        Me.KeyPreview = True
        'フォームの中央表示
        Me.StartPosition = FormStartPosition.CenterScreen

        ' データベースOPEN(ローカル）
        ObjBlnDbMyOpen = False
        ' Opens the data database only if the shared flag says it is not open yet;
        ' `ObjBlnDbMyOpen` is set True only when this form did the opening itself.
        If ComMjOLE.PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                ' On a failed open the form shows the message, closes and exits, so none of the
                ' later setup runs without a database.
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Me.Close()
                Exit Sub
            Else
                ObjBlnDbMyOpen = True
            End If
        End If

        ' データベースOPEN(郵便番号)
        ObjblnPostNoMdbMyOpen = False
        ' データベースOPEN(郵便番号)
        If ComMjOLE.PubBlnOpenModePostNo = False Then
            ' Same pattern for the postal number database, with its own flag
            ' `ObjblnPostNoMdbMyOpen`.
            If ComMjOLE.P_JetMdbOpenPostNoMDB() = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Me.Close()
                Exit Sub
            Else
                ObjblnPostNoMdbMyOpen = True
            End If

        End If

        ' The four field combos and their four text boxes share indexes 0 to 3. Saved record
        ' positions 2–5 and 8–11 reach them by subtracting 2 and 8.
        ObjCmbSel = New ComboBox(3) {}
        ObjCmbSel(0) = CmbSelField1
        ObjCmbSel(1) = CmbSelField2
        ObjCmbSel(2) = CmbSelField3
        ObjCmbSel(3) = CmbSelField4

        ObjTxtSel = New TextBox(3) {}
        ObjTxtSel(0) = txtSelString1
        ObjTxtSel(1) = txtSelString2
        ObjTxtSel(2) = txtSelString3
        ObjTxtSel(3) = txtSelString4

        ' `New CheckBox(10)` makes 11 slots and leaves index 0 empty. That is why every loop over
        ' this array runs from 1 to `UBound`, and saved positions 12–21 map here by subtracting
        ' 11.
        ObjChkEtcFlg = New CheckBox(10) {}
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

        'コンボボックス(抽出条件・日付選択）
        ObjCmbSelFldDate(0) = CmbSelFldDate1
        ObjCmbSelFldDate(1) = CmbSelFldDate2
        ObjCmbSelFldDate(2) = CmbSelFldDateSE1
        ObjCmbSelFldDate(3) = CmbSelFldDateSE2

        ObjCmbSelFldDate(4) = CmbSelFldDateSEType1
        ObjCmbSelFldDate(5) = CmbSelFldDateSEType2

        ObjTxtBoxTab3Date(0) = txtDateSta1
        ObjTxtBoxTab3Date(1) = txtDateEnd1
        ObjTxtBoxTab3Date(2) = txtDateSta2
        ObjTxtBoxTab3Date(3) = txtDateEnd2
        ObjTxtBoxTab3Date(4) = txtDateSEsta1
        ObjTxtBoxTab3Date(5) = txtDateSEend1
        ObjTxtBoxTab3Date(6) = txtDateSEsta2
        ObjTxtBoxTab3Date(7) = txtDateSEend2


        ' フォームの最小サイズを設定
        ObjIntMinWidth = 800 * PubDblAdjustFactor
        ObjIntMinHeigt = 600 * PubDblAdjustFactor
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt

        'フォームサイズの復元
        On Error Resume Next
        ' Under `On Error Resume Next`, any error while restoring or centering is skipped. A False
        ' result from the restore, looked up in FormSize.ini under Title-Title-FormName, maximizes
        ' the form instead.
        If P_GetBeforeFormSizeData(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width) = False Then
            Me.WindowState = FormWindowState.Maximized      'フルスクリーン
        End If
        Call S_MoveFormCenter(Me)
        On Error GoTo 0

        'ファンクションキー初期設定
        Dim Cmd(11) As Button
        Cmd(0) = CmdFkey1
        Cmd(1) = CmdFkey2
        Cmd(2) = CmdFkey3
        Cmd(3) = CmdFkey4
        Cmd(4) = CmdFkey5
        Cmd(5) = CmdFkey6
        Cmd(6) = CmdFkey7
        Cmd(7) = CmdFkey8
        Cmd(8) = CmdFkey9
        Cmd(9) = CmdFkey10
        Cmd(10) = CmdFkey11
        Cmd(11) = CmdFkey12
        Dim i As Short
        ' All twelve function buttons are blanked, removed from tab order and disabled. Only F1,
        ' F3, F5, F7, F8, F10 and F12 are then given captions, tooltips and Enabled.
        For i = 0 To Cmd.Length - 1
            Cmd(i).Text = ""
            Cmd(i).TabStop = False
            Cmd(i).Enabled = False
        Next
        CmdFkey1.Text = "F1:表示"
        CmdFkey1.Enabled = True
        Me.ToolTip1.SetToolTip(CmdFkey1, "F1:表示" & "　" & "抽出条件で画面にデータを表示します。")
        CmdFkey3.Text = "F3:ｸﾘｱ"
        CmdFkey3.Enabled = True
        Me.ToolTip1.SetToolTip(CmdFkey3, "F3:ｸﾘｱ" & "　" & "抽出条件を全てクリアして初期化します。")
        CmdFkey5.Text = "F5:選択"
        CmdFkey5.Enabled = True
        Me.ToolTip1.SetToolTip(CmdFkey5, "F5:選択" & "　" & "カーソルがある行のデータを選択します。")
        CmdFkey7.Text = "F7:CSV出力"
        CmdFkey7.Enabled = True
        Me.ToolTip1.SetToolTip(CmdFkey7, "F7:CSV出力" & "　" & "表示しているデータをテキストファイル(CSV形式)で出力します。")
        CmdFkey8.Text = "F8:印刷"
        CmdFkey8.Enabled = True
        Me.ToolTip1.SetToolTip(CmdFkey8, "F8:印刷" & "　" & "表示しているデータを印刷します。")
        CmdFkey10.Text = "F10:記憶"
        CmdFkey10.Enabled = True
        Me.ToolTip1.SetToolTip(CmdFkey10, "F10:記憶" & "　" & "抽出条件の選択項目を記憶し初期値にします。")
        CmdFkey12.Text = "F12:戻る"
        CmdFkey12.Enabled = True
        Me.ToolTip1.SetToolTip(CmdFkey12, "F12:戻る" & "　" & "前画面に戻ります。")


        ' コードファイルフォーム取得用区分設定
        Select Case PubIntProductOfKind
            Case 2
                PubStrCustomerEntryAreaKbn = "1000"
            Case Else
                PubStrCustomerEntryAreaKbn = "1000"
        End Select

        RadioButton1.Checked = True

        ' The tab order is numbered in sequence: field combos interleaved with their text boxes,
        ' then the three category combos, then the AND/OR group. The checkbox loop increments
        ' before assigning, so numbering continues right after `RbtnAndOr2Or`.
        Dim intTabIndex As Integer = 0
        CmbSelField1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtSelString1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbSelField2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtSelString2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbSelField3.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtSelString3.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbSelField4.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtSelString4.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1

        CmbKbnTraide.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbKbnCustomer.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbBillKubun.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1

        GrpAndOr.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnAndOr1And.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnAndOr2Or.TabIndex = intTabIndex

        For i = 1 To UBound(ObjChkEtcFlg)
            intTabIndex = intTabIndex + 1
            ObjChkEtcFlg(i).TabIndex = intTabIndex
        Next i

        intTabIndex = intTabIndex + 1
        CmbSelFldDate1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtDateSta1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtDateEnd1.TabIndex = intTabIndex

        intTabIndex = intTabIndex + 1
        CmbSelFldDate2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtDateSta2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtDateEnd2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbSelFldDateSE1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbSelFldDateSEType1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtDateSEsta1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtDateSEend1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbSelFldDateSE2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        CmbSelFldDateSEType2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtDateSEsta2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        txtDateSEend2.TabIndex = intTabIndex

        ' The label arrays are reset to one element before the lookup. If the lookup fails, the
        ' Else branch sizes them to 10, 5 and 8 default labels.
        ReDim ObjStrFldNm1(0)
        ReDim ObjStrFldNm2(0)
        ReDim ObjStrFldNm3(0)

        CmbSelFldDate1.Items.Clear()
        CmbSelFldDate1.Items.Add(" ")
        CmbSelFldDate2.Items.Clear()
        CmbSelFldDate2.Items.Add(" ")

        CmbSelFldDateSE1.Items.Clear()
        CmbSelFldDateSE1.Items.Add(" ")

        CmbSelFldDateSE2.Items.Clear()
        CmbSelFldDateSE2.Items.Add(" ")

        CmbSelFldDate1.DropDownStyle = ComboBoxStyle.DropDownList
        CmbSelFldDate2.DropDownStyle = ComboBoxStyle.DropDownList

        CmbSelFldDateSE1.DropDownStyle = ComboBoxStyle.DropDownList
        CmbSelFldDateSE2.DropDownStyle = ComboBoxStyle.DropDownList

        CmbSelFldDateSEType1.DropDownStyle = ComboBoxStyle.DropDownList
        CmbSelFldDateSEType2.DropDownStyle = ComboBoxStyle.DropDownList

        If MjComTranslator.P_GetTransCommonCustLabel(ObjStrFldNm1, ObjStrFldNm2, ObjStrFldNm3) = True Then
            ' This loop's bound comes from the checkbox array, so `ObjStrFldNm1` must reach index
            ' 10. A blank label becomes a default name; for example, i = 3 gives "CheckBox03".
            For i = 1 To UBound(ObjChkEtcFlg)
                If Trim(ObjStrFldNm1(i) & "") = "" Then
                    ObjStrFldNm1(i) = "CheckBox" & P_NumFormatVB(i, "00")
                End If
                ObjChkEtcFlg(i).Text = ObjStrFldNm1(i)
            Next i

            ' A blank date label falls back to "日付" plus its index. Both combos of a pair get
            ' identical lists, so one index means the same field in either combo.
            For i = 1 To UBound(ObjStrFldNm2)
                If Trim(ObjStrFldNm2(i) & "") = "" Then
                    CmbSelFldDate1.Items.Add("日付" & i)
                    CmbSelFldDate2.Items.Add("日付" & i)
                Else
                    CmbSelFldDate1.Items.Add(ObjStrFldNm2(i))
                    CmbSelFldDate2.Items.Add(ObjStrFldNm2(i))
                End If
            Next i

            For i = 1 To UBound(ObjStrFldNm3)
                If Trim(ObjStrFldNm3(i) & "") = "" Then
                    CmbSelFldDateSE1.Items.Add("日付範囲" & i)
                    CmbSelFldDateSE2.Items.Add("日付範囲" & i)
                Else
                    CmbSelFldDateSE1.Items.Add(ObjStrFldNm3(i))
                    CmbSelFldDateSE2.Items.Add(ObjStrFldNm3(i))
                End If
            Next i

        Else

            ' Fallback when no labels were obtained: 10 checkbox names, 5 date names and 8 date
            ' range names, all generated.
            ReDim ObjStrFldNm1(UBound(ObjChkEtcFlg))
            For i = 1 To UBound(ObjChkEtcFlg)
                ObjStrFldNm1(i) = "CheckBox" & P_NumFormatVB(i, "00")
                ObjChkEtcFlg(i).Text = ObjStrFldNm1(i)
            Next i

            ReDim ObjStrFldNm2(5)
            For i = 1 To UBound(ObjStrFldNm2)
                ObjStrFldNm2(i) = "日付" & i
                CmbSelFldDate1.Items.Add(ObjStrFldNm2(i))
                CmbSelFldDate2.Items.Add(ObjStrFldNm2(i))
            Next i

            ReDim ObjStrFldNm3(8)
            For i = 1 To UBound(ObjStrFldNm3)
                ObjStrFldNm3(i) = "日付範囲" & i
                CmbSelFldDateSE1.Items.Add(ObjStrFldNm3(i))
                CmbSelFldDateSE2.Items.Add(ObjStrFldNm3(i))
            Next i

        End If

        CmbSelFldDate1.SelectedIndex = 0
        CmbSelFldDate2.SelectedIndex = 0
        CmbSelFldDateSE1.SelectedIndex = 0
        CmbSelFldDateSE2.SelectedIndex = 0

        ' 抽出項目
        Dim strColumnName1 As String
        Dim strColumnName2 As String
        Dim strColumnName3 As String

        '   表示する列名
        strColumnName1 = "抽出無,顧客CD,顧客名,顧客カナ,顧客所属名,顧客担当者名,所在地,電話番号,FAX,携帯番号,自社担当者名,PCメアド,携帯メアド"
        '   フィールド名称
        strColumnName2 = "NONE,CustomerCd,CutomerName,CustomerKana,CustomerGroupName,CustomerStaffName,AllAdress,TelNo,Tel_FaxNo,Tel_CellNo,StaffName,PC_Mail,Cell_Mail"
        '   型
        strColumnName3 = "D,D,H,K,H,H,H,O,O,O,H,O,O"

        ' The mail options come in ON/OFF pairs, so each block adds two entries to every list.
        strColumnName1 = strColumnName1 & ",PCメール配信OK,PCメール配信NO"
        strColumnName2 = strColumnName2 & ",MailPC_ON,MailPC_OFF"
        strColumnName3 = strColumnName3 & ",V,V"

        strColumnName1 = strColumnName1 & ",携帯メール配信OK,携帯メール配信NO"
        strColumnName2 = strColumnName2 & ",MailMobile_ON,MailMobile_OFF"
        strColumnName3 = strColumnName3 & ",V,V"

        ' Optional columns depend on one character each of `PubStrCustomerEntryAreaKbn`. That
        ' string must be at least 4 characters long, or `Substring` throws.
        If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
            strColumnName1 = strColumnName1 & ",管理支店名"
            strColumnName2 = strColumnName2 & ",BlanchNm"
            strColumnName3 = strColumnName3 & ",H"
        End If
        If PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then
            strColumnName1 = strColumnName1 & ",経理連携CD"
            strColumnName2 = strColumnName2 & ",KeiriCd"
            strColumnName3 = strColumnName3 & ",D"
        End If
        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
            strColumnName1 = strColumnName1 & ",請求先名"
            strColumnName2 = strColumnName2 & ",BillingNm"
            strColumnName3 = strColumnName3 & ",H"
        End If
        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
            strColumnName1 = strColumnName1 & ",宛名一般出す,宛名一般出さない"
            strColumnName2 = strColumnName2 & ",AtenaIppanON,AtenaIppanOFF"
            strColumnName3 = strColumnName3 & ",V,V"
            strColumnName1 = strColumnName1 & ",年賀状出す,年賀状出さない"
            strColumnName2 = strColumnName2 & ",AtenaNengaON,AtenaNengaOFF"
            strColumnName3 = strColumnName3 & ",V,V"
            strColumnName1 = strColumnName1 & ",暑中見舞出す,暑中見舞出さない"
            strColumnName2 = strColumnName2 & ",AtenaShochuON,AtenaShochuOFF"
            strColumnName3 = strColumnName3 & ",V,V"
            strColumnName1 = strColumnName1 & ",催事案内出す,催事案内出さない"
            strColumnName2 = strColumnName2 & ",AtenaEventON,AtenaEventOFF"
            strColumnName3 = strColumnName3 & ",V,V"
        End If

        '   一覧表示用にデータを配分
        Dim strDspNameCol1() As String
        Dim strDspNameCol2() As String
        Dim strDspNameCol3() As String
        strDspNameCol1 = strColumnName1.Split(","c)
        strDspNameCol2 = strColumnName2.Split(","c)
        strDspNameCol3 = strColumnName3.Split(","c)

        '   数を数える
        Dim CmbCnt As Short
        '   列数を数える
        Dim ColCnt As Short
        ' コンボボックス一覧表作成 SPREADのタイトル
        For CmbCnt = 0 To ObjCmbSel.Length - 1
            ObjCmbSel(CmbCnt).DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList
            ObjCmbSel(CmbCnt).Items.Clear()
            For ColCnt = 0 To strDspNameCol1.Length - 1
                ' Each item is the caption, then 100 spaces, then the field name with the type
                ' code appended. For example, "顧客CD" is followed by 100 spaces and "CustomerCdD",
                ' so the item text carries the field identity after the caption.
                ObjCmbSel(CmbCnt).Items.Add(strDspNameCol1(ColCnt) & Space(100) & strDspNameCol2(ColCnt) & strDspNameCol3(ColCnt))
            Next
        Next

        ' The three category combos are filled by the shared helper and start on their first
        ' entry. Modes 10, 100 and 110 may change that below.
        Call P_SetComboBox_MF_COMMON(CmbKbnTraide, 15, 1, 0)
        CmbKbnTraide.SelectedIndex = 0
        Call P_SetComboBox_MF_COMMON(CmbKbnCustomer, 16, 1, 0)
        CmbKbnCustomer.SelectedIndex = 0
        Call P_SetComboBox_MF_COMMON(CmbBillKubun, 12, 1, 0)
        CmbBillKubun.SelectedIndex = 0

        ' 抽出条件コンボボックス初期設定　デフォルトとして1番目の項目をセット
        ObjCmbSel(0).SelectedIndex = 1
        ObjCmbSel(1).SelectedIndex = 2
        ObjCmbSel(2).SelectedIndex = 3
        ObjCmbSel(3).SelectedIndex = 4

        ' データ件数
        lblInfo.Text = ""

        'フォームクリア
        Call S_FormClear()

        ' スプレッド初期化
        Call S_SpdInit()

        ' 初期値用顧客CD
        ObjInitCustomerCd = 0

        '新モード
        ObjIntJobMode = PubIntCtrl002
        ' Mode 0 alone shows `GroupBox1` and the deleted-data label. Mode 10 refills
        ' `CmbBillKubun` with the bill-only helper. Mode 100 preselects `CmbKbnTraide` index 3.
        ' Mode 110 hides the bill category. Mode 120 may take an initial customer code.
        Select Case ObjIntJobMode
            Case 0
                GroupBox1.Visible = True
                lblDeleteData.Visible = True
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタメンテ "
                lblTitle.Text = "顧客マスタ一覧"
            Case 10
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 請求先顧客マスタ一覧 "
                lblTitle.Text = "請求先顧客マスタ一覧"
                Call P_SetComboBox_MF_COMMON_BillKubunOnly(CmbBillKubun, 1, 1, 0)
                CmbBillKubun.SelectedIndex = 0
            Case 100
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 取引先顧客マスタ一覧 "
                lblTitle.Text = "取引先顧客マスタ一覧"
                CmbKbnTraide.SelectedIndex = 3
            Case 110
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 一括請求売掛残額調整対象 顧客選択 "
                lblTitle.Text = "取引先顧客一括請求売掛残額調整対象 顧客選択一覧"
                CmbKbnTraide.SelectedIndex = 0
                CmbBillKubun.Visible = False
                lblBillKubun.Visible = False

            Case 120
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタ一覧 "
                lblTitle.Text = "顧客マスタ一覧"
                ' The code is accepted only if the trimmed value is numeric and not the string
                ' "0". For example, " 123 " gives 123, while "abc" or "0" leaves 0. "00" passes
                ' the check but still converts to 0.
                If IsNumeric(Trim(PubStrCtrl010 & "")) = True And Trim(PubStrCtrl010 & "") <> "0" Then
                    ObjInitCustomerCd = CLng(Trim(PubStrCtrl010 & ""))
                End If
            Case Else
                GroupBox1.Visible = False
                lblDeleteData.Visible = False
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタ一覧 "
                lblTitle.Text = "顧客マスタ一覧"
        End Select

        ' 抽出条件の記憶レコード読込
        Dim binJyoken As Short
        For binJyoken = 0 To UBound(ObjStrSelectRec)
            ObjStrSelectRec(binJyoken) = ComMjAPI.P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, binJyoken + 1, "")
        Next

        ' 抽出条件を記憶するか否か
        Dim strChkJyokenRec As String
        ' A global switch in Environ.ini, defaulting to "0". Saved conditions are restored only
        ' when it is "1".
        strChkJyokenRec = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", My.Application.Info.Title, "LineFormJobMode", "0")

        ' 記憶レコード読込
        ObjStrSelectRec(0) = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, My.Application.Info.Title & "-ChkJyokenRec-" & ObjIntJobMode, "0")

        ' 初期顧客CD以外の場合
        If ObjInitCustomerCd = 0 Then
            ' Saved conditions are restored only when no initial customer code was given and both
            ' the per-mode flag and the global switch are "1".
            If Trim(ObjStrSelectRec(0) & "") = "1" And strChkJyokenRec = "1" Then
                'チェックボックスON
                ChkJyokenRec.Checked = True
                ' 抽出条件読込
                Dim binJyoken2 As Short
                ' Record layout: 1 is the AND/OR radio pair, 2–5 the field combos, 6 and 7 the
                ' category combos, 8–11 the search text, 12–21 the checkboxes, 22–27 the date
                ' combos, 28–35 the date text, 36 the bill category and 37 the `RbtnAndOr` pair.
                ' Positions above `UBound` are never read.
                For binJyoken2 = 1 To UBound(ObjStrSelectRec)
                    Select Case binJyoken2
                        Case 1      ' ＯＲ検索・ＡＮＤ検索区分
                            If Trim(ObjStrSelectRec(binJyoken2) & "") = "2" Then
                                RadioButton2.Checked = True
                            Else
                                RadioButton1.Checked = True
                            End If
                        Case 2, 3, 4, 5     ' 抽出フィールド 
                            If IsNumeric(Trim(ObjStrSelectRec(binJyoken2) & "")) = True Then
                                ' A saved index is applied only if it is numeric and no larger
                                ' than the last item index. For example, a saved "20" for a
                                ' 15-item combo is ignored and the default stays.
                                If ObjCmbSel(binJyoken2 - 2).Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(binJyoken2) & "")) Then
                                    ' The trimmed string is converted implicitly to the Integer
                                    ' `SelectedIndex`.
                                    ObjCmbSel(binJyoken2 - 2).SelectedIndex = Trim(ObjStrSelectRec(binJyoken2) & "")
                                End If
                            End If
                        Case 6      ' 区分
                            If IsNumeric(Trim(ObjStrSelectRec(binJyoken2) & "")) = True Then
                                If CmbKbnTraide.Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(binJyoken2) & "")) Then
                                    CmbKbnTraide.SelectedIndex = Trim(ObjStrSelectRec(binJyoken2) & "")
                                End If
                            End If
                        Case 7      ' 区分
                            If IsNumeric(Trim(ObjStrSelectRec(binJyoken2) & "")) = True Then
                                If CmbKbnCustomer.Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(binJyoken2) & "")) Then
                                    CmbKbnCustomer.SelectedIndex = Trim(ObjStrSelectRec(binJyoken2) & "")
                                End If
                            End If
                        Case 8, 9, 10, 11   ' テキストボックス
                            ' A blank saved text is skipped, so any text already in the box is
                            ' kept; stored text is right-trimmed only.
                            If RTrim(ObjStrSelectRec(binJyoken2) & "") <> "" Then
                                ObjTxtSel(binJyoken2 - 8).Text = RTrim(ObjStrSelectRec(binJyoken2) & "")
                            End If

                        Case Else
                            If binJyoken2 >= 12 And binJyoken2 <= 21 Then
                                ' チェックボックス
                                If Trim(ObjStrSelectRec(binJyoken2) & "") = "1" Then
                                    ' A value of exactly "1" checks the box; any other value,
                                    ' including blank, unchecks it.
                                    ObjChkEtcFlg(binJyoken2 - 11).Checked = True
                                Else
                                    ObjChkEtcFlg(binJyoken2 - 11).Checked = False
                                End If
                            ElseIf binJyoken2 >= 22 And binJyoken2 <= 27 Then
                                ' 日付選択コンボボックス
                                If IsNumeric(Trim(ObjStrSelectRec(binJyoken2) & "")) = True Then
                                    ' Position 22 maps to `ObjCmbSelFldDate(0)`, i.e.
                                    ' `CmbSelFldDate1`, through position 27 and
                                    ' `CmbSelFldDateSEType2`.
                                    If ObjCmbSelFldDate(binJyoken2 - 22).Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(binJyoken2) & "")) Then
                                        ObjCmbSelFldDate(binJyoken2 - 22).SelectedIndex = Trim(ObjStrSelectRec(binJyoken2) & "")
                                    End If
                                End If
                            ElseIf binJyoken2 >= 28 And binJyoken2 <= 35 Then
                                ' 日付テキストボックス
                                If Trim(ObjStrSelectRec(binJyoken2) & "") <> "" Then
                                    ' Position 28 maps to `txtDateSta1`, through position 35 and
                                    ' `txtDateSEend2`.
                                    ObjTxtBoxTab3Date(binJyoken2 - 28).Text = RTrim(ObjStrSelectRec(binJyoken2) & "")
                                End If
                            ElseIf binJyoken2 = 36 Then
                                ' 月限コンボ
                                If IsNumeric(Trim(ObjStrSelectRec(binJyoken2) & "")) = True Then
                                    If CmbBillKubun.Items.Count - 1 >= CInt(Trim(ObjStrSelectRec(binJyoken2) & "")) Then
                                        CmbBillKubun.SelectedIndex = Trim(ObjStrSelectRec(binJyoken2) & "")
                                    End If
                                End If
                            ElseIf binJyoken2 = 37 Then
                                ' Only a saved "2" selects OR; anything else, including a missing
                                ' value, selects AND.
                                If Trim(ObjStrSelectRec(binJyoken2) & "") = "2" Then
                                    RbtnAndOr2Or.Checked = True
                                Else
                                    RbtnAndOr1And.Checked = True
                                End If
                            End If

                    End Select
                Next
            End If
        Else
            ' 初期値設定
            CmbSelField1.Text = "顧客CD"
            ' The item text carries the padded field name after the caption, so the matching index
            ' is found by searching for the caption "顧客CD". The initial code then goes into the
            ' first search text box.
            CmbSelField1.SelectedIndex = ComMjComboBox.P_SearchComboTextDelCode9(CmbSelField1, "顧客CD")
            txtSelString1.Text = ObjInitCustomerCd
        End If

        ' SPREADベースのある項目保護
        Dim im As FarPoint.Win.Spread.InputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        'ファンクションキーの制御を無効にする
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)


        ' With an initial customer code, the search runs immediately. A False result from
        ' `P_FormSet` shows the zero-records message.
        If ObjInitCustomerCd <> 0 Then
            If Not P_FormSet() Then
                lblInfo.Text = "対象データは0件です。"
            End If
        End If


    End Sub

End Class
