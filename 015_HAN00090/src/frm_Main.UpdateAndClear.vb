' Saves a payment entry and the customer's billing data record together in one transaction, and
' resets or locks the form's controls. P_Update picks the payment table by product kind and checks
' the customer code and slip number. It then builds one DELETE, INSERT or UPDATE for the payment
' row and runs it on the shared connection ComMjOLE.PubCnDat. Next it builds an INSERT or UPDATE
' of the customer's billing data record and commits only if both statements succeed. S_FormClear
' resets the fields and checks RadioButton1, which S_FormEnabled and P_Update both read to choose
' between single-amount entry and itemised amounts.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '-----------------------------------------
    'ローカル変数
    '-----------------------------------------


    '-----------------------------------------
    '　添付サブ（共通 DB登録・更新）
    '　　　P_Update(INSERT/UPDATE/DELETE)
    '
    '　　・戻り値：True  登録OK、False 登録NG
    '-----------------------------------------
    Private Function P_Update() As Boolean

        '-----------------------------------------
        'ローカル変数
        '-----------------------------------------
        Dim IntHandle As Integer
        Dim IntRowLoop As Integer
        ' Counts failures from the payment statement and from the amount conversions; any nonzero
        ' count makes the method roll back instead of running the second statement.
        Dim IntErrCnt As Integer

        ' True means a new payment row will be inserted under a freshly numbered BlcNo; False
        ' means the existing row is updated or deleted.
        Dim BlnSqlSelect As Boolean

        Dim LngBlcNo As Long
        Dim LngCustomerCd As Long

        ' The order of these names fixes the slot indexes used below: 0 CustomerCd, 1 NyukinDay, 2
        ' BlcNo, 3–6 the four amount and flag columns, 7 KasanFlg, 8–9 bill year and month, 10
        ' KonkaiBillDay, 11–15 YobiDbl1–5, 16–20 YobiTxt1–5, 21–25 the create, update and delete
        ' maintenance columns.
        Dim StrSqlFieldDataMeisai As String = "CustomerCd,NyukinDay," _
                                            & "BlcNo,NyukinGaku,JishaFutanKin,JishaFutanKbn," _
                                            & "TotalKin,KasanFlg,KasanBillYYYY,KasanBillMM,KonkaiBillDay," _
                                            & "YobiDbl1,YobiDbl2,YobiDbl3,YobiDbl4,YobiDbl5," _
                                            & "YobiTxt1,YobiTxt2,YobiTxt3,YobiTxt4,YobiTxt5," _
                                            & "CreateDay,CreateUser,UpdateDay,UpdateUser,DeleteFlg"
        ' Splitting gives 26 names, so the upper bound is 25; the INSERT value array is sized from
        ' this bound.
        Dim StrSqlFieldDataMeisaiList() As String = StrSqlFieldDataMeisai.Split(CChar(","))
        Dim StrSqlFieldData() As String
        Dim StrSqlUpDate As String      'SQL 文
        Dim StrSqlTblName As String     'テーブル名

        Dim StrDataDate As String

        Dim StrSqlWhere As String

        ' A single transaction covers both the payment statement and the billing data statement.
        Dim ObjOLEDBTrans As System.Data.OleDb.OleDbTransaction
        Dim ObjOLECmd As System.Data.OleDb.OleDbCommand

        'update用
        Dim StrSqlFieldDataUpdate() As String
        ' True when the customer's billing data record already exists, which selects the UPDATE
        ' form of the second statement.
        Dim BlnUpdateSelect As Boolean

        'P_Updateリターン値初期化
        '------------------------------------
        '初期値を設定する（リターン値）
        '------------------------------------
        P_Update = False

        'データテーブル設定
        '------------------------------------
        '製品種別によりテーブルを切り替える
        '------------------------------------
        If ComMjVariable.PubIntProductOfKind = 2 Then
            ' Product kind 2 writes to the Han table; every other value writes to the CP8 table.
            StrSqlTblName = "TblDtUrikakeNyukinHan"
        Else
            StrSqlTblName = "TblDtUrikakeNyukinCP8"
        End If

        '配列初期化（入力データ）
        '------------------------------------
        ReDim StrSqlFieldData(0)

        '得意先コードの確認（数値以外はSQLに使用しない）
        If Not Long.TryParse(Me.txtCustomerCd.Text, LngCustomerCd) Then
            ' The customer code is concatenated unquoted into WHERE clauses and into the INSERT,
            ' so non-numeric text stops here and the method returns its initial False.
            Call ComMjMsgBox.S_MsgBox("P_Update Error" & vbCrLf & "CustomerCd", "S", 1)
            Exit Function
        End If

        '★★既存データ確認処理★★
        '既存データの取得内容をチェックする
        If Trim(Me.lblBlcNo.Text & "") <> "" And Trim(Me.lblNyukinDay.Text & "") <> "" Then
            '↓↓入金日付と伝票№が表示されている場合は
            '伝票№の確認（数値以外はSQLに使用しない）
            If Not Long.TryParse(Me.lblBlcNo.Text, LngBlcNo) Then
                ' BlcNo is also concatenated unquoted into the DELETE and UPDATE WHERE clauses, so
                ' it gets the same numeric check and early False return.
                Call ComMjMsgBox.S_MsgBox("P_Update Error" & vbCrLf & "BlcNo", "S", 1)
                Exit Function
            End If
            ' The displayed payment date becomes the key date, so the WHERE clause matches the
            ' stored NyukinDay.
            StrDataDate = Me.lblNyukinDay.Text
            ' Job mode 4 goes straight to DELETE without reading the row. Other modes read the
            ' existing row into StrSqlFieldData; if the read fails, the save falls back to
            ' inserting a new row.
            If ObjIntJobMode = 4 Then
                'Delete処理
                BlnSqlSelect = False
            Else
                '既存データ取得
                'データが取得できたか？
                If MjComTranslator.P_GetTransDtUrikakeNyukinAll(Me.txtCustomerCd.Text _
                                                        , Me.lblNyukinDay.Text _
                                                        , Me.lblBlcNo.Text _
                                                        , StrSqlFieldData) = False Then
                    'データが取得できなかった（新規登録）
                    BlnSqlSelect = True
                Else
                    'データが取得できた
                    BlnSqlSelect = False
                End If
            End If
        Else
            '入金情報新規登録と想定
            StrDataDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDayOfNow(0), 201)

            ' With no slip shown, the key date is today's date formatted by P_DateFormat2 with
            ' code 201, and a new row is inserted.
            BlnSqlSelect = True
        End If
        ''t_BlcNoは重複チェックするのでカウンターを作成（PK,FKであるため　CustomerCd、NyukinDay、BlcNo）
        If BlnSqlSelect = True Then

            ' The new slip number is one past the current maximum for this customer and date, so
            ' the key (CustomerCd, NyukinDay, BlcNo) stays distinct; for example, stored slips 1
            ' and 3 give 4. The maximum is read before the transaction starts.
            StrSqlWhere = "WHERE(CustomerCd=" & txtCustomerCd.Text & ") AND (NyukinDay='" & MjComStringProc.P_GetForDbSetString(StrDataDate & "") _
                                  & "') "

            LngBlcNo = ComMjOLE.P_GetMaxValue(StrSqlTblName, "BlcNo", StrSqlWhere)
            LngBlcNo = LngBlcNo + 1
        End If
        'SQL 文の作成
        If ObjIntJobMode = 4 Then
            ' The delete is keyed by all three key columns, taking BlcNo from the label.
            StrSqlUpDate = "DELETE FROM " & StrSqlTblName & " "
            StrSqlWhere = "WHERE(CustomerCd=" & txtCustomerCd.Text & ") AND (NyukinDay='" & MjComStringProc.P_GetForDbSetString(StrDataDate & "") _
                                 & "') AND (BlcNo=" & lblBlcNo.Text & ") "
            StrSqlUpDate = StrSqlUpDate & StrSqlWhere

        Else
            If BlnSqlSelect = True Then     'データテーブル作成
                ' Resized to 26 slots to match the column list, discarding whatever the lookup
                ' left in the array.
                ReDim StrSqlFieldData(UBound(StrSqlFieldDataMeisaiList))

                StrSqlFieldData(0) = txtCustomerCd.Text                     'CustomerCd[得意先コード]
                StrSqlFieldData(1) = StrDataDate                            'NyukinDay[入金日]
                ' The Long slip number is stored as text through implicit conversion.
                StrSqlFieldData(2) = LngBlcNo
                ' Slots 3–6 start at zero for a new row.
                For IntRowLoop = 3 To 6
                    StrSqlFieldData(IntRowLoop) = 0
                Next IntRowLoop

                StrSqlFieldData(7) = "0"                                     'KasanFlg加算フラグ
                StrSqlFieldData(8) = Trim(Me.lblKonkaiTargetYYYY.Text & "")                 'KasanBillYYYY[加算請求書年]
                StrSqlFieldData(9) = Trim(Me.lblKonkaiTargetMM.Text & "")                   'KasanBillMM[加算請求書月]

                StrSqlFieldData(10) = ""
                For IntRowLoop = 11 To 15
                    StrSqlFieldData(IntRowLoop) = 0
                Next IntRowLoop
                ' CStr(CDbl(...)) normalises the label into plain numeric text, for example
                ' "1,200" becomes "1200", so it can be placed unquoted in the SQL. CDbl throws on
                ' non-numeric text, and this line sits outside any Try.
                StrSqlFieldData(11) = CStr(CDbl(Trim(Me.lblChoseiGaku.Text & "")))
                For IntRowLoop = 16 To 20
                    StrSqlFieldData(IntRowLoop) = ""
                Next IntRowLoop
                StrSqlFieldData(16) = txtYobiTxt1.Text

                StrSqlFieldData(20) = "22222222222222222222"
                'メンテフィールド
                StrSqlFieldData(21) = MjComStringProc.P_GetDayOfNow(1)             'CreateDay[作成日付]
                StrSqlFieldData(22) = Trim(ComMjVariable.PubStrUserId & Space(1))         'CreateUser[作成者]
                StrSqlFieldData(23) = MjComStringProc.P_GetDayOfNow(1)             'UpdateDay[更新日付]
                StrSqlFieldData(24) = Trim(ComMjVariable.PubStrUserId & Space(1))         'UpdateUser[更新者]
                StrSqlFieldData(25) = "2"    'DeleteFlg[削除フラグ]
                'Insert 文の作成
                StrSqlUpDate = "INSERT INTO " & StrSqlTblName
                StrSqlUpDate = StrSqlUpDate & " ("
                'フィールド数分（ビュー作成用選択）
                For IntHandle = 0 To UBound(StrSqlFieldDataMeisaiList)
                    If UBound(StrSqlFieldDataMeisaiList) = IntHandle Then
                        StrSqlUpDate = StrSqlUpDate & StrSqlFieldDataMeisaiList(IntHandle) & ") "
                    Else
                        StrSqlUpDate = StrSqlUpDate & StrSqlFieldDataMeisaiList(IntHandle) & ", "
                    End If
                Next IntHandle


                'フィールド数分（列データの書き込み）
                StrSqlUpDate = StrSqlUpDate & "values ("
                ' The listed Case indexes are emitted unquoted as numbers. Other slots are quoted
                ' and passed through P_GetForDbSetString. The last slot, DeleteFlg at index 25, is
                ' quoted without that escaping. The result reads like "values (123, '<date>', 4,
                ' 0, 0, 0, 0, '0', ...".
                For IntHandle = 0 To UBound(StrSqlFieldData)
                    If UBound(StrSqlFieldData) = IntHandle Then
                        StrSqlUpDate = StrSqlUpDate & "'" & StrSqlFieldData(IntHandle) & "') "
                    Else
                        Select Case IntHandle
                            Case 0, 2, 3, 4, 5, 6, 11, 12, 13, 14, 15      '数値の場合
                                StrSqlUpDate = StrSqlUpDate & StrSqlFieldData(IntHandle) & ", "
                            Case Else           'その他文字データ
                                StrSqlUpDate = StrSqlUpDate & "'" & MjComStringProc.P_GetForDbSetString(StrSqlFieldData(IntHandle) & "") & "', "
                        End Select
                    End If
                Next IntHandle
            Else            'データテーブル更新
                '要項目の文字での更新を行う
                'フィールド数分（列データの書き込み）
                StrSqlFieldData(11) = CStr(CDbl(Trim(Me.lblChoseiGaku.Text & "")))
                ' Only YobiDbl1, YobiTxt1 and the update stamp change; the other slots keep what
                ' the lookup filled in. Writing index 24 requires the lookup to have filled at
                ' least 25 slots.
                StrSqlFieldData(16) = txtYobiTxt1.Text
                StrSqlFieldData(23) = MjComStringProc.P_GetDayOfNow(1)             'UpdateDay[更新日付]
                StrSqlFieldData(24) = Trim(ComMjVariable.PubStrUserId & Space(1))         'UpdateUser[更新者]

                'Update 文の作成
                StrSqlUpDate = "UPDATE " & StrSqlTblName & " "
                StrSqlUpDate = StrSqlUpDate & "SET "

                ' YobiDbl1 goes in unquoted because it was just normalised through CDbl.
                StrSqlUpDate = StrSqlUpDate & "YobiDbl1=" & StrSqlFieldData(11) & ", "
                StrSqlUpDate = StrSqlUpDate & "YobiTxt1='" & MjComStringProc.P_GetForDbSetString(StrSqlFieldData(16)) & "', "

                StrSqlUpDate = StrSqlUpDate & "UpdateDay='" & MjComStringProc.P_GetForDbSetString(StrSqlFieldData(23)) & "', "
                StrSqlUpDate = StrSqlUpDate & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(StrSqlFieldData(24)) & "' "

                ' In this branch StrDataDate holds lblNyukinDay.Text, so the update targets the
                ' row that was read.
                StrSqlWhere = "WHERE(CustomerCd=" & txtCustomerCd.Text & ") AND (NyukinDay='" & MjComStringProc.P_GetForDbSetString(StrDataDate & "") _
                                 & "') AND (BlcNo=" & lblBlcNo.Text & ") "
                StrSqlUpDate = StrSqlUpDate & StrSqlWhere
            End If
        End If

        'トランザクション処理を開始します
        '更新エラーをカウントする
        '------------------------------------
        IntErrCnt = 0

        '更新処理
        '------------------------------------
        ObjOLEDBTrans = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        ' A failure here is shown and logged with the full SQL and counted. The transaction stays
        ' open until the count is checked after the second statement has been prepared.
        Try
            ObjOLECmd = New System.Data.OleDb.OleDbCommand(StrSqlUpDate, ComMjOLE.PubCnDat)
            ObjOLECmd.Transaction = ObjOLEDBTrans
            ObjOLECmd.ExecuteNonQuery()
            ObjOLECmd.Dispose()

        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & StrSqlUpDate, "S", 1)
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "P_Update Error" & vbCrLf & StrSqlUpDate)
            IntErrCnt = IntErrCnt + 1
        End Try
        'P_GetTransDtUrikakeDataALLが空だった場合　TblDtUrikakeDataは新しい得意先とする
        'データテーブル設定（移行データ）
        ReDim StrSqlFieldDataUpdate(0)

        ' If the customer's billing data record exists, its fields fill StrSqlFieldDataUpdate and
        ' it will be updated. Otherwise P_MakeStringDtUrikakeDataInit initialises the array, which
        ' is then seeded with the customer code, the target year and month, and the create stamps
        ' before it is inserted. Indexes up to 51 require at least 52 slots.
        If MjComTranslator.P_GetTransDtUrikakeDataALL(txtCustomerCd.Text, StrSqlFieldDataUpdate) = True Then
            BlnUpdateSelect = True
        Else
            BlnUpdateSelect = False
            'Insert


            Call ComMjMakeSql.P_MakeStringDtUrikakeDataInit(StrSqlFieldDataUpdate)

            StrSqlFieldDataUpdate(0) = txtCustomerCd.Text
            StrSqlFieldDataUpdate(1) = Trim(Me.lblKonkaiTargetYYYY.Text & "")
            StrSqlFieldDataUpdate(2) = Trim(Me.lblKonkaiTargetMM.Text & "")
            StrSqlFieldDataUpdate(48) = MjComStringProc.P_GetDayOfNow(1)           'CreateDay[作成日付]
            StrSqlFieldDataUpdate(49) = Trim(ComMjVariable.PubStrUserId & Space(1))       'CreateUser[作成者]

        End If

        '退避金額項目への充当

        Try
        ' With RadioButton1 checked, only slot 8 receives the entered amount. Otherwise slots 3–11
        ' are copied from the summary labels. A conversion failure in either case is counted,
        ' which later forces a rollback.
        If RadioButton1.Checked = True Then
            '入金情報を集計している場合
            StrSqlFieldDataUpdate(8) = CStr(CDbl(Trim(Me.txtEntryGaku.Text & "")))
        Else
            StrSqlFieldDataUpdate(3) = CStr(CDbl(Trim(Me.lblMaeSeikyuKin.Text & "")))
            StrSqlFieldDataUpdate(4) = CStr(CDbl(Trim(Me.lblNukinKin.Text & "")))
            StrSqlFieldDataUpdate(5) = CStr(CDbl(Trim(Me.lblKurikoshiKin.Text & "")))
            StrSqlFieldDataUpdate(6) = CStr(CDbl(Trim(Me.lblOkaiageKin.Text & "")))


            StrSqlFieldDataUpdate(7) = CStr(CDbl(Trim(Me.lblKonkaiSeikyuTaxKin.Text & "")))  '今回請求額消費税
            StrSqlFieldDataUpdate(8) = CStr(CDbl(Trim(Me.lblSeikyuKin.Text & "")))           '請求額計

            StrSqlFieldDataUpdate(9) = Trim(Me.lblKonkaiTaxRitsu.Text & "")       '消費税率
            StrSqlFieldDataUpdate(10) = Trim(Me.lblKonkaiTaxKbn.Text & "")         '請求書の消費税計算区分
            StrSqlFieldDataUpdate(11) = Trim(Me.lblKonkaiTaxHasuShori.Text & "") '請求書の消費税端数処理

        End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_Update Error", "S", 1)
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "P_Update Error")
            IntErrCnt = IntErrCnt + 1
        End Try


        ' The update stamp is set for both the insert and the update path.
        StrSqlFieldDataUpdate(50) = MjComStringProc.P_GetDayOfNow(1)                 'UpdateDay[更新日付]
        StrSqlFieldDataUpdate(51) = Trim(ComMjVariable.PubStrUserId & Space(1))             'UpdateUser[更新者]


        '更新 SQL 文の作成
        If BlnUpdateSelect = True Then
            ' Argument 2 asks P_MakeSqlStringDtUrikakeData for an UPDATE of the existing record;
            ' argument 1, below, asks for an INSERT.
            StrSqlUpDate = ComMjMakeSql.P_MakeSqlStringDtUrikakeData(2, StrSqlFieldDataUpdate)
        Else
            StrSqlUpDate = ComMjMakeSql.P_MakeSqlStringDtUrikakeData(1, StrSqlFieldDataUpdate)
        End If

        ' The second statement runs only when nothing failed earlier. Commit follows it, so both
        ' tables change together or not at all, and P_Update becomes True only after a successful
        ' commit.
        If IntErrCnt = 0 Then
            '更新処理
            Try
                ObjOLECmd = New System.Data.OleDb.OleDbCommand(StrSqlUpDate, ComMjOLE.PubCnDat)
                ObjOLECmd.Transaction = ObjOLEDBTrans
                ObjOLECmd.ExecuteNonQuery()
                ObjOLEDBTrans.Commit()
                ObjOLECmd.Dispose()
                P_Update = True

            Catch ex As Exception
                ' This rollback also undoes the payment row written by the first statement.
                ObjOLEDBTrans.Rollback()
                Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & StrSqlUpDate, "S", 1)
                Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "P_Update Error" & vbCrLf & StrSqlUpDate)
            End Try
        Else
            '更新処理終了
            'ロールバック(Rollback) 取り消し
            ObjOLEDBTrans.Rollback()
        End If

        '------------------------------------
        'トランザクション処理終了
        '------------------------------------

    End Function

    ''' <summary>
    ''' Resets every input to empty and every amount to "0", so later CDbl conversions in P_Update
    ''' see numeric text.
    ''' </summary>
    Private Sub S_FormClear()

        '----------------------------------------------
        'フォーム上のコントロールを初期化する
        '----------------------------------------------
        Me.txtCustomerCd.Text = ""                               '得意先
        Me.txtKbnTraide.Text = ""                                '得意先
        Me.txtKbnCustomer.Text = ""                               '得意先コード
        Me.txtBillKubun.Text = ""
        Me.txtCutomerName.Text = ""
        Me.txtPostNo.Text = ""
        Me.txtAddress.Text = ""
        Me.txtTelNo.Text = ""
        Me.txtTel_InSideNo.Text = ""
        Me.txtTel_FaxNo.Text = ""
        Me.txtTel_CellNo.Text = ""
        Me.txtNotes.Text = ""
        Me.txtNotesSecret.Text = ""
        Me.lblSeikyuInfo.Text = ""

        ' Empty slip and date labels make the next P_Update take the new-row path with today's
        ' date.
        Me.lblBlcNo.Text = ""
        Me.lblNyukinDay.Text = ""
        Me.lblKonkaiTargetYYYY.Text = ""
        Me.lblKonkaiTargetMM.Text = ""
        Me.lblDatePrintSeikyusho.Text = ""

        Me.lblMaeSeikyuKin.Text = "0"
        Me.lblNukinKin.Text = "0"
        Me.lblKurikoshiKin.Text = "0"
        Me.lblOkaiageKin.Text = "0"
        Me.lblSeikyuKin.Text = "0"

        Me.lblNyukinTotalTemp.Text = "0"
        Me.lblZanTotalTemp.Text = "0"

        Me.lblSeikyuKin.Text = "0"
        Me.lblNyukinTotalTemp.Text = "0"
        Me.lblZanTotalTemp.Text = "0"
        Me.lblKonkaiSeikyuTaxKin.Text = "0"


        Me.lblChoseiGaku.Text = "0"
        Me.lblChoseigoTemp.Text = "0"

        Me.txtYobiTxt1.Text = ""


        ''----------------------
        Me.txtEntryGaku.Text = "0"
        Me.txtKonkaiMaeSeikyuKin.Text = "0"
        Me.txtKonkaiNukinKin.Text = "0"
        Me.txtKonkaiOkaiageKin.Text = "0"
        Me.txtKonkaiSeikyuTaxKin.Text = "0"
        '----------------------



        Me.lblMaeSeikyuKinOLD.Text = "0"
        Me.lblNukinKinOLD.Text = "0"

        Me.lblOkaiageKinOLD.Text = "0"
        Me.lblKonkaiSeikyuTaxKinOLD.Text = "0"
        Me.lblKurikoshiKinOLD.Text = "0"
        Me.lblSeikyuKinOLD.Text = "0"

        Me.lblKonkaiTaxKbn.Text = "0"
        Me.lblTaxInfo.Text = "0"

        ' Returns the form to single-amount entry mode, which S_FormEnabled and P_Update read.
        Me.RadioButton1.Checked = True

    End Sub

    ''' <summary>
    ''' When True, only the entry boxes of the mode selected by RadioButton1 follow the flag; the
    ''' other mode's boxes are disabled either way. Function keys 10 and 11 are enabled while
    ''' editing is on, and keys 1, 2 and 12 while it is off.
    ''' </summary>
    Private Sub S_FormEnabled(ByVal InBlnEnabled As Boolean)

        '----------------------------------------------
        'フォーム上のコントロールの使用可否を設定する
        '----------------------------------------------
        'True⇒入力可、False⇒入力不可
        If Me.RadioButton1.Checked = True Then
            ' Single-amount mode: only txtEntryGaku can be edited, matching P_Update, which reads
            ' only that box in this mode.
            Me.txtEntryGaku.Enabled = InBlnEnabled
            Me.txtKonkaiMaeSeikyuKin.Enabled = False
            Me.txtKonkaiNukinKin.Enabled = False
            Me.txtKonkaiOkaiageKin.Enabled = False
            Me.txtKonkaiSeikyuTaxKin.Enabled = False
        Else
            Me.txtEntryGaku.Enabled = False
            Me.txtKonkaiMaeSeikyuKin.Enabled = InBlnEnabled
            Me.txtKonkaiNukinKin.Enabled = InBlnEnabled
            Me.txtKonkaiOkaiageKin.Enabled = InBlnEnabled
            Me.txtKonkaiSeikyuTaxKin.Enabled = InBlnEnabled

        End If
        Me.GroupBox1.Enabled = InBlnEnabled

        Me.txtYobiTxt1.Enabled = InBlnEnabled
        Me.txtYobiTxt1.TabStop = InBlnEnabled

        ' Disabling input swaps the function keys back, turning off 10 and 11 and turning on 1, 2
        ' and 12.
        If InBlnEnabled = False Then

            Me.CmdFkey1.Enabled = True
            Me.CmdFkey2.Enabled = True
            Me.CmdFkey10.Enabled = False
            Me.CmdFkey11.Enabled = False
            Me.CmdFkey12.Enabled = True
        Else


            Me.txtEntryGaku.Focus()

            Me.CmdFkey1.Enabled = False
            Me.CmdFkey2.Enabled = False
            Me.CmdFkey10.Enabled = True
            Me.CmdFkey11.Enabled = True
            Me.CmdFkey12.Enabled = False
        End If
    End Sub


End Class
