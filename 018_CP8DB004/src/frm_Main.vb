' Edits the company address, bank transfer account and invoice print settings that are kept as
' rows of TblMfCarEtc with GrpCd 10, one row per DtlKey from 1 to 18. Load reads the command line,
' opens the database and copies a temporary file. It then fills the controls with blank defaults,
' which P_FormSet overwrites with stored values; keys 1 to 4 are filled from the Pub globals
' instead. No button saves: closing the form runs P_DataCheck and, when that passes, P_Update
' writes all 18 keys in one transaction. ObjBlnFirstFlg stays True for all of Load, so a Close
' issued there skips validation and saving, and FormClosed then closes the database.
Option Compare Text
Option Strict Off
Option Explicit On

Imports CP8DB004.ComMjVariable
Imports CP8DB004.ComMjMsgBox
Imports CP8DB004.ComMjOLE
Imports CP8DB004.MjComStringProc
Imports CP8DB004.MjComFileCtrl

Friend Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "定数定義"

    '#########################################################################################
    '１．共通変数定義 
    '#########################################################################################

    '#########################################################################################
    '２．当フォーム内で使用する定数定義  
    '#########################################################################################

    '#########################################################################################
    '３．外部プロシージャで使用する関数宣言 
    '#########################################################################################

    '#########################################################################################
    '４．当フォーム内で使用する変数定義 
    '#########################################################################################
    Private ObjShtEntryMode As Short                            '８－２．登録、更新モード  0:新規登録 1:更新 2:参照
    ''' <summary>
    ''' Set in Load from PubStrCtrl001: 1 when that value is exactly "1", otherwise 0.
    ''' </summary>
    Private ObjintUpdAddNewAcc As Integer                       '　　　　若い取引先口座コード自動採番 0:自動採番しない 1:自動採番する
    ''' <summary>
    ''' Captured in Load from the designer size; frm_Main_Resize grows the form back to this width
    ''' whenever it is made narrower.
    ''' </summary>
    Private ObjIntMinWidth As Integer                                       'フォームの最小幅
    ''' <summary>
    ''' Captured in Load together with the width; frm_Main_Resize grows the form back to this height
    ''' whenever it is made shorter.
    ''' </summary>
    Private ObjIntMinHeight As Integer                                      'フォームの最小高さ
    ''' <summary>
    ''' True from the first line of Load until its last line. While it is True, frm_Main_FormClosing
    ''' returns at once, so a Close issued during Load (argument, database, temporary file or data
    ''' errors) neither validates nor saves.
    ''' </summary>
    Private ObjBlnFirstFlg As Boolean                                       'フォーカスイベントが呼ばれる前のFirstFlagチェック

    ''' <summary>
    ''' Set from PubStrCtrl002: an empty value or "1" gives 0, and any other value gives 1. Load
    ''' uses it to show or hide CkPrintKouza and to choose the wording of lblTopInfo.
    ''' </summary>
    Private ObjIntTargetJob As Integer                                  '　>0:カーセンサー処理対象 0:カーセンサー以外の営業日報管理以外処理対象      

#End Region

    '#########################################################################################
    'フォーム内メソッド
    '#########################################################################################

#Region "フォーム内メソッド"

    '------------------------------------------------------------------------------------------------------------------------
    'データセット
    '戻り値    　      True:正常 False:エラー
    '機能      　      データセットを行う
    '備考      　      
    '------------------------------------------------------------------------------------------------------------------------
    Private Function P_FormSet() As Boolean

        ' Copies the stored values for detail keys 5 to 18 of group 10 into the controls. Keys 1
        ' to 4 are not read here, because Load fills those fields from the Pub globals. The result
        ' starts as False, so the Catch path reports failure and Load then closes the form.
        P_FormSet = False

        Try

            '###########################################################################################
            '初期設定
            '###########################################################################################
            txtAdress1.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 5, 0)
            ' Each call passes group 10 and a detail key, and the keys match the indices P_Update
            ' uses when writing. For example, key 7 is written from txtTel and is read back into
            ' txtTel here.
            txtAdress2.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 6, 0)
            txtTel.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 7, 0)
            txtFax.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 8, 0)

            Dim StrTmp As String
            StrTmp = MjComTranslator.P_GetTransTblMfCarEtc(10, 9, 0)
            ' Appending a space before Trim turns a Nothing or empty result into "", so only a
            ' stored "1" checks the box. Any other value, including one from a missing row, leaves
            ' it unchecked.
            If Trim(StrTmp & Space(1)) = "1" Then
                CkPrintKouza.Checked = True
            Else
                CkPrintKouza.Checked = False
            End If

            txtBankName.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 10, 0)
            txtBankBlanch.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 11, 0)

            StrTmp = MjComTranslator.P_GetTransTblMfCarEtc(10, 12, 0)

            ' An exact match on "1" selects Op_Yokintype1. Any other value, including an empty
            ' one, falls back to Op_Yokintype0, matching P_Update, which writes only "0" or "1".
            If StrTmp = "1" Then
                Op_Yokintype1.Checked = True
            Else
                Op_Yokintype0.Checked = True
            End If

            txtKouzaNo.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 13, 0)
            txtKouzaMeigi1.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 14, 0)
            txtKouzaMeigi2.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 15, 0)
            ' Key 17 fills txtFurikomiKigen and key 16 fills txtUserNmTopInfo, the same mapping
            ' P_Update uses when writing, even though it differs from the tab order.
            txtFurikomiKigen.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 17, 0)

            txtUserNmTopInfo.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 16, 0)

            ' Key 18 read with third argument 0 fills the registration number, which P_Update
            ' stores as Name1 of the key 18 row.
            txtTorokuNoInvoice.Text = MjComTranslator.P_GetTransTblMfCarEtc(10, 18, 0)

            '納品書・請求書振替
            StrTmp = MjComTranslator.P_GetTransTblMfCarEtc(10, 18, 1) & Space(10)
            ' The key 18 string read with third argument 1 is treated as the flags P_Update writes
            ' into Name2, one "0" or "1" character per checkbox. The Space(10) padding keeps Mid
            ' inside the string. A position missing from the stored value reads as a space, which
            ' is not "0", so its box is checked. For example, a stored "01" clears box 1, checks
            ' box 2 and checks boxes 3 to 9.
            If Mid(StrTmp, 1, 1) <> "0" Then
                ChkInvoice01.Checked = True
            Else
                ChkInvoice01.Checked = False
            End If
            ' Boxes 2 to 9 are set the same way by position. Boxes 3 to 9 are hidden by Load but
            ' still receive their flag here, so P_Update writes back whatever state was loaded for
            ' them.
            If Mid(StrTmp, 2, 1) <> "0" Then
                ChkInvoice02.Checked = True
            Else
                ChkInvoice02.Checked = False
            End If
            If Mid(StrTmp, 3, 1) <> "0" Then
                ChkInvoice03.Checked = True
            Else
                ChkInvoice03.Checked = False
            End If
            If Mid(StrTmp, 4, 1) <> "0" Then
                ChkInvoice04.Checked = True
            Else
                ChkInvoice04.Checked = False
            End If
            If Mid(StrTmp, 5, 1) <> "0" Then
                ChkInvoice05.Checked = True
            Else
                ChkInvoice05.Checked = False
            End If
            If Mid(StrTmp, 6, 1) <> "0" Then
                ChkInvoice06.Checked = True
            Else
                ChkInvoice06.Checked = False
            End If
            If Mid(StrTmp, 7, 1) <> "0" Then
                ChkInvoice07.Checked = True
            Else
                ChkInvoice07.Checked = False
            End If
            If Mid(StrTmp, 8, 1) <> "0" Then
                ChkInvoice08.Checked = True
            Else
                ChkInvoice08.Checked = False
            End If
            If Mid(StrTmp, 9, 1) <> "0" Then
                ChkInvoice09.Checked = True
            Else
                ChkInvoice09.Checked = False
            End If


        Catch ex As Exception
            ' Shows the exception text followed by the method name, then leaves with the result
            ' still False.
            S_MsgBox(ex.Message.ToString & Chr(13) & Chr(10) & "P_FormSet", "S", 1)
            Exit Function
        End Try

        ' Reached only when every read and control assignment above completed without an
        ' exception.
        P_FormSet = True

    End Function

    '------------------------------------------------------------------------------------------------------------------------
    '　データ更新　
    'シグネチャ    　None → Boolean
    '引　数        　なし
    'Ｘ　値        　なし
    'タスク        　カーセンサー設定テーブル関連の更新処理を行う
    '------------------------------------------------------------------------------------------------------------------------
    Private Function P_Update() As Boolean

        ' Gathers 18 values from the controls and checks, for each key, whether its row exists. It
        ' then inserts or updates every key inside one ReadCommitted transaction on PubCnDat and
        ' commits only when every statement succeeded. Returns True only after a commit; after a
        ' rollback it returns False and has already shown the collected errors.
        Dim IntLoop As Integer
        ' Indexed like StrTblMfCarEtc, so slot n belongs to DtlKey n. A value of 1 means insert
        ' and 2 means update; slot 0 is never used.
        Dim StrInsUpdKBN(18) As Integer
        Dim BlnRnt As Boolean

        ' Counts statements that threw; any value above 0 forces a rollback of all keys.
        Dim intErrKengen As Integer = 0     '権限によるエラーチェック
        ' Counts statements that ran without throwing; at least one is needed before a commit is
        ' allowed.
        Dim intErrOther As Integer = 0      '権限処理以外でのエラーチェック
        Dim StrAddMessage As String = ""    'DBアクセスエラー時のメッセージセット

        Dim StrSqlWhere As String       'Selec用 WHER名

        Dim StrSql As String
        Dim ObjTran As OleDb.OleDbTransaction

        ' Slot n holds the Name1 value for DtlKey n, for n from 1 to 18. Slot 0 stays unused, so
        ' the loop index can be used directly as the key.
        Dim StrTblMfCarEtc(18) As String
        Dim StrInvoice As String

        Dim CmdDat As OleDb.OleDbCommand                    'SQL文用コマンド

        BlnRnt = False
        ' Keys 1 to 4 are taken from the name, postcode and prefecture/city fields that Load
        ' filled from the Pub globals, so whatever those fields show is saved as well.
        StrTblMfCarEtc(1) = txtShamei1.Text & ""                                '社名１
        StrTblMfCarEtc(2) = txtShamei2.Text & ""                                '社名２
        StrTblMfCarEtc(3) = txtPostNo.Text & ""                                 '郵便番号
        StrTblMfCarEtc(4) = txtPrefCity.Text & ""                               '都道府県市区町村
        StrTblMfCarEtc(5) = txtAdress1.Text & ""                                '住所１
        StrTblMfCarEtc(6) = txtAdress2.Text & ""                                '住所２
        StrTblMfCarEtc(7) = txtTel.Text & ""                                    '電話番号
        StrTblMfCarEtc(8) = txtFax.Text & ""                                    'ファクス番号
        ' Stored as "1" or "0", the only values P_FormSet distinguishes. The value is saved even
        ' when Load has hidden the checkbox.
        If CkPrintKouza.Checked = True Then                                     '注文書に振込口座情報を印刷する
            StrTblMfCarEtc(9) = "1"                                             '印刷する
        Else                                                                    '印刷しない
            StrTblMfCarEtc(9) = "0"
        End If
        StrTblMfCarEtc(10) = txtBankName.Text & ""                              '銀行名
        StrTblMfCarEtc(11) = txtBankBlanch.Text & ""                            '支店名
        ' Stored as "0" when Op_Yokintype0 is selected and "1" otherwise; P_FormSet turns "1" back
        ' into Op_Yokintype1.
        If Op_Yokintype0.Checked = True Then
            StrTblMfCarEtc(12) = "0"                                            '普通
        Else
            StrTblMfCarEtc(12) = "1"                                            '当座
        End If
        StrTblMfCarEtc(13) = txtKouzaNo.Text & ""                               '口座
        StrTblMfCarEtc(14) = txtKouzaMeigi1.Text & ""                           '口座名義１
        StrTblMfCarEtc(15) = txtKouzaMeigi2.Text & ""                           '口座名義２
        StrTblMfCarEtc(16) = txtUserNmTopInfo.Text & ""                         '取引先情報印字
        StrTblMfCarEtc(17) = txtFurikomiKigen.Text & ""                         '振込期限
        StrTblMfCarEtc(18) = txtTorokuNoInvoice.Text & ""                       '登録番号

        ' Builds nine characters, one per ChkInvoice box in order 01 to 09, with "1" for checked.
        ' For example, only boxes 1 and 2 checked gives "110000000". The string is written only to
        ' Name2 of the key 18 row.
        StrInvoice = ""
        If ChkInvoice01.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If
        If ChkInvoice02.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If
        If ChkInvoice03.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If
        If ChkInvoice04.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If
        If ChkInvoice05.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If
        If ChkInvoice06.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If
        If ChkInvoice07.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If
        If ChkInvoice08.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If
        If ChkInvoice09.Checked = False Then
            StrInvoice = StrInvoice & "0"
        Else
            StrInvoice = StrInvoice & "1"
        End If

        intErrKengen = 0                                                        '権限によるエラーチェック
        intErrOther = 0                                                         '権限処理以外でのエラーチェック
        StrAddMessage = ""                                                      'DBアクセスエラー時のメッセージセット

        '#########################################################################################
        'レコード数チェック
        '#########################################################################################
        For IntLoop = 1 To UBound(StrTblMfCarEtc)
            ' Every key is checked before the transaction starts, so the insert-or-update choice
            ' reflects the table as it was before any of these writes.
            StrSqlWhere = "WHERE (GrpCd=10) and (DtlKey=" & IntLoop & ") "
            ' Any count other than 0 chooses update. If a key has several rows, the UPDATE's WHERE
            ' clause changes all of them.
            If P_GetRecCount("TblMfCarEtc", StrSqlWhere) = 0 Then
                StrInsUpdKBN(IntLoop) = 1                                       'レコードが無い場合はInsert
            Else
                StrInsUpdKBN(IntLoop) = 2                                       'レコードが有る場合はUpdate
            End If
        Next IntLoop

        ' Every statement in the following loop is attached to this transaction, so the 18 rows
        ' are saved together or not at all.
        ObjTran = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        For IntLoop = 1 To UBound(StrTblMfCarEtc)

            StrSql = ""
            Select Case StrInsUpdKBN(IntLoop)

                Case 1                                                          'Insert SQL文作成
                    ' A new row gets GrpCd 10 and the key as literals, and Name1 through the
                    ' single ? placeholder. The numeric columns get zeros, both the create and
                    ' update stamps get the current time and user, and DeleteFlg gets '0'.
                    StrSql = "INSERT INTO TblMfCarEtc"
                    StrSql = StrSql & " ("
                    StrSql = StrSql & "GrpCd, "
                    StrSql = StrSql & "DtlKey, "
                    StrSql = StrSql & "Name1, "
                    StrSql = StrSql & "Name2, "
                    StrSql = StrSql & "Kingaku, "
                    StrSql = StrSql & "Suryo, "
                    StrSql = StrSql & "YobiTxt, "
                    StrSql = StrSql & "YobiDbl, "
                    StrSql = StrSql & "SORT_ID, "
                    StrSql = StrSql & "CreateDay, "
                    StrSql = StrSql & "CreateUser, "
                    StrSql = StrSql & "UpdateDay, "
                    StrSql = StrSql & "UpdateUser, "
                    StrSql = StrSql & "DeleteFlg) "
                    StrSql = StrSql & "values ("
                    StrSql = StrSql & "10,"                                     'GrpCd
                    StrSql = StrSql & "" & IntLoop & ","                        'DtlKey
                    StrSql = StrSql & "?,"                                      'Name1,
                    ' Only key 18 carries the invoice flag string in Name2; every other key
                    ' inserts an empty Name2.
                    If IntLoop = 18 Then
                        StrSql = StrSql & "'" & StrInvoice & "',"               'Name2,
                    Else
                        StrSql = StrSql & "'',"
                    End If
                    StrSql = StrSql & "0,"                                      'Kingaku,
                    StrSql = StrSql & "0,"                                      'Suryo, 
                    StrSql = StrSql & "'',"                                     'YobiTxt, 
                    StrSql = StrSql & "0,"                                      'YobiDbl, 
                    StrSql = StrSql & "0,"                                      'SORT_ID,
                    ' The P_GetDayOfNow(1) result and the user id (after P_GetForDbSetString) are
                    ' placed between quotes in the SQL text. Only Name1 is sent as a parameter.
                    StrSql = StrSql & "'" & P_GetDayOfNow(1) & "',"             'CreateDay,
                    StrSql = StrSql & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"   'CreateUser,
                    StrSql = StrSql & "'" & P_GetDayOfNow(1) & "',"             'UpdateDay,
                    StrSql = StrSql & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"   'UpdateUser,
                    StrSql = StrSql & "'0'"                                     'DeleteFlg)
                    StrSql = StrSql & ")"

                Case 2
                    'Update SQL文作成
                    StrSql = "UPDATE TblMfCarEtc "
                    ' An existing row changes only Name1, the update stamps and, for key 18,
                    ' Name2. Its create stamps and other columns keep their values.
                    StrSql = StrSql & "SET "
                    StrSql = StrSql & "Name1=?, "
                    If IntLoop = 18 Then StrSql = StrSql & "Name2='" & StrInvoice & "', "
                    StrSql = StrSql & "UpdateDay='" & P_GetDayOfNow(1) & "', "
                    StrSql = StrSql & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                    ' Limits the update to the row or rows of group 10 whose DtlKey equals the
                    ' current loop index.
                    StrSql = StrSql & "WHERE (GrpCd =10) and (DtlKey =" & IntLoop & ") "

            End Select

            Try                                                                     'SQL実行
                CmdDat = New OleDb.OleDbCommand(StrSql, PubCnDat)                   '取引先登録処理
                ' OleDb binds ? placeholders by position, so this one parameter fills Name1
                ' whatever name it is given. Both the INSERT and the UPDATE text contain exactly
                ' one ?.
                CmdDat.Parameters.AddWithValue("@Name1", StrTblMfCarEtc(IntLoop))
                ' The command must join the open transaction, or it would run outside it and the
                ' rollback below could not undo it.
                CmdDat.Transaction = ObjTran
                CmdDat.ExecuteNonQuery()
                ' Success counter; with all 18 keys succeeding it ends at 18.
                intErrOther = intErrOther + 1
            Catch eX As Exception
                ' A failure does not stop the loop, so later keys are still attempted. Each error
                ' message is collected together with the failing SQL, and all of them are shown in
                ' one message after the rollback.
                intErrKengen = intErrKengen + 1
                StrAddMessage = StrAddMessage & eX.Message.ToString & _
                                Chr(13) & Chr(10) & _
                                "P_Update Error" & Chr(13) & Chr(10) & StrSql & Chr(13) & Chr(10)
                '権限処理以外でSQL文作成をした場合

            Finally
                If CmdDat IsNot Nothing Then CmdDat.Dispose()
            End Try

        Next IntLoop

        ' A commit needs at least one success and no failure. A single failed key rolls back every
        ' write, including those that succeeded earlier in the loop.
        If intErrOther > 0 And intErrKengen = 0 Then
            ObjTran.Commit()
            BlnRnt = True
        Else
            ObjTran.Rollback()
            ' The message appears only when at least one statement threw and left its text here.
            If StrAddMessage <> "" Then '個々のAccessでセットされたメッセージがある場合
                S_MsgBox(StrAddMessage, "S", 1)
            End If
        End If
        ' The transaction is disposed on both the commit and the rollback path before the result
        ' is returned.
        ObjTran.Dispose()

        P_Update = BlnRnt                                                               '登録処理正常終了

    End Function


    '------------------------------------------------------------------------------------------------------------------------
    'モジュール機能　　 : フォーム終了時とインスタンス開放時に呼ばれるイベントです。
    'シグネチャ  　　   : None　→　None
    '戻り値  　　       : None
    '機能  　　         : データベースをクローズする
    '備考  　　         : 
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub SetJisha_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Runs after FormClosing has already validated and saved, or after a Close issued during
        ' Load. It closes the data database that Load opened.
        S_JetMdbCloseDataMdb() 'データベースクローズ

        ' Disposes the form once the database has been closed.
        Me.Dispose()

    End Sub

