Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' frm_Entry（古物台帳データ作成）の欠けていた部分
'   S_SettingComboList, S_FormClear, P_FormSet, P_Update, S_SetCustomerInfo, S_SetFormAfterKokyakuKbn,
'   S_PostNoEntryAfterProc, S_SetFromNrkHojoPre, P_FormSetTblMfCustomerCarNew / TblDtZaikoCar / TblDtShitadori
'   （どこにも書かれていなかったものを、呼び出し側と同じフォルダのファイルから最も素直な形で補ったもの）
' 台帳データ: PrtData.mdb の TblDtKobutsuDaicho（ComMjTableCheck.PrtStepsAndYobiDbl P_PRT004AddTable の表）。
' 画面の項目名は「表示名 + 列名」（例 txtCarShameiBoughtName1 → BoughtName1）なので、列は項目名の末尾で対応させる。
'----------------------------------------------------------------------
Partial Public Class frm_Entry
    Inherits System.Windows.Forms.Form

    '列名と画面項目の対応（TextBox / ComboBox / CheckBox）
    Private Function P_LedgerControls() As System.Collections.Generic.Dictionary(Of String, System.Windows.Forms.Control)
        ' Builds a new column-to-control map on every call, with keys that are TblDtKobutsuDaicho
        ' column names. P_Update derives its column list and parameter list from this one map, and
        ' P_FormSet and S_FormClear walk it, so adding a column here adds it to load, clear and
        ' save together. Dictionary.Add throws on a duplicate key.
        Dim DicCtl As New System.Collections.Generic.Dictionary(Of String, System.Windows.Forms.Control)
        DicCtl.Add("ShireSharyoKey", txtShireSharyoKey)
        DicCtl.Add("BoughtDate", txtBoughtDate)
        DicCtl.Add("BoughtKbn", CmbBoughtKbn)
        DicCtl.Add("BoughtName1", txtCarShameiBoughtName1)
        DicCtl.Add("BoughtName2", txtCarShashuBoughtName2)
        DicCtl.Add("BoughtName3", txtGradeTypeBoughtName3)
        DicCtl.Add("BoughtName4", txtKatashikiBoughtName4)
        ' The "BoushtNotes" keys are column names and must match the table exactly, so they stay
        ' spelled as they are.
        DicCtl.Add("BoushtNotes1", txtShadaiBangoBoushtNotes1)
        DicCtl.Add("BoushtNotes2", txtColorBoushtNotes2)
        DicCtl.Add("BoushtNotes3", CmbGengoBoushtNotes3)
        DicCtl.Add("BoushtNotes4", txtNenshiki_KatashikiEEBoushtNotes4)
        DicCtl.Add("BoushtNotes5", txtSokoKyoriBoushtNotes5)
        DicCtl.Add("BoushtNotes6", CmbRikuunKyokuBoushtNotes6)
        DicCtl.Add("BoushtNotes7", txtNumberKigoBoushtNotes7)
        DicCtl.Add("BoushtNotes8", txtNumber1BoushtNotes8)
        DicCtl.Add("BoushtNotes9", txtNumber2BoushtNotes9)
        DicCtl.Add("BoushtNotes10", txtSobihinBoushtNotes10)
        DicCtl.Add("BoushtNotes11", txtKizuBoushtNotes11)
        DicCtl.Add("BoushtNotes12", txtNotesBoushtNotes12)
        DicCtl.Add("Suryo", txtSuryo)
        DicCtl.Add("BoughtPrice", txtBoughtPrice)
        DicCtl.Add("KakuninMethod1", CmbKakuninMethod1)
        DicCtl.Add("KakuninMethod2", txtKakuninMethod2)
        DicCtl.Add("OrderNo", txtOrderNo)
        DicCtl.Add("SaledDate", txtSaledDate)
        DicCtl.Add("SaledKbn", CmbSaledKbn)
        DicCtl.Add("SaledPrice", txtSaledPrice)
        DicCtl.Add("Note1", txtNote1)
        DicCtl.Add("Note2", txtNote2)
        ' Flg1 is a CheckBox and is stored as 1 or 0 by P_GetCtlValue. Flg2 is a TextBox, and both
        ' are treated as LONG by P_IsLongField.
        DicCtl.Add("Flg1", ChkFlg1)
        DicCtl.Add("Flg2", txtFlg2)
        ' Adds the 18 customer columns for each side without listing them twice. Each key is the
        ' side plus the field name, for example "Saled" & "TelNo" gives "SaledTelNo".
        For Each StrSide As String In New String() {"Bought", "Saled"}
            For Each StrFld As String In New String() {"CustomerCd", "KbnCustomer", "CutomerName", "CustomerKana", _
                "CustomerGroupName", "CustomerStaffName", "CityCd", "PostNo", "PrefName", "CityName", "ChoikiName", _
                "Banchi", "BuillName", "RoomNo", "TelNo", "Tel_InSideNo", "Tel_CellNo", "Tel_FaxNo"}
                ' The control name is the prefix ("Cmb" for KbnCustomer, "txt" for all others)
                ' followed by the key, for example txtBoughtCutomerName. The True argument
                ' searches child containers, so controls placed inside tab pages and panels are
                ' found.
                Dim ObjCtl() As System.Windows.Forms.Control = Me.Controls.Find(IIf(StrFld = "KbnCustomer", "Cmb", "txt") & StrSide & StrFld, True)
                ' A key is added only when its control exists, so that column is left out of load
                ' and save. S_SetCustomerInfo and S_PostNoEntryAfterProc index these keys directly
                ' and expect them to be present.
                If ObjCtl.Length > 0 Then DicCtl.Add(StrSide & StrFld, ObjCtl(0))
            Next
        Next
        ' These three columns exist only on the bought side.
        DicCtl.Add("BoughtCustomerBD", txtBoughtCustomerBD)
        DicCtl.Add("BoughtKindOfWork", txtBoughtKindOfWork)
        DicCtl.Add("BoughtAge", txtBoughtAge)
        Return DicCtl
    End Function

    '数値（LONG）の列
    Private Function P_IsLongField(ByVal InStrField As String) As Boolean
        ' The listed columns are saved through CLng(Val(...)), and when the stored value is "0"
        ' they are shown blank (Suryo excepted). For example, an empty txtShireSharyoKey is saved
        ' as 0 and reloads as "".
        Select Case InStrField
            Case "ShireSharyoKey", "Suryo", "BoughtCustomerCd", "BoughtCityCd", "OrderNo", "SaledCustomerCd", "SaledCityCd", "Flg1", "Flg2"
                Return True
        End Select
        Return False
    End Function

    Private Function P_GetCtlValue(ByVal InStrField As String, ByVal InCtl As System.Windows.Forms.Control) As Object
        ' Order matters: the CheckBox test comes first, because Flg1 is also listed as a LONG
        ' field but must be read from Checked rather than Text.
        If TypeOf InCtl Is System.Windows.Forms.CheckBox Then
            Return CLng(IIf(CType(InCtl, System.Windows.Forms.CheckBox).Checked, 1, 0))
        End If
        ' The customer type is saved as the list index in string form: "0" for 個人 and "1" for 法人,
        ' as filled in by S_SettingComboList.
        If InStrField.EndsWith("KbnCustomer") Then
            Return CStr(CType(InCtl, System.Windows.Forms.ComboBox).SelectedIndex)
        End If
        ' Val reads only the leading numeric part, so "12abc" gives 12 and "" gives 0. CLng then
        ' fails only when the value is out of range.
        If P_IsLongField(InStrField) Then
            Return CLng(Val(P_ConverNumricTypeDelComma(InCtl.Text & "")))
        End If
        ' The price is saved exactly as P_ConverNumricTypeDelComma returns it, not converted to a
        ' number.
        If InStrField = "BoughtPrice" Or InStrField = "SaledPrice" Then
            Return P_ConverNumricTypeDelComma(InCtl.Text & "")
        End If
        '日付は画面の和暦表示（R06/06/10）から YYYY/MM/DD にして保存する（台帳の印刷は日付の値だけを出す）
        If InStrField = "BoughtDate" Or InStrField = "SaledDate" Then
            Return P_ConvertDateType(InCtl.Text & "")
        End If
        ' Every remaining column is saved as plain text, with & "" turning a Nothing Text into "".
        Return InCtl.Text & ""
    End Function

    Private Sub S_SetCtlValue(ByVal InStrField As String, ByVal InCtl As System.Windows.Forms.Control, ByVal InStrValue As String)
        ' This is the inverse of P_GetCtlValue: any nonzero numeric value checks the box, and ""
        ' or non-numeric text gives Val 0, which clears it.
        If TypeOf InCtl Is System.Windows.Forms.CheckBox Then
            CType(InCtl, System.Windows.Forms.CheckBox).Checked = (Val(InStrValue) <> 0)
        ElseIf InStrField.EndsWith("KbnCustomer") Then
            Dim CmbBox As System.Windows.Forms.ComboBox = CType(InCtl, System.Windows.Forms.ComboBox)
            ' An index past the end of the two-item list is ignored, and the combo keeps its
            ' current selection.
            If IsNumeric(InStrValue) AndAlso CInt(InStrValue) < CmbBox.Items.Count Then
                CmbBox.SelectedIndex = CInt(InStrValue)
            End If
        ElseIf (InStrField = "BoughtPrice" Or InStrField = "SaledPrice") AndAlso IsNumeric(InStrValue) Then
            ' A numeric price is shown with thousands separators, for example "1234567" becomes
            ' "1,234,567". A non-numeric price drops through to the plain assignment.
            InCtl.Text = Format(CDec(InStrValue), "#,##0")
        ElseIf P_IsLongField(InStrField) AndAlso InStrValue = "0" AndAlso InStrField <> "Suryo" Then
            ' A zero key or code shows as blank so the field looks unset. Suryo is excluded so
            ' that a quantity of 0 stays visible.
            InCtl.Text = ""
        Else
            InCtl.Text = InStrValue
        End If
    End Sub

    Private Sub S_SettingComboList()
        ' Must run before S_FormClear, because setting SelectedIndex = 0 on the customer-type
        ' combos needs their items to be present already.
        S_SetComboBox_TblMfCarEtc(CmbBoughtKbn, 20, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
        S_SetComboBox_TblMfCarEtc(CmbSaledKbn, 21, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
        S_SetComboBox_TblMfCarEtc(CmbKakuninMethod1, 22, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
        S_SetComboBox_TblMfCarEtc(CmbRikuunKyokuBoushtNotes6, 8, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
        S_SetComboBox_ConstGengo(CmbGengoBoushtNotes3)
        ' The index order here (個人 0, 法人 1) is what gets stored and what S_SetFormAfterKokyakuKbn
        ' and S_SetCustomerInfo test. Reordering the items would change the meaning of saved data.
        For Each CmbBox As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {CmbBoughtKbnCustomer, CmbSaledKbnCustomer}
            CmbBox.Items.Clear()
            CmbBox.Items.Add("個人")
            CmbBox.Items.Add("法人")
            ' DropDownList stops free text, so the stored value is always one of the list indexes.
            CmbBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Next
    End Sub

    Private Sub S_FormClear(ByVal InClearMode As Boolean)
        For Each ObjPair As System.Collections.Generic.KeyValuePair(Of String, System.Windows.Forms.Control) In P_LedgerControls()
            If TypeOf ObjPair.Value Is System.Windows.Forms.CheckBox Then
                ' Clearing sets every check box to checked, not unchecked.
                CType(ObjPair.Value, System.Windows.Forms.CheckBox).Checked = True
            ElseIf ObjPair.Key.EndsWith("KbnCustomer") Then
                CType(ObjPair.Value, System.Windows.Forms.ComboBox).SelectedIndex = 0
            Else
                ObjPair.Value.Text = ""
            End If
        Next
        ' Runs after the loop, so a cleared form has a quantity of 1 instead of blank.
        txtSuryo.Text = "1"
        lblInfo.Text = ""
        ' Passing False keeps txtIdKey, leaving the form still pointing at the current record.
        If InClearMode = True Then
            txtIdKey.Text = ""
        End If
    End Sub

    '------------------------------------
    ' 台帳データの表示（txtIdKey のデータ）
    '------------------------------------
    Private Function P_FormSet() As Boolean
        ' Returns False when the read fails, which is reported in a message, and also when no row
        ' matches, which is not reported.
        P_FormSet = False
        Dim InRow As System.Data.DataRow
        Try
            ' P_ReadRow turns the key text into a Long, so a blank or non-numeric txtIdKey looks
            ' up IdKey 0.
            InRow = P_ReadRow(PubCnDatPrtData, "SELECT * FROM TblDtKobutsuDaicho WHERE IdKey = ?", txtIdKey.Text & "")
        Catch OleExcept As Exception
            Call S_MsgBox(OleExcept.Message.ToString() & vbCrLf & "P_FormSet Error", "S", 1)
            Exit Function
        End Try
        ' Columns the row does not have are loaded as "" by P_Fld, which clears the matching
        ' controls.
        If InRow Is Nothing Then Exit Function
        For Each ObjPair As System.Collections.Generic.KeyValuePair(Of String, System.Windows.Forms.Control) In P_LedgerControls()
            Call S_SetCtlValue(ObjPair.Key, ObjPair.Value, P_Fld(InRow, ObjPair.Key))
        Next
        ' Setting the customer-type combos does not update the group and staff boxes by itself, so
        ' their enabled state is refreshed for both sides after loading.
        Call S_SetFormAfterKokyakuKbn(0)
        Call S_SetFormAfterKokyakuKbn(1)
        P_FormSet = True
    End Function

    '------------------------------------
    ' 台帳データの追加(2)・更新(3)  PrtData.mdb TblDtKobutsuDaicho（削除は一覧 frm_Main の F9）
    '------------------------------------
    Private Function P_Update() As Boolean
        Dim StrSql As String
        Dim LstFields As New System.Collections.Generic.List(Of String)
        Dim OleDbCommand As New System.Data.OleDb.OleDbCommand()
        Dim OleDbTransaction As System.Data.OleDb.OleDbTransaction
        Dim DicCtl As System.Collections.Generic.Dictionary(Of String, System.Windows.Forms.Control) = P_LedgerControls()

        ' Only job mode 2 (add) and mode 3 (edit) write anything. Any other mode returns False
        ' without touching the database.
        P_Update = False

        Select Case ObjIntJobMode
            Case 2
                If ComMjVariable.PubBlnDemo Then
                    ' In demo mode, the add stops when P_RecordAddNewDemoLimitCheck returns False.
                    If MjComFunc.P_RecordAddNewDemoLimitCheck("TblDtKobutsuDaicho", "", True) = False Then
                        Exit Function
                    End If
                End If
                ' The new key is the current maximum plus one, for example 41 becomes 42. It is
                ' written to txtIdKey before the insert so that a later P_FormSet reads back this
                ' record. The maximum is taken before the transaction begins.
                txtIdKey.Text = CStr(ComMjOLE.P_GetMaxValuePrtData("TblDtKobutsuDaicho", "IdKey", "") + 1)
                LstFields.Add("IdKey")
                ' OLE DB "?" parameters bind by position. IdKey is the first column name and the
                ' first parameter, and each loop pass adds one name and one value, which keeps the
                ' two lists aligned.
                OleDbCommand.Parameters.AddWithValue("?", CLng(txtIdKey.Text))
                For Each ObjPair As System.Collections.Generic.KeyValuePair(Of String, System.Windows.Forms.Control) In DicCtl
                    LstFields.Add(ObjPair.Key)
                    OleDbCommand.Parameters.AddWithValue("?", P_GetCtlValue(ObjPair.Key, ObjPair.Value))
                Next
                ' For a map of n keys, this builds n+1 column names and n+1 "?" placeholders.
                StrSql = "INSERT INTO TblDtKobutsuDaicho (" & String.Join(", ", LstFields.ToArray()) & ") VALUES (" & _
                    String.Join(", ", Enumerable.Repeat("?", LstFields.Count).ToArray()) & ")"
            Case 3
                For Each ObjPair As System.Collections.Generic.KeyValuePair(Of String, System.Windows.Forms.Control) In DicCtl
                    LstFields.Add(ObjPair.Key & "=?")
                    OleDbCommand.Parameters.AddWithValue("?", P_GetCtlValue(ObjPair.Key, ObjPair.Value))
                Next
                ' Every mapped column is overwritten, including ones the user did not change.
                StrSql = "UPDATE TblDtKobutsuDaicho SET " & String.Join(", ", LstFields.ToArray()) & " WHERE IdKey = ?"
                ' The key parameter is added last because its "?" is the last one in the
                ' statement, after all the SET placeholders.
                OleDbCommand.Parameters.AddWithValue("?", CLng(txtIdKey.Text))
            Case Else
                Exit Function
        End Select

        ' Runs the single statement inside a transaction so that a failure rolls it back before
        ' the error message appears.
        OleDbTransaction = PubCnDatPrtData.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
        Try
            OleDbCommand.CommandText = StrSql
            OleDbCommand.Connection = PubCnDatPrtData
            OleDbCommand.Transaction = OleDbTransaction
            OleDbCommand.ExecuteNonQuery()
            OleDbCommand.Dispose()
            OleDbTransaction.Commit()
        Catch OleExcept As Exception
            ' On failure the SQL text is shown too, and the method returns False while txtIdKey
            ' may already hold the new key.
            OleDbTransaction.Rollback()
            Call S_MsgBox(OleExcept.Message.ToString() & vbCrLf & "P_Update Error" & vbCrLf & StrSql, "S", 1)
            Exit Function
        End Try
        P_Update = True
    End Function

    '------------------------------------
    ' 顧客マスタの情報を受入相手(1)・払出相手(2)に設定
    '------------------------------------
    Private Sub S_SetCustomerInfo(ByVal InStrCustomerCd As String, ByVal InIntSide As Integer)
        ' Side 1 means bought and any other value means sold. F8 passes 1 or 2, whereas
        ' S_SetFormAfterKokyakuKbn numbers the sides 0 and 1.
        Dim StrSide As String = IIf(InIntSide = 1, "Bought", "Saled")
        Dim InRow As System.Data.DataRow = P_ReadRow(PubCnDat, "SELECT * FROM TblMfCustomer WHERE CustomerCd = ?", InStrCustomerCd)
        If InRow Is Nothing Then Exit Sub
        Dim DicCtl As System.Collections.Generic.Dictionary(Of String, System.Windows.Forms.Control) = P_LedgerControls()
        ' KbnCustomer is left out here because the master value needs mapping to a list index,
        ' which is done below.
        For Each StrFld As String In New String() {"CustomerCd", "CutomerName", "CustomerKana", "CustomerGroupName", _
            "CustomerStaffName", "CityCd", "PostNo", "PrefName", "CityName", "ChoikiName", "Banchi", "BuillName", _
            "RoomNo", "TelNo", "Tel_InSideNo", "Tel_CellNo", "Tel_FaxNo"}
            Call S_SetCtlValue(StrSide & StrFld, DicCtl(StrSide & StrFld), P_Fld(InRow, StrFld))
        Next
        '顧客区分（TblMfCustomer.KbnCustomer 1:個人 2:法人）
        Dim StrKbn As String = P_Fld(InRow, "KbnCustomer")
        ' Master value "2" (法人) selects index 1. Any other value, including "" or "1", selects
        ' index 0 (個人).
        If StrKbn = "2" Then
            CType(DicCtl(StrSide & "KbnCustomer"), System.Windows.Forms.ComboBox).SelectedIndex = 1
        Else
            CType(DicCtl(StrSide & "KbnCustomer"), System.Windows.Forms.ComboBox).SelectedIndex = 0
        End If
        ' The birth date column is copied only for the bought side, since the sold side has no
        ' such control.
        If InIntSide = 1 Then txtBoughtCustomerBD.Text = P_Fld(InRow, "CustomerBD")
    End Sub

    '------------------------------------
    ' 顧客区分（0:受入側 1:払出側）：個人なら所属名・担当者名は入力不可
    '------------------------------------
    Private Sub S_SetFormAfterKokyakuKbn(ByVal InIntSide As Integer)
        ' Option Strict Off lets the Object returned by IIf be assigned straight to the typed
        ' variables.
        Dim CmbKbn As System.Windows.Forms.ComboBox = IIf(InIntSide = 0, CmbBoughtKbnCustomer, CmbSaledKbnCustomer)
        Dim TxtGroup As System.Windows.Forms.TextBox = IIf(InIntSide = 0, txtBoughtCustomerGroupName, txtSaledCustomerGroupName)
        Dim TxtStaff As System.Windows.Forms.TextBox = IIf(InIntSide = 0, txtBoughtCustomerStaffName, txtSaledCustomerStaffName)
        ' Only index 1 (法人) enables the group and staff boxes. Index 0 and no selection (-1)
        ' disable them.
        If CmbKbn.SelectedIndex = 1 Then
            TxtGroup.Enabled = True
            TxtStaff.Enabled = True
        Else
            TxtGroup.Enabled = False
            TxtStaff.Enabled = False
        End If
    End Sub

    '------------------------------------
    ' 郵便番号入力後：住所を郵便番号辞書から設定
    '------------------------------------
    Private Sub S_PostNoEntryAfterProc(ByVal InStrControlName As String)
        Dim StrPostNo As String = ""
        Dim StrPrefName As String = ""
        Dim StrCityName As String = ""
        Dim StrChoikiName As String = ""
        Dim IntCityCd As Integer
        ' Any control name other than txtBoughtPostNo is treated as the sold side.
        Dim StrSide As String = IIf(InStrControlName = txtBoughtPostNo.Name, "Bought", "Saled")
        Dim DicCtl As System.Collections.Generic.Dictionary(Of String, System.Windows.Forms.Control) = P_LedgerControls()
        ' A blank postal code returns without a lookup, so the address fields are kept.
        If Trim(DicCtl(StrSide & "PostNo").Text & "") = "" Then Exit Sub
        ' When the lookup fails, every field is left as it was. On success the postal code itself
        ' is also replaced with the value returned by ComMjPostNo.
        If ComMjPostNo.P_GetPostNoEntryAfterProc(DicCtl(StrSide & "PostNo").Text, StrPostNo, StrPrefName, StrCityName, StrChoikiName, IntCityCd) = False Then
            Exit Sub
        End If
        DicCtl(StrSide & "PostNo").Text = StrPostNo
        DicCtl(StrSide & "PrefName").Text = StrPrefName
        DicCtl(StrSide & "CityName").Text = StrCityName
        DicCtl(StrSide & "ChoikiName").Text = StrChoikiName
        DicCtl(StrSide & "CityCd").Text = CStr(IntCityCd)
    End Sub

    '------------------------------------
    ' Ctrl+F5 参照入力（車名）
    '------------------------------------
    Private Sub S_SetFromNrkHojoPre()
        ' Runs only in add or edit mode, and only while the car-name box has focus.
        If ObjIntJobMode <> 2 And ObjIntJobMode <> 3 Then Exit Sub
        If Me.ActiveControl Is Nothing Then Exit Sub
        If Me.ActiveControl.Name <> txtCarShameiBoughtName1.Name Then Exit Sub
        ' PubStrSelectIndex1 is cleared before the dialog so that a blank value afterwards means
        ' nothing was picked.
        ComMjVariable.PubIntCtrl001 = 1
        ComMjVariable.PubStrSelectIndex1 = ""
        ComFrmShameiLine.ShowDialog()
        ComFrmMsgDummy.ShowDialog()
        Me.Activate()
        ' Appending a space before Trim makes a Nothing value count as blank.
        If Trim(ComMjVariable.PubStrSelectIndex1 & Space(1)) <> "" Then
            txtCarShameiBoughtName1.Text = ComMjVariable.PubStrSelectIndex1
        End If
    End Sub

    '------------------------------------
    ' 受入車両の引用（車両項目のみ）
    '------------------------------------
    Private Sub S_SetCarFromRow(ByVal InRow As System.Data.DataRow, ByVal InStrPrefix As String)
        ' The prefix is "" for the customer and stock car tables and "Shitadori" for trade-ins,
        ' giving column names such as "ShitadoriCarName". A missing column blanks its field, and
        ' the era, year, scratch and notes fields are not touched.
        txtCarShameiBoughtName1.Text = P_Fld(InRow, InStrPrefix & "CarName")
        txtCarShashuBoughtName2.Text = P_Fld(InRow, InStrPrefix & "CarKindNm")
        txtGradeTypeBoughtName3.Text = P_Fld(InRow, InStrPrefix & "GradeType")
        txtKatashikiBoughtName4.Text = P_Fld(InRow, InStrPrefix & "Katashiki")
        txtShadaiBangoBoushtNotes1.Text = P_Fld(InRow, InStrPrefix & "ShadaiBango")
        txtColorBoushtNotes2.Text = P_Fld(InRow, InStrPrefix & "BodyColor")
        txtSokoKyoriBoushtNotes5.Text = P_Fld(InRow, InStrPrefix & "SokoKyori")
        CmbRikuunKyokuBoushtNotes6.Text = P_Fld(InRow, InStrPrefix & "RikuunKyoku")
        txtNumberKigoBoushtNotes7.Text = P_Fld(InRow, InStrPrefix & "NumPlateKigo")
        txtNumber1BoushtNotes8.Text = P_Fld(InRow, InStrPrefix & "NumPlateNum1")
        txtNumber2BoushtNotes9.Text = P_Fld(InRow, InStrPrefix & "NumPlateNum2")
        txtSobihinBoushtNotes10.Text = P_Fld(InRow, InStrPrefix & "Sobihin")
    End Sub

    '1行読込（キー1つ）
    Private Function P_ReadRow(ByVal InCn As System.Data.OleDb.OleDbConnection, ByVal InStrSql As String, ByVal InStrIndex As String) As System.Data.DataRow
        ' Shared reader for one row by a single numeric key. Read errors are not caught here and
        ' reach the caller.
        Dim DtRow As New System.Data.DataTable
        Dim OleDbCommand As New System.Data.OleDb.OleDbCommand(InStrSql, InCn)
        ' The key is always bound as a Long: Val("12") gives 12, while "" or non-numeric text
        ' gives 0.
        OleDbCommand.Parameters.AddWithValue("?", CLng(Val(InStrIndex)))
        Dim OleDbDataReader As System.Data.OleDb.OleDbDataReader = OleDbCommand.ExecuteReader()
        DtRow.Load(OleDbDataReader)
        OleDbDataReader.Close()
        OleDbCommand.Dispose()
        ' Only the first matching row is returned. No match returns Nothing, which every caller
        ' tests.
        If DtRow.Rows.Count = 0 Then Return Nothing
        Return DtRow.Rows(0)
    End Function

    '列の値（無い列・NULL は ""）
    Private Function P_Fld(ByVal InRow As System.Data.DataRow, ByVal InStrField As String) As String
        ' A missing column and a NULL both give "", so callers cannot tell them apart.
        If InRow.Table.Columns.Contains(InStrField) = False Then Return ""
        If IsDBNull(InRow(InStrField)) Then Return ""
        Return Trim(CStr(InRow(InStrField)))
    End Function

    '顧客車両から引用（InIntMode, InStrIndex = 顧客車両キー, InStrEtc は未使用）
    Private Function P_FormSetTblMfCustomerCarNew(ByVal InIntMode As Integer, ByVal InStrIndex As String, ByVal InStrEtc As String) As Integer
        ' Returns 1 when no customer car matches and 0 after copying the car fields.
        Dim InRow As System.Data.DataRow = P_ReadRow(PubCnDat, "SELECT * FROM TblMfCustomerCarNew WHERE CustCarIdKey = ?", InStrIndex)
        If InRow Is Nothing Then Return 1
        Call S_SetCarFromRow(InRow, "")
        Return 0
    End Function

    '仕入車両から引用（仕入車両キーも保持）
    Private Function P_FormSetTblDtZaikoCar(ByVal InStrIndex As String) As Integer
        Dim InRow As System.Data.DataRow = P_ReadRow(PubCnDat, "SELECT * FROM TblDtZaikoCarNew WHERE CustCarIdKey = ?", InStrIndex)
        If InRow Is Nothing Then Return 1
        Call S_SetCarFromRow(InRow, "")
        ' The stock car key is kept as well, and F8 for the sold side reads it from
        ' txtShireSharyoKey.
        txtShireSharyoKey.Text = InStrIndex
        Return 0
    End Function

    '車販データの下取り欄から引用
    Private Function P_FormSetTblDtShitadori(ByVal InStrIndex As String) As Integer
        ' Looks up the trade-in by order number. Returns 1 when there is no row and 0 after
        ' copying the car fields and the order number.
        Dim InRow As System.Data.DataRow = P_ReadRow(PubCnDat, "SELECT * FROM TblDtShahanSubNotes WHERE OrderNo = ?", InStrIndex)
        If InRow Is Nothing Then Return 1
        Call S_SetCarFromRow(InRow, "Shitadori")
        txtOrderNo.Text = InStrIndex
        Return 0
    End Function

End Class
