Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine

Imports System

Imports System.Drawing.Printing

Imports CP8GETNTP
Imports CP8GETE2

Imports ActiveReports3                      'Ditto
Imports ActiveReports.Viewer3               'Ditto

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------'
    '   機能      : DBのデータの更新を行う                                                                 '
    '   返り(BOOL): True   = 正常終了                                                                      '
    '               False  = 異常終了                                                                      '
    '------------------------------------------------------------------------------------------------------'
    Private Function P_Update() As Boolean

        'MyClass用(ローカル)変数定義
        Dim i As Integer                                                'カウンタ
        ' Holds the order number being assigned in mode 3. It starts as the highest OrderNo in the
        ' header table, is raised to the common-master value when that is not smaller, and then
        ' gets 1 added before being written to txtOrderNo.
        Dim j As Long
        ' Holds the order number stored in the common master under keys 1, 2, 6. CLng converts it,
        ' so a value that is not numeric throws before any statement is built.
        Dim k As Long
        ' Rises by at most one per group: once for the header, once for the first failing detail
        ' statement and once for the first failing payment statement. Its largest possible value
        ' is therefore 3.
        Dim L1 As Integer                                               '更新失敗テーブル数
        ' The header statement is always attempted in modes 2 to 4, and it raises either L1 or L2.
        ' So when L1 stays 0, L2 is at least 1 and the commit path is taken.
        Dim L2 As Integer                                               '更新成功テーブル数
        ' Reused in two places. It counts the old stock lines before the return-date dialog, and
        ' it walks the 46 field indices when a movement row is joined with tabs.
        Dim L3 As Integer                                               'カウンタ
        ' Counts the new movement rows and serves as their index in AryZaikoDataNEW and
        ' ArySqlDtZaikoIdou, so both arrays stay aligned slot for slot.
        Dim L4 As Integer                                               '在庫移動件数(新)
        ' Counts the reversing rows built from the pre-edit lines and indexes AryZaikoDataOLD and
        ' ArySqlDtZaikoIdouOLD in step.
        Dim L5 As Integer                                               '在庫移動件数(旧)

        ' Begun on ComMjOLE.PubCnDat only after every statement string is built. The header,
        ' detail and payment commands run on it, and it is also handed to the stock-movement
        ' update calls.
        Dim ObjTran As System.Data.OleDb.OleDbTransaction               'トランザクションオブジェクト
        ' A new command is created for each statement and disposed right after ExecuteNonQuery
        ' succeeds.
        Dim ObjComd As System.Data.OleDb.OleDbCommand                   'コマンドオブジェクト

        ' Holds the single header statement: an INSERT in mode 3, or an UPDATE in modes 2 and 4.
        ' It is run first, before the detail and payment statements.
        Dim StrSql As String                                            '追加・更新SQL文
        ' Holds the detail statements. Slot 0 is the optional DELETE and slots 1 to n are one
        ' INSERT per line, run in index order inside the transaction.
        Dim ArySqlBase() As String                                      '追加SQL文バッファ(明細)
        ' Holds the payment statements in the same layout as ArySqlBase: a DELETE in slot 0 and
        ' one INSERT per payment from slot 1.
        Dim ArySqlBaseNYUKIN() As String                                '追加SQL文バッファ(入金明細)

        ' The next block number for kind 503 movement rows. It is taken from ComMjZaiko for the
        ' sale date and increases by one for each row that uses it.
        Dim IntBlcNo As Integer                                         '在庫移動用ブロック№
        ' The next block number for kind 3 movement rows. It is looked up with StrSaleDateSOU, so
        ' a return date from the dialog can give a different starting number than IntBlcNo.
        Dim IntBlcNoSOU As Integer                                      '在庫移動用ブロック№(送客用)

        ' Declared with one empty slot, so UBound is 0 until a movement row is added. The later
        ' UBound > 0 test uses this to tell whether any statement exists.
        Dim ArySqlDtZaikoIdou(0) As String                              '在庫移動用更新用SQL文(新)
        ' Also declared with one empty slot. Under flag 2 it is redimensioned back to a single
        ' slot before the old lines are scanned.
        Dim ArySqlDtZaikoIdouOLD(0) As String                           '在庫移動用更新用SQL文(旧)
        ' Each used slot holds one movement row as 46 tab-separated fields. The array goes to
        ' P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou after the database statements have run.
        Dim AryZaikoDataNEW() As String                                 '在庫移動データ(新)
        ' Tab-joined reversing rows for the pre-edit lines. They use the same field layout as
        ' AryZaikoDataNEW.
        Dim AryZaikoDataOLD() As String                                 '在庫移動データ(旧)
        ' One movement row as fields 0 to 45. It is reallocated without Preserve for each row, so
        ' values from the previous row never leak into the next one.
        Dim StrTblZaiko() As String                                     '在庫移動データ項目

        ' Both factory codes are fixed at "1". They fill fields 0 and 1 of every movement row and
        ' pass through Int() for the block-number lookups.
        Dim StrToKojyoCd As String = "1"
        Dim StrFromKojyoCd As String = "1"
        Dim StrProductOfKind As String
        Dim StrSaleDate As String                                       '売上日付
        Dim StrSaleDateSOU As String                                    '売上日付(送客用)
        ' Holds "3" under flag 3 and "503" otherwise. It sets field 5 and the prefix of field 35
        ' on new rows, and it chooses which block-number sequence and date those rows use.
        Dim StrIdouKbn As String                                        '在庫移動区分
        ' Reused scratch text. It first holds the packed YobiText2 value for kind 4, and later the
        ' coded vehicle payload for the model-category update.
        Dim StrQyery As String

        ' Tested as "1, 2 or 3" in the new-row filter, the stock-movement block and the
        ' post-commit log step. A value of 0 skips all three.
        Dim IntDtZaikoIdouUpDateLogCreateFlg As Integer                 '在庫移動テーブル更新ログ作成用フラグ

        ' Only modes 2 (UPDATE), 3 (INSERT) and 4 (DeleteFlg set) do any work. Any other mode
        ' returns False without writing.
        If ComMjVariable.PubIntJobMode = ModeNO_HENSYU Or ComMjVariable.PubIntJobMode = ModeNO_SHINKI Or ComMjVariable.PubIntJobMode = ModeNO_SAKUJO Then

            ' Flag 0 means no stock movement. Flags 1 to 3 are set only for product kinds 2 and 4.
            ' Flag 1 is set for ObjIntJobMode 5, flag 2 for an edit and flag 3 for a cleared sale
            ' date.
            IntDtZaikoIdouUpDateLogCreateFlg = 0                        'その他

            ' Kept as text because it fills field 3 of every movement row and is passed to the
            ' work-table calls. Int() converts it back for the block-number lookups.
            StrProductOfKind = ComMjVariable.PubIntProductOfKind.ToString()

            ' A valid entered sale date is reformatted. A blank or invalid one falls back to
            ' today.
            If MjComStringProc.P_IsDate(Trim(txtDateSaled.Text & "")) Then
                ' P_IsDate checks the trimmed text before P_DateFormat2 reformats it with code
                ' 201. Appending "" turns a Nothing Text into an empty string first.
                StrSaleDate = MjComStringProc.P_DateFormat2(Trim(txtDateSaled.Text & ""), 201)
            Else
                ' With the fallback to today, a sale with no date still gets a date for its
                ' block-number lookup and movement rows.
                StrSaleDate = MjComStringProc.P_GetDayOfNow(110)
            End If
            ' Kind 3 rows use this date. It differs from StrSaleDate only when the return-date
            ' dialog below supplies one.
            StrSaleDateSOU = StrSaleDate

            ' Stock movement is tracked only for product kinds 2 and 4. Other kinds keep flag 0
            ' and build no movement rows.
            Select Case ComMjVariable.PubIntProductOfKind
                ' Only kinds 2 and 4 can set a nonzero flag. Every other kind skips both inner
                ' branches.
                Case 2, 4
                    ' ObjIntJobMode values other than 5 and 6 leave the flag at 0, so kinds 2 and
                    ' 4 then build no movement rows either.
                    Select Case ObjIntJobMode
                        Case 5
                            IntDtZaikoIdouUpDateLogCreateFlg = 1        '在庫移動テーブル更新ログ作成用フラグ
                        Case 6
                            ' A sale date cleared on an order that had one sets flag 3, and its
                            ' movement rows are noted as a cancellation. Any other edit sets flag
                            ' 2.
                            If Trim(txtDateSaled.Text & "") = "" And Trim(txtDateSaledOLD.Text & "") <> "" Then

                                ' Under flag 3 no reversing rows are built. Instead, the detail
                                ' loop below writes the current lines as kind 3 rows.
                                IntDtZaikoIdouUpDateLogCreateFlg = 3        '在庫移動テーブル更新ログ作成用フラグ
                                ' Reset before counting, because L3 is also used later as the
                                ' field index when rows are joined.
                                L3 = 0
                                ' Counts the previous lines that would move stock, using the same
                                ' test as the old-data loop below: stock-managed, nonzero quantity
                                ' and nonzero item id.
                                For i = 1 To UBound(MjMyPrj.PubIntMfShohinIdKeyOLD)
                                    ' And does not short-circuit, so PubIntZaikoKanriKbnOLD and
                                    ' PubDblSuryoOLD are read at every index up to
                                    ' UBound(PubIntMfShohinIdKeyOLD). They therefore need at least
                                    ' that many elements.
                                    If MjMyPrj.PubIntZaikoKanriKbnOLD(i) = 1 And MjMyPrj.PubDblSuryoOLD(i) <> 0 And MjMyPrj.PubIntMfShohinIdKeyOLD(i) <> 0 Then
                                        L3 = L3 + 1
                                    End If
                                Next i

                                ' The return date is asked for only when at least one such line
                                ' exists.
                                If L3 > 0 Then
                                    ' ComFrmEntryDate takes its prompt and values from
                                    ' PubStrTblArg001. Element 1 starts as today and is read back
                                    ' as the chosen date. Elements 3 and 4 get today plus 30 days
                                    ' and today minus 365 days.
                                    ReDim ComMjVariable.PubStrTblArg001(6)
                                    ' Element 0 is the dialog prompt, asking the user to set the
                                    ' sales return date (the return receipt date).
                                    ComMjVariable.PubStrTblArg001(0) = "販売返品日付(返品入庫日)を設定して下さい"
                                    ' Today's date in format 0. It is both the dialog's starting
                                    ' value and the base for the two limits set just below.
                                    ComMjVariable.PubStrTblArg001(1) = MjComStringProc.P_GetDayOfNow(0)
                                    ' Element 2 is the field caption, "return receipt date".
                                    ComMjVariable.PubStrTblArg001(2) = "返品入庫日"
                                    ' Computed from element 1 before the dialog runs, so the
                                    ' bounds are fixed relative to today and not to the date the
                                    ' user picks.
                                    ComMjVariable.PubStrTblArg001(3) = MjComStringProc.P_GetDateAddDay(30, ComMjVariable.PubStrTblArg001(1))
                                    ComMjVariable.PubStrTblArg001(4) = MjComStringProc.P_GetDateAddDay(-365, ComMjVariable.PubStrTblArg001(1))
                                    ' ReDim leaves elements 5 and 6 as Nothing. They are set to
                                    ' empty strings here.
                                    ComMjVariable.PubStrTblArg001(5) = ""
                                    ComMjVariable.PubStrTblArg001(6) = ""

                                    ' ShowDialog blocks until the date form closes. The date
                                    ' chosen there comes back through PubStrTblArg001(1).
                                    My.Forms.ComFrmEntryDate.ShowDialog()
                                    ' A second modal form is shown right after the date dialog,
                                    ' and P_Update waits for it to close before continuing.
                                    My.Forms.ComFrmMsgDummy.ShowDialog()
                                    ' Brings this form back to the front after the two modal
                                    ' dialogs.
                                    Me.Activate()

                                    ' Replaced only when the dialog was shown. Otherwise
                                    ' StrSaleDateSOU stays equal to StrSaleDate.
                                    StrSaleDateSOU = MjComStringProc.P_DateFormat2(Trim(ComMjVariable.PubStrTblArg001(1) & ""), 201)
                                End If
                            Else
                                ' Flag 2 leads to reversing rows for the pre-edit lines and new
                                ' rows for the current lines, both as kind 503.
                                IntDtZaikoIdouUpDateLogCreateFlg = 2        '在庫移動テーブル更新ログ作成用フラグ
                            End If
                    End Select
            End Select

            'ここで一度ワークテーブルをクリア
            If ComMjOLE.P_JetTempMdb1TableDelete("TmpZaikoKoshin") = False Then
                ' The message box and the log are the only reaction. Execution goes on to the
                ' block-number lookups and the save.
                ComMjMsgBox.S_MsgBox("TEMP TABLE DELETE ERROR CAN NOT DO THIS PROCESS", "S", 1)
                S_SetInfoLabel("TEMP TABLE DELETE ERROR CAN NOT DO THIS PROCESS", System.Drawing.Color.Red, True)
                ' "ER" in PubStrCtrl001 is the shared error marker, set by every failure branch in
                ' this function.
                ComMjVariable.PubStrCtrl001 = "ER"
                ' Each log memo is built the same way: version text from P_GetVersion(0), the form
                ' name, the error text and a tag naming P_Update.
                ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " TEMP TABLE DELETE ERROR CAN NOT DO THIS PROCESS P_Update"
                ComMjMenuCtrl.S_PutLogCP8DB011Control()
            End If

            ' Block numbers are fetched once, just below, and then handed out one per row by
            ' incrementing. Old-data rows and kind 503 rows share IntBlcNo, so old rows take the
            ' first numbers. With a start of 40 and two old rows, the old rows get 40 and 41 and
            ' the first new row gets 42. Kind 3 rows number separately from IntBlcNoSOU, which is
            ' based on StrSaleDateSOU.
            ReDim StrTblZaiko(0)

            '在庫移動用ブロック№を求める(売上)
            IntBlcNo = ComMjZaiko.P_GetDtZaikoIdou_NextBlcNo(Int(StrToKojyoCd), Int(StrFromKojyoCd), StrSaleDate, Int(StrProductOfKind), 0, 503)
            '在庫移動用ブロック№を求める(送客)
            IntBlcNoSOU = ComMjZaiko.P_GetDtZaikoIdou_NextBlcNo(Int(StrToKojyoCd), Int(StrFromKojyoCd), StrSaleDateSOU, Int(StrProductOfKind), 0, 3)

            ' Reset to 0 so that only reversing rows built in this call are counted.
            L5 = 0
            ' Leaves a single empty slot 0, so UBound(AryZaikoDataOLD) stays 0 when flag 2 is not
            ' set or no old line qualifies.
            ReDim AryZaikoDataOLD(L5)

            '変更前の在庫移動データを作成する
            If IntDtZaikoIdouUpDateLogCreateFlg = 2 Then
                ' Flag 2 only. Each stock-managed line as loaded before the edit gets a reversing
                ' row. Index 0 of both arrays stays unused, so L5 equals the number of rows built.
                ReDim ArySqlDtZaikoIdouOLD(0)
                ' Walks the lines as loaded before the edit. The OLD arrays are read, not the
                ' current ones.
                For i = 1 To UBound(MjMyPrj.PubIntMfShohinIdKeyOLD)
                    ' An exception on one line is logged and the loop moves on to the next line.
                    Try
                        If MjMyPrj.PubIntZaikoKanriKbnOLD(i) = 1 And MjMyPrj.PubDblSuryoOLD(i) <> 0 And MjMyPrj.PubIntMfShohinIdKeyOLD(i) <> 0 Then
                            ' The count grows before the arrays do, so the new slot index equals
                            ' the running total of reversing rows.
                            L5 = L5 + 1
                            ' Preserve keeps the rows joined for earlier lines.
                            ReDim Preserve AryZaikoDataOLD(L5)
                            ' A fresh 46-element array for this row.
                            ReDim StrTblZaiko(45)
                            StrTblZaiko(0) = StrToKojyoCd
                            StrTblZaiko(1) = StrFromKojyoCd
                            ' Old-data rows carry the current sale date, not the date the order
                            ' had before the edit.
                            StrTblZaiko(2) = StrSaleDate
                            ' Field 3 is the product kind as text.
                            StrTblZaiko(3) = StrProductOfKind
                            ' Field 4 is the item id of the pre-edit line.
                            StrTblZaiko(4) = CStr(MjMyPrj.PubIntMfShohinIdKeyOLD(i))
                            ' Reversing rows exist only under flag 2, where StrIdouKbn is also
                            ' "503". Both sides of the edit therefore share the kind and the
                            ' IntBlcNo sequence.
                            StrTblZaiko(5) = "503"
                            StrTblZaiko(6) = IntBlcNo.ToString()
                            IntBlcNo = IntBlcNo + 1
                            ' The loaded quantity is negated, so 3 becomes -3 and the row backs
                            ' out what the previous version of the order booked.
                            StrTblZaiko(7) = (MjMyPrj.PubDblSuryoOLD(i) * -1).ToString()
                            ' Fields 8 to 16 are numeric fields written as "0".
                            StrTblZaiko(8) = "0"
                            StrTblZaiko(9) = "0"
                            StrTblZaiko(10) = "0"
                            StrTblZaiko(11) = "0"
                            StrTblZaiko(12) = "0"
                            StrTblZaiko(13) = "0"
                            StrTblZaiko(14) = "0"
                            StrTblZaiko(15) = "0"
                            StrTblZaiko(16) = "0"
                            ' Fields 17 to 22 are written empty.
                            StrTblZaiko(17) = ""
                            StrTblZaiko(18) = ""
                            StrTblZaiko(19) = ""
                            StrTblZaiko(20) = ""
                            StrTblZaiko(21) = ""
                            StrTblZaiko(22) = ""
                            StrTblZaiko(23) = "0"
                            StrTblZaiko(24) = "0"
                            StrTblZaiko(25) = "0"
                            ' Appending Space(1) before Trim is the pattern used throughout. It
                            ' turns a Nothing Text into a single space that Trim then removes, so
                            ' the result is never Nothing.
                            StrTblZaiko(26) = Trim(txtOrderNo.Text + Space(1))
                            ' Field 27 is the line position, counted from 1.
                            StrTblZaiko(27) = i.ToString()
                            ' Fields 28 to 32 are "0", and fields 33 and 34 are empty.
                            StrTblZaiko(28) = "0"
                            StrTblZaiko(29) = "0"
                            StrTblZaiko(30) = "0"
                            StrTblZaiko(31) = "0"
                            StrTblZaiko(32) = "0"
                            StrTblZaiko(33) = ""
                            StrTblZaiko(34) = ""
                            ' Field 35 joins the kind, the application title and the order number
                            ' with colons, for example "503:<title>:125".
                            StrTblZaiko(35) = StrTblZaiko(5) & ":" & My.Application.Info.Title.ToString() & ":" & StrTblZaiko(26)
                            ' Field 36 is a readable note: created by the sale edit entry (old
                            ' side), followed by the order number.
                            StrTblZaiko(36) = "販売管理:売上変更入力で作成(旧):No=" & StrTblZaiko(26)
                            ' Fields 37 and 39 both get the current time in format 1, and fields
                            ' 38 and 40 both get the current user id.
                            StrTblZaiko(37) = MjComStringProc.P_GetDayOfNow(1)
                            StrTblZaiko(38) = Trim(ComMjVariable.PubStrUserId + Space(1))
                            StrTblZaiko(39) = MjComStringProc.P_GetDayOfNow(1)
                            StrTblZaiko(40) = Trim(ComMjVariable.PubStrUserId + Space(1))
                            ' Field 41 is "0", and fields 42 to 44 are empty.
                            StrTblZaiko(41) = "0"
                            StrTblZaiko(42) = ""
                            StrTblZaiko(43) = ""
                            StrTblZaiko(44) = ""
                            ' Field 45 repeats the order number already in field 26.
                            StrTblZaiko(45) = Trim(txtOrderNo.Text + Space(1))

                            ' The slot is set to an empty string before the 46 fields are appended
                            ' to it.
                            AryZaikoDataOLD(L5) = ""
                            ' The 46 fields are joined with 45 tabs and no trailing tab. This
                            ' tab-separated layout is what the work-table call below receives.
                            For L3 = 0 To UBound(StrTblZaiko)
                                AryZaikoDataOLD(L5) = AryZaikoDataOLD(L5) & StrTblZaiko(L3)
                                If L3 <> UBound(StrTblZaiko) Then
                                    AryZaikoDataOLD(L5) = AryZaikoDataOLD(L5) & vbTab
                                End If
                            Next L3

                            ' Grown to the same index as AryZaikoDataOLD, so the tab-joined row
                            ' and its statement share one slot number.
                            ReDim Preserve ArySqlDtZaikoIdouOLD(L5)
                            ' P_MakeSqlFroDtZaikoIdou turns the field array into a statement with
                            ' first argument 1, the same call used for the new rows below.
                            ArySqlDtZaikoIdouOLD(L5) = ComMjZaiko.P_MakeSqlFroDtZaikoIdou(1, StrTblZaiko)
                        End If
                    Catch Ex As Exception
                        ComMjVariable.PubStrCtrl001 = "ER"
                        ' The log tag marks the failure as coming from the pre-edit rows of a sale
                        ' edit.
                        ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & Ex.Message.ToString & " P_Update Error1 売上変更時の変更前専用 "
                        ComMjMenuCtrl.S_PutLogCP8DB011Control()
                    End Try
                Next i
            End If

            '-------------------------------------------------------------------------------
            '   帳票シーケンス№最終読込処理
            '-------------------------------------------------------------------------------
            If ComMjVariable.PubIntJobMode = ModeNO_SHINKI Then
                '帳票シーケンス№にて登録№を採番
                If ComMjVariable.PubBlnDemo Then
                    ' If the demo limit check fails, the function returns False before anything is
                    ' written, including the order number.
                    If Not MjComFunc.P_RecordAddNewDemoLimitCheck(ObjStrTargetDataMain, "", True, False, i) Then
                        ' Nothing has been written to the sales tables yet. The work table has
                        ' already been cleared and the block numbers looked up, and the result
                        ' stays False.
                        Exit Function
                    End If
                    ' i is set back to 0 after the demo check.
                    i = 0
                End If

                ' The new number is the larger of the table's highest OrderNo and the
                ' common-master value, plus 1. A table maximum of 120 and a master value of 125
                ' give 126.
                j = ComMjOLE.P_GetMaxValue(ObjStrTargetDataMain, "OrderNo", "")

                '----- 登録済みの共通キーを取得し、jと比較する
                k = CLng(MjComTranslator.P_GetTransCommon(1, 2, 6))
                ' Using <= lets the master value win a tie. Equal values give the same result
                ' either way.
                If j <= k Then
                    j = k
                End If

                '----- 発行№に1を加算し、txtOrderNo項目に格納する
                j = j + 1
                ' Every later statement reads txtOrderNo.Text, so the header, details, payments
                ' and movement rows all carry this new number.
                txtOrderNo.Text = CStr(j)

                '----- 発行№を共通マスタへ戻す
                If Not MjComFunc.P_UpdateMfCommon(1, 2, 6, CStr(j)) Then
                    ' Reached when the write-back of the new number fails. It is only logged, and
                    ' the save continues with the number already in txtOrderNo. The write-back
                    ' runs before the transaction is opened, so a later rollback of ObjTran does
                    ' not undo it.
                    Call MjComStringProc.S_DebugPrintCommon("P_UpdateMfCommon Error 車販キー退避失敗")
                    ComMjVariable.PubStrCtrl001 = "ER"
                    ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " P_UpdateMfCommon Error 車販キー退避失敗 P_Update "
                    ComMjMenuCtrl.S_PutLogCP8DB011Control()
                End If
            End If

            '------------------------------------------------------------------------------------
            '   売上ヘッダーデータテーブル追加・更新・削除処理
            '------------------------------------------------------------------------------------
            StrSql = ""
            ' Slot 0 is reserved for the DELETE that mode 2 runs before re-inserting details. In
            ' modes 3 and 4 it stays empty and is skipped.
            ReDim ArySqlBase(0)

            ' Each mode builds exactly one header statement, so StrSql is never empty when it
            ' runs.
            Select Case ComMjVariable.PubIntJobMode
                Case ModeNO_SHINKI
                    '追加処理
                    StrSql = "INSERT INTO " & ObjStrTargetDataMain
                    StrSql = StrSql & " ("
                    ' The column list and the values list below are matched by position only. A
                    ' column added here needs a value at the same position.
                    StrSql = StrSql & "OrderNo, "                           '整理№(売上№)
                    StrSql = StrSql & "DateEstimate, "                      '見積日付
                    StrSql = StrSql & "DatePrintEstimate, "                 '見積書発行日
                    StrSql = StrSql & "DateOrder, "                         '受注日
                    StrSql = StrSql & "DateSeikyu, "                        '請求日付
                    StrSql = StrSql & "DateSaled, "                         '売上日付
                    StrSql = StrSql & "DatePrintNohinsho, "                 '納品書発行日
                    StrSql = StrSql & "DatePrintSeikyusho, "                '請求書発行日
                    StrSql = StrSql & "NyukinKbn, "                         '入金区分
                    StrSql = StrSql & "DateNyukinYotei, "                   '入金予定日
                    StrSql = StrSql & "DateNyukinKanryo, "                  '入金完了日
                    StrSql = StrSql & "ReportType, "                        '帳票タイプ
                    StrSql = StrSql & "TotalNyukinGaku, "                   '入金済み合計額(構成比計算用として)
                    StrSql = StrSql & "TotalGokeiGaku, "                    '合計金額
                    StrSql = StrSql & "TotalZeinukiGaku, "                  '税抜合計金額
                    StrSql = StrSql & "TotalKazeiTaishoGaku, "              '課税対象額
                    StrSql = StrSql & "TotalHikazeiTaishoGaku, "            '非課税対象額
                    StrSql = StrSql & "TotalKazeiTaishoGakuGenka, "         '課税対象額(原価)
                    StrSql = StrSql & "TotalHikazeiTaishoGakuGenka, "       '非課税対象額(原価)
                    StrSql = StrSql & "TaxRitsu, "                          '消費税率(納品書発行時点)
                    StrSql = StrSql & "TaxKbn, "                            '消費税区分(納品書発行時点)
                    StrSql = StrSql & "TaxHasuShori, "                      '端数処理区分(納品書発行時点)
                    StrSql = StrSql & "TotalTaxGaku, "                      '消費税金額
                    StrSql = StrSql & "TotalGijutsu, "                      '技術料
                    StrSql = StrSql & "TotalBuhin, "                        '部品料
                    StrSql = StrSql & "TotalSonota, "                       'その他料
                    StrSql = StrSql & "TotalZeiHoken, "                     '軽自動車税
                    StrSql = StrSql & "TotalNebiki, "                       '値引額
                    StrSql = StrSql & "TotalGenka, "                        '原価合計
                    StrSql = StrSql & "TotalGijutsuGenka, "                 '原価(技術)
                    StrSql = StrSql & "TotalBuhinGenka, "                   '原価(部品)
                    StrSql = StrSql & "TotalSonotaGenka, "                  '原価(その他)
                    StrSql = StrSql & "TotalZeiHokenGenka, "                '原価(軽自動車税)
                    StrSql = StrSql & "CarName, "                           '車名
                    StrSql = StrSql & "CarKindNm, "                         '車種
                    StrSql = StrSql & "GradeType, "                         'グレード
                    StrSql = StrSql & "Katashiki, "                         '型式
                    StrSql = StrSql & "RikuunKyoku, "                       '陸運局
                    StrSql = StrSql & "NumPlateNum1, "                      'ナンバープレート1
                    StrSql = StrSql & "NumPlateKigo, "                      'ナンバープレート記号
                    StrSql = StrSql & "NumPlateNum2, "                      'ナンバープレート2
                    StrSql = StrSql & "ShadaiBango, "                       '車台№(シャシーNo)
                    StrSql = StrSql & "SokoKyori, "                         '走行距離
                    StrSql = StrSql & "KatashikiNo, "                       '型式№
                    StrSql = StrSql & "RuibetsuNo, "                        '類別№
                    StrSql = StrSql & "ShonenGengo, "                       '初年度元号
                    StrSql = StrSql & "ShonenNen, "                         '初年度年
                    StrSql = StrSql & "ShonenTuki, "                        '初年度月
                    StrSql = StrSql & "DateShaken, "                        '車検日
                    StrSql = StrSql & "GendokiKatashiki, "                  '原動機型式
                    StrSql = StrSql & "DateToroku, "                        '登録年月日
                    StrSql = StrSql & "CustomerCd, "                        '得意先コード
                    StrSql = StrSql & "CutomerName, "                       '得意先名
                    StrSql = StrSql & "CustomerKana, "                      '得意先カナ
                    StrSql = StrSql & "CustomerGroupName, "                 '得意先グループ名
                    StrSql = StrSql & "CustomerStaffName, "                 '得意先担当者名
                    StrSql = StrSql & "CutomerCityCd, "                     '得意先市区町村コード
                    StrSql = StrSql & "CutomerPostNo, "                     '得意先郵便番号
                    StrSql = StrSql & "CutomerPrefName, "                   '得意先都道府県名
                    StrSql = StrSql & "CutomerCityName, "                   '得意先市区町村名
                    StrSql = StrSql & "CutomerChoikiName, "                 '得意先地域名
                    StrSql = StrSql & "CutomerBanchi, "                     '得意先番地
                    StrSql = StrSql & "CutomerBuillName, "                  '得意先建物名
                    StrSql = StrSql & "CutomerRoomNo, "                     '得意先部屋№
                    StrSql = StrSql & "CutomerTelNo, "                      '得意先電話№
                    StrSql = StrSql & "CutomerTel_InSideNo, "               '得意先電話内線№
                    StrSql = StrSql & "CutomerTel_CellNo, "                 '得意先携帯電話№
                    StrSql = StrSql & "CutomerTel_FaxNo, "                  '得意先FAX№
                    StrSql = StrSql & "CustomerCarId, "                     '車NO
                    StrSql = StrSql & "Notes, "                             '備考欄
                    StrSql = StrSql & "NotesSecret, "                       '備考欄(非表示)
                    StrSql = StrSql & "StaffName, "                         '担当者名
                    StrSql = StrSql & "StaffCd, "                           '担当者コード
                    StrSql = StrSql & "MemberCnt, "                         'メンバー数
                    StrSql = StrSql & "YushoMushoKbn, "                     '有姿/無姿区分
                    StrSql = StrSql & "DatePrintShijisho, "                 '試運転日付
                    StrSql = StrSql & "BillKubun, "                         '請求区分
                    StrSql = StrSql & "BlanchNo, "                          '枝番号
                    StrSql = StrSql & "BillingCd, "                         '請求先コード
                    StrSql = StrSql & "BillingName, "                       '請求先名
                    StrSql = StrSql & "BillingrKana, "                      '請求先カナ
                    StrSql = StrSql & "BillingGroupName, "                  '請求先名グループ名
                    StrSql = StrSql & "BillingStaffName, "                  '請求先担当者名
                    StrSql = StrSql & "BillingCityCd, "                     '請求先市区町村コード
                    StrSql = StrSql & "BillingPostNo, "                     '請求先郵便番号
                    StrSql = StrSql & "BillingPrefName, "                   '請求先都道府県名
                    StrSql = StrSql & "BillingCityName, "                   '請求先市区町村名
                    StrSql = StrSql & "BillingChoikiName, "                 '請求先地域名
                    StrSql = StrSql & "BillingBanchi, "                     '請求先番地
                    StrSql = StrSql & "BillingBuillName, "                  '請求先建物名
                    StrSql = StrSql & "BillingRoomNo, "                     '請求先部屋№
                    StrSql = StrSql & "BillingTelNo, "                      '請求先電話№
                    StrSql = StrSql & "BillingTel_InSideNo, "               '請求先電話内線№
                    StrSql = StrSql & "BillingTel_CellNo, "                 '請求先携帯電話№
                    StrSql = StrSql & "Tel_FaxNo, "                         '請求先FAX№
                    StrSql = StrSql & "BillShimeDay, "                      '締め日(支払締め日)
                    StrSql = StrSql & "BillKaishuMonth, "                   '回収月
                    StrSql = StrSql & "BillKaishuDay, "                     '回収日
                    StrSql = StrSql & "BillYear, "                          '年度
                    StrSql = StrSql & "BillMonth, "                         '年度月
                    StrSql = StrSql & "BillYyyyMm, "                        '年月
                    StrSql = StrSql & "MeisaiTankaShosu, "                  '単価小数点位置
                    StrSql = StrSql & "HanbaiKbn, "                         '販売区分
                    StrSql = StrSql & "YobiNum1, "                          '予備数１
                    StrSql = StrSql & "YobiNum2, "                          '予備数２
                    StrSql = StrSql & "YobiNum3, "                          '予備数３
                    StrSql = StrSql & "YobiText1, "                         '予備文字1
                    StrSql = StrSql & "YobiText2, "                         '予備文字2
                    StrSql = StrSql & "YobiText3, "                         '予備文字3
                    StrSql = StrSql & "KbnCustomer, "                       '区分(顧客区分)
                    StrSql = StrSql & "CreateDay, "                         '作成日付
                    StrSql = StrSql & "CreateUser, "                        '作成者ユーザーＩＤ
                    StrSql = StrSql & "UpdateDay, "                         '更新日付
                    StrSql = StrSql & "UpdateUser, "                        '更新者ユーザーＩＤ
                    StrSql = StrSql & "DeleteFlg, "                         '削除フラグ
                    StrSql = StrSql & "DateNoki, "                          '納期日
                    StrSql = StrSql & "DateYobi1, "                         '予備日付その１
                    StrSql = StrSql & "DateYobi2, "                         '予備日付その２
                    StrSql = StrSql & "DateYobi3, "                         '予備日付その３
                    StrSql = StrSql & "DateYobi4, "                         '予備日付その４
                    ' The list closes after the fifth spare date. The values list must also end
                    ' with five spare-date values.
                    StrSql = StrSql & "DateYobi5) "                         '予備日付その５
                    ' Text and date values are wrapped in single quotes. Numeric and code values
                    ' are placed without quotes.
                    StrSql = StrSql & "values ("
                    ' CInt throws when txtOrderNo is blank or outside Integer range, and CDbl
                    ' below throws on a blank or non-numeric label. No Try covers the SQL
                    ' building, so such an error leaves P_Update before the transaction opens.
                    StrSql = StrSql & CStr(CInt(Trim(txtOrderNo.Text + Space(1)))) & ", "
                    ' Each date box goes through P_DateFormat2 with code 0, after appending "" to
                    ' the Text.
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtDateEstimate.Text & "", 0) & "', "                        '見積日付
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtDatePrintEstimate.Text & "", 0) & "', "                   '見積書発行日
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtDateOrder.Text & "", 0) & "', "                           '受注日
                    ' DateSeikyu is filled from txtDatePrintSeikyushoOLD, the loaded invoice print
                    ' date, both here and in the UPDATE below.
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtDatePrintSeikyushoOLD.Text & "", 0) & "', "               '請求日付
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtDateSaled.Text & "", 0) & "', "                           '売上日付
                    ' Both print dates start empty on a new order.
                    StrSql = StrSql & "'',"                                                                                             '納品書発行日
                    StrSql = StrSql & "'', "                                                '請求書発行日(作成時は、スペース)
                    ' The combo code from P_GetCodeFrmComboBox9 is placed without quotes, so the
                    ' column receives it as a number.
                    StrSql = StrSql & "" & ComMjComboBox.P_GetCodeFrmComboBox9(Trim(CmbNyukinKbn.Text + Space(1))) & ", "          '入金区分
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtDateNyukinYotei.Text & "", 0) & "',"    '入金予定日
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtDateNyukinKanryo.Text & "", 0) & "', "    '入金完了日
                    ' The report type is taken from CmbReportType the same way and also placed
                    ' without quotes.
                    StrSql = StrSql & "" & ComMjComboBox.P_GetCodeFrmComboBox9(Trim(CmbReportType.Text + Space(1))) & ", "                                            '帳票タイプ
                    ' Each amount label is parsed with CDbl and written back with CStr, so the SQL
                    ' gets a plain number and not the label's display text.
                    StrSql = StrSql & CStr(CDbl(lblTotalNyukinGaku.Text)) & ", "                                                    '入金済み合計額(構成比計算用として)
                    StrSql = StrSql & CStr(CDbl(lblTotalGokeiGaku.Text)) & ", "                                                     '合計金額
                    ' The tax-excluded total is the total minus the tax: 110000 - 10000 gives
                    ' 100000.
                    StrSql = StrSql & CStr((CDbl(lblTotalGokeiGaku.Text) - CDbl(lblTotalTaxGaku.Text))) & ", "                      '税抜合計金額
                    StrSql = StrSql & CStr(CDbl(lblTotalKazeiTaishoGaku.Text)) & ", "                                               '課税対象額
                    StrSql = StrSql & CStr(CDbl(lblTotalHikazeiTaishoGaku.Text)) & ", "                                             '非課税対象額
                    StrSql = StrSql & CStr(CDbl(lblTotalKazeiTaishoGakuGenka.Text)) & ", "                                          '原価課税対象額
                    StrSql = StrSql & CStr(CDbl(lblTotalHikazeiTaishoGakuGenka.Text)) & ", "                                        '原価非課税対象額
                    ' The tax rate, tax kind and rounding setting come from PubMyPrj values, so
                    ' the stored header keeps the settings in force at save time.
                    StrSql = StrSql & CStr(PubMyPrjDblZeiritsu) & ", "                                                              '消費税率
                    StrSql = StrSql & CStr(PubMyPrjIntZeishori) & ", "                                                              '消費税区分
                    StrSql = StrSql & CStr(PubMyPrjIntHasuShori) & ", "                                                             '端数処理区分
                    StrSql = StrSql & CStr(CDbl(lblTotalTaxGaku.Text)) & ", "                                                       '消費税額
                    StrSql = StrSql & CStr(CDbl(lblTotalGijutsu.Text)) & ", "                                                       '技術料
                    StrSql = StrSql & CStr(CDbl(lblTotalBuhin.Text)) & ", "                                                         '部品料
                    StrSql = StrSql & CStr(CDbl(lblTotalSonota.Text)) & ", "                                                        'その他
                    StrSql = StrSql & CStr(CDbl(lblTotalZeiHoken.Text)) & ", "                                                      '軽自動車税
                    StrSql = StrSql & CStr(CDbl(lblTotalNebiki.Text)) & ", "                                                        '値引き額
                    ' The cost total is the sum of the four cost labels, computed here rather than
                    ' read from a label.
                    StrSql = StrSql & CStr(CDbl(lblTotalGijutsuGenka.Text) + CDbl(lblTotalBuhinGenka.Text) + CDbl(lblTotalSonotaGenka.Text) + CDbl(lblTotalZeiHokenGenka.Text)) & ", "                                   '原価合計
                    ' The four individual costs are stored as well as their sum, so TotalGenka
                    ' always equals their total at save time.
                    StrSql = StrSql & CStr(CDbl(lblTotalGijutsuGenka.Text)) & ", "                                                  '原価(技術)
                    StrSql = StrSql & CStr(CDbl(lblTotalBuhinGenka.Text)) & ", "                                                    '原価(部品)
                    StrSql = StrSql & CStr(CDbl(lblTotalSonotaGenka.Text)) & ", "                                                   '原価(その他)
                    StrSql = StrSql & CStr(CDbl(lblTotalZeiHokenGenka.Text)) & ", "                                                 '原価(軽自動車税)
                    ' Each text value goes through P_GetForDbSetString before being placed between
                    ' single quotes.
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr車名 + Space(1))) & "', "                                                        '車名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr車種 + Space(1))) & "', "                                                        '車種
                    ' Grade is stored empty on insert. The UPDATE does not set it, so it stays as
                    ' inserted.
                    StrSql = StrSql & "'', "                                                                                        'グレード
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr型式 + Space(1))) & "', "                                                       '型式
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr陸運局 + Space(1))) & "', "                                                     '陸運局
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr番号1 + Space(1))) & "', "                                                     'ナンバープレート1
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr記号 + Space(1))) & "', "                                                      'ナンバープレート記号
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr番号2 + Space(1))) & "', "                                                     'ナンバープレート2
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr車台番号 + Space(1))) & "', "                                                    '車台№(シャシーNo)
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrSokoKyori + Space(1))) & "', "                                                '走行距離
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrKatashikiNo + Space(1))) & "', "                                             '型式№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrRuibetsuNo + Space(1))) & "', "                                              '類別№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrShonenGengo + Space(1))) & "', "                                             '初年度元号
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrShonenNen + Space(1))) & "', "                                                '初年度年
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrShonenTuki + Space(1))) & "', "                                               '初年度月
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrDateShaken + Space(1))) & "', "                                               '車検日
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrGendokiKatashiki + Space(1))) & "', "                                         '原動機型式
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrDateToroku + Space(1))) & "', "                                               '登録年月日
                    ' The customer code is converted with CInt without a trim, so a blank or
                    ' non-numeric code also throws before the transaction opens.
                    StrSql = StrSql & "" & CStr(CInt(txtCustomerCd.Text)) & ", "                                                 '得意先コード
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCutomerName.Text + Space(1))) & "', "                                                 '得意先名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerKana.Text + Space(1))) & "', "                                               '得意先カナ
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerGroupName.Text + Space(1))) & "', "                                          '得意先グループ名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerStaffName.Text + Space(1))) & "', "                                          '得意先担当者名
                    ' The city code is converted the same way and fails the same way on blank
                    ' input.
                    StrSql = StrSql & CStr(CInt(txtCityCd.Text)) & ", "                                     '得意先市区町村コード
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtPostNo.Text + Space(1))) & "',"                                           '得意先郵便番号
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtPrefName.Text + Space(1))) & "',"                                           '得意先都道府県名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCityName.Text + Space(1))) & "',"                                           '得意先市区町村名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtChoikiName.Text + Space(1))) & "',"                                          '得意先地域名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBanchi.Text + Space(1))) & "',"                                             '得意先番地
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBuillName.Text + Space(1))) & "',"                                           '得意先建物名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtRoomNo.Text + Space(1))) & "',"                                             '得意先部屋№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtTelNo.Text + Space(1))) & "',"                                              '得意先電話№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_InSideNo.Text + Space(1))) & "',"                                       '得意先電話内線№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_CellNo.Text + Space(1))) & "',"                                         '得意先携帯電話№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerTel_FaxNo.Text + Space(1))) & "',"                                  '得意先FAX№

                    ' A car id that is not numeric is stored as 0.
                    If IsNumeric(Trim(PubStrCustomerCarId & "")) Then
                        ' IsNumeric accepts decimals, and CInt rounds them: 12.6 becomes 13.
                        StrSql = StrSql & CStr(CInt(Trim(PubStrCustomerCarId & ""))) & ", "                                  '車NO
                    Else
                        StrSql = StrSql & "0, "                  '車NO
                    End If

                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtNotes.Text + Space(1))) & "',"                                             '備考欄
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtNotesSecret.Text + Space(1))) & "',"                                       '備考欄(非表示)
                    ' The staff name is read from the combo text by P_GetTextFrmComboBox.
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(ComMjComboBox.P_GetTextFrmComboBox(Trim(CmbStaff.Text + Space(1)))) & "',"         '担当者名
                    ' The first staff entry (index 0) saves staff code 0.
                    If CmbStaff.SelectedIndex = 0 Then
                        StrSql = StrSql & "0,"                                                                  '担当者コード
                    Else
                        ' Other entries save the code taken from the combo text.
                        StrSql = StrSql & ComMjComboBox.P_GetCodeFrmComboBox9(CmbStaff.Text + Space(1)) & ", "    '担当者コード
                    End If
                    ' Lines are held from index 1, so UBound equals the line count: five lines
                    ' give 5.
                    StrSql = StrSql & CStr(UBound(PubIntMfShohinIdKey)) & ", "      'メンバー数
                    ' YushoMushoKbn is always inserted as '1'. The UPDATE leaves it alone.
                    StrSql = StrSql & "'1', "                      '有姿/無姿区分
                    ' The test-run date starts empty.
                    StrSql = StrSql & "'', "                                                                                        '試運転日付
                    ' BillKubun goes in as quoted text. Input that is not numeric becomes '0'.
                    If IsNumeric(Trim(txtBillKubun.Text + Space(1))) Then
                        ' On insert the trimmed text is placed directly in quotes. The UPDATE
                        ' passes it through P_GetForDbSetString instead.
                        StrSql = StrSql & "'" & Trim(txtBillKubun.Text + Space(1)) & "' ,"                                     '請求区分
                    Else
                        StrSql = StrSql & "'0' ,"           '請求区分
                    End If
                    ' The branch number is always 1 on insert and is not changed by the UPDATE.
                    StrSql = StrSql & "1 ,"                                                                                         '枝番号
                    If IsNumeric(Trim(lblBillingCd.Text + Space(1))) = False Then
                        StrSql = StrSql & "0, "                                                                                     '請求先ｺｰﾄﾞ
                    Else
                        ' When the trimmed text is numeric, the label text itself is placed,
                        ' without trimming.
                        StrSql = StrSql & lblBillingCd.Text & ", "                                                                  '請求先ｺｰﾄﾞ
                    End If
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingName.Text + Space(1))) & "',"                                 '請求先名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingrKana.Text + Space(1))) & "',"                                '請求先カナ
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingGroupName.Text + Space(1))) & "',"                            '請求先グループ名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingStaffName.Text + Space(1))) & "',"                            '請求先担当者名
                    If IsNumeric(Trim(txtBillingCityCd.Text & "")) Then
                        ' The numeric text is placed as typed. The UPDATE applies Int(), so "12.7"
                        ' is inserted as 12.7 but later updated to 12.
                        StrSql = StrSql & Trim(txtBillingCityCd.Text & "") & " ,"                                           '請求先市区町村コード
                    Else
                        StrSql = StrSql & "0 ,"                                           '請求先市区町村コード
                    End If

                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingPostNo.Text + Space(1))) & "',"                                     '請求先郵便番号
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingPrefName.Text + Space(1))) & "',"                                   '請求先都道府県名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingCityName.Text + Space(1))) & "',"                                   '請求先市区町村名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingChoikiName.Text + Space(1))) & "',"                                '請求先地域名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingBanchi.Text + Space(1))) & "',"                                   '請求先番地
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingBuillName.Text + Space(1))) & "',"                                '請求先建物名
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingRoomNo.Text + Space(1))) & "',"                                  '請求先部屋№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingTelNo.Text + Space(1))) & "',"                                   '請求先電話№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingTel_InSideNo.Text + Space(1))) & "',"                            '請求先電話内線№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingTel_CellNo.Text + Space(1))) & "',"                              '請求先携帯電話№
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_FaxNo.Text + Space(1))) & "',"                                       '請求先FAX№
                    ' A close day that is not numeric is saved as 0.
                    If IsNumeric(Trim(txtBillShimeDay.Text & "")) Then
                        StrSql = StrSql & Trim(txtBillShimeDay.Text & "") & ", "                                             '締め日(支払締め日)
                    Else
                        StrSql = StrSql & "0, "                                             '締め日(支払締め日)
                    End If

                    ' The collection month and day, fiscal year, fiscal month and year-month are
                    ' set to zero or empty only on insert. The UPDATE never touches them.
                    StrSql = StrSql & "0, "                                             '回収月
                    StrSql = StrSql & "0, "                                             '回収日
                    StrSql = StrSql & "0, "                                             '年度
                    StrSql = StrSql & "0, "                                             '年度月
                    StrSql = StrSql & "'', "                                            '年月
                    ' SelectedIndex is stored as is, counting from 0.
                    StrSql = StrSql & CStr(CmbMeisaiTankaShosu.SelectedIndex) & ", "                              '単価小数点位置
                    ' The sales kind is stored as the combo's SelectedIndex, counting from 0.
                    StrSql = StrSql & CStr(CmbHanbaiKbn.SelectedIndex) & ", "                              '販売区分
                    ' YobiNum1 takes the text box value when numeric, and 0 otherwise.
                    If IsNumeric(Trim(txtBillKubun2YobiNum1.Text & "")) Then
                        StrSql = StrSql & Trim(txtBillKubun2YobiNum1.Text & "") & " ,"                                            '予備数１
                    Else
                        StrSql = StrSql & "0 ,"                                            '予備数１
                    End If
                    ' On insert, YobiNum2 gets the CmbKbnCustomer code in quotes. On update,
                    ' YobiNum2 comes from txtBillingKbnCustomerYobiNum2 and that combo code goes
                    ' to KbnCustomer.
                    StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnCustomer.Text + Space(1)) & "',"    '予備数２(顧客区分)
                    ' YobiNum3 is the SelectedIndex of CmbUriageKbnNum3.
                    StrSql = StrSql & CStr(CmbUriageKbnNum3.SelectedIndex) & ", "         '予備数３(売上区分)
                    ' YobiText1 holds the detail header text box.
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtMeisaiHeaderString.Text + Space(1))) & "',"  '予備文字１
                    ' For product kind 4, four vehicle values are packed into YobiText2,
                    ' tab-separated in this fixed order. Other kinds store ''.
                    If ComMjVariable.PubIntProductOfKind = 4 Then
                        ' The four values are joined with three tabs, so a blank value still keeps
                        ' its position.
                        StrQyery = Trim(PubStrJikaJigyoKbn & "") & vbTab _
                        & Trim(PubStrJidoshaShubetsu & "") & vbTab _
                        & Trim(PubStrYouto & "") & vbTab _
                        & Trim(PubStrShataiKeijoCD & "")
                        StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(StrQyery) & "', "  '予備文字２
                    Else
                        StrSql = StrSql & "'', "                  '予備文字２
                    End If
                    ' YobiText3 is always inserted empty.
                    StrSql = StrSql & "'', "                                     '予備文字３
                    ' On insert, KbnCustomer is the text box value with each single quote doubled
                    ' by Replace. The UPDATE writes the CmbKbnCustomer code instead.
                    StrSql = StrSql & "'" & Replace(Trim(txtKbnCustomer.Text + Space(1)), "'", "''") & "', "                                      '区分(顧客区分)
                    ' The creation and update timestamps are both taken from P_GetDayOfNow(1), so
                    ' a new row starts with them equal, to the second or finer.
                    StrSql = StrSql & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"     '作成日付
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId + Space(1))) & "',"   '作成者ユーザーＩＤ
                    StrSql = StrSql & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"  '更新日付
                    StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId + Space(1))) & "',"      '更新者ユーザーＩＤ
                    ' DeleteFlg is text: '0' here and '1' in mode 4.
                    StrSql = StrSql & "'0',"                                    '削除フラグ
                    ' The delivery date is formatted like the other dates.
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtDateNoki.Text & "", 0) & "', "                                       '納期日
                    ' All five spare dates start empty.
                    StrSql = StrSql & "'', "                                                            '予備日付その１
                    StrSql = StrSql & "'', "                                                            '予備日付その２
                    StrSql = StrSql & "'', "                                                            '予備日付その３
                    StrSql = StrSql & "'', "                                                            '予備日付その４
                    StrSql = StrSql & "''"                                                              '予備日付その５
                    ' Closes the values list started above.
                    StrSql = StrSql & ")"
                Case ModeNO_HENSYU
                    '更新処理
                    StrSql = "UPDATE " & ObjStrTargetDataMain & " "
                    StrSql = StrSql & "SET "
                    ' OrderNo is rewritten with the same value the WHERE clause matches on.
                    StrSql = StrSql & "OrderNo=" & CStr(CInt(Trim(txtOrderNo.Text + Space(1)))) & ", "   '整理№(売上№)
                    StrSql = StrSql & "DateEstimate='" & MjComStringProc.P_DateFormat2(txtDateEstimate.Text & "", 0) & "', "              '見積日付
                    StrSql = StrSql & "DatePrintEstimate='" & MjComStringProc.P_DateFormat2(txtDatePrintEstimate.Text & "", 0) & "', "        '見積書発行日
                    StrSql = StrSql & "DateOrder='" & MjComStringProc.P_DateFormat2(txtDateOrder.Text & "", 0) & "', "                    '受注日
                    StrSql = StrSql & "DateSeikyu='" & MjComStringProc.P_DateFormat2(txtDatePrintSeikyushoOLD.Text & "", 0) & "', "        '請求日付
                    StrSql = StrSql & "DateSaled='" & MjComStringProc.P_DateFormat2(txtDateSaled.Text & "", 0) & "', "                 '売上日付

                    '請求書発行日は手入力が可能
                    If Trim(txtDatePrintSeikyusho.Text + Space(1)) <> Trim(txtDatePrintSeikyushoOLD.Text + Space(1)) Then
                        ' The column is written only when the field differs from its loaded value,
                        ' and an entry that is not a date clears it. If the field is unchanged,
                        ' the stored value is left alone.
                        If MjComStringProc.P_IsDate(Trim(txtDatePrintSeikyusho.Text + Space(1))) Then
                            ' A valid date is reformatted with code 0 before being written.
                            StrSql = StrSql & "DatePrintSeikyusho='" & MjComStringProc.P_DateFormat2(txtDatePrintSeikyusho.Text & "", 0) & "', "        '請求書発行日
                        Else
                            StrSql = StrSql & "DatePrintSeikyusho='', "                       '請求書発行日
                        End If
                    End If

                    ' The payment kind is written unquoted, the same as on insert.
                    StrSql = StrSql & "NyukinKbn=" & ComMjComboBox.P_GetCodeFrmComboBox9(Trim(CmbNyukinKbn.Text + Space(1))) & ","      '入金区分
                    StrSql = StrSql & "DateNyukinYotei='" & MjComStringProc.P_DateFormat2(txtDateNyukinYotei.Text & "", 0) & "',"    '入金予定日
                    StrSql = StrSql & "DateNyukinKanryo='" & MjComStringProc.P_DateFormat2(txtDateNyukinKanryo.Text & "", 0) & "', "    '入金完了日
                    StrSql = StrSql & "ReportType=" & ComMjComboBox.P_GetCodeFrmComboBox9(Trim(CmbReportType.Text + Space(1))) & ", "            '帳票タイプ
                    ' The paid total is re-read from the label on each save.
                    StrSql = StrSql & "TotalNyukinGaku=" & CStr(CDbl(lblTotalNyukinGaku.Text)) & ", "  '入金済み合計額(構成比計算用として)
                    StrSql = StrSql & "TotalGokeiGaku=" & CStr(CDbl(lblTotalGokeiGaku.Text)) & ", "                                       '合計金額
                    ' The tax-excluded total is computed the same way as on insert.
                    StrSql = StrSql & "TotalZeinukiGaku=" & CStr((CDbl(lblTotalGokeiGaku.Text) - CDbl(lblTotalTaxGaku.Text))) & ", "       '税抜合計金額
                    StrSql = StrSql & "TotalKazeiTaishoGaku=" & CStr(CDbl(lblTotalKazeiTaishoGaku.Text)) & ", "                             '課税対象額
                    StrSql = StrSql & "TotalHikazeiTaishoGaku=" & CStr(CDbl(lblTotalHikazeiTaishoGaku.Text)) & ", "                        '非課税対象額
                    StrSql = StrSql & "TotalKazeiTaishoGakuGenka=" & CStr(CDbl(lblTotalKazeiTaishoGakuGenka.Text)) & ", "          '原価課税対象額
                    StrSql = StrSql & "TotalHikazeiTaishoGakuGenka=" & CStr(CDbl(lblTotalHikazeiTaishoGakuGenka.Text)) & ", "          '原価非課税対象額
                    ' The tax settings are overwritten with the current values on each edit.
                    StrSql = StrSql & "TaxRitsu=" & CStr(PubMyPrjDblZeiritsu) & ", "                                                        '消費税率
                    StrSql = StrSql & "TaxKbn=" & CStr(PubMyPrjIntZeishori) & ", "                                                          '消費税区分
                    StrSql = StrSql & "TaxHasuShori=" & CStr(PubMyPrjIntHasuShori) & ", "                                                   '端数処理区分
                    StrSql = StrSql & "TotalTaxGaku=" & CStr(CDbl(lblTotalTaxGaku.Text)) & ", "                                        '消費税額
                    StrSql = StrSql & "TotalGijutsu=" & CStr(CDbl(lblTotalGijutsu.Text)) & ", "                                        '技術料
                    StrSql = StrSql & "TotalBuhin=" & CStr(CDbl(lblTotalBuhin.Text)) & ", "                                          '部品料
                    StrSql = StrSql & "TotalSonota=" & CStr(CDbl(lblTotalSonota.Text)) & ", "                                           'その他
                    StrSql = StrSql & "TotalZeiHoken=" & CStr(CDbl(lblTotalZeiHoken.Text)) & ", "                                      '軽自動車税
                    StrSql = StrSql & "TotalNebiki=" & CStr(CDbl(lblTotalNebiki.Text)) & ", "                                           '値引額
                    ' The cost total is recomputed from the four labels: 1000 + 2000 + 0 + 500
                    ' gives 3500.
                    StrSql = StrSql & "TotalGenka=" & CStr(CDbl(lblTotalGijutsuGenka.Text) + CDbl(lblTotalBuhinGenka.Text) + CDbl(lblTotalSonotaGenka.Text) + CDbl(lblTotalZeiHokenGenka.Text)) & ", "                       '原価合計
                    StrSql = StrSql & "TotalGijutsuGenka=" & CStr(CDbl(lblTotalGijutsuGenka.Text)) & ", "                              '原価(技術)
                    StrSql = StrSql & "TotalBuhinGenka=" & CStr(CDbl(lblTotalBuhinGenka.Text)) & ", "                                '原価(部品)
                    StrSql = StrSql & "TotalSonotaGenka=" & CStr(CDbl(lblTotalSonotaGenka.Text)) & ", "                               '原価(その他)
                    StrSql = StrSql & "TotalZeiHokenGenka=" & CStr(CDbl(lblTotalZeiHokenGenka.Text)) & ", "                             '原価(軽自動車税)
                    ' The vehicle values come from the MjMyPrj fields and not from text boxes, as
                    ' in the insert.
                    StrSql = StrSql & "CarName='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr車名 + Space(1))) & "', "                                       '車名
                    StrSql = StrSql & "CarKindNm='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr車種 + Space(1))) & "', "                                       '車種
                    ' GradeType is missing from this list, so an edit keeps whatever the insert
                    ' stored.
                    StrSql = StrSql & "Katashiki='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr型式 + Space(1))) & "', "                                      '型式
                    StrSql = StrSql & "RikuunKyoku='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr陸運局 + Space(1))) & "', "                                    '陸運局
                    StrSql = StrSql & "NumPlateNum1='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr番号1 + Space(1))) & "', "                                    'ナンバー(1)
                    StrSql = StrSql & "NumPlateKigo='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr記号 + Space(1))) & "', "                                     'ナンバー(2)
                    StrSql = StrSql & "NumPlateNum2='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr番号2 + Space(1))) & "', "                                    'ナンバー(3)
                    StrSql = StrSql & "ShadaiBango='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStr車台番号 + Space(1))) & "', "                                   '車台№(シャシーNo)
                    StrSql = StrSql & "SokoKyori='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrSokoKyori + Space(1))) & "', "                               '走行距離
                    StrSql = StrSql & "KatashikiNo='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrKatashikiNo + Space(1))) & "', "                            '型式№
                    StrSql = StrSql & "RuibetsuNo='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrRuibetsuNo + Space(1))) & "', "                             '類別№
                    StrSql = StrSql & "ShonenGengo='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrShonenGengo + Space(1))) & "', "                            '初年度元号
                    StrSql = StrSql & "ShonenNen='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrShonenNen + Space(1))) & "', "                               '初年度年
                    StrSql = StrSql & "ShonenTuki='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrShonenTuki + Space(1))) & "', "                              '初年度月
                    StrSql = StrSql & "DateShaken='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrDateShaken + Space(1))) & "', "                              '車検日
                    StrSql = StrSql & "GendokiKatashiki='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrGendokiKatashiki + Space(1))) & "', "                 '原動機型式
                    StrSql = StrSql & "DateToroku='" & MjComStringProc.P_GetForDbSetString(Trim(MjMyPrj.PubStrDateToroku + Space(1))) & "', "                              '登録年月日
                    ' CInt without a trim throws on a blank customer code here too.
                    StrSql = StrSql & "CustomerCd=" & CStr(CInt(txtCustomerCd.Text)) & ", "                                                     '得意先コード
                    StrSql = StrSql & "CutomerName='" & MjComStringProc.P_GetForDbSetString(Trim(txtCutomerName.Text + Space(1))) & "', "                                      '得意先名
                    StrSql = StrSql & "CustomerKana='" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerKana.Text + Space(1))) & "', "                                    '得意先カナ
                    StrSql = StrSql & "CustomerGroupName='" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerGroupName.Text + Space(1))) & "', "                       '得意先グループ名
                    StrSql = StrSql & "CustomerStaffName='" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerStaffName.Text + Space(1))) & "', "                       '得意先担当者名
                    ' The customer city code is converted with CInt the same way.
                    StrSql = StrSql & "CutomerCityCd=" & CStr(CInt(txtCityCd.Text)) & ", "                                     '得意先市区町村コード
                    StrSql = StrSql & "CutomerPostNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtPostNo.Text + Space(1))) & "',"                                '得意先郵便番号
                    StrSql = StrSql & "CutomerPrefName='" & MjComStringProc.P_GetForDbSetString(Trim(txtPrefName.Text + Space(1))) & "',"                            '得意先都道府県名
                    StrSql = StrSql & "CutomerCityName='" & MjComStringProc.P_GetForDbSetString(Trim(txtCityName.Text + Space(1))) & "',"                            '得意先市区町村名
                    StrSql = StrSql & "CutomerChoikiName='" & MjComStringProc.P_GetForDbSetString(Trim(txtChoikiName.Text + Space(1))) & "',"                          '得意先地域名
                    StrSql = StrSql & "CutomerBanchi='" & MjComStringProc.P_GetForDbSetString(Trim(txtBanchi.Text + Space(1))) & "',"                                '得意先番地
                    StrSql = StrSql & "CutomerBuillName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBuillName.Text + Space(1))) & "',"                            '得意先建物名
                    StrSql = StrSql & "CutomerRoomNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtRoomNo.Text + Space(1))) & "',"                                  '得意先部屋№
                    StrSql = StrSql & "CutomerTelNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtTelNo.Text + Space(1))) & "',"                                   '得意先電話№
                    StrSql = StrSql & "CutomerTel_InSideNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_InSideNo.Text + Space(1))) & "',"                   '得意先電話内線№
                    StrSql = StrSql & "CutomerTel_CellNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_CellNo.Text + Space(1))) & "',"                        '得意先携帯電話№
                    StrSql = StrSql & "CutomerTel_FaxNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerTel_FaxNo.Text + Space(1))) & "',"                     '得意先FAX№

                    If IsNumeric(Trim(PubStrCustomerCarId & "")) Then
                        ' A decimal car id is rounded by CInt, as on insert.
                        StrSql = StrSql & "CustomerCarId=" & CStr(CInt(Trim(PubStrCustomerCarId & ""))) & ", "                                       '車NO
                    Else
                        StrSql = StrSql & "CustomerCarId=0, "                                       '車NO
                    End If

                    StrSql = StrSql & "Notes='" & MjComStringProc.P_GetForDbSetString(Trim(txtNotes.Text + Space(1))) & "',"                                        '備考欄
                    StrSql = StrSql & "NotesSecret='" & MjComStringProc.P_GetForDbSetString(Trim(txtNotesSecret.Text + Space(1))) & "',"                                     '備考欄(非表示)
                    ' The staff name is taken the same way as on insert.
                    StrSql = StrSql & "StaffName='" & MjComStringProc.P_GetForDbSetString(ComMjComboBox.P_GetTextFrmComboBox(Trim(CmbStaff.Text + Space(1)))) & "',"        '担当者名
                    If CmbStaff.SelectedIndex = 0 Then
                        StrSql = StrSql & "StaffCd=0, "                                            '担当者コード
                    Else
                        ' This branch differs from the insert only in the separator spacing, which
                        ' the SQL ignores.
                        StrSql = StrSql & "StaffCd=" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbStaff.Text + Space(1)) & ","                                '担当者コード
                    End If
                    ' MemberCnt is rewritten from the current line count on each edit.
                    StrSql = StrSql & "MemberCnt=" & CStr(UBound(PubIntMfShohinIdKey)) & ", "                                         'メンバー数
                    If IsNumeric(Trim(txtBillKubun.Text + Space(1))) Then
                        ' In the UPDATE the billing kind goes through P_GetForDbSetString.
                        StrSql = StrSql & "BillKubun='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillKubun.Text + Space(1))) & "', "                                     '請求区分
                    Else
                        StrSql = StrSql & "BillKubun='0', "                                                                                        '請求区分
                    End If
                    If IsNumeric(Trim(lblBillingCd.Text + Space(1))) = False Then
                        StrSql = StrSql & "BillingCd=0, "                                                                                      '請求先コード
                    Else
                        ' When numeric, the label text is again placed as shown, without trimming.
                        StrSql = StrSql & "BillingCd=" & lblBillingCd.Text & ", "                                                           '請求先コード
                    End If
                    StrSql = StrSql & "BillingName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingName.Text + Space(1))) & "', "                                '請求先名
                    StrSql = StrSql & "BillingrKana='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingrKana.Text + Space(1))) & "', "                               '請求先カナ
                    StrSql = StrSql & "BillingGroupName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingGroupName.Text + Space(1))) & "', "                          '請求先グループ名
                    StrSql = StrSql & "BillingStaffName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingStaffName.Text + Space(1))) & "', "                          '請求先担当者名
                    If IsNumeric(Trim(txtBillingCityCd.Text & "")) Then
                        ' Int() truncates toward negative infinity: "12.7" gives 12 and "-1.5"
                        ' gives -2.
                        StrSql = StrSql & "BillingCityCd=" & Int(Trim(txtBillingCityCd.Text & "")) & ", "                                           '請求先市区町村コード
                    Else
                        StrSql = StrSql & "BillingCityCd=0, "                                           '請求先市区町村コード
                    End If

                    StrSql = StrSql & "BillingPostNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingPostNo.Text + Space(1))) & "', "                               '請求先郵便番号
                    StrSql = StrSql & "BillingPrefName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingPrefName.Text + Space(1))) & "', "                              '請求先都道府県名
                    StrSql = StrSql & "BillingCityName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingCityName.Text + Space(1))) & "', "                              '請求先市区町村名
                    StrSql = StrSql & "BillingChoikiName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingChoikiName.Text + Space(1))) & "', "                         '請求先地域名
                    StrSql = StrSql & "BillingBanchi='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingBanchi.Text + Space(1))) & "', "                              '請求先番地
                    StrSql = StrSql & "BillingBuillName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingBuillName.Text + Space(1))) & "', "                           '請求先建物名
                    StrSql = StrSql & "BillingRoomNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingRoomNo.Text + Space(1))) & "', "                             '請求先部屋№
                    StrSql = StrSql & "BillingTelNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingTelNo.Text + Space(1))) & "', "                               '請求先電話№
                    StrSql = StrSql & "BillingTel_InSideNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingTel_InSideNo.Text + Space(1))) & "', "                  '請求先電話内線№
                    StrSql = StrSql & "BillingTel_CellNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtBillingTel_CellNo.Text + Space(1))) & "', "                    '請求先携帯電話№
                    StrSql = StrSql & "Tel_FaxNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_FaxNo.Text + Space(1))) & "', "                                 '請求先FAX№
                    If IsNumeric(Trim(txtBillShimeDay.Text & "")) Then
                        ' A numeric close day is placed as trimmed text.
                        StrSql = StrSql & "BillShimeDay=" & Trim(txtBillShimeDay.Text & "") & ", "                                         '締め日(支払締め日)
                    Else
                        StrSql = StrSql & "BillShimeDay=0, "                                         '締め日(支払締め日)
                    End If

                    ' The SelectedIndex values are stored as they stand, counting from 0.
                    StrSql = StrSql & "MeisaiTankaShosu=" & CStr(CmbMeisaiTankaShosu.SelectedIndex) & ", "              '単価小数点位置
                    StrSql = StrSql & "HanbaiKbn=" & CStr(CmbHanbaiKbn.SelectedIndex) & ", "              '販売区分
                    If IsNumeric(Trim(txtBillKubun2YobiNum1.Text & "")) Then
                        ' Int() truncates the numeric text before it is stored.
                        StrSql = StrSql & "YobiNum1=" & Int(Trim(txtBillKubun2YobiNum1.Text & "")) & ", "                              '予備数１
                    Else
                        StrSql = StrSql & "YobiNum1=0, "                              '予備数１
                    End If
                    ' YobiNum2 comes from its own text box here, with non-numeric input saved as
                    ' 0.
                    If IsNumeric(Trim(txtBillingKbnCustomerYobiNum2.Text & "")) Then
                        StrSql = StrSql & "YobiNum2=" & Int(Trim(txtBillingKbnCustomerYobiNum2.Text & "")) & ", "                    '区分（請求先）
                    Else
                        StrSql = StrSql & "YobiNum2=0, "                    '区分（請求先）
                    End If
                    ' YobiNum3 follows the same combo index as on insert.
                    StrSql = StrSql & "YobiNum3=" & CStr(CmbUriageKbnNum3.SelectedIndex) & ", "                                       '売上区分
                    ' YobiText1 is rewritten from the detail header text box.
                    StrSql = StrSql & "YobiText1='" & MjComStringProc.P_GetForDbSetString(Trim(txtMeisaiHeaderString.Text + Space(1))) & "', "                                  '予備文字１
                    ' On update, YobiText2 is touched only for kind 4. Other kinds keep their
                    ' stored value.
                    If ComMjVariable.PubIntProductOfKind = 4 Then
                        StrQyery = Trim(PubStrJikaJigyoKbn & "") & vbTab _
                        & Trim(PubStrJidoshaShubetsu & "") & vbTab _
                        & Trim(PubStrYouto & "") & vbTab _
                        & Trim(PubStrShataiKeijoCD & "")
                        StrSql = StrSql & "YobiText2='" & MjComStringProc.P_GetForDbSetString(StrQyery) & "', "  '予備文字２
                    End If
                    ' KbnCustomer stores the quoted combo code. Note the & Space(1) without a
                    ' Trim, unlike the other combo reads.
                    StrSql = StrSql & "KbnCustomer='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnCustomer.Text & Space(1)) & "', "                                     '顧客区分
                    ' The delivery date is rewritten on each edit.
                    StrSql = StrSql & "DateNoki='" & MjComStringProc.P_DateFormat2(txtDateNoki.Text & "", 0) & "', "                                          '納期日
                    ' Only the update timestamp and user change on an edit.
                    StrSql = StrSql & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "     '更新日付
                    ' CreateDay and CreateUser are not in the SET list, so they keep their
                    ' original values.
                    StrSql = StrSql & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId + Space(1))) & "' "                        '更新者ユーザーＩＤ
                    ' If no row has this OrderNo, the UPDATE changes nothing and raises no error,
                    ' so it still counts as a success in L2.
                    StrSql = StrSql & "WHERE OrderNo= " & CStr(CInt(Trim(txtOrderNo.Text + Space(1)))) & " "

                    '明細用テーブルを一旦削除する
                    ArySqlBase(0) = "DELETE FROM " & ObjStrTargetDataMember & " "
                    ' Mode 2 replaces every detail row. This DELETE sits in slot 0, so it runs
                    ' before the INSERTs in slots 1 to n.
                    ArySqlBase(0) = ArySqlBase(0) & "WHERE OrderNo= " & CStr(CInt(Trim(txtOrderNo.Text + Space(1)))) & " "

                ' Mode 4 leaves ArySqlBase(0) empty, so the detail loop below runs no statement.
                Case ModeNO_SAKUJO
                    ' Mode 4 only flags the header as deleted. Detail and payment rows are left in
                    ' place, and no detail statements are built.
                    StrSql = "UPDATE " & ObjStrTargetDataMain & " "
                    StrSql = StrSql & "SET "
                    ' Only the flag changes. The header row and its amounts stay in the table.
                    StrSql = StrSql & "DeleteFlg='1', "
                    StrSql = StrSql & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "     '更新日付
                    StrSql = StrSql & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId + Space(1))) & "' "                        '更新者ユーザーＩＤ
                    ' The WHERE clause uses the same order number conversion as the other modes.
                    StrSql = StrSql & "WHERE OrderNo= " & CStr(CInt(Trim(txtOrderNo.Text + Space(1)))) & " "
            End Select

            '------------------------------------------------------------------------------------
            '   売上明細表データテーブル追加処理
            '------------------------------------------------------------------------------------
            L4 = 0

            ' Flag 3 writes kind 3 rows dated with the return date. Every other flag writes kind
            ' 503 rows dated with the sale date.
            If IntDtZaikoIdouUpDateLogCreateFlg = 3 Then
                ' Under flag 3 the new rows are kind 3 and take their numbers from IntBlcNoSOU.
                StrIdouKbn = "3"
            Else
                ' Flags 0, 1 and 2 all use kind 503. Under flag 0 no rows are built, so the value
                ' is only used in the work-table call, which is also skipped.
                StrIdouKbn = "503"              '在庫移動テーブルログ作成区分(売上)
            End If

            ' Slot 0 stays unused, so L4 equals the number of new movement rows.
            ReDim AryZaikoDataNEW(L4)

            ' Details and their movement rows are rebuilt only in modes 2 and 3.
            If ComMjVariable.PubIntJobMode = ModeNO_HENSYU Or ComMjVariable.PubIntJobMode = ModeNO_SHINKI Then
                ' With no lines, UBound is 0 and the loop body never runs. In mode 2 only the
                ' DELETE then remains, and it removes every detail row of the order.
                For i = 1 To UBound(MjMyPrj.PubIntMfShohinIdKey)
                    ' Preserve keeps slot 0, which holds the DELETE in mode 2.
                    ReDim Preserve ArySqlBase(i)
                    ' ObjStrTargetDataMember names the detail table, the same one the mode 2
                    ' DELETE clears.
                    ArySqlBase(i) = "INSERT INTO " & ObjStrTargetDataMember
                    ArySqlBase(i) = ArySqlBase(i) & " ("
                    ' The 33 columns here must match the values appended below in the same order.
                    ArySqlBase(i) = ArySqlBase(i) & "OrderNo, "
                    ArySqlBase(i) = ArySqlBase(i) & "BlcNo, "
                    ArySqlBase(i) = ArySqlBase(i) & "MfShohinIdKey, "
                    ArySqlBase(i) = ArySqlBase(i) & "Grp1, "
                    ArySqlBase(i) = ArySqlBase(i) & "Grp2, "
                    ArySqlBase(i) = ArySqlBase(i) & "Grp3, "
                    ArySqlBase(i) = ArySqlBase(i) & "Grp4, "
                    ArySqlBase(i) = ArySqlBase(i) & "HINMEI, "
                    ArySqlBase(i) = ArySqlBase(i) & "HINMEI_KANA, "
                    ArySqlBase(i) = ArySqlBase(i) & "HINMEI_HIDE, "
                    ArySqlBase(i) = ArySqlBase(i) & "HINMEI_NOTE, "
                    ArySqlBase(i) = ArySqlBase(i) & "PRICE, "
                    ArySqlBase(i) = ArySqlBase(i) & "SP_PRICE1, "
                    ArySqlBase(i) = ArySqlBase(i) & "SP_PRICE2, "
                    ArySqlBase(i) = ArySqlBase(i) & "GENKA, "
                    ArySqlBase(i) = ArySqlBase(i) & "Suryo, "
                    ArySqlBase(i) = ArySqlBase(i) & "TotalPRICE, "
                    ArySqlBase(i) = ArySqlBase(i) & "TotalSP_PRICE1, "
                    ArySqlBase(i) = ArySqlBase(i) & "TotalSP_PRICE2, "
                    ArySqlBase(i) = ArySqlBase(i) & "TotalGENKA, "
                    ArySqlBase(i) = ArySqlBase(i) & "UNIT_NM, "
                    ArySqlBase(i) = ArySqlBase(i) & "MIN_UNIT, "
                    ArySqlBase(i) = ArySqlBase(i) & "MAX_SHOSU, "
                    ArySqlBase(i) = ArySqlBase(i) & "KazeiKbn, "
                    ArySqlBase(i) = ArySqlBase(i) & "TaxHoho, "
                    ArySqlBase(i) = ArySqlBase(i) & "TaxRitsu, "
                    ArySqlBase(i) = ArySqlBase(i) & "ZaikoKanriKbn, "
                    ArySqlBase(i) = ArySqlBase(i) & "YobiNum1, "
                    ArySqlBase(i) = ArySqlBase(i) & "YobiNum2, "
                    ArySqlBase(i) = ArySqlBase(i) & "YobiNum3, "
                    ArySqlBase(i) = ArySqlBase(i) & "YobiText1, "
                    ArySqlBase(i) = ArySqlBase(i) & "YobiText2, "
                    ArySqlBase(i) = ArySqlBase(i) & "YobiText3) "
                    ArySqlBase(i) = ArySqlBase(i) & "values ("
                    ' The order number is converted the same way as in the header, so header and
                    ' detail rows match on OrderNo.
                    ArySqlBase(i) = ArySqlBase(i) & CStr(CInt(Trim(txtOrderNo.Text + Space(1)))) & ", "
                    ' BlcNo is the line position, and since mode 2 deletes the old rows first,
                    ' numbering restarts at 1 on each save.
                    ArySqlBase(i) = ArySqlBase(i) & CStr(i) & ", "
                    ' The item id is written even when it is 0. Only the movement rows filter out
                    ' 0.
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubIntMfShohinIdKey(i)) & ", "
                    ' The text values of each line go through P_GetForDbSetString before being
                    ' quoted.
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrGrp1(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrGrp2(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrGrp3(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrGrp4(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrHINMEI(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrHINMEI_KANA(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrHINMEI_HIDE(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrHINMEI_NOTE(i)) & "', "
                    ' Prices and quantities are written with CStr, with no rounding here.
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblPRICE(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblSP_PRICE1(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblSP_PRICE2(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblGENKA(i)) & ", "
                    ' The quantity stored here is the same value that becomes field 7 of the
                    ' movement row.
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblSuryo(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblTotalPRICE(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblTotalSP_PRICE1(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblTotalSP_PRICE2(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblTotalGENKA(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrUNIT_NM(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblMIN_UNIT(i)) & ", "
                    ' The decimal-place limit per line is stored as an integer.
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubIntMAX_SHOSU(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubMyPrjIntKazeiKbn(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubMyPrjIntTaxHoho(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubMyPrjDblTaxRitsu(i)) & ", "
                    ' The stock-management flag is stored as is. A value of 1 also decides whether
                    ' the line gets a movement row.
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubIntZaikoKanriKbn(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblYobiNum1(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblYobiNum2(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & CStr(MjMyPrj.PubDblYobiNum3(i)) & ", "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrYobiText1(i)) & "', "
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrYobiText2(i)) & "', "
                    ' The last value closes the values list.
                    ArySqlBase(i) = ArySqlBase(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrYobiText3(i)) & "') "

                    '在庫管理対象の品目の場合、在庫移動データを作成する
                    If MjMyPrj.PubIntZaikoKanriKbn(i) = 1 And Trim(MjMyPrj.PubIntMfShohinIdKey(i).ToString() & "") <> "" And Trim(MjMyPrj.PubIntMfShohinIdKey(i).ToString() & "") <> "0" And MjMyPrj.PubDblSuryo(i) <> 0 And (IntDtZaikoIdouUpDateLogCreateFlg = 1 Or IntDtZaikoIdouUpDateLogCreateFlg = 2 Or IntDtZaikoIdouUpDateLogCreateFlg = 3) Then
                        ' A line gets a movement row only if it is stock-managed, its item id text
                        ' is neither "" nor "0", its quantity is nonzero and the flag is 1, 2 or
                        ' 3.
                        L4 = L4 + 1
                        ' Preserve keeps the rows built for earlier lines.
                        ReDim Preserve AryZaikoDataNEW(L4)
                        ' A fresh 46-field array, so nothing from the previous row carries over.
                        ReDim StrTblZaiko(45)
                        ' The factory codes are the same fixed values as on the reversing rows.
                        StrTblZaiko(0) = StrToKojyoCd
                        StrTblZaiko(1) = StrFromKojyoCd
                        ' Kind 3 rows take the return date and number from IntBlcNoSOU, while kind
                        ' 503 rows continue the IntBlcNo sequence after any old-data rows.
                        If StrIdouKbn = "503" Then
                            ' Kind 503 rows always use the sale date.
                            StrTblZaiko(2) = StrSaleDate
                        Else
                            ' Kind 3 rows use the return date from the dialog, or the sale date
                            ' when the dialog was not shown.
                            StrTblZaiko(2) = StrSaleDateSOU
                        End If
                        ' Fields 3 and 4 are the product kind and the current item id.
                        StrTblZaiko(3) = StrProductOfKind
                        StrTblZaiko(4) = CStr(MjMyPrj.PubIntMfShohinIdKey(i))
                        StrTblZaiko(5) = StrIdouKbn
                        If StrIdouKbn = "503" Then
                            ' Under flag 2, these numbers continue after the ones already taken by
                            ' the reversing rows.
                            StrTblZaiko(6) = IntBlcNo.ToString()
                            IntBlcNo = IntBlcNo + 1
                        Else
                            ' Kind 3 numbers advance independently of IntBlcNo.
                            StrTblZaiko(6) = IntBlcNoSOU.ToString()
                            IntBlcNoSOU = IntBlcNoSOU + 1
                        End If
                        ' The quantity goes in as entered, not negated, unlike the old-data rows.
                        StrTblZaiko(7) = MjMyPrj.PubDblSuryo(i).ToString()
                        ' Fields 8 to 34 follow the same fixed pattern as on the reversing rows.
                        StrTblZaiko(8) = "0"
                        StrTblZaiko(9) = "0"
                        StrTblZaiko(10) = "0"
                        StrTblZaiko(11) = "0"
                        StrTblZaiko(12) = "0"
                        StrTblZaiko(13) = "0"
                        StrTblZaiko(14) = "0"
                        StrTblZaiko(15) = "0"
                        StrTblZaiko(16) = "0"
                        StrTblZaiko(17) = ""
                        StrTblZaiko(18) = ""
                        StrTblZaiko(19) = ""
                        StrTblZaiko(20) = ""
                        StrTblZaiko(21) = ""
                        StrTblZaiko(22) = ""
                        StrTblZaiko(23) = "0"
                        StrTblZaiko(24) = "0"
                        StrTblZaiko(25) = "0"
                        ' In mode 3 this is already the number assigned above, not the one shown
                        ' before the save.
                        StrTblZaiko(26) = Trim(txtOrderNo.Text + Space(1))
                        ' Field 27 is the line position, which also matches the detail row's
                        ' BlcNo.
                        StrTblZaiko(27) = i.ToString()
                        StrTblZaiko(28) = "0"
                        StrTblZaiko(29) = "0"
                        StrTblZaiko(30) = "0"
                        StrTblZaiko(31) = "0"
                        StrTblZaiko(32) = "0"
                        StrTblZaiko(33) = ""
                        StrTblZaiko(34) = ""
                        ' Under flag 3 this gives, for example, "3:<title>:125" instead of
                        ' "503:<title>:125".
                        StrTblZaiko(35) = StrIdouKbn & ":" & My.Application.Info.Title.ToString() & ":" & StrTblZaiko(26)
                        ' The note text records the origin: edit (new side), cancellation, or
                        ' plain entry for flag 1.
                        Select Case IntDtZaikoIdouUpDateLogCreateFlg
                            Case 2
                                ' Flag 2 note: created by the sale edit entry (new side).
                                StrTblZaiko(36) = "販売管理:売上変更入力で作成(新):No=" & StrTblZaiko(26)
                            Case 3
                                ' Flag 3 note: created by sale cancellation.
                                StrTblZaiko(36) = "販売管理:売上取消で作成:No=" & StrTblZaiko(26)
                            Case Else
                                ' Flag 1 note: created by the sale entry.
                                StrTblZaiko(36) = "販売管理:売上入力で作成:No=" & StrTblZaiko(26)
                        End Select
                        ' The timestamps and user fields are filled the same way as on the
                        ' reversing rows.
                        StrTblZaiko(37) = MjComStringProc.P_GetDayOfNow(1)
                        StrTblZaiko(38) = Trim(ComMjVariable.PubStrUserId + Space(1))
                        StrTblZaiko(39) = MjComStringProc.P_GetDayOfNow(1)
                        StrTblZaiko(40) = Trim(ComMjVariable.PubStrUserId + Space(1))
                        ' Field 41 is "0", and fields 42 to 44 are empty.
                        StrTblZaiko(41) = "0"
                        StrTblZaiko(42) = ""
                        StrTblZaiko(43) = ""
                        StrTblZaiko(44) = ""
                        ' Field 45 repeats the order number.
                        StrTblZaiko(45) = Trim(txtOrderNo.Text + Space(1))

                        ' The slot starts empty, and then the 46 fields are appended with tabs
                        ' between them.
                        AryZaikoDataNEW(L4) = ""
                        For L3 = 0 To UBound(StrTblZaiko)
                            AryZaikoDataNEW(L4) = AryZaikoDataNEW(L4) & StrTblZaiko(L3)
                            If L3 <> UBound(StrTblZaiko) Then
                                AryZaikoDataNEW(L4) = AryZaikoDataNEW(L4) & vbTab
                            End If
                        Next L3

                        ' Kept at the same index as AryZaikoDataNEW.
                        ReDim Preserve ArySqlDtZaikoIdou(L4)
                        ' Stored at L4, so slot 0 stays empty and UBound > 0 below means rows
                        ' exist.
                        ArySqlDtZaikoIdou(L4) = ComMjZaiko.P_MakeSqlFroDtZaikoIdou(1, StrTblZaiko)
                    End If
                Next i
            End If

            '------------------------------------------------------------------------------------
            '   入金明細データテーブル追加処理
            '------------------------------------------------------------------------------------
            ReDim ArySqlBaseNYUKIN(0)

            ' Payments are rewritten only for ObjIntJobMode 7 or 8 in modes 2 and 3. Slot 0
            ' deletes every payment of the order, and slots 1 to n re-insert them numbered from 1.
            If (ObjIntJobMode = 7 Or ObjIntJobMode = 8) And (ComMjVariable.PubIntJobMode = ModeNO_HENSYU Or ComMjVariable.PubIntJobMode = ModeNO_SHINKI) Then
                ' The DELETE removes every payment row of the order before the current set is
                ' re-inserted.
                ArySqlBaseNYUKIN(0) = "DELETE FROM " & ObjStrTargetDataNyukin & " "
                ArySqlBaseNYUKIN(0) = ArySqlBaseNYUKIN(0) & "WHERE OrderNo= " & CStr(CInt(Trim(txtOrderNo.Text + Space(1)))) & " "
                ' With no payments the loop does not run, and only the DELETE executes, leaving
                ' the order with no payment rows.
                For i = 1 To UBound(MjMyPrj.PubDblNyukinGaku)
                    ' Preserve keeps slot 0, which holds the DELETE.
                    ReDim Preserve ArySqlBaseNYUKIN(i)
                    ' ObjStrTargetDataNyukin names the payment table.
                    ArySqlBaseNYUKIN(i) = "INSERT INTO " & ObjStrTargetDataNyukin
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & " ("
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "OrderNo, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "DateNyukin, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "BlcNo, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "NyukinGaku, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "NyukinKbn, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "CustomerCd, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "YobiNum1, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "YobiNum2, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "YobiText1, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "YobiText2, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "CreateDay, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "CreateUser, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "UpdateDay, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "UpdateUser, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "DeleteFlg) "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "values ("
                    ' The order number is converted the same way as in the header statement.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & CStr(CInt(Trim(txtOrderNo.Text + Space(1)))) & ", "
                    ' The payment date is quoted with single quotes doubled by Replace and is not
                    ' reformatted.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "'" & Replace(MjMyPrj.PubStrDateNyukin(i), "'", "''") & "', "
                    ' BlcNo is renumbered from 1 on each save, in array order.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & CStr(i) & ", "
                    ' The amount and payment kind come from the parallel MjMyPrj arrays at the
                    ' same index.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & CStr(MjMyPrj.PubDblNyukinGaku(i)) & ", "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & CStr(MjMyPrj.PubIntNyukinKbn(i)) & ", "
                    ' The customer code is taken from the header field, not from the payment row.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & CStr(CInt(txtCustomerCd.Text)) & ", "
                    ' The spare numbers are 0 and the spare texts are empty on every payment row.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "0, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "0, "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "'', "
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "'', "
                    ' Each payment keeps its own creation day and user. Only the update day and
                    ' user are set to now and the current user.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "'" & Replace(MjMyPrj.PubStrCreateDay(i), "'", "''") & "', "
                    ' The original creator goes through P_GetForDbSetString.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "'" & MjComStringProc.P_GetForDbSetString(MjMyPrj.PubStrCreateUser(i)) & "', "
                    ' The update timestamp is the time of this save.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "'" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId + Space(1))) & "',"
                    ' DeleteFlg is text '0' on every re-inserted payment.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & "'0'"
                    ' Closes the values list of this payment statement.
                    ArySqlBaseNYUKIN(i) = ArySqlBaseNYUKIN(i) & ")"
                Next i
            End If

            '-------------------------------------------------------------------------------
            '   トランザクション開始処理
            '-------------------------------------------------------------------------------
            '----- トランザクション(transaction)オブジェクトを生成する
            ObjTran = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

            ' L1 counts failed header, detail and payment statements and alone decides the
            ' rollback at the end. L2 counts the statements that succeeded. The stock-movement
            ' calls further down set PubStrCtrl001 on failure but change neither counter.
            L1 = 0                         'エラークリア
            ' Both counters are reset after all statements are built, so only the execution below
            ' decides commit or rollback.
            L2 = 0
            '----- SQL文を実行する ( Insert, Update, Delete ) -----------------------------

            Try
                ' The header runs first. If it fails, the failure is only counted in L1. The
                ' detail and payment statements still run, and the whole transaction is rolled
                ' back at the end.
                ObjComd = New OleDb.OleDbCommand(StrSql, ComMjOLE.PubCnDat)
                ' OleDb requires the command to be bound to the pending transaction of its
                ' connection, and an unbound command on PubCnDat would throw.
                ObjComd.Transaction = ObjTran
                ' The number of affected rows is not checked. Only an exception counts as a
                ' failure.
                ObjComd.ExecuteNonQuery()
                ' The command is released right after it runs.
                ObjComd.Dispose()
                L2 = L2 + 1
            Catch Ex As Exception
                ' The message shows the error text, the tag "Error1" and the full header SQL, on
                ' separate lines.
                ComMjMsgBox.S_MsgBox(Ex.Message.ToString() & Chr(13) + Chr(10) + "P_Update Error1" & Chr(13) + Chr(10) & StrSql, "S", 1)
                ComMjVariable.PubStrCtrl001 = "ER"
                ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & Ex.Message.ToString & " P_Update Error1 " & StrSql
                ComMjMenuCtrl.S_PutLogCP8DB011Control()
                ' One header failure alone is enough to force the rollback.
                L1 = L1 + 1
            End Try

            '-------------------------------------------------------------------------------
            '   売上明細データテーブル更新処理
            '-------------------------------------------------------------------------------
            '----- SQL文を実行する ( Insert, Update, Delete ) -----------------------------
            For i = 0 To UBound(ArySqlBase)
                Try
                    ' Empty slots are skipped, such as slot 0 in modes 3 and 4.
                    If Trim(ArySqlBase(i) + Space(1)) <> "" Then
                        ' Each statement gets its own command on PubCnDat.
                        ObjComd = New OleDb.OleDbCommand(ArySqlBase(i), ComMjOLE.PubCnDat)
                        ' Each command is bound to the same transaction as the header.
                        ObjComd.Transaction = ObjTran

                        ObjComd.ExecuteNonQuery()
                        ObjComd.Dispose()

                        ' Every successful detail statement, including the DELETE, adds to L2.
                        L2 = L2 + 1
                    End If
                Catch Ex As Exception
                    ' The message carries the tag "Error2" and the failing statement.
                    ComMjMsgBox.S_MsgBox(Ex.Message.ToString() & Chr(13) + Chr(10) + "P_Update Error2" & Chr(13) + Chr(10) & ArySqlBase(i), "S", 1)
                    S_SetInfoLabel(Ex.Message.ToString(), System.Drawing.Color.Red, True)
                    ComMjVariable.PubStrCtrl001 = "ER"
                    ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & Ex.Message.ToString & " P_Update Error2 " & ArySqlBase(i)
                    ' This catch logs through P_GlobalMenuControlStart with "CP8DB_LOG", while the
                    ' header catch uses S_PutLogCP8DB011Control.
                    ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                    ' Setting i to the upper bound makes Next step past it, so no further detail
                    ' statement runs after the first failure. The failure stays in L1, which
                    ' forces the rollback.
                    i = UBound(ArySqlBase)    '強制的にループを抜ける
                    ' At most one detail failure is counted, because the loop ends after it.
                    L1 = L1 + 1               '更新失敗テーブル数
                End Try
            Next i

            '-------------------------------------------------------------------------------
            '   入金明細データテーブル更新処理
            '-------------------------------------------------------------------------------
            '----- SQL文を実行する ( Insert, Update, Delete ) -----------------------------
            For i = 0 To UBound(ArySqlBaseNYUKIN)
                Try
                    ' Empty slots are skipped, such as slot 0 outside the payment-rewrite case.
                    If Trim(ArySqlBaseNYUKIN(i) + Space(1)) <> "" Then
                        ' Each payment statement gets its own command, bound to the same
                        ' transaction.
                        ObjComd = New OleDb.OleDbCommand(ArySqlBaseNYUKIN(i), ComMjOLE.PubCnDat)
                        ObjComd.Transaction = ObjTran
                        ObjComd.ExecuteNonQuery()
                        ObjComd.Dispose()

                        ' Each successful payment statement adds to L2.
                        L2 = L2 + 1
                    End If
                Catch Ex As Exception
                    ' The message carries the tag "Error3" and the failing payment statement.
                    ComMjMsgBox.S_MsgBox(Ex.Message.ToString() & Chr(13) + Chr(10) + "P_Update Error3" & Chr(13) + Chr(10) & ArySqlBaseNYUKIN(i), "S", 1)
                    S_SetInfoLabel(Ex.Message.ToString(), System.Drawing.Color.Red, True)
                    ComMjVariable.PubStrCtrl001 = "ER"
                    ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & Ex.Message.ToString & " P_Update Error3 " & ArySqlBaseNYUKIN(i)
                    ComMjMenuCtrl.S_PutLogCP8DB011Control()
                    ' Same early exit as the detail loop. The remaining payment statements are
                    ' skipped, and L1 forces the rollback.
                    i = UBound(ArySqlBaseNYUKIN)  '強制的にループを抜ける
                    ' At most one payment failure is counted.
                    L1 = L1 + 1                   '更新失敗テーブル数
                End Try
            Next i

            '-------------------------------------------------------------------------------
            '   在庫移動データテーブル更新処理
            '-------------------------------------------------------------------------------
            If IntDtZaikoIdouUpDateLogCreateFlg = 1 Or IntDtZaikoIdouUpDateLogCreateFlg = 2 Or IntDtZaikoIdouUpDateLogCreateFlg = 3 Then

                ' Old-data movement rows are applied before the new ones, and both use the open
                ' transaction. Slot 0 of each array is never filled, so UBound > 0 means at least
                ' one row was built.
                If UBound(ArySqlDtZaikoIdouOLD) > 0 AndAlso Not ComMjZaiko.P_UpdateTblDtZaikoIdouUpDate(ArySqlDtZaikoIdouOLD, ObjTran) Then
                    ' A debug line records which step failed.
                    Call MjComStringProc.S_DebugPrintCommon(Me.Name.ToString & " P_Update 在庫移動データOLD 追加")
                    ' The message reports that the data update failed and the stock update is
                    ' being stopped (3b-old). The work-table and stock-update steps below still
                    ' run.
                    ComMjMsgBox.S_MsgBox("データ更新失敗　在庫更新処理を中止します。(3b-old)" & Chr(13) + Chr(10) & Me.Name.ToString & " P_Update ERR", "S", 1)
                    S_SetInfoLabel("データ更新失敗　在庫更新処理を中止します", System.Drawing.Color.Red, True)
                    ComMjVariable.PubStrCtrl001 = "ER"
                    ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " データ更新失敗　在庫更新処理を中止します。(3b-old)" & " P_Update ERR"
                    ' The old-row failure is logged through P_GlobalMenuControlStart, like the
                    ' detail catch.
                    ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                End If

                ' Work-table rows for the old data are built with StrIdouKbn and StrSaleDate of
                ' this save, the same arguments as the new rows below.
                If UBound(AryZaikoDataOLD) > 0 AndAlso Not ComMjZaiko.P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou(2, AryZaikoDataOLD, StrToKojyoCd, StrFromKojyoCd, StrSaleDate, StrProductOfKind, StrIdouKbn, Trim(txtOrderNo.Text + Space(1)), 1, 0) Then
                    ' The message reports that creating the temporary data failed (3C).
                    ComMjMsgBox.S_MsgBox("一時データ作成失敗" & Chr(13) & Chr(10) & "在庫更新処理を中止します。(3C)", "S", 1)
                    S_SetInfoLabel("一時データ作成失敗 在庫更新処理を中止します", System.Drawing.Color.Red, True)
                    ComMjVariable.PubStrCtrl001 = "ER"
                    ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " 一時データ作成失敗在庫更新処理を中止します。(3C)"
                    ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                End If

                ' AndAlso calls the update only when at least one new movement statement exists.
                If UBound(ArySqlDtZaikoIdou) > 0 AndAlso Not ComMjZaiko.P_UpdateTblDtZaikoIdouUpDate(ArySqlDtZaikoIdou, ObjTran) Then
                    ' A debug line marks a failure on the new-row side.
                    Call MjComStringProc.S_DebugPrintCommon(Me.Name.ToString & " P_Update 在庫移動データNEW 追加")
                    ComMjMsgBox.S_MsgBox("データ更新失敗　在庫更新処理を中止します。(3b-new)" & Chr(13) + Chr(10) & Me.Name.ToString & " P_Update ERR", "S", 1)
                    S_SetInfoLabel("データ更新失敗 在庫更新処理を中止します", System.Drawing.Color.Red, True)
                    ComMjVariable.PubStrCtrl001 = "ER"
                    ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " データ更新失敗　在庫更新処理を中止します。(3b-new)" & " P_Update ERR"
                    ' The new-row failure is logged with S_PutLogCP8DB011Control.
                    ComMjMenuCtrl.S_PutLogCP8DB011Control()
                End If

                ' New movement rows are added to the work table after the old ones.
                If UBound(AryZaikoDataNEW) > 0 AndAlso Not ComMjZaiko.P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou(2, AryZaikoDataNEW, StrToKojyoCd, StrFromKojyoCd, StrSaleDate, StrProductOfKind, StrIdouKbn, Trim(txtOrderNo.Text + Space(1)), 1, 0) Then
                    ' The same message and tag as the old-row work-table failure.
                    ComMjMsgBox.S_MsgBox("一時データ作成失敗" & Chr(13) & Chr(10) & "在庫更新処理を中止します。(3C)", "S", 1)
                    S_SetInfoLabel("一時データ作成失敗 在庫更新処理を中止します", System.Drawing.Color.Red, True)
                    ComMjVariable.PubStrCtrl001 = "ER"
                    ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " 一時データ作成失敗在庫更新処理を中止します。(3C)"
                    ComMjMenuCtrl.S_PutLogCP8DB011Control()
                End If

                ' This runs whenever the flag is 1, 2 or 3, even when no movement rows were built.
                If ComMjZaiko.P_UpdateTblDtZaiko(ObjTran) = False Then
                    ' A debug line marks a failure of P_UpdateTblDtZaiko.
                    Call MjComStringProc.S_DebugPrintCommon(Me.Name.ToString & " P_Update ERR 2")
                    ComMjMsgBox.S_MsgBox("データ更新失敗　在庫更新処理を中止します。(3d)" & Chr(13) + Chr(10) & Me.Name.ToString & " P_Update ERR", "S", 1)
                    S_SetInfoLabel("データ更新失敗 在庫更新処理を中止します", System.Drawing.Color.Red, True)
                    ComMjVariable.PubStrCtrl001 = "ER"
                    ' The log memo carries the tag (3d), which separates this failure from the
                    ' (3b) and (3C) failures.
                    ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " データ更新失敗　在庫更新処理を中止します。(3d)" & " P_Update ERR"
                    ComMjMenuCtrl.S_PutLogCP8DB011Control()
                End If
            End If

            '----- UpdateExec処理 -----
            If L1 > 0 Then
                '----- 更新失敗の場合 ----- 'RollBackする
                ObjTran.Rollback()
            ElseIf L2 > 0 Then
                '----- 更新成功の場合 ----- 'Commitする
                ObjTran.Commit()
                ' True is returned only on this commit path. A rollback, or a run where no
                ' statement succeeded, leaves the default False.
                P_Update = True
                '---  在庫更新ログ作成処理   ---
                If IntDtZaikoIdouUpDateLogCreateFlg = 1 Or IntDtZaikoIdouUpDateLogCreateFlg = 2 Or IntDtZaikoIdouUpDateLogCreateFlg = 3 Then
                    ' The stock log is made only after the commit, outside the transaction.
                    Call ComMjZaiko.P_MakeZaikoKoshinLog()
                End If
            End If

            '単価小数点位置を環境ファイルに保存する
            ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath + "Environ.ini", "HanbaiCP8", "MeisaiTankaShosu", CStr(CmbMeisaiTankaShosu.SelectedIndex))

            '----型式類別 更新処理
            If Trim(PubStrKatashikiNo + Space(1)) <> "" And IsNumeric(Trim(PubStrKatashikiNo + Space(1))) And Trim(PubStrRuibetsuNo + Space(1)) <> "" And IsNumeric(Trim(PubStrRuibetsuNo + Space(1))) Then
                ' This block and the Environ.ini write above run after the commit or rollback,
                ' outside the transaction, whatever the outcome. The block is entered only when
                ' the model number and category number are both non-blank and numeric.
                StrQyery = ""

                ' The name gets prefix 001 when it is non-blank.
                If Trim(PubStr車名 + Space(1)) <> "" Then
                    If StrQyery = "" Then
                        ' Each non-blank value gets a code prefix: 001 for the name, 002 for the
                        ' kind, 008 for the model and 016 for the engine model. Entries are
                        ' tab-separated, so a name "A" and a model "B" give "001A", a tab, then
                        ' "008B". Only the blank test trims, and the values are appended
                        ' untrimmed.
                        StrQyery = "001" & PubStr車名 '車名
                    Else
                        ' Later entries are added after a tab.
                        StrQyery = StrQyery & vbTab & "001" & PubStr車名
                    End If
                End If

                ' The kind gets prefix 002 when it is non-blank.
                If Trim(PubStr車種 + Space(1)) <> "" Then
                    If StrQyery = "" Then
                        ' It starts the payload when the name was blank.
                        StrQyery = "002" & PubStr車種 '車種
                    Else
                        StrQyery = StrQyery & vbTab & "002" & PubStr車種
                    End If
                End If

                ' The model gets prefix 008 when it is non-blank.
                If Trim(PubStr型式 + Space(1)) <> "" Then
                    If StrQyery = "" Then
                        ' It starts the payload when the earlier values were blank.
                        StrQyery = "008" & PubStr型式 '型式
                    Else
                        StrQyery = StrQyery & vbTab & "008" & PubStr型式
                    End If
                End If

                ' The engine model gets prefix 016 and is always the last entry.
                If Trim(PubStrGendokiKatashiki + Space(1)) <> "" Then         '原動機型式
                    If StrQyery = "" Then
                        ' It starts the payload only when all three earlier values were blank.
                        StrQyery = "016" & PubStrGendokiKatashiki
                    Else
                        StrQyery = StrQyery & vbTab & "016" & PubStrGendokiKatashiki
                    End If
                End If

                ' If all four values are blank, nothing is sent.
                If StrQyery <> "" Then
                    ' The untrimmed model number, category number and coded payload are passed to
                    ' S_UpdateKatashikiRuibetsuData.
                    Call MjComFunc.S_UpdateKatashikiRuibetsuData(PubStrKatashikiNo, PubStrRuibetsuNo, StrQyery)
                End If

            End If
        End If

    End Function

End Class