#End Region

#Region "イベントプロシージャ"

    '------------------------------------------------------------------------------------------------------------------------
    'モジュール機能　　 : コマンドボタン CmdExit のクリックイベントです。
    'シグネチャ  　　   : None　→　None
    '戻り値  　　       : None
    '機能  　　         : 終了する
    '備考  　　         : 
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click

        ' Closing goes through frm_Main_FormClosing, which validates and saves. Pressing F12 also
        ' ends up here.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Closing is the save point. Once Load has finished, a failed P_DataCheck cancels the close so
    ''' the user stays on the field it focused. A failed P_Update shows a message but still lets the
    ''' form close, leaving the table as it was before the save.
    ''' </summary>
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Skips validation and saving while Load is still running, including when Load itself
        ' calls Close after an error.
        If ObjBlnFirstFlg = True Then Exit Sub

        '#########################################################################################
        'データチェック
        '#########################################################################################
        If Not P_DataCheck() Then
            e.Cancel = True
            Exit Sub
        End If

        '#########################################################################################
        '更新処理
        '#########################################################################################
        If Not P_Update() Then
            S_MsgBox("設定値の保存に失敗しました。", "S", 1)
        End If

    End Sub

#Region "コントロールイベント"

    ''' <summary>
    ''' Receives keys before the focused control because Load sets KeyPreview. Only F12 pressed
    ''' without a modifier does anything: it calls CmdExit_Click, which closes the form and so
    ''' triggers the save. Every other listed case is empty.
    ''' </summary>
    Private Sub SetJisha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim ShtKeyCode As Short
        Dim ShtKeyData As Short
        Dim ShtBothFlg As Short

        ShtKeyCode = e.KeyCode
        ' KeyData holds the modifier flags above the key code (Shift 65536, Control 131072, Alt
        ' 262144), so dividing by 65536 leaves 0 only when no modifier is held. For example,
        ' Shift+F12 gives 1 and is ignored.
        ShtKeyData = CInt(e.KeyData) \ 65536
        ' True only for Control alone. A combination such as Ctrl+Shift compares unequal, so it
        ' goes to the other branch, where the nonzero ShtKeyData then drops it.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            ShtBothFlg = 1
        Else
            ShtBothFlg = 0
        End If


        '*********************************************************************************
        ' ＳＨＩＦＴキーとＣＴＲＬキーのみか？
        '*********************************************************************************
        If ShtBothFlg = 0 Then
            '*********************************************************************************
            ' ＳＨＩＦＴキーとＣＴＲＬキーは押されていない
            '*********************************************************************************
            If ShtKeyData = 0 Then
                '*********************************************************************************
                ' ＳＨＩＦＴキー、ＣＴＲＬキー以外のファンクションキー
                '*********************************************************************************

                Select Case ShtKeyCode

                    Case System.Windows.Forms.Keys.F1      'F1キーの時の処理
                        '*********************************************************************************
                        ' Ｆ１キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F2      'F2キーの時の処理
                        '*********************************************************************************
                        ' Ｆ２キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F3      'F3キーの時の処理
                        '*********************************************************************************
                        ' Ｆ３キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F4      'F4キーの時の処理
                        '*********************************************************************************
                        ' Ｆ４キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F5      'F5キーの時の処理
                        '*********************************************************************************
                        ' Ｆ５キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F6      'F6キーの時の処理
                        '*********************************************************************************
                        ' Ｆ６キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F7      'F7キーの時の処理
                        '*********************************************************************************
                        ' Ｆ７キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F8      'F8キーの時の処理
                        '*********************************************************************************
                        ' Ｆ８キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F9      'F9キーの時の処理
                        '*********************************************************************************
                        ' Ｆ９キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F10      'F10キーの時の処理
                        '*********************************************************************************
                        ' Ｆ１０キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F11      'F11キーの時の処理
                        '*********************************************************************************
                        ' Ｆ１１キーの時の処理
                        '*********************************************************************************

                    Case System.Windows.Forms.Keys.F12      'F12キーの時の処理（前画面に戻る）
                        '*********************************************************************************
                        ' Ｆ１２キーの時の処理
                        '*********************************************************************************

                        CmdExit_Click(CmdExit, e)

                End Select
            End If
        Else
            '*********************************************************************************
            ' ＣＴＲＬキー同時に押されている
            '*********************************************************************************


            Select Case ShtKeyCode

                ' Ctrl+F11 and Ctrl+F12 are recognised here but have no action.
                Case System.Windows.Forms.Keys.F11      'Ｆ１１キーの時の処理
                    '*********************************************************************************
                    ' ＣＴＲＬ ＋ Ｆ１１
                    '*********************************************************************************

                Case System.Windows.Forms.Keys.F12      'Ｆ１２キーの時の処理
                    '*********************************************************************************
                    ' ＣＴＲＬ ＋ Ｆ１２
                    '*********************************************************************************

            End Select
        End If

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    'モジュール機能　　 : フォームのロードイベントです
    'シグネチャ  　　   : None  →  None
    '戻り値  　　       : None
    '機能  　　         : 初期値をセットし、エラーが発生している場合はフォームを閉じます。
    '備考  　　         : 
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub SetJisha_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim IntLoop As Integer
        Dim StrArg() As Object '引数格納配列

        ' Set first, so any Close below skips the closing validation and save. It is cleared only
        ' on the last line, after every control holds its loaded value.
        ObjBlnFirstFlg = True

        ' Only the first two invoice checkboxes are shown. Boxes 3 to 9 stay hidden but still load
        ' and save their flag characters.
        ChkInvoice03.Visible = False
        ChkInvoice04.Visible = False
        ChkInvoice05.Visible = False
        ChkInvoice06.Visible = False
        ChkInvoice07.Visible = False
        ChkInvoice08.Visible = False
        ChkInvoice09.Visible = False


        ' Lets SetJisha_KeyDown see F12 even while a text box has focus.
        Me.KeyPreview = True

        ' Fixed at 0 here and not changed anywhere else in this form.
        ObjShtEntryMode = 0

        '     'モード  ; 0:新規登録時 1:更新時 2:参照時

        ReDim StrArg(9)

        For IntLoop = 0 To 9
            StrArg(IntLoop) = ""
        Next IntLoop

        '#################################################
        '　コマンドラインパラメータの取得
        '#################################################

        Dim StrArgRnt As Integer

        ' A result of 0 is treated as having no arguments and ends Load.
        StrArgRnt = P_GetCommandLineSplit(P_GetCommandLine())

        If StrArgRnt = 0 Then   '引数なし

            ' Close is called before the message is shown. Because ObjBlnFirstFlg is still True,
            ' the closing handler returns at once, and Exit Sub skips the rest of Load.
            Call Close()
            '#########################################################################################
            'クローズ処理
            '#########################################################################################
            S_MsgBox("引数エラー 1", "S", 1)
            Exit Sub
        End If

        ' An empty PubStrCtrl001 only shows a message, and Load continues with ObjintUpdAddNewAcc
        ' left at its default of 0. The Space(1) and Trim pattern treats Nothing and blanks alike
        ' as empty.
        If Trim(PubStrCtrl001 & Space(1)) = "" Then

            S_MsgBox("引数エラー 2", "S", 1)
        Else
            If PubStrCtrl001 = "1" Then ' 若い連番口座コード自動採番
                ObjintUpdAddNewAcc = 1

            Else
                ObjintUpdAddNewAcc = 0

            End If

        End If

        ' An empty value or "1" gives 0; any other value, for example "2", gives 1.
        If Trim(PubStrCtrl002 & Space(1)) = "" Then
            '引数が記述されていない場合

            ObjIntTargetJob = 0

        Else
            Select Case PubStrCtrl002
                Case "1"
                    ObjIntTargetJob = 0
                Case Else
                    ObjIntTargetJob = 1

            End Select

        End If

        ' Called before the database is opened, and must stay in that order.
        Call S_InitializeGlobalGetOtherPath()

        'データベースをオープン
        If Not P_JetMdbOpenDataMDB() Then
            'データベースOPENエラー
            S_MsgBox("データベースOPENエラー", "S", 1)
            ' Closes without saving, because ObjBlnFirstFlg is still True.
            Close()
            Exit Sub
        End If

        Dim blnRet As Boolean
        '#########################################################################################
        'テンポラリファイル作成
        '#########################################################################################
        blnRet = P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, False)
        If blnRet = False Then
            S_MsgBox("テンポラリファイル作成エラー", "S", 1)
            Close()
            Exit Sub
        End If


        ' Taken here, before the user can resize, so the designer size becomes the minimum that
        ' frm_Main_Resize enforces.
        ObjIntMinWidth = Me.Width
        ObjIntMinHeight = Me.Height
        ' The title is the fixed caption followed by the P_GetVersion(0) result.
        Me.Text = "社名・住所設定" & Space(1) & P_GetVersion(0)

        Me.KeyPreview = True

        ' The tab order follows the layout from the address down to the invoice checkboxes.
        ' S_EnterKeyToNextControl relies on it when Enter moves focus.
        txtAdress1.TabIndex = 0
        txtAdress2.TabIndex = 1
        txtTel.TabIndex = 2
        txtFax.TabIndex = 3
        CkPrintKouza.TabIndex = 4
        txtBankName.TabIndex = 5
        txtBankBlanch.TabIndex = 6
        Frame1.TabIndex = 7
        Op_Yokintype0.TabIndex = 8
        Op_Yokintype1.TabIndex = 9
        txtKouzaNo.TabIndex = 10
        txtKouzaMeigi1.TabIndex = 11
        txtKouzaMeigi2.TabIndex = 12
        txtFurikomiKigen.TabIndex = 13
        txtUserNmTopInfo.TabIndex = 14
        txtTorokuNoInvoice.TabIndex = 15

        ChkInvoice01.TabIndex = 16
        ChkInvoice02.TabIndex = 17
        ChkInvoice03.TabIndex = 18
        ChkInvoice04.TabIndex = 19
        ChkInvoice05.TabIndex = 20
        ChkInvoice06.TabIndex = 21
        ChkInvoice07.TabIndex = 22
        ChkInvoice08.TabIndex = 23
        ChkInvoice09.TabIndex = 24

        ' Keys 1 to 4 are filled from the Pub globals, not from TblMfCarEtc. Prefecture and city
        ' are joined into one field, which P_Update saves as key 4.
        txtShamei1.Text = PubStr_UserName1
        txtShamei2.Text = PubStr_UserName2


        txtPostNo.Text = PubStr_PostNo

        txtPrefCity.Text = PubStr_Pref & PubStr_City

        ' Blank defaults for every stored field, which P_FormSet then overwrites with what it
        ' reads.
        txtAdress1.Text = ""
        txtAdress2.Text = ""
        txtTel.Text = ""
        txtFax.Text = ""

        CkPrintKouza.Checked = False

        txtBankName.Text = ""
        txtBankBlanch.Text = ""

        Op_Yokintype0.Checked = True

        txtKouzaNo.Text = ""
        txtKouzaMeigi1.Text = ""
        txtKouzaMeigi2.Text = ""
        txtFurikomiKigen.Text = ""

        txtUserNmTopInfo.Text = ""
        txtTorokuNoInvoice.Text = ""

        ChkInvoice01.Checked = False
        ChkInvoice02.Checked = False
        ChkInvoice03.Checked = False
        ChkInvoice04.Checked = False
        ChkInvoice05.Checked = False
        ChkInvoice06.Checked = False
        ChkInvoice07.Checked = False
        ChkInvoice08.Checked = False
        ChkInvoice09.Checked = False

        ' On failure the form closes without saving because the flag is still True. The statements
        ' after this If still run before Load returns.
        If P_FormSet() = False Then
            S_MsgBox("データ取得に失敗しました。" & Chr(13) & Chr(10) & "処理を中止します。", "S", 1)
            Call Close()
        End If

        ' Puts the cursor in the first field of the tab order, which also triggers its select-all
        ' and IME handlers.
        txtAdress1.Focus()

        ' txtUserNmTopInfo allows up to 255 characters, the same limit P_DataCheck enforces on it.
        ToolTip1.SetToolTip(txtUserNmTopInfo, "※文字制限は全半角ともに255文字まで設定できますが、実際に印刷して出力の可否を確認して下さい。")

        ' A value of 0 shows the print-account option with the estimate wording. A value of 1
        ' hides the option, but P_Update still writes its stored value back.
        If ObjIntTargetJob = 0 Then
            CkPrintKouza.Visible = True
            lblTopInfo.Text = "見積書等の社名１の上に出力するキャッチフレーズ等の文字列"

        Else
            CkPrintKouza.Visible = False
            lblTopInfo.Text = "出力書類の社名１の上に出力するキャッチフレーズ等の文字列"

        End If

        ' The label text is fixed and does not depend on ObjIntTargetJob.
        lblBillComents.Text = "請求書の振込先出力時の最終行コメント(振込時期・期限等：未設定可）"

        ' From here on, closing the form validates and saves.
        ObjBlnFirstFlg = False
    End Sub
    ''' <summary>
    ''' Resize can fire before Load records the minimum size. Both minimums are still 0 then, so no
    ''' clamping happens. On Error Resume Next ignores any error raised while setting the size.
    ''' </summary>
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'リサイズ時最小サイズ以下に小さくならないようにする

        On Error Resume Next

        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Sets the input method for each field when it gains focus. Japanese text fields get Hiragana,
    ''' and the account number gets Disable, so the IME cannot be switched on there. Telephone and
    ''' fax get Off, so typing starts in direct mode but can still be switched.
    ''' </summary>
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdress1.GotFocus, txtAdress2.GotFocus, txtTel.GotFocus, txtFax.GotFocus, txtBankName.GotFocus, txtBankBlanch.GotFocus, txtKouzaNo.GotFocus, txtKouzaMeigi1.GotFocus, txtKouzaMeigi2.GotFocus, txtFurikomiKigen.GotFocus, txtUserNmTopInfo.GotFocus
        'データ入力モードをIMEに変更
        Dim objTxt As TextBox
        Dim strControlNm As String

        '起動するコントロールの組み合わせに応じて対応させること IME入力必須(漢字、カタカナ入力)なコントロール全部

        If sender.GetType().Name = "ComboBox" Then

            strControlNm = CType(sender, ComboBox).Name

        Else

            strControlNm = CType(sender, TextBox).Name

            ' Option Compare Text makes these control-name comparisons case-insensitive.
            Select Case strControlNm
                Case txtAdress1.Name, _
                        txtAdress2.Name, _
                        txtBankName.Name, _
                        txtBankBlanch.Name, _
                        txtKouzaMeigi1.Name, _
                        txtKouzaMeigi2.Name, _
                        txtUserNmTopInfo.Name, _
                        txtFurikomiKigen.Name, _
                        txtTorokuNoInvoice.Name

                    ' The focused text box is cast once so its ImeMode can be changed.
                    objTxt = CType(sender, TextBox) '以前のテキストボックスを退避
                    objTxt.ImeMode = System.Windows.Forms.ImeMode.Hiragana

                Case txtKouzaNo.Name
                    objTxt = CType(sender, TextBox) '以前のテキストボックスを退避
                    objTxt.ImeMode = System.Windows.Forms.ImeMode.Disable

                Case txtTel.Name, txtFax.Name
                    objTxt = CType(sender, TextBox) '以前のテキストボックスを退避
                    objTxt.ImeMode = System.Windows.Forms.ImeMode.Off

                Case Else
                    objTxt = CType(sender, TextBox) '以前のテキストボックスを退避
                    objTxt.ImeMode = System.Windows.Forms.ImeMode.Off

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Handles Enter typed in the listed text boxes, option buttons and CkPrintKouza. Focus moves
    ''' forward along the tab order, skipping controls without TabStop, going into containers such
    ''' as Frame1, and wrapping after the last control. Handled is set so the key never reaches the
    ''' control itself.
    ''' </summary>
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdress1.KeyPress, txtAdress2.KeyPress, txtTel.KeyPress, txtFax.KeyPress, txtBankName.KeyPress, txtBankBlanch.KeyPress, txtKouzaNo.KeyPress, txtKouzaMeigi1.KeyPress, txtKouzaMeigi2.KeyPress, txtFurikomiKigen.KeyPress, txtUserNmTopInfo.KeyPress, Op_Yokintype0.KeyPress, Op_Yokintype1.KeyPress, CkPrintKouza.KeyPress
        'Enterキーをパスナビ

        If e.KeyChar = Chr(System.Windows.Forms.Keys.Return) Then
            'ReturnキーはEnterキー

            '一つ先のコントロールにフォーカスを移動する
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)

            'ビープ音を鳴らさない
            e.Handled = True

        End If

    End Sub
    ''' <summary>
    ''' Selecting the whole text when a field is entered means the next typing replaces the old
    ''' value rather than adding to it.
    ''' </summary>
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdress1.Enter, txtAdress2.Enter, txtTel.Enter, txtFax.Enter, txtBankName.Enter, txtBankBlanch.Enter, txtKouzaNo.Enter, txtKouzaMeigi1.Enter, txtKouzaMeigi2.Enter, txtFurikomiKigen.Enter, txtUserNmTopInfo.Enter
        'メモ タブおよびバックタブ、マウスアクティブ(ダブルクリック以外)時は文字列が全選択また、ダブルクリック時は文字選択（ただし、マウスダウンによるカーソル位置変更は有り）

        '最初に全選択する
        If sender.GetType().Name = "ComboBox" Then

            Dim cmb As System.Windows.Forms.ComboBox
            cmb = CType(sender, System.Windows.Forms.ComboBox)

            cmb.SelectAll()

        Else

            Dim objtxt As System.Windows.Forms.TextBox
            objtxt = CType(sender, System.Windows.Forms.TextBox)
            objtxt.SelectAll()

        End If

    End Sub
#End Region


#End Region

    ''' <summary>
    ''' Checks the field lengths in tab order and stops at the first failure, focusing that field so
    ''' FormClosing can cancel and leave the user on it. Only the fields from the address down to
    ''' the registration number are checked. The company name, postcode and prefecture/city fields
    ''' and all checkboxes are not checked.
    ''' </summary>
    Private Function P_DataCheck() As Boolean

        '-------------------------------------------------------------------------------
        '　全般チェック
        '-------------------------------------------------------------------------------
        P_DataCheck = False

        '#########################################################################################
        '文字数チェック
        '#########################################################################################
        If P_CheckLength(txtAdress1.Text, 100, 1) <> 0 Then
            txtAdress1.Focus()
            Exit Function
        End If

        If P_CheckLength(txtAdress2.Text, 100, 1) <> 0 Then
            txtAdress2.Focus()
            Exit Function
        End If
        If P_CheckLength(txtTel.Text, 20, 1) <> 0 Then
            txtTel.Focus()
            Exit Function
        End If
        If P_CheckLength(txtFax.Text, 20, 1) <> 0 Then
            txtFax.Focus()
            Exit Function
        End If

        If P_CheckLength(txtBankName.Text, 100, 1) <> 0 Then
            txtBankName.Focus()
            Exit Function
        End If
        If P_CheckLength(txtBankBlanch.Text, 100, 1) <> 0 Then
            txtBankBlanch.Focus()
            Exit Function
        End If
        If P_CheckLength(txtKouzaNo.Text, 20, 1) <> 0 Then
            txtKouzaNo.Focus()
            Exit Function
        End If
        If P_CheckLength(txtKouzaMeigi1.Text, 100, 1) <> 0 Then
            txtKouzaMeigi1.Focus()
            Exit Function
        End If
        If P_CheckLength(txtKouzaMeigi2.Text, 100, 1) <> 0 Then
            txtKouzaMeigi2.Focus()
            Exit Function
        End If
        If P_CheckLength(txtFurikomiKigen.Text, 100, 1) <> 0 Then
            txtFurikomiKigen.Focus()
            Exit Function
        End If

        ' P_CheckLengthOnly returns a Boolean instead of a code. The limits here are 255 for the
        ' catch phrase and 30 for the registration number.
        If P_CheckLengthOnly(txtUserNmTopInfo.Text, 255, 1) = False Then
            txtUserNmTopInfo.Focus()
            Exit Function
        End If

        If P_CheckLengthOnly(txtTorokuNoInvoice.Text, 30, 1) = False Then
            txtTorokuNoInvoice.Focus()
            Exit Function
        End If

        ' Reached only when every field passed its check; FormClosing then goes on to P_Update.
        P_DataCheck = True

    End Function
End Class
