Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' frm_Main（自動車売買契約書データ作成）の欠けていた部分
'   S_SettingComboList, S_FormClear, S_ReCalc, P_DataCheck, P_Update, P_FormSet,
'   P_FormSetTblMfCustomerCarNew, P_FormSetTblDtZaikoCar, P_FormSetTblDtShitadori, S_SetFromNrkHojoPre
'   （どこにも書かれていなかったものを、呼び出し側と同じフォルダのファイルから最も素直な形で補ったもの）
' 契約データ: PrtData.mdb の TblDtContractOfCarBought（ComMjTableCheck.PrtStepsAndYobiDbl P_PRT003AddTable の表）
' 買主（lblKainushiName1/Address1）は起動引数の利用者名・住所
'----------------------------------------------------------------------
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CmbShoiyoFutan gets two fixed entries. P_ContractValues saves its Text and P_FormSet writes
    ''' the Text back, so the stored value is matched by text, not by index.
    ''' </summary>
    Private Sub S_SettingComboList()
        ' DropDown style lets the user type a value that is not in the list. After a save,
        ' P_Update passes any non-blank CmbRikuunKyoku text to S_UpdateTblMfCarEtc with the same
        ' key "8" used here.
        S_SetComboBox_TblMfCarEtc(CmbRikuunKyoku, 8, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
        S_SetComboBox_ConstGengo(CmbGengo)
        S_SetComboBox_Const_TUKI(CmbNenshiki_KatashikiMM, 1)
        CmbShoiyoFutan.Items.Clear()
        CmbShoiyoFutan.Items.Add("売主")
        CmbShoiyoFutan.Items.Add("買主")
    End Sub

    ''' <summary>
    ''' Blanks every entry, sets the money boxes and txtIdKey to "0", and removes each combo's
    ''' selection. Only when InClearMode is True are the buyer labels refilled from the startup user
    ''' and the contract date set to today. With False, the buyer labels keep whatever they held
    ''' before.
    ''' </summary>
    Private Sub S_FormClear(ByVal InClearMode As Boolean)
        txtIdKey.Text = "0"
        ' A text box left out of this array keeps the previous record's value after a clear, so
        ' any new entry box must be added here.
        For Each TxtBox As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() { _
            txtShadaiBango, txtNumber1, txtNumberKigo, txtNumber2, txtNenshiki_KatashikiEE, txtDateToroku, _
            txtOwnerAddress, txtOwnerName, txtOperaterAddress, txtOperaterName, txtSokoKyori, txtShakenYukoKigen, _
            txtDateContract, txtKatashiki, txtCarShamei, txtTokuyakuJiko, txtUrinushiAddress, txtUrinushiName, _
            txtDateHikiwatashi, txtDateMeigiHenko, txtDateContractPaper, txtDaysKashiTanpo, txtKaijoSonkinPercent, _
            txtDaysKensashoWatashi, txtKainushiAddress23, txtKainushiName23}
            TxtBox.Text = ""
        Next
        ' The money boxes start at "0" rather than blank, so the total and the saved amounts read
        ' as numbers from the start.
        txtCurCarPrice.Text = "0"
        txtCurJibaseki.Text = "0"
        txtCurJidoshaZei.Text = "0"
        txtCurReCycle.Text = "0"
        txtCurTotalPrice.Text = "0"
        lblCustomerCdUrinushi.Text = ""
        lblCustomerCdOwner.Text = ""
        lblCustomerCdOperater.Text = ""
        CmbRikuunKyoku.Text = ""
        ' With no era chosen, P_ContractValues saves CStr(-1), which is "-1", for ShonenGengo.
        ' P_FormSet applies "-1" back as no selection.
        CmbGengo.SelectedIndex = -1
        CmbNenshiki_KatashikiMM.SelectedIndex = -1
        CmbShoiyoFutan.SelectedIndex = -1
        If InClearMode = True Then
            '買主は自社（起動引数の利用者名・住所）
            lblKainushiName1.Text = Trim(ComMjVariable.PubStr_UserName1 & "")
            ' The buyer address is prefecture text directly followed by city text, with no
            ' separator.
            lblKainushiAddress1.Text = Trim(ComMjVariable.PubStr_Pref & "") & Trim(ComMjVariable.PubStr_City & "")
            txtDateContract.Text = MjComStringProc.P_GetDayOfNow(0)
        End If
    End Sub

    '------------------------------------
    ' 合計 = 車両価格 + 自賠責保険料 + 自動車税 + リサイクル預託金
    '------------------------------------
    Private Sub S_ReCalc()
        ' The sum is kept as Decimal. Each box goes through P_ConverNumricTypeDelComma and then
        ' Val, so blank text adds 0, and Val stops at the first character it cannot read.
        Dim CurTotal As Decimal = 0
        For Each TxtBox As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {txtCurCarPrice, txtCurJibaseki, txtCurJidoshaZei, txtCurReCycle}
            CurTotal = CurTotal + CDec(Val(P_ConverNumricTypeDelComma(TxtBox.Text & "")))
        Next
        ' For example, "1,200,000", "15,000", "0" and "10,000" sum to 1225000, which is shown as
        ' "1,225,000".
        txtCurTotalPrice.Text = Format(CurTotal, "#,##0")
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows one message, moves focus to
    ''' that box and returns False. The car name and contract date are required. The other dates and
    ''' the four amounts may be blank but must parse when filled.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        P_DataCheck = False
        If Trim(txtCarShamei.Text & "") = "" Then
            Call ComMjMsgBox.S_MsgBox("車名を入力して下さい。", "S", 1)
            txtCarShamei.Focus()
            Exit Function
        End If
        If MjComStringProc.P_IsDate(txtDateContract.Text) = False Then
            Call ComMjMsgBox.S_MsgBox("契約日に誤りがあります。", "S", 1)
            txtDateContract.Focus()
            Exit Function
        End If
        For Each DateBox As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() { _
            txtDateToroku, txtShakenYukoKigen, txtDateHikiwatashi, txtDateMeigiHenko, txtDateContractPaper}
            If Trim(DateBox.Text & "") <> "" AndAlso MjComStringProc.P_IsDate(DateBox.Text) = False Then
                Call ComMjMsgBox.S_MsgBox("日付に誤りがあります。", "S", 1)
                DateBox.Focus()
                Exit Function
            End If
        Next
        For Each CurBox As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() { _
            txtCurCarPrice, txtCurJibaseki, txtCurJidoshaZei, txtCurReCycle}
            If Trim(CurBox.Text & "") <> "" AndAlso IsNumeric(P_ConverNumricTypeDelComma(CurBox.Text)) = False Then
                Call ComMjMsgBox.S_MsgBox("金額に誤りがあります。", "S", 1)
                CurBox.Focus()
                Exit Function
            End If
        Next
        P_DataCheck = True
    End Function

    ''' <summary>
    ''' Column names are paired by position with P_ContractValues; both arrays have 40 entries.
    ''' Adding, removing or reordering an entry in one array without the other shifts every later
    ''' value into the wrong column.
    ''' </summary>
    Private Function P_ContractFields() As String()
        Return New String() {"RikuunKyoku", "NumPlateNum1", "NumPlateKigo", "NumPlateNum2", "CarName", "Katashiki", _
            "ShadaiBango", "ShonenGengo", "ShonenNen", "ShonenTuki", "DateToroku", "DateShaken", "SokoKyori", _
            "DateContract", "DateHikiwatashi", "DateMeigiHenko", "DateContractPaper", "DaysKensashoWatashi", _
            "CurCarPrice", "CurJibaseki", "CurJidoshaZei", "CurReCycle", "CurTotalPrice", "ShoiyoFutan", _
            "KaijoSonkinPercent", "DaysKashiTanpo", "UrinushiName1", "UrinushiAddress1", "OwnerName", "OwnerAddress", _
            "OperaterName", "OperaterAddress", "CustomerCdUrinushi", "CustomerCdOwner", "CustomerCdOperater", _
            "KainushiName1", "KainushiAddress1", "KainushiName2", "KainushiAddress2", "TokuyakuJiko1"}
    End Function

    ''' <summary>
    ''' Dates go through P_ConvertDateType and amounts through P_ConverNumricTypeDelComma. The three
    ''' customer codes become Long via Val, so a blank label is saved as 0. ShonenGengo is saved as
    ''' the combo index, so reordering CmbGengo's items changes the meaning of stored rows.
    ''' </summary>
    Private Function P_ContractValues() As Object()
        Return New Object() {CmbRikuunKyoku.Text, txtNumber1.Text, txtNumberKigo.Text, txtNumber2.Text, txtCarShamei.Text, txtKatashiki.Text, _
            txtShadaiBango.Text, CStr(CmbGengo.SelectedIndex), txtNenshiki_KatashikiEE.Text, CmbNenshiki_KatashikiMM.Text, _
            P_ConvertDateType(txtDateToroku.Text), P_ConvertDateType(txtShakenYukoKigen.Text), txtSokoKyori.Text, _
            P_ConvertDateType(txtDateContract.Text), P_ConvertDateType(txtDateHikiwatashi.Text), _
            P_ConvertDateType(txtDateMeigiHenko.Text), P_ConvertDateType(txtDateContractPaper.Text), txtDaysKensashoWatashi.Text, _
            P_ConverNumricTypeDelComma(txtCurCarPrice.Text), P_ConverNumricTypeDelComma(txtCurJibaseki.Text), _
            P_ConverNumricTypeDelComma(txtCurJidoshaZei.Text), P_ConverNumricTypeDelComma(txtCurReCycle.Text), _
            P_ConverNumricTypeDelComma(txtCurTotalPrice.Text), CmbShoiyoFutan.Text, _
            txtKaijoSonkinPercent.Text, txtDaysKashiTanpo.Text, txtUrinushiName.Text, txtUrinushiAddress.Text, txtOwnerName.Text, txtOwnerAddress.Text, _
            txtOperaterName.Text, txtOperaterAddress.Text, CLng(Val(lblCustomerCdUrinushi.Text & "")), _
            CLng(Val(lblCustomerCdOwner.Text & "")), CLng(Val(lblCustomerCdOperater.Text & "")), _
            lblKainushiName1.Text, lblKainushiAddress1.Text, txtKainushiName23.Text, txtKainushiAddress23.Text, txtTokuyakuJiko.Text}
    End Function

    '------------------------------------
    ' 契約データの追加(2)・更新(3)・削除(4)  PrtData.mdb TblDtContractOfCarBought
    '------------------------------------
    Private Function P_Update() As Boolean
        Dim StrSql As String
        Dim StrUser As String = Trim(ComMjVariable.PubStrUserId & "")
        Dim ArFields() As String = P_ContractFields()
        Dim ArValues() As Object = P_ContractValues()
        Dim OleDbCommand As New System.Data.OleDb.OleDbCommand()

        P_Update = False

        ' ObjIntJobMode picks the action. Mode 2 inserts a new row, 3 rewrites all 40 contract
        ' columns of the row in txtIdKey, and 4 only sets DeleteFlg to '1', keeping the row. Any
        ' other mode returns False without touching the database.
        Select Case ObjIntJobMode
            Case 2
                ' A key of 0 from P_GetNewIdKeyPrtData ends the function with False before any SQL
                ' is built.
                Dim LngIdKey As Long = ComMjDtAccess.P_GetNewIdKeyPrtData("TblDtContractOfCarBought")
                If LngIdKey = 0 Then Exit Function
                txtIdKey.Text = CStr(LngIdKey)
                ' New String("x"c, n).Replace("x", ", ?") yields n copies of ", ?", which follow
                ' the first ? for IdKey. With 40 fields that gives 41 placeholders, then four more
                ' for the audit columns. DeleteFlg is the literal '0'.
                StrSql = "INSERT INTO TblDtContractOfCarBought (IdKey, " & String.Join(", ", ArFields) & _
                    ", CreateDay, CreateUser, UpdateDay, UpdateUser, DeleteFlg) VALUES (?" & _
                    New String("x"c, ArFields.Length).Replace("x", ", ?") & ", ?, ?, ?, ?, '0')"
                ' Parameters are added in placeholder order: IdKey, the 40 values, then CreateDay,
                ' CreateUser, UpdateDay and UpdateUser.
                ComMjDtAccess.S_AddParameters(OleDbCommand, CLng(txtIdKey.Text))
                ComMjDtAccess.S_AddParameters(OleDbCommand, ArValues)
                ComMjDtAccess.S_AddParameters(OleDbCommand, P_GetDayOfNow(1), StrUser, P_GetDayOfNow(1), StrUser)
            Case 3
                ' Join with "=?, " puts "=?" after every field but the last, and the trailing "=?"
                ' covers that one; for example, {"A","B"} gives "A=?, B=?". Parameters follow as
                ' the 40 values, UpdateDay, UpdateUser, and finally IdKey for the WHERE.
                StrSql = "UPDATE TblDtContractOfCarBought SET " & String.Join("=?, ", ArFields) & "=?, UpdateDay=?, UpdateUser=? WHERE IdKey = ?"
                ComMjDtAccess.S_AddParameters(OleDbCommand, ArValues)
                ComMjDtAccess.S_AddParameters(OleDbCommand, P_GetDayOfNow(1), StrUser, CLng(txtIdKey.Text))
            Case 4
                StrSql = "UPDATE TblDtContractOfCarBought SET DeleteFlg='1', UpdateDay=?, UpdateUser=? WHERE IdKey = ?"
                ComMjDtAccess.S_AddParameters(OleDbCommand, P_GetDayOfNow(1), StrUser, CLng(txtIdKey.Text))
            Case Else
                Exit Function
        End Select

        ' A failed execution returns False and skips the CmbRikuunKyoku list update below.
        If ComMjDtAccess.P_ExecuteInTransaction(PubCnDatPrtData, OleDbCommand, StrSql) = False Then Exit Function

        ' Appending Space(1) before Trim turns Nothing into "", so an unset combo counts as blank.
        ' Delete mode never records the office text.
        If ObjIntJobMode <> 4 AndAlso Trim(CmbRikuunKyoku.Text & Space(1)) <> "" Then
            Call S_UpdateTblMfCarEtc("8", "0", 0, Trim(CmbRikuunKyoku.Text & Space(1)))
        End If
        P_Update = True
    End Function

    ''' <summary>
    ''' The index is passed through Val to a Long, so non-numeric text queries key 0. Only the first
    ''' row is returned, or Nothing when none match.
    ''' </summary>
    Private Function P_ReadRow(ByVal InCn As System.Data.OleDb.OleDbConnection, ByVal InStrSql As String, ByVal InStrIndex As String) As System.Data.DataRow
        Dim DtRow As System.Data.DataTable = ComMjDtAccess.P_GetDataTable(InCn, InStrSql, CLng(Val(InStrIndex)))
        If DtRow.Rows.Count = 0 Then Return Nothing
        Return DtRow.Rows(0)
    End Function

    ''' <summary>
    ''' Returns "" both for DBNull and for a column the row's table lacks. This lets S_SetCarFromRow
    ''' read the same names from tables with different column sets.
    ''' </summary>
    Private Function P_Fld(ByVal InRow As System.Data.DataRow, ByVal InStrField As String) As String
        If InRow.Table.Columns.Contains(InStrField) = False Then Return ""
        If IsDBNull(InRow(InStrField)) Then Return ""
        Return Trim(CStr(InRow(InStrField)))
    End Function

    ''' <summary>
    ''' Blank or Null reads as "0". A stored 1225000 is shown as "1,225,000", the same format
    ''' S_ReCalc uses.
    ''' </summary>
    Private Function P_FldCur(ByVal InRow As System.Data.DataRow, ByVal InStrField As String) As String
        Return Format(CDec(Val(P_ConverNumricTypeDelComma(P_Fld(InRow, InStrField)))), "#,##0")
    End Function

    '------------------------------------
    ' 契約データの表示（InIntMode 1: 印刷用に ObjRowContract も保持）
    '------------------------------------
    Friend ObjRowContract As System.Data.DataRow

    ''' <summary>
    ''' With InIntMode 1 the row is only cached in ObjRowContract and the form is untouched. Any
    ''' other mode also fills the form. When no row has the key, the function returns False and
    ''' ObjRowContract keeps its previous row.
    ''' </summary>
    Private Function P_FormSet(ByVal InStrIndex As String, ByVal InIntMode As Integer) As Boolean
        P_FormSet = False
        Dim InRow As System.Data.DataRow = P_ReadRow(PubCnDatPrtData, "SELECT * FROM TblDtContractOfCarBought WHERE IdKey = ?", InStrIndex)
        If InRow Is Nothing Then Exit Function
        If InIntMode = 1 Then
            ObjRowContract = InRow
            P_FormSet = True
            Exit Function
        End If
        txtIdKey.Text = P_Fld(InRow, "IdKey")
        ' The contract table uses the same car column names as the car tables, so the shared
        ' helper fills those boxes.
        Call S_SetCarFromRow(InRow)
        ' The stored index is applied only when it is numeric and below the item count. A stored
        ' "-1" passes both checks and leaves no era selected.
        If IsNumeric(P_Fld(InRow, "ShonenGengo")) AndAlso CInt(P_Fld(InRow, "ShonenGengo")) < CmbGengo.Items.Count Then
            CmbGengo.SelectedIndex = CInt(P_Fld(InRow, "ShonenGengo"))
        End If
        ' Dates are shown as stored text. P_DataCheck validates them again before the next save.
        txtDateContract.Text = P_Fld(InRow, "DateContract")
        txtDateHikiwatashi.Text = P_Fld(InRow, "DateHikiwatashi")
        txtDateMeigiHenko.Text = P_Fld(InRow, "DateMeigiHenko")
        txtDateContractPaper.Text = P_Fld(InRow, "DateContractPaper")
        txtDaysKensashoWatashi.Text = P_Fld(InRow, "DaysKensashoWatashi")
        txtCurCarPrice.Text = P_FldCur(InRow, "CurCarPrice")
        txtCurJibaseki.Text = P_FldCur(InRow, "CurJibaseki")
        txtCurJidoshaZei.Text = P_FldCur(InRow, "CurJidoshaZei")
        txtCurReCycle.Text = P_FldCur(InRow, "CurReCycle")
        txtCurTotalPrice.Text = P_FldCur(InRow, "CurTotalPrice")
        CmbShoiyoFutan.Text = P_Fld(InRow, "ShoiyoFutan")
        txtKaijoSonkinPercent.Text = P_Fld(InRow, "KaijoSonkinPercent")
        txtDaysKashiTanpo.Text = P_Fld(InRow, "DaysKashiTanpo")
        txtUrinushiName.Text = P_Fld(InRow, "UrinushiName1")
        txtUrinushiAddress.Text = P_Fld(InRow, "UrinushiAddress1")
        ' A code saved as 0 (a blank label at save time) shows as blank again, so an unlinked
        ' party stays unlinked.
        lblCustomerCdUrinushi.Text = IIf(P_Fld(InRow, "CustomerCdUrinushi") = "0", "", P_Fld(InRow, "CustomerCdUrinushi"))
        lblCustomerCdOwner.Text = IIf(P_Fld(InRow, "CustomerCdOwner") = "0", "", P_Fld(InRow, "CustomerCdOwner"))
        lblCustomerCdOperater.Text = IIf(P_Fld(InRow, "CustomerCdOperater") = "0", "", P_Fld(InRow, "CustomerCdOperater"))
        ' The buyer is restored from the record, replacing whatever S_FormClear(True) put there.
        lblKainushiName1.Text = P_Fld(InRow, "KainushiName1")
        lblKainushiAddress1.Text = P_Fld(InRow, "KainushiAddress1")
        txtKainushiName23.Text = P_Fld(InRow, "KainushiName2")
        txtKainushiAddress23.Text = P_Fld(InRow, "KainushiAddress2")
        txtTokuyakuJiko.Text = P_Fld(InRow, "TokuyakuJiko1")
        ObjRowContract = InRow
        P_FormSet = True
    End Function

    '------------------------------------
    ' 買取車両の引用（車両項目のみ。契約データの表示 P_FormSet も使う: 列名が同じ）
    '------------------------------------
    Private Sub S_SetCarFromRow(ByVal InRow As System.Data.DataRow)
        ' Nothing is ignored, so callers can pass P_ReadRow's result directly. Only car, owner and
        ' operator boxes are written; contract, price and seller entries keep their values.
        If InRow Is Nothing Then Exit Sub
        CmbRikuunKyoku.Text = P_Fld(InRow, "RikuunKyoku")
        txtNumber1.Text = P_Fld(InRow, "NumPlateNum1")
        txtNumberKigo.Text = P_Fld(InRow, "NumPlateKigo")
        txtNumber2.Text = P_Fld(InRow, "NumPlateNum2")
        txtCarShamei.Text = P_Fld(InRow, "CarName")
        txtKatashiki.Text = P_Fld(InRow, "Katashiki")
        txtShadaiBango.Text = P_Fld(InRow, "ShadaiBango")
        txtNenshiki_KatashikiEE.Text = P_Fld(InRow, "ShonenNen")
        CmbNenshiki_KatashikiMM.Text = P_Fld(InRow, "ShonenTuki")
        txtDateToroku.Text = P_Fld(InRow, "DateToroku")
        txtShakenYukoKigen.Text = P_Fld(InRow, "DateShaken")
        txtSokoKyori.Text = P_Fld(InRow, "SokoKyori")
        txtOwnerName.Text = P_Fld(InRow, "OwnerName")
        txtOwnerAddress.Text = P_Fld(InRow, "OwnerAddress")
        txtOperaterName.Text = P_Fld(InRow, "OperaterName")
        txtOperaterAddress.Text = P_Fld(InRow, "OperaterAddress")
    End Sub

    ''' <summary>
    ''' Like P_FormSetTblDtZaikoCar, this returns whether a row was found. On a miss the form is
    ''' left unchanged.
    ''' </summary>
    Private Function P_FormSetTblMfCustomerCarNew(ByVal InStrIndex As String) As Boolean
        Dim InRow As System.Data.DataRow = P_ReadRow(PubCnDat, "SELECT * FROM TblMfCustomerCarNew WHERE CustCarIdKey = ?", InStrIndex)
        Call S_SetCarFromRow(InRow)
        Return InRow IsNot Nothing
    End Function

    Private Function P_FormSetTblDtZaikoCar(ByVal InStrIndex As String) As Boolean
        Dim InRow As System.Data.DataRow = P_ReadRow(PubCnDat, "SELECT * FROM TblDtZaikoCarNew WHERE CustCarIdKey = ?", InStrIndex)
        Call S_SetCarFromRow(InRow)
        Return InRow IsNot Nothing
    End Function

    '下取車両（車販データの下取り欄）: 車販一覧で選んだ受注№で読む
    Private Function P_FormSetTblDtShitadori(ByVal InStrIndex As String) As Boolean
        ' These columns carry a Shitadori prefix, so the shared helper cannot read them. Only the
        ' ten boxes below are set; owner and operator addresses, model year, registration and
        ' inspection dates keep their previous values.
        Dim InRow As System.Data.DataRow = P_ReadRow(PubCnDat, "SELECT * FROM TblDtShahanSubNotes WHERE OrderNo = ?", InStrIndex)
        If InRow Is Nothing Then Return False
        CmbRikuunKyoku.Text = P_Fld(InRow, "ShitadoriRikuunKyoku")
        txtNumber1.Text = P_Fld(InRow, "ShitadoriNumPlateNum1")
        txtNumberKigo.Text = P_Fld(InRow, "ShitadoriNumPlateKigo")
        txtNumber2.Text = P_Fld(InRow, "ShitadoriNumPlateNum2")
        txtCarShamei.Text = P_Fld(InRow, "ShitadoriCarName")
        txtKatashiki.Text = P_Fld(InRow, "ShitadoriKatashiki")
        txtShadaiBango.Text = P_Fld(InRow, "ShitadoriShadaiBango")
        txtSokoKyori.Text = P_Fld(InRow, "ShitadoriSokoKyori")
        txtOwnerName.Text = P_Fld(InRow, "ShitadoriShoyushaNm")
        txtOperaterName.Text = P_Fld(InRow, "ShitadoriShiyoshaNm")
        Return True
    End Function

    '------------------------------------
    ' Ctrl+F5 参照入力（車名）
    '------------------------------------
    Private Sub S_SetFromNrkHojoPre()
        ' This acts only in modes 2 and 3, and only while focus is in txtCarShamei.
        If ObjIntJobMode <> 2 And ObjIntJobMode <> 3 Then Exit Sub
        If Me.ActiveControl Is Nothing Then Exit Sub
        If Me.ActiveControl.Name <> txtCarShamei.Name Then Exit Sub
        PubIntCtrl001 = 1
        ' The shared result is cleared before the dialogs, so if they leave it blank the car name
        ' is not changed.
        PubStrSelectIndex1 = ""
        ComFrmShameiLine.ShowDialog()
        ComFrmMsgDummy.ShowDialog()
        ' Brings this form back to the front after the two modal dialogs close.
        Me.Activate()
        If Trim(PubStrSelectIndex1 & Space(1)) <> "" Then
            txtCarShamei.Text = PubStrSelectIndex1
        End If
    End Sub

End Class
