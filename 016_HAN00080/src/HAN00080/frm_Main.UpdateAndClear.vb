' Builds and runs the SQL that writes one row of the table chosen by PubIntProductOfKind, keyed by
' CustomerCd, NyukinDay and BlcNo, from the form's input controls. It also flips that row's
' KasanFlg and then rewrites the customer's totals row with recomputed amounts. Both writers find
' the existing row through lblNyukinDay and lblBlcNo, so those labels must hold the loaded row's
' key before either is called; when they are blank, P_Update inserts instead. Each statement runs
' on the shared ComMjOLE.PubCnDat connection in its own ReadCommitted transaction, and
' ObjIntJobMode 4 turns P_Update into a DeleteFlg update. S_FormClear and S_FormEnabled reset the
' controls these writers read and switch the form between grid browsing and entry editing.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

Namespace Global.HAN00080
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members take consecutive values from 0 in declaration order, so SEL_BTN is 0, ErrMsg is 9
    ''' and JishaFutanKbn is 19; inserting or reordering a member shifts every later value.
    ''' </summary>
    Public Enum ObjSpd As Integer
        SEL_BTN
        NyukinDay
        BlcNo
        NyukinGaku
        NyukinKbnV
        JishaFutanKin
        JishaFutanKbnV
        TotalKin
        YobiTxt1
        ErrMsg
        CustomerCd
        UpdateDay
        UpdateUser
        CreateDay
        CreateUser
        KasanFlg
        KasanBillYYYY
        KasanBillMM
        NyukinKbn
        JishaFutanKbn

    End Enum

    ''' <summary>
    ''' Returns True only after the INSERT or UPDATE commits; a failure while binding or executing
    ''' rolls back, shows the error with the SQL text and returns False. It inserts when no key is
    ''' loaded in the labels or when P_GetTransDtUrikakeNyukinAll finds no row for that key, and
    ''' updates otherwise; with a key loaded, ObjIntJobMode 4 always takes the update path.
    ''' </summary>
    Private Function P_Update() As Boolean
        ' ============================================================================================================
        '   処理　：　売掛入金データ更新処理  （ADO）
        '	機能　：　売掛入金データ更新処理 ＣＡＬＬ関数  F6:新規統合  F7:変更登録  F8:削除
        '	備考　：
        '	戻値　：	True　：　実行
        '			False　：　キャンセル
        ' ============================================================================================================

        Dim IntBlcNo As Integer
        Dim LngMaxNo As Long
        Dim BlnRtn As Boolean
        Dim BlnCommit As Boolean
        Dim AryColName() As String                  '   カラム名
        Dim StrNyukinDayUWK As String               '   入金日
        Dim StrNyukinDaySRC As String               '   入金日
        ' Positions in this list are the AryUpdateData indexes used below: 0 CustomerCd, 1
        ' NyukinDay, 2 BlcNo, 3 to 6 the amounts and JishaFutanKbn, 7 to 10 the Kasan fields and
        ' KonkaiBillDay, 11 to 15 YobiDbl1 to 5, 16 to 20 YobiTxt1 to 5, 21 to 24 the create and
        ' update stamps, and 25 DeleteFlg. Adding or moving a column shifts every one of them.
        Dim StrColList As String = "" _
            & "CustomerCd," _
            & "NyukinDay," _
            & "BlcNo," _
            & "NyukinGaku," _
            & "JishaFutanKin," _
            & "JishaFutanKbn," _
            & "TotalKin," _
            & "KasanFlg," _
            & "KasanBillYYYY," _
            & "KasanBillMM," _
            & "KonkaiBillDay," _
            & "YobiDbl1," _
            & "YobiDbl2," _
            & "YobiDbl3," _
            & "YobiDbl4," _
            & "YobiDbl5," _
            & "YobiTxt1," _
            & "YobiTxt2," _
            & "YobiTxt3," _
            & "YobiTxt4," _
            & "YobiTxt5," _
            & "CreateDay," _
            & "CreateUser," _
            & "UpdateDay," _
            & "UpdateUser," _
            & "DeleteFlg"
        Dim AryUpdateData() As String                   '   データレコードの内容
        Dim StrTBL As String
        Dim StrSQLCondition As String
        Dim StrSQL As String
        Dim LstParamVal As New System.Collections.Generic.List(Of String)     '   パラメータ値
        Dim LstParamNum As New System.Collections.Generic.List(Of Boolean)    '   パラメータ数値区分


        '   カラム名配列作成
        BlnCommit = False
        ' Splitting yields 26 names, so UBound(AryColName) is 25 and every full-size data array
        ' below has indexes 0 to 25.
        AryColName = StrColList.Split(CChar(","))

        '   画面表示されている日付データを取得した入金日付と比較して、異なっている場合、入力された日付で新しいデータとみなす
        '   入力された日付で新しいデータとみなす場合、売掛入金データ.BlcNo にMAX+1を発番して入力する
        StrNyukinDayUWK = MjComStringProc.P_DateFormat2(Me.txtNyukinDay.Text, 201)

        If PubIntProductOfKind = 2 Then
            StrTBL = "TblDtUrikakeNyukinHan"                '   売掛データ(CP8用)
        Else
            StrTBL = "TblDtUrikakeNyukinCP8"                '   売掛データ(CP8用)
        End If

        '   ていぎされてるデータセットを取得する
        ReDim AryUpdateData(0)
        ' Both labels being filled means a row was loaded for editing. Appending an empty string
        ' turns a Nothing Text into "" before Trim.
        If (Trim(Me.lblBlcNo.Text & "") <> "") And (Trim(Me.lblNyukinDay.Text & "") <> "") Then
            StrNyukinDaySRC = MjComStringProc.P_DateFormat2(Me.lblNyukinDay.Text, 201)
            If ObjIntJobMode = 4 Then
                BlnRtn = False
            Else
                ' BlnRtn is inverted so that from here on True means insert. A found row gives
                ' False, and its fetched values become the base for the update; a missing row
                ' gives True.
                BlnRtn = MjComTranslator.P_GetTransDtUrikakeNyukinAll(Me.txtCustomerCd.Text, Me.lblNyukinDay.Text, Me.lblBlcNo.Text, AryUpdateData)
                If BlnRtn = True Then
                    BlnRtn = False
                Else
                    BlnRtn = True
                End If
            End If
        Else
            ' With no loaded key, the loaded date is set equal to the entered one, so the
            ' date-change tests below are False and only the insert path assigns BlcNo.
            BlnRtn = True
            StrNyukinDaySRC = StrNyukinDayUWK                           '//Add 2009.01.21
        End If

        ' A new block number is needed for an insert, or when an edit moves the row to another
        ' date, because BlcNo is numbered per customer and date.
        If (BlnRtn = True) Or (StrNyukinDaySRC <> StrNyukinDayUWK) Then
            StrSQLCondition = "WHERE(CustomerCd=" & Val(Me.txtCustomerCd.Text) & ") AND (NyukinDay='" & MjComStringProc.P_GetForDbSetString(StrNyukinDayUWK & "") & "') "
            ' Example: if this customer's rows on the entered date have BlcNo 1 and 2, the maximum
            ' is 2 and the new row gets 3.
            LngMaxNo = ComMjOLE.P_GetMaxValue(StrTBL, "BlcNo", StrSQLCondition)
            LngMaxNo = LngMaxNo + 1                                     '   新しいデータなので MAX + 1

            '   入金日付がことなる場合には入金ブロックも新しいブロックにしてやる
            If (StrNyukinDaySRC <> StrNyukinDayUWK) And (UBound(AryUpdateData) >= 2) Then
                AryUpdateData(2) = LngMaxNo.ToString
            End If
        Else
            ' The paths that reach here never read LngMaxNo, since BlcNo is rewritten only when a
            ' new number was taken.
            LngMaxNo = 0                                    'Dummy
        End If

        ' ReDim without Preserve discards any fetched values, so a delete carries only DeleteFlg
        ' and the update stamps; in this mode the UPDATE below reads nothing else from the array.
        If ObjIntJobMode = 4 Then                            '   削除処理
            ReDim AryUpdateData(UBound(AryColName))
            AryUpdateData(25) = "1"
            AryUpdateData(23) = MjComStringProc.P_GetDayOfNow(1)
            AryUpdateData(24) = Trim(PubStrUserId & Space(1))
        Else
            ' On the insert path the array is rebuilt at full size, and fields the form does not
            ' edit get fixed defaults: KasanFlg "0", empty Kasan fields and KonkaiBillDay, zero
            ' YobiDbl values and DeleteFlg "0". Creation stamps are set only here; the UPDATE
            ' never touches them.
            If BlnRtn = True Then
                '   セットするる配列にデータをセットする(新規時用)
                ReDim AryUpdateData(UBound(AryColName))
                ' Val reads leading digits and yields 0 for text with none, so a blank customer
                ' code is stored as 0.
                AryUpdateData(0) = Val(Me.txtCustomerCd.Text)       '   得意先コード
                AryUpdateData(2) = LngMaxNo
                AryUpdateData(7) = "0"
                AryUpdateData(8) = ""
                AryUpdateData(9) = ""
                AryUpdateData(10) = ""
                For IntBlcNo = 11 To 15
                    AryUpdateData(IntBlcNo) = 0
                Next IntBlcNo
                For IntBlcNo = 18 To ObjSpdColMax
                    AryUpdateData(IntBlcNo) = ""
                Next IntBlcNo
                AryUpdateData(21) = MjComStringProc.P_GetDayOfNow(1)
                AryUpdateData(22) = Trim(PubStrUserId & Space(1))
                AryUpdateData(25) = "0"
            Else
                '//Add Start 2009.01.21
                If (StrNyukinDaySRC <> StrNyukinDayUWK) Then
                    AryUpdateData(2) = LngMaxNo
                End If
                '//Add End 2009.01.21
            End If

            ' These fields are filled on both the insert and edit paths. CDbl raises on blank or
            ' non-numeric amounts, and since this happens before the transaction begins, the
            ' exception leaves the method with nothing written.
            AryUpdateData(1) = StrNyukinDayUWK                  '   入金日
            AryUpdateData(3) = CDbl(Me.txtNyukinGaku.Text)      '   入金額
            AryUpdateData(4) = CDbl(Me.txtJishaFutanKin.Text)   '   自社負担金額 
            ' JishaFutanKbn and YobiTxt2 store the code that P_GetCodeFrmComboBox9 derives from
            ' the combo text, not the displayed text.
            AryUpdateData(5) = ComMjComboBox.P_GetCodeFrmComboBox9(CmbJishaFutanKbn.Text)         '   自社負担区分
            AryUpdateData(6) = CDbl(Me.lblTotalKin.Text)        '   請求額
            AryUpdateData(16) = Me.txtYobiTxt1.Text             '//Add 2009.01.22
            AryUpdateData(17) = ComMjComboBox.P_GetCodeFrmComboBox9(CmbYobiTxt2.Text)              '//Add 2009.01.22
            AryUpdateData(23) = MjComStringProc.P_GetDayOfNow(1)    '   変更時間
            AryUpdateData(24) = Trim(PubStrUserId & Space(1))        '   変更ユーザー
        End If

        StrSQL = ""
        ' OleDb placeholders are positional, so each value is added to LstParamVal in the same
        ' order as its ? in the SQL. LstParamNum marks which values are converted to Double when
        ' bound.
        If BlnRtn = True Then
            '   新規追加更新処理
            StrSQL = "INSERT INTO " & StrTBL
            StrSQL = StrSQL & " ("
            For IntBlcNo = 0 To UBound(AryColName)
                If (UBound(AryColName) = IntBlcNo) Then
                    StrSQL = StrSQL & AryColName(IntBlcNo) & ") "
                Else
                    StrSQL = StrSQL & AryColName(IntBlcNo) & ", "
                End If
            Next
            StrSQL = StrSQL & "values ("
            ' One placeholder is written per array element, 26 in all, matching the 26 column
            ' names; the last element, DeleteFlg, is always bound as text.
            For IntBlcNo = 0 To UBound(AryUpdateData)
                If (UBound(AryUpdateData) = IntBlcNo) Then
                    StrSQL = StrSQL & "?) "
                    LstParamVal.Add(AryUpdateData(IntBlcNo) & "")
                    LstParamNum.Add(False)
                Else
                    StrSQL = StrSQL & "?, "
                    LstParamVal.Add(AryUpdateData(IntBlcNo) & "")
                    Select Case IntBlcNo
                        ' Indexes 0, 2 to 6 and 11 to 15 are bound as numbers, so CustomerCd "120"
                        ' becomes the Double 120, while dates, flags, YobiTxt values and user ids
                        ' stay strings. A value at these indexes that CDbl cannot convert raises
                        ' inside the Try and is reported like any other failure.
                        Case 0, 2, 3, 4, 5, 6, 11, 12, 13, 14, 15           '//Add 2009.01.22
                            LstParamNum.Add(True)
                        Case Else
                            LstParamNum.Add(False)
                    End Select
                End If
            Next
        Else
            '   更新処理
            StrSQL = "UPDATE " & StrTBL & " "
            StrSQL = StrSQL & "SET "
            ' In delete mode only DeleteFlg and the update stamps change; the row keeps all its
            ' other values.
            If ObjIntJobMode = 4 Then           '   削除
                StrSQL = StrSQL & "DeleteFlg=?, "
                LstParamVal.Add(AryUpdateData(25) & "")
                LstParamNum.Add(False)
            Else
                StrSQL = StrSQL & "NyukinDay=?, "              '//Add 2009.01.27
                LstParamVal.Add(AryUpdateData(1) & "")
                LstParamNum.Add(False)
                ' NyukinDay is always rewritten, but BlcNo is written only when the date moved, so
                ' an edit that keeps its date keeps its block number.
                If (StrNyukinDaySRC <> StrNyukinDayUWK) Then
                    StrSQL = StrSQL & "BlcNo=?, "              '//Add 2009.01.27
                    LstParamVal.Add(AryUpdateData(2) & "")
                    LstParamNum.Add(False)
                End If
                StrSQL = StrSQL & "NyukinGaku=?, "
                LstParamVal.Add(AryUpdateData(3) & "")
                LstParamNum.Add(True)
                StrSQL = StrSQL & "JishaFutanKin=?, "
                LstParamVal.Add(AryUpdateData(4) & "")
                LstParamNum.Add(True)
                StrSQL = StrSQL & "JishaFutanKbn=?, "
                LstParamVal.Add(AryUpdateData(5) & "")
                LstParamNum.Add(True)
                StrSQL = StrSQL & "TotalKin=?, "
                LstParamVal.Add(AryUpdateData(6) & "")
                LstParamNum.Add(True)
                StrSQL = StrSQL & "YobiTxt1=?, "        '//Add 2009.01.22
                LstParamVal.Add(AryUpdateData(16) & "")
                LstParamNum.Add(False)
                StrSQL = StrSQL & "YobiTxt2=?, "        '//Add 2009.01.22
                LstParamVal.Add(AryUpdateData(17) & "")
                LstParamNum.Add(False)
            End If
            StrSQL = StrSQL & "UpdateDay=?, "
            LstParamVal.Add(AryUpdateData(23) & "")
            LstParamNum.Add(False)
            StrSQL = StrSQL & "UpdateUser=? "
            LstParamVal.Add(AryUpdateData(24) & "")
            LstParamNum.Add(False)
            ' The row is matched by its loaded key, the date from lblNyukinDay and BlcNo from
            ' lblBlcNo, not by the entered values. This lets an edit that changes the date still
            ' find the original row.
            StrSQLCondition = "WHERE(CustomerCd=" & Val(Me.txtCustomerCd.Text) & ") " _
                    & "AND (NyukinDay=?) " _
                    & "AND (BlcNo=?) "
            LstParamVal.Add(StrNyukinDaySRC & "")
            LstParamNum.Add(False)
            LstParamVal.Add(Me.lblBlcNo.Text & "")
            LstParamNum.Add(True)
            StrSQL = StrSQL & StrSQLCondition
        End If

        '   データ更新処理実行
        Dim objTransTest As OleDb.OleDbTransaction

        ' The shared connection must already be open here; the transaction covers this single
        ' statement only.
        objTransTest = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        Try
            Dim objCmdTest As New OleDb.OleDbCommand(StrSQL, ComMjOLE.PubCnDat)
            For IntBlcNo = 0 To LstParamVal.Count - 1
                If LstParamNum(IntBlcNo) = True Then
                    objCmdTest.Parameters.AddWithValue("?", CDbl(LstParamVal(IntBlcNo)))
                Else
                    objCmdTest.Parameters.AddWithValue("?", LstParamVal(IntBlcNo))
                End If
            Next
            ' OleDb refuses to execute a command on a connection with a pending transaction unless
            ' the command is enlisted in it, so this assignment must come before ExecuteNonQuery.
            objCmdTest.Transaction = objTransTest
            objCmdTest.ExecuteNonQuery()
            objTransTest.Commit()

            objCmdTest.Dispose()

            BlnCommit = True
        Catch oExcept As Exception
            ' The message box shows the exception text and the full SQL so that the failing
            ' statement can be seen.
            objTransTest.Rollback()
            ComMjMsgBox.S_MsgBox(oExcept.Message.ToString & Chr(13) & Chr(10) _
                            & "P_Update Error" & Chr(13) & Chr(10) _
                            & StrSQL, "S", 1)
            MjComStringProc.S_DebugPrintCommon(oExcept.Message.ToString & "P_Update Error" & Chr(13) & Chr(10) _
                            & StrSQL)
        End Try

        ' BlnCommit becomes True only once Commit and Dispose have both returned.
        Return BlnCommit
    End Function

    ''' <summary>
    ''' After a yes/no prompt, sets the loaded row's KasanFlg to '1' when InIntMode is 1 and to '0'
    ''' for any other value. It then adds or subtracts the row's amount in the customer's totals row
    ''' and recomputes two derived amounts. The two writes use separate transactions, so the flag
    ''' change stays committed if the recomputation fails. Returns True when the prompt is declined,
    ''' when no close date is returned, or when the flag update commits and the totals either commit
    ''' or have no row; returns False when either write fails.
    ''' </summary>
    Private Function P_UpdateKasanMikasan(ByVal InIntMode As Integer) As Boolean
        ' ============================================================================================================
        '   処理　：　加算データの場合：未加算データに変更（一部手動入力金額を除き売掛データを再計算）、
        '             未加算データの場合：加算データに変更（同時に一部手動入力金額を含めた売掛データの再計算）
        '	備考　：
        '       引数　：  InIntMode  0:未加算 1:加算 
        '	戻値　：	True　：　加算済み取消しキャンセル
        '			    False　：　加算済み取消しを実行
        ' ============================================================================================================
        Dim AryTotalData() As String
        Dim BlnCancel As Boolean
        Dim BlnError As Boolean
        Dim StrSQL As String
        Dim StrTBL As String
        Dim StrMsg As String
        Dim StrMsgTitle As String
        Dim StrNendo As String
        Dim StrTuki As String
        Dim StrFULLBillYYYYMM As String
        Dim StrDayVal As String
        Dim DblNyukinGaku As Double

        StrNendo = ""
        StrTuki = ""

        ' StrNendo and StrTuki are cleared and then passed to this call; the mode 1 SET clause
        ' formats whatever they hold afterwards as KasanBillYYYY and KasanBillMM. The returned
        ' string, checked for empty below, becomes YobiDbl2.
        StrFULLBillYYYYMM = MjComTranslator.P_GetTransCommonZenakaiUrikakeShimeDay(StrNendo, StrTuki, "")

        StrMsgTitle = "入金日：" & Me.txtNyukinDay.Text & vbCrLf
        StrMsgTitle = StrMsgTitle & "入金額：" & MjComStringProc.P_NumFormatVB(Trim(Me.txtNyukinGaku.Text & ""), "#,##0") & vbCrLf

        ' The amount moved into or out of the totals comes from lblTotalKin, not from
        ' txtNyukinGaku shown on the prompt's first line. Blank or non-numeric text counts as 0.
        If IsNumeric(Trim(Me.lblTotalKin.Text & "")) = True Then
            '   未算で引き算する時用
            DblNyukinGaku = CDbl(Trim(Me.lblTotalKin.Text & ""))
        Else
            DblNyukinGaku = 0
        End If

        '   初期処理
        If StrFULLBillYYYYMM = "" Then
            ' Stops before any prompt or write when the lookup returned an empty string, and
            ' returns True with nothing changed.
            ComMjMsgBox.S_MsgBox("前回の縞日付の取得ができません。" & vbCrLf _
                                & "まだ一度も売掛締処理を実施されていない可能性があります。" & vbCrLf _
                                & "処理を継続できません。", "S", 1)
            BlnCancel = True
            Return BlnCancel
        End If

        '   確認処理
        If InIntMode = 1 Then
            '   未加算データを加算済データにする場合のメッセージ
            StrMsgTitle = StrMsgTitle & "の未加算データを加算済データにしてよろしいですか？" & vbCrLf & vbCrLf
            StrMsgTitle = StrMsgTitle & "[はい]：対象入金データを加算済データにします。" & vbCrLf
            StrMsgTitle = StrMsgTitle & "        該当顧客の売掛データの 御入金額 に " _
                & MjComStringProc.P_NumFormatVB(DblNyukinGaku.ToString, "#,##0") & " 円 加算します。"
        Else
            '   加算済データを未加算データにする場合のメッセージ
            StrMsgTitle = StrMsgTitle & "の加算済データを未加算データにしてよろしいですか？" & vbCrLf & vbCrLf
            StrMsgTitle = StrMsgTitle & "[はい]：対象入金データを未加算データにします。" & vbCrLf
            StrMsgTitle = StrMsgTitle & "        該当顧客の売掛データの 御入金額 から " _
                & MjComStringProc.P_NumFormatVB(DblNyukinGaku.ToString, "#,##0") & " 円 減算します。"
        End If

        ' Declining shows a notice and returns True with nothing written.
        If ComMjMsgBox.P_MsgYorN(StrMsgTitle, 1, 1) = False Then

            ComMjMsgBox.S_MsgBox("中止しました。", "I", 1)
            BlnCancel = True
            Return BlnCancel

        End If

        '   処理開始
        BlnCancel = False

        If PubIntProductOfKind = 2 Then
            StrTBL = "TblDtUrikakeNyukinHan"                '   売掛入金データ(CP8用)
        Else
            StrTBL = "TblDtUrikakeNyukinCP8"                '   売掛入金データ(CP8用)
        End If

        StrSQL = "UPDATE " & StrTBL & " "
        StrSQL = StrSQL & "SET "
        ' Mode 1 stamps the looked-up year and month and today's date; any other mode blanks those
        ' fields and sets YobiDbl2 to 0.
        If InIntMode = 1 Then
            '   加算済データに変更する場合
            '   未加算処理のフラグＯＦたの更新処理
            StrSQL = StrSQL & "KasanFlg ='1', "                 '   加算済フラグ
            StrSQL = StrSQL & "KasanBillYYYY ='" & MjComStringProc.P_NumFormatVB(StrNendo, "0000") & "', "  '   加算済年度
            StrSQL = StrSQL & "KasanBillMM ='" & MjComStringProc.P_NumFormatVB(StrTuki, "00") & "', "        '   加算済売掛月度
            StrSQL = StrSQL & "KonkaiBillDay ='" _
                & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(0)) & "', "             '   加算処理日
            ' CLng runs while the SQL is being built, before the transaction begins, so a
            ' non-numeric close-date string raises out of the method with nothing written.
            StrSQL = StrSQL & "YobiDbl2 =" & CLng(StrFULLBillYYYYMM) & ", "
        Else
            '   未加算データに変更する場合
            '   加算済処理のフラグをＯＦたの更新処理
            StrSQL = StrSQL & "KasanFlg ='0', "                 '   加算済フラグ
            StrSQL = StrSQL & "KasanBillYYYY ='', "             '   加算済年度
            StrSQL = StrSQL & "KasanBillMM ='', "               '   加算済月度
            StrSQL = StrSQL & "KonkaiBillDay ='', "             '   加算処理日
            StrSQL = StrSQL & "YobiDbl2 =" & 0 & ", "
        End If

        StrSQL = StrSQL & "UpdateDay ='" _
            & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(1)) & "', "                     '   更新時間
        StrSQL = StrSQL & "UpdateUser ='" _
            & MjComStringProc.P_GetForDbSetString(ComMjVariable.PubStrUserId) & "' "                            '   更新ユーザーＩＤ
        ' The row is matched by the loaded key in lblNyukinDay and lblBlcNo, so these must still
        ' hold the selected row's values. The date is normalised with the same P_DateFormat2 call
        ' that P_Update uses.
        StrSQL = StrSQL & "WHERE(CustomerCd=" & Val(Me.txtCustomerCd.Text) & ") " _
            & "AND (NyukinDay=?) " _
            & "AND (BlcNo=?) "

        Dim objTransTest As OleDb.OleDbTransaction

        objTransTest = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        Dim IntTrnsCreate As Integer

        BlnError = False
        IntTrnsCreate = 0
        Try
            Dim objCmdTest As New OleDb.OleDbCommand(StrSQL, ComMjOLE.PubCnDat)
            ' The parameters bind in the order of the two ? markers: the date first, then BlcNo as
            ' a Double.
            objCmdTest.Parameters.AddWithValue("?", MjComStringProc.P_DateFormat2(Me.lblNyukinDay.Text, 201) & "")
            objCmdTest.Parameters.AddWithValue("?", CDbl(Me.lblBlcNo.Text))
            objCmdTest.Transaction = objTransTest
            objCmdTest.ExecuteNonQuery()
            objTransTest.Commit()

            objCmdTest.Dispose()

            ' IntTrnsCreate records how far the work got. It is 1 after the flag update commits
            ' and 2 after the totals update commits; it is reset to 0 before the second write, so
            ' a failure there leaves it at 0.
            IntTrnsCreate = 1
            StrMsgTitle = "入金データを変更しました。"

        Catch oExcept As Exception
            objTransTest.Rollback()
            ComMjMsgBox.S_MsgBox(oExcept.Message.ToString & Chr(13) & Chr(10) _
                                    & "P_UpdateKasanMikasan Error" & Chr(13) & Chr(10) _
                                    & StrSQL, "S", 1)

            MjComStringProc.S_DebugPrintCommon(oExcept.Message.ToString & "P_UpdateKasanMikasan Error" _
                                                    & Chr(13) & Chr(10) _
                                                    & StrSQL)
            BlnError = True
        End Try

        '   該当得意先コードの売掛データを再計算
        If BlnError = False Then
            '   該当得意先コードの売掛データの最終データ
            ReDim AryTotalData(0)
            ' The totals are recomputed only when P_GetTransDtUrikakeDataALL reports a row for the
            ' customer; otherwise the flag change stands and the message notes that nothing was
            ' recomputed.
            If MjComTranslator.P_GetTransDtUrikakeDataALL(Me.txtCustomerCd.Text, AryTotalData) = True Then

                ' Indexes 3 to 7 are forced to 0 when not numeric, so blank fields do not make
                ' CDbl raise in the arithmetic.
                If IsNumeric(Trim(AryTotalData(4))) = False Then        '//Add 2009.01.22
                    AryTotalData(4) = "0"
                End If
                ' Example with index 3 at 50000, index 4 at 20000 and an amount of 10000: mode 1
                ' makes index 4 30000 and index 5 20000, while any other mode makes index 4 10000
                ' and index 5 40000.
                If InIntMode = 1 Then
                    AryTotalData(4) = (CDbl(Trim(AryTotalData(4))) + DblNyukinGaku).ToString   '   御入金額
                Else
                    AryTotalData(4) = (CDbl(Trim(AryTotalData(4))) - DblNyukinGaku).ToString   '   御入金額
                End If
                If IsNumeric(Trim(AryTotalData(3))) = False Then        '//Add 2009.01.22
                    AryTotalData(3) = 0
                End If
                If IsNumeric(Trim(AryTotalData(5))) = False Then        '//Add 2009.01.22
                    AryTotalData(5) = 0
                End If
                AryTotalData(5) = (CDbl(Trim(AryTotalData(3))) - CDbl(Trim(AryTotalData(4)))).ToString     '   御繰越額

                If IsNumeric(Trim(AryTotalData(6))) = False Then        '//Add 2009.01.22
                    AryTotalData(6) = "0"
                End If
                If IsNumeric(Trim(AryTotalData(7))) = False Then        '//Add 2009.01.22
                    AryTotalData(7) = "0"
                End If
                ' Index 8 includes index 7 only when the trimmed index 10 is exactly "0".
                ' Continuing the mode 1 example with index 6 at 5000 and index 7 at 1000, index 8
                ' is 26000 when index 10 is "0" and 25000 otherwise.
                If Trim(AryTotalData(10) & "") = "0" Then
                    AryTotalData(8) = (CDbl(Trim(AryTotalData(5))) + CDbl(Trim(AryTotalData(6))) + CDbl(Trim(AryTotalData(7)))).ToString       '   御請求額
                Else
                    AryTotalData(8) = (CDbl(Trim(AryTotalData(5))) + CDbl(Trim(AryTotalData(6)))).ToString       '   御請求額
                End If

                If PubIntProductOfKind = 2 Then
                    StrTBL = "TblDtUrikakeDataHan"                '   売掛データ(CP8用)
                Else
                    StrTBL = "TblDtUrikakeDataCP8"                  '   売掛データ(CP8用)
                End If

                StrSQL = "UPDATE " & StrTBL & " "
                StrSQL = StrSQL & "SET "
                ' The three amounts are formatted with pattern "0" and placed directly in the SQL
                ' text, not bound as parameters.
                StrSQL = StrSQL & "KonkaiNukinKin = " _
                    & MjComStringProc.P_NumFormatVB(AryTotalData(4), "0") & ", "                     '   今回入金額
                StrSQL = StrSQL & "KonkaiKurikoshiKin = " _
                    & MjComStringProc.P_NumFormatVB(AryTotalData(5), "0") & ", "                     '   今回繰越額
                StrSQL = StrSQL & "KonkaiSeikyuKin = " _
                    & MjComStringProc.P_NumFormatVB(AryTotalData(8), "0") & ", "                     '   今回請求額
                StrSQL = StrSQL & "UpdateDay ='" _
                    & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(1)) & "', "  '   更新時間
                StrSQL = StrSQL & "UpdateUser ='" _
                    & MjComStringProc.P_GetForDbSetString(ComMjVariable.PubStrUserId) & "' "         '   更新ユーザーＩＤ
                ' The WHERE clause matches on CustomerCd alone, so every row of this customer in
                ' the totals table receives the same three amounts.
                StrSQL = StrSQL & "WHERE(CustomerCd=" & Val(Me.txtCustomerCd.Text) & ") "

                '   データ更新処理実行
                Dim objTransTest2 As OleDb.OleDbTransaction

                ' This second transaction starts only after the first has committed, so the two
                ' writes cannot be rolled back together.
                objTransTest2 = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

                BlnError = False
                IntTrnsCreate = 0
                Try
                    Dim objCmd2Test As New OleDb.OleDbCommand(StrSQL, ComMjOLE.PubCnDat)
                    objCmd2Test.Transaction = objTransTest2
                    objCmd2Test.ExecuteNonQuery()
                    objTransTest2.Commit()

                    objCmd2Test.Dispose()

                    IntTrnsCreate = 2
                    StrMsgTitle = StrMsgTitle & vbCrLf & "売掛データを再計算しました。"

                Catch oExcept As Exception
                    objTransTest2.Rollback()
                    ComMjMsgBox.S_MsgBox(oExcept.Message.ToString & Chr(13) & Chr(10) _
                                            & "P_UpdateKasanMikasan 2 Error" & Chr(13) & Chr(10) _
                                            & StrSQL, "S", 1)

                    MjComStringProc.S_DebugPrintCommon(oExcept.Message.ToString & "P_UpdateKasanMikasan 2 Error" _
                                                            & Chr(13) & Chr(10) _
                                                            & StrSQL)
                End Try

            Else
                StrMsgTitle = StrMsgTitle & vbCrLf & "再計算対象の売掛データが有りません。"
            End If

            ' Success at either stage returns True. Stage 2 shows the combined message with style
            ' "I"; stage 1, where the flag changed but no totals row was found, shows it with
            ' style "C".
            If IntTrnsCreate = 2 Then
                BlnCancel = True
                ComMjMsgBox.S_MsgBox(StrMsgTitle, "I", 1)
            ElseIf IntTrnsCreate = 1 Then
                BlnCancel = True
                ComMjMsgBox.S_MsgBox(StrMsgTitle, "C", 1)
            Else
                ' Reached only when the totals write failed after the flag update had already
                ' committed; the flag change is not reverted.
                StrMsgTitle = "入金データの変更ができませんでした。"
                ComMjMsgBox.S_MsgBox(StrMsgTitle, "S", 1)
            End If
        End If

        ' BlnCancel is still False here only after a failed write.
        Return BlnCancel
    End Function

    ''' <summary>
    ''' Mode 0 also clears the customer fields and summary labels; any other value clears only the
    ''' entry fields, the loaded-key labels and the F7/F8 captions. Blanking lblBlcNo and
    ''' lblNyukinDay makes the next P_Update insert instead of update.
    ''' </summary>
    Private Sub S_FormClear(ByVal InIntClearMode As Integer)
        If InIntClearMode = 0 Then
            Me.txtCustomerCd.Text = ""
            Me.txtKbnTraide.Text = ""
            Me.txtKbnCustomer.Text = ""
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
            Me.lblDatePrintSeikyusho.Text = ""
            Me.lblMaeSeikyuKin.Text = ""
            Me.lblNukinKin.Text = ""
            Me.lblKurikoshiKin.Text = ""
            Me.lblOkaiageKin.Text = ""
            Me.lblSeikyuKin.Text = ""
            Me.lblNyukinTotalTemp.Text = ""
            Me.lblZanTotalTemp.Text = ""
        End If
        Me.lblBlcNo.Text = ""
        Me.lblNyukinDay.Text = ""
        Me.lblKasanFlg.Text = ""
        Me.txtNyukinDay.Text = ""
        Me.txtNyukinGaku.Text = ""
        Me.CmbYobiTxt2.SelectedIndex = -1
        Me.txtJishaFutanKin.Text = ""
        Me.CmbJishaFutanKbn.SelectedIndex = -1
        Me.txtYobiTxt1.Text = ""
        Me.lblTotalKin.Text = ""
        Me.CmdFkey7.Text = ""
        Me.CmdFkey8.Text = ""
    End Sub

    ''' <summary>
    ''' True switches to entry: it enables the input controls, disables FpSpread1, enables function
    ''' keys 9 to 11 and disables keys 1, 2, 3, 5, 7, 8 and 12. False does the reverse, and keys 4
    ''' and 6 are left unchanged either way.
    ''' </summary>
    Private Sub S_FormEnabled(ByVal InBlnEnabled As Boolean)
        Me.txtNyukinDay.Enabled = InBlnEnabled
        Me.txtNyukinGaku.Enabled = InBlnEnabled
        Me.CmbYobiTxt2.Enabled = InBlnEnabled
        Me.txtJishaFutanKin.Enabled = InBlnEnabled
        Me.CmbJishaFutanKbn.Enabled = InBlnEnabled
        Me.txtYobiTxt1.Enabled = InBlnEnabled
        Me.txtNyukinDay.TabStop = InBlnEnabled
        Me.txtNyukinGaku.TabStop = InBlnEnabled
        Me.txtJishaFutanKin.TabStop = InBlnEnabled
        Me.CmbJishaFutanKbn.TabStop = InBlnEnabled
        Me.txtYobiTxt1.TabStop = InBlnEnabled
        If InBlnEnabled = False Then
            Me.FpSpread1.Enabled = True

            Me.CmdFkey1.Enabled = True
            Me.CmdFkey2.Enabled = True
            Me.CmdFkey3.Enabled = True
            Me.CmdFkey5.Enabled = True
            Me.CmdFkey7.Enabled = True
            Me.CmdFkey8.Enabled = True
            Me.CmdFkey9.Enabled = False
            Me.CmdFkey10.Enabled = False
            Me.CmdFkey11.Enabled = False
            Me.CmdFkey12.Enabled = True
        Else
            Me.FpSpread1.Enabled = False

            ' Focus goes to the amount when a date is already present, as when editing a loaded
            ' row, and to the date otherwise. Appending a space before Trim still trims to "" for
            ' an empty box.
            If (Trim(Me.txtNyukinDay.Text & Space(1)) <> "") Then
                Me.txtNyukinGaku.Focus()
            Else
                Me.txtNyukinDay.Focus()
            End If

            Me.CmdFkey1.Enabled = False
            Me.CmdFkey2.Enabled = False
            Me.CmdFkey3.Enabled = False
            Me.CmdFkey5.Enabled = False
            Me.CmdFkey7.Enabled = False
            Me.CmdFkey8.Enabled = False
            Me.CmdFkey9.Enabled = True
            Me.CmdFkey10.Enabled = True
            Me.CmdFkey11.Enabled = True
            Me.CmdFkey12.Enabled = False
        End If
    End Sub

End Class
End Namespace
