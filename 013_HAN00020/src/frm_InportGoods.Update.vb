' Saves the checked rows of the FpSpread1 sheet into the goods master table named by
' frm_Main.ObjStrTargetMaster, copies the rows' picture files into frm_Main.ObjStrTargetPicDir and
' writes a text log. P_Update works in three phases. First it walks the sheet and turns each
' checked row into one INSERT or UPDATE statement, collecting source and target picture paths in
' parallel arrays. Then it runs every statement inside one transaction on PubCnDat, stopping and
' rolling back at the first failure. Only after a commit does it copy the pictures. The log text
' StrContents grows through all phases and is saved at the end, with its path added to
' ObjStrUpdMsg.
Imports System.Data.OleDb

Partial Public Class frm_InportGoods
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every collected statement ran and the transaction committed. Returns
    ''' False when the data database cannot be opened or a statement fails. Exceptions from
    ''' converting sheet cells in the build loop are not caught here and leave the method. Picture
    ''' copy failures are only logged and do not change the result.
    ''' </summary>
    Private Function P_Update() As Boolean
        ' The rate is fetched once, before the loop, and the same value goes into TaxRitsu for
        ' every INSERT and UPDATE built below.
        Dim ZeiRitu As Double = MjComTranslator.P_GetZeiritu(1, PubIntZeiShori, PubIntHasuShori)
        ' Set when a new row's key passes the Integer range; it drives the warning and the error
        ' log after the commit.
        Dim BlnMaxOver As Boolean = False
        Dim IntRowCnt As Integer
        Dim IntUpdCnt As Integer
        Dim StrSql As String
        Dim StrSqlUpd As String
        Dim StrFldOnly As String
        ' strFileName and StrFileNameOnly stay parallel: the same index holds a picture's source
        ' path and the file name it gets in the picture folder.
        Dim strFileName() As String = Nothing
        Dim StrFileNameOnly() As String = Nothing
        ' Holds the generated SQL statements in sheet-row order; like the picture arrays, slot 0
        ' is never filled.
        Dim StrCommandTEXT() As String = Nothing
        Dim StrContents As String
        Dim IntCnt As Integer = 0
        Dim StrFileName1 As String
        Dim StrFileTargetLog As String
        ' Running highest IdKey; each status-2 row takes the next value.
        Dim LngMaxCd As Long

        Dim objTran As System.Data.OleDb.OleDbTransaction
        Dim objCmd As OleDbCommand

        Dim errmsg As System.Exception
        Dim IntStart As Integer
        Dim IntStatus As Integer

        ' First marks whether this method opened the data database itself and must close it; after
        ' the build loop the same variable is reset and reused as the "a statement failed" flag.
        Dim BlnOpenModeData As Boolean


        ' With IntCnt at 0 each array gets one empty slot, so the first picture is stored at index
        ' 1 and the later loops start at 1.
        ReDim strFileName(IntCnt)
        ReDim StrFileNameOnly(IntCnt)

        ' Builds the log path from a special folder plus a P_GetDayOfNow(100) stamp.
        StrFileTargetLog = MjComFunc.P_GetFoderSpecial(1, True) & "CsutmarInportLog" & MjComStringProc.P_GetDayOfNow(100) & ".txt"
        ' The header line with the source file name means StrContents is never empty from here on.
        StrContents = "取込元テキストファイル：" & Trim(lblFile.Text & "") & vbCrLf

        ProgressBar1.Minimum = 0
        ' The bar is scaled to six units per sheet row, while the loops below set it to a row
        ' index and then add one per executed statement. For example, 10 rows give a maximum of
        ' 60; if row 9 is the last checked row and 5 statements run, the bar ends at 14.
        ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount * 6
        ProgressBar1.Value = 0

        '2009/12/05 クライアントをCITRIX接続対応にするためJETをADO・DBをSQLServerに移行 START
        BlnOpenModeData = False

        ' When the data database is not already open globally, this method opens it and records
        ' that in BlnOpenModeData, so it closes only what it opened.
        If PubBlnOpenModeData = False Then
            '販売品マスタは、SQL-Serverでもつ。   
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & _
                         "処理を中止します。", "S", 1)
                ' Jumps past all work and the log save; P_Update has not been assigned yet, so the
                ' function returns its default False.
                GoTo TRAP_RETURN
            Else
                'True処理したのは最後にクローズするため
                BlnOpenModeData = True
            End If
        End If
        '2009/12/05 クライアントをCITRIX接続対応にするためJETをADO・DBをSQLServerに移行 END


        P_Update = False

        '上書き追加を行う時の品名の重複チェックに最大値をチェックキーとして使用する。
        S_GetMaxIdKeyOnSpread()

        '最大コードとデータベース上の見なおす
        LngMaxCd = P_GetMaxValue(frm_Main.ObjStrTargetMaster, "IdKey", "")
        '取込ファイル中の最大値が、このプログラム除く他プログラムで登録したデータの最大値にもなる場合もある。
        If ObjLngMaxIdKeyOnSpd > LngMaxCd Then LngMaxCd = ObjLngMaxIdKeyOnSpd

        ' LngMaxCd is now the larger of the highest IdKey in the table and ObjLngMaxIdKeyOnSpd, so
        ' new keys start above both. For example, a table maximum of 120 and a sheet maximum of
        ' 150 give 151 for the first new row. The column list below fixes the order that every
        ' VALUES list built in the loop must follow.
        StrSql = "INSERT INTO " & frm_Main.ObjStrTargetMaster
        StrSql = StrSql & " ("
        StrSql = StrSql & "IdKey" & ", "
        StrSql = StrSql & "Grp1" & ", "
        StrSql = StrSql & "Grp2" & ", "
        StrSql = StrSql & "Grp3" & ", "
        StrSql = StrSql & "Grp4" & ", "
        StrSql = StrSql & "HINMEI" & ", "
        StrSql = StrSql & "HINMEI_KANA" & ", "
        StrSql = StrSql & "HINMEI_HIDE" & ", "
        StrSql = StrSql & "HINMEI_NOTE" & ", "
        StrSql = StrSql & "PRICE" & ", "
        StrSql = StrSql & "SP_PRICE1" & ", "
        StrSql = StrSql & "SP_PRICE2" & ", "
        StrSql = StrSql & "GENKA" & ", "
        StrSql = StrSql & "UNIT_NM" & ", "
        StrSql = StrSql & "MIN_UNIT" & ", "
        StrSql = StrSql & "MAX_SHOSU" & ", "
        StrSql = StrSql & "KazeiKbn" & ", "
        StrSql = StrSql & "TaxHoho" & ", "
        StrSql = StrSql & "TaxRitsu" & ", "
        StrSql = StrSql & "ZikoKanriKbn" & ", "
        StrSql = StrSql & "YobiNum1" & ", "
        StrSql = StrSql & "YobiNum2" & ", "
        StrSql = StrSql & "YobiNum3" & ", "
        StrSql = StrSql & "YobiText1" & ", "
        StrSql = StrSql & "YobiText2" & ", "
        StrSql = StrSql & "YobiText3" & ", "
        StrSql = StrSql & "SortId" & ", "
        StrSql = StrSql & "CreateDay" & ", "
        StrSql = StrSql & "CreateUser" & ", "
        StrSql = StrSql & "UpdateDay" & ", "
        StrSql = StrSql & "UpdateUser" & ", "
        StrSql = StrSql & "DeleteFlg" & ", "
        StrSql = StrSql & "PictureName1" & ", "
        StrSql = StrSql & "PictureName2" & ", "
        StrSql = StrSql & "PictureName3" & ", "
        StrSql = StrSql & "PictureName4" & ", "
        StrSql = StrSql & "PictureName5" & ", "
        StrSql = StrSql & "BarCode" & ") "

        StrSql = StrSql & "values ("

        ' IntStart counts the statements stored; StrCommandTEXT(0) stays empty.
        IntStart = 0
        ReDim StrCommandTEXT(IntStart)

        ' The counters rise when a statement is built, not when it runs, and are shown only after
        ' a commit.
        ObjIntAddCnt = 0
        ObjIntAddUpd = 0
        ' Only rows ticked in column 1 and holding a numeric status in column 27 are handled.
        ' Other rows produce no statement, no log line and no progress update.
        For IntRowCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            '2010.08.30 START 取り込み時の処理未処理を選択できない
            If FpSpread1.ActiveSheet.Cells(IntRowCnt, 1).Value = True Then
                '2010.08.30 END
                If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 27).Value & "")) = True Then
                    ' Status as the code uses it: 0 only logs, 1 inserts with the key already in
                    ' column 2, 2 inserts with a freshly assigned key, and any other number
                    ' updates the row whose IdKey is in column 2.
                    IntStatus = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 27).Value & "")

                    StrFileName1 = ""

                    ' A new row gets its key before any SQL is built. In both branches, column 0's
                    ' message gets the column 26 text, a tab and the key appended.
                    If IntStatus = 2 Then
                        LngMaxCd += 1
                        ' 2147483647 is the Integer maximum. Once it is passed, LngMaxCd keeps
                        ' rising, so every later status-2 row also overflows.
                        If LngMaxCd > 2147483647 Then
                            BlnMaxOver = True
                            '最大値を超えた場合の処理
                            FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value = 0

                            ' Setting column 2 to 0 makes the "0" test below skip the INSERT. An
                            ' overflowing row therefore gets no statement, no pictures and no log
                            ' line, but still receives the message text.
                            FpSpread1.ActiveSheet.Cells(IntRowCnt, 0).Value = FpSpread1.ActiveSheet.Cells(IntRowCnt, 0).Value & FpSpread1.ActiveSheet.Cells(IntRowCnt, 26).Value & vbTab & LngMaxCd
                        Else
                            FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value = LngMaxCd
                            FpSpread1.ActiveSheet.Cells(IntRowCnt, 0).Value = FpSpread1.ActiveSheet.Cells(IntRowCnt, 0).Value & FpSpread1.ActiveSheet.Cells(IntRowCnt, 26).Value & vbTab & LngMaxCd
                        End If
                    End If
                    ' StrFldOnly is built by appending, so it must start empty for each row or the
                    ' previous row's values would lead the new list.
                    StrFldOnly = ""
                    StrSqlUpd = ""

                    If Not IntStatus = 0 Then
                        ' StrFileName1 carries the finished statement; it stays empty when a row
                        ' is skipped, which the test after the branches relies on.
                        StrFileName1 = ""
                        If IntStatus = 1 Or IntStatus = 2 Then

                            ' A key of "0" marks the overflow case above, so the row is left out
                            ' entirely.
                            If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value).ToString = "0" Then
                                ' Values follow the INSERT column order exactly: IdKey from column
                                ' 2, Grp1 and Grp2 from columns 3 and 4, then the fixed and sheet
                                ' values in list order. Adding or moving a column here means
                                ' changing the column list in step.
                                StrFldOnly = StrFldOnly & "" & CLng(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "")) & ","
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 3).Value & "")) & "',"
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 4).Value & "")) & "',"
                                ' Grp3 and Grp4 are always inserted empty.
                                StrFldOnly = StrFldOnly & "'',"
                                StrFldOnly = StrFldOnly & "'',"
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 5).Value & "")) & "',"
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 6).Value & "")) & "',"
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 7).Value & "")) & "',"
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 8).Value & "")) & "',"
                                ' Numbers are converted with CDbl, CInt or CLng and written
                                ' unquoted. A blank or non-numeric cell throws here, before any
                                ' statement has run, and the exception leaves P_Update.
                                StrFldOnly = StrFldOnly & "" & CDbl(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 9).Value & "")) & ","
                                ' SP_PRICE1 and SP_PRICE2 are always 0 on insert.
                                StrFldOnly = StrFldOnly & "0,"
                                StrFldOnly = StrFldOnly & "0,"
                                StrFldOnly = StrFldOnly & "" & CDbl(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 10).Value & "")) & ","
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 11).Value & "")) & "',"
                                StrFldOnly = StrFldOnly & "" & CDbl(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 12).Value & "")) & ","
                                StrFldOnly = StrFldOnly & "" & CDbl(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 13).Value & "")) & ","
                                StrFldOnly = StrFldOnly & "" & CInt(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 14).Value & "")) & ","
                                StrFldOnly = StrFldOnly & "" & CInt(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 15).Value & "")) & ","
                                ' TaxRitsu comes from the rate fetched at the start, not from the
                                ' sheet.
                                StrFldOnly = StrFldOnly & "" & ZeiRitu & ","
                                StrFldOnly = StrFldOnly & "" & CInt(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 16).Value & "")) & ","
                                ' YobiNum1 to YobiNum3 get 0, and YobiText1 to YobiText3 get empty
                                ' strings.
                                StrFldOnly = StrFldOnly & "0,"
                                StrFldOnly = StrFldOnly & "0,"
                                StrFldOnly = StrFldOnly & "0,"
                                StrFldOnly = StrFldOnly & "'',"
                                StrFldOnly = StrFldOnly & "'',"
                                StrFldOnly = StrFldOnly & "'',"
                                StrFldOnly = StrFldOnly & "" & CInt(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 17).Value & "")) & ","
                                ' CreateDay and UpdateDay both get the P_GetDayOfNow(1) value, and
                                ' CreateUser and UpdateUser both get the current user id.
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                                ' DeleteFlg is written as the quoted text '0', here and in the
                                ' UPDATE.
                                StrFldOnly = StrFldOnly & "'0',"

                                '画像１
                                If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 18).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 18).BackColor <> Color.Red Then
                                    ' A picture is taken only when its cell (columns 18 to 22 for
                                    ' pictures 1 to 5) is non-blank and not coloured red. It is
                                    ' renamed to the key, "_n." and what P_GetFileExtMark returns
                                    ' for the source path; for key 151 and picture 1 the name
                                    ' starts "151_1.".
                                    IntCnt = IntCnt + 1
                                    ReDim Preserve strFileName(IntCnt)
                                    ReDim Preserve StrFileNameOnly(IntCnt)
                                    strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 18).Value & "")
                                    StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_1." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                    StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                                Else
                                    ' A skipped picture still needs a value, so an empty string
                                    ' keeps the value count equal to the column count.
                                    StrFldOnly = StrFldOnly & "'', "
                                End If
                                '画像２
                                If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 19).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 19).BackColor <> Color.Red Then
                                    IntCnt = IntCnt + 1
                                    ReDim Preserve strFileName(IntCnt)
                                    ReDim Preserve StrFileNameOnly(IntCnt)
                                    strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 19).Value & "")
                                    StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_2." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                    StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                                Else
                                    StrFldOnly = StrFldOnly & "'', "
                                End If
                                '画像３
                                If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 20).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 20).BackColor <> Color.Red Then
                                    IntCnt = IntCnt + 1
                                    ReDim Preserve strFileName(IntCnt)
                                    ReDim Preserve StrFileNameOnly(IntCnt)
                                    strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 20).Value & "")
                                    StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_3." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                    StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                                Else
                                    StrFldOnly = StrFldOnly & "'', "
                                End If
                                '画像4
                                If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 21).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 21).BackColor <> Color.Red Then
                                    IntCnt = IntCnt + 1
                                    ReDim Preserve strFileName(IntCnt)
                                    ReDim Preserve StrFileNameOnly(IntCnt)
                                    strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 21).Value & "")
                                    StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_4." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                    StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                                Else
                                    StrFldOnly = StrFldOnly & "'', "
                                End If
                                '画像5
                                If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 22).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 22).BackColor <> Color.Red Then
                                    IntCnt = IntCnt + 1
                                    ReDim Preserve strFileName(IntCnt)
                                    ReDim Preserve StrFileNameOnly(IntCnt)
                                    strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 22).Value & "")
                                    StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_5." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                    StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                                Else
                                    StrFldOnly = StrFldOnly & "'', "
                                End If

                                ' BarCode from column 23 closes the list, without a trailing
                                ' comma.
                                StrFldOnly = StrFldOnly & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 23).Value & "")) & "' "
                                StrFldOnly = StrFldOnly & ")"

                                ' The insert statement is the fixed column list plus this row's
                                ' values.
                                StrFileName1 = StrSql & StrFldOnly
                                ObjIntAddCnt += 1
                                ' The log line holds the row index, the key and the column 0
                                ' message. Its line breaks become tabs so each row stays on one
                                ' log line.
                                StrContents = StrContents & IntRowCnt & "行目=◎追加しました。" & _
                                    "CD=" & Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & _
                                    " MSG=" & vbTab & Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 0).Value & "").Replace(vbCrLf, vbTab) & vbCrLf
                            End If
                        Else
                            ' Any status other than 0, 1 or 2 becomes an UPDATE keyed by column 2.
                            ' It rewrites the same fields as the insert except Grp3, Grp4,
                            ' SP_PRICE1, SP_PRICE2, the Yobi fields and the Create fields, which
                            ' keep their stored values.
                            StrSqlUpd = "UPDATE " & frm_Main.ObjStrTargetMaster & " "
                            StrSqlUpd = StrSqlUpd & "SET "
                            StrSqlUpd = StrSqlUpd & "Grp1 = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 3).Value & "")) & "', "
                            StrSqlUpd = StrSqlUpd & "Grp2 = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 4).Value & "")) & "',"
                            StrSqlUpd = StrSqlUpd & "HINMEI = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 5).Value & "")) & "', "
                            StrSqlUpd = StrSqlUpd & "HINMEI_KANA = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 6).Value & "")) & "', "
                            StrSqlUpd = StrSqlUpd & "HINMEI_HIDE = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 7).Value & "")) & "', "
                            StrSqlUpd = StrSqlUpd & "HINMEI_NOTE = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 8).Value & "")) & "', "
                            ' As in the insert, numeric cells that do not convert throw here,
                            ' outside any Try.
                            StrSqlUpd = StrSqlUpd & "PRICE = " & CDbl(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 9).Value & "")) & ", "
                            StrSqlUpd = StrSqlUpd & "GENKA = " & CDbl(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 10).Value & "")) & ", "
                            StrSqlUpd = StrSqlUpd & "UNIT_NM = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 11).Value & "")) & "', "
                            StrSqlUpd = StrSqlUpd & "MIN_UNIT = " & CDbl(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 12).Value & "")) & ", "
                            StrSqlUpd = StrSqlUpd & "MAX_SHOSU = " & CDbl(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 13).Value & "")) & ", "
                            StrSqlUpd = StrSqlUpd & "KazeiKbn = " & CInt(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 14).Value & "")) & ", "
                            StrSqlUpd = StrSqlUpd & "TaxHoho = " & CInt(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 15).Value & "")) & ", "
                            StrSqlUpd = StrSqlUpd & "TaxRitsu  = " & ZeiRitu & ", "
                            StrSqlUpd = StrSqlUpd & "ZikoKanriKbn = " & CInt(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 16).Value & "")) & ", "
                            StrSqlUpd = StrSqlUpd & "SortId = " & CInt(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 17).Value & "")) & ", "
                            StrSqlUpd = StrSqlUpd & "UpdateDay = " & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "
                            StrSqlUpd = StrSqlUpd & "UpdateUser = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "', "
                            ' Every SET item up to here ends with ", " so the optional picture
                            ' items can follow. The BarCode item below must stay last because it
                            ' has no trailing comma.
                            StrSqlUpd = StrSqlUpd & "DeleteFlg = '0', "

                            '画像１
                            If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 18).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 18).BackColor <> Color.Red Then
                                ' Unlike the insert, a blank or red picture cell adds no SET item,
                                ' so the stored PictureName for that slot is kept rather than
                                ' cleared.
                                IntCnt = IntCnt + 1
                                ReDim Preserve strFileName(IntCnt)
                                ReDim Preserve StrFileNameOnly(IntCnt)
                                strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 18).Value & "")
                                StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_1." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                StrSqlUpd = StrSqlUpd & "PictureName1 =" & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                            End If
                            '画像２
                            If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 19).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 19).BackColor <> Color.Red Then
                                IntCnt = IntCnt + 1
                                ReDim Preserve strFileName(IntCnt)
                                ReDim Preserve StrFileNameOnly(IntCnt)
                                strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 19).Value & "")
                                StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_2." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                StrSqlUpd = StrSqlUpd & "PictureName2 =" & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                            End If
                            '画像３
                            If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 20).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 20).BackColor <> Color.Red Then
                                IntCnt = IntCnt + 1
                                ReDim Preserve strFileName(IntCnt)
                                ReDim Preserve StrFileNameOnly(IntCnt)
                                strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 20).Value & "")
                                StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_3." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                StrSqlUpd = StrSqlUpd & "PictureName3 =" & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                            End If
                            '画像4
                            If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 21).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 21).BackColor <> Color.Red Then
                                IntCnt = IntCnt + 1
                                ReDim Preserve strFileName(IntCnt)
                                ReDim Preserve StrFileNameOnly(IntCnt)
                                strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 21).Value & "")
                                StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_4." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                StrSqlUpd = StrSqlUpd & "PictureName4 =" & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                            End If
                            '画像5
                            If Not Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 22).Value & "") = "" And FpSpread1.ActiveSheet.Cells(IntRowCnt, 22).BackColor <> Color.Red Then
                                IntCnt = IntCnt + 1
                                ReDim Preserve strFileName(IntCnt)
                                ReDim Preserve StrFileNameOnly(IntCnt)
                                strFileName(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 22).Value & "")
                                StrFileNameOnly(IntCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & "_5." & MjComStringProc.P_GetFileExtMark(strFileName(IntCnt))
                                StrSqlUpd = StrSqlUpd & "PictureName5 =" & "'" & MjComStringProc.P_GetForDbSetString(StrFileNameOnly(IntCnt)) & "', "
                            End If

                            StrSqlUpd = StrSqlUpd & "BarCode = " & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 23).Value & "")) & "' "

                            ' The WHERE clause uses the key from column 2, unquoted. An UPDATE
                            ' that matches no row does not fail, and it is still counted and
                            ' logged as overwritten.
                            StrSqlUpd = StrSqlUpd & "WHERE IdKey= " & CLng(Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "")) & " "
                            StrFileName1 = StrSqlUpd
                            ObjIntAddUpd += 1
                            StrContents = StrContents & IntRowCnt & "行目=◎上書きしました。" & _
                                "CD=" & Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 2).Value & "") & _
                                " MSG=" & vbTab & Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 0).Value & "").Replace(vbCrLf, vbTab) & vbCrLf
                        End If
                        ' Only non-empty statements are stored, so skipped rows leave no gap in
                        ' StrCommandTEXT.
                        If Not StrFileName1 = "" Then
                            IntStart = IntStart + 1
                            ReDim Preserve StrCommandTEXT(IntStart)
                            StrCommandTEXT(IntStart) = StrFileName1
                        End If
                    Else
                        ' Status 0 rows are only logged.
                        StrContents = StrContents & IntRowCnt & "行目=×何もしません。" & _
                            "MSG=" & Trim(FpSpread1.ActiveSheet.Cells(IntRowCnt, 0).Value & "").Replace(vbCrLf, vbTab) & vbCrLf
                    End If

                    ' Progress is set to the row index, not to a count of handled rows.
                    ProgressBar1.Value = IntRowCnt
                End If
            End If
        Next IntRowCnt

        '2009/12/05 クライアントをCITRIX接続対応にするためJETをADO・DBをSQLServerに移行 START
        If BlnOpenModeData = True Then
            ' The data database opened at the start is closed before the transaction; the
            ' statements run on PubCnDat.
            S_JetMdbCloseDataMdb()
        End If

        ' All statements share one ReadCommitted transaction, so either every built row is saved
        ' or, after a failure, none is.
        objTran = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        ' The build phase's progress becomes the base for the execution phase.
        IntUpdCnt = ProgressBar1.Value

        ' From here on, BlnOpenModeData means "a statement failed".
        BlnOpenModeData = False

        ' Starts at 1 because slot 0 is empty. With no statements UBound is 0, the loop does
        ' nothing, and the empty transaction is committed.
        For IntRowCnt = 1 To UBound(StrCommandTEXT)
            Try

                ' Each statement gets its own command enlisted in the shared transaction; OleDb
                ' requires the Transaction property to be set while the connection has a pending
                ' transaction.
                objCmd = New OleDbCommand(StrCommandTEXT(IntRowCnt), PubCnDat)
                objCmd.Transaction = objTran
                objCmd.ExecuteNonQuery()
                objCmd.Dispose()

            Catch errmsg
                Dim StrMsg As String
                '2011/03/18 Upd START

                StrMsg = errmsg.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & StrCommandTEXT(IntRowCnt)
                ' The message includes the failing SQL text so the bad row can be found; the same
                ' text goes to the debug output.
                S_MsgBox(StrMsg, "S", 1)

                MjComStringProc.S_DebugPrintCommon(errmsg.Message.ToString & "P_Update Error" & vbCrLf & StrCommandTEXT(IntRowCnt))
                '2011/03/18 Upd START

                BlnOpenModeData = True
                ' The first failure ends the loop, and the remaining statements are not tried.
                Exit For
            End Try

            ' Advances the bar by one per executed statement on top of the build phase's value.
            ProgressBar1.Value = IntUpdCnt + IntRowCnt
        Next IntRowCnt

        ' The commit happens only when no statement failed, so the counts shown below describe
        ' rows that were actually saved.
        If Not BlnOpenModeData = True Then
            objTran.Commit()
            If ObjIntAddCnt = 0 And ObjIntAddUpd = 0 Then
                lblInfo.Text = "追加、上書 対象件数は ０ 件でした。"
                ObjStrUpdMsg = lblInfo.Text
            Else
                If ObjIntAddCnt > 0 Then
                    lblInfo.Text = ObjIntAddCnt & " 件 追加しました。"
                    ObjStrUpdMsg = lblInfo.Text
                End If
                If ObjIntAddUpd > 0 Then
                    ' The overwrite count is appended to the label's current text; with 3 inserts
                    ' and 2 updates it reads "3 件 追加しました。  2 件 上書きしました。".
                    lblInfo.Text = lblInfo.Text & "  " & ObjIntAddUpd & " 件 上書きしました。"
                    ObjStrUpdMsg = lblInfo.Text
                End If
            End If

            ' The overflow warning comes after a successful commit, because the other rows were
            ' still saved.
            If BlnMaxOver = True Then
                S_MsgBox("管理機能の限界を超えました。" & vbCrLf & _
                              "これ以上のデータは追加できません。" & vbCrLf & _
                              "追加できないデータが発生しました。", "S", 1)

                '最大コードがオーバーしました。
                PubStrCtrl001 = "ER"
                ' The logged value is LngMaxCd after the last new row. For example, two
                ' overflowing rows after a table maximum of 2147483647 log 2147483649.
                PubStrLogMemo = Me.Name.ToString & ":販売品マスタCD限界値オーバー" & LngMaxCd & " > " & 2147483647
                S_PutLogCP8DB011Control()
            End If

            P_Update = True
        Else
            ' On failure nothing is saved and P_Update stays False. The picture copy below is
            ' skipped, but the log, including its "added" and "overwritten" lines, is still
            ' written.
            objTran.Rollback()
        End If

        '画像ファイル設定
        If Not BlnOpenModeData = True Then
        ' Pictures are copied only after a commit, so rolled-back rows never put files in the
        ' picture folder. If no picture was collected, UBound is 0 and the loop does not run.
        For IntRowCnt = 1 To UBound(StrFileNameOnly)
            ' An existing file with the target name is deleted first; a failed delete is logged
            ' and the copy is still attempted.
            If Not Dir(frm_Main.ObjStrTargetPicDir & StrFileNameOnly(IntRowCnt)) = "" Then
                '既存のファイルを消す
                If MjComFileCtrl.P_FileDelete(frm_Main.ObjStrTargetPicDir & StrFileNameOnly(IntRowCnt)) = False Then
                    StrContents = StrContents & "既存の画像ファイル= " & frm_Main.ObjStrTargetPicDir & StrFileNameOnly(IntRowCnt) & " の削除に失敗しました。" & vbCrLf
                End If
            End If

            ' Copy failures are only logged and do not change P_Update.
            If MjComFileCtrl.P_FileCopy(strFileName(IntRowCnt), frm_Main.ObjStrTargetPicDir & StrFileNameOnly(IntRowCnt), True) = False Then
                StrContents = StrContents & "画像ファイル= " & frm_Main.ObjStrTargetPicDir & StrFileNameOnly(IntRowCnt) & " の設定に失敗しました。" & vbCrLf
            Else
                StrContents = StrContents & "画像ファイル= " & frm_Main.ObjStrTargetPicDir & StrFileNameOnly(IntRowCnt) & " を設定しました。" & vbCrLf
            End If
        Next IntRowCnt
        End If

        ' StrContents always holds at least the header line, so this save runs whenever the method
        ' gets this far.
        If Not StrContents = "" Then
            MjComFunc.S_PutTextData(StrFileTargetLog, StrContents, False)
            ' The log path is appended to ObjStrUpdMsg, after the summary set above.
            ObjStrUpdMsg = ObjStrUpdMsg & vbCrLf & vbCrLf & _
                           "ログファイルを　" & StrFileTargetLog & " に出力しました。"
        End If
' Reached directly from the failed database open, which skips the log save.
TRAP_RETURN:
    End Function
End Class
