Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports CP8DB009.ComMjVariable

Partial Public Class frm_InportCar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports the rows of FpSpread1's active sheet into TblMfCustomerCarNew in three phases. First
    ''' it builds one INSERT statement for each row that is to receive a new key. Then it runs all
    ''' of them in a single transaction. After a commit it copies each queued row's picture files
    ''' into the customer-car picture folder under the new key. It returns True only after the
    ''' commit; a database open failure or any failed INSERT leaves it False.
    ''' </summary>
    Private Function P_Update() As Boolean

        ' The early Exit Function after a failed open depends on this default, so that path
        ' reports failure without touching the sheet or the log.
        P_Update = False

        '***************************************
        'データベースにデータを挿入します。
        '***************************************
        Dim StrLog_Info As String
        Dim StrFilNam As String
        ' The log path is the special-folder result, a fixed prefix, the current-day stamp and
        ' ".txt"; the file is written near the end by S_PutTextData, and its path is appended to
        ' ObjStrUpdMsg.
        StrFilNam = MjComFunc.P_GetFoderSpecial(1, True) & "CsutCarInportLog" & MjComStringProc.P_GetDayOfNow(100) & ".txt"
        ' Appending "" turns a Nothing label text into an empty string before Trim. Because this
        ' line always adds text, StrLog_Info is never empty by the time the log is written.
        StrLog_Info = "取込元テキストファイル：" & Trim(lblFile.Text & "") & vbNewLine

        ' I_InsertNum counts queued INSERT statements, not committed ones. It drives the demo
        ' quota check inside the row loop and the result message after commit.
        Dim I_InsertNum As Integer
        Dim I_UpdateNum As Integer

        ' Records whether this call opened the data connection itself, so that only a connection
        ' opened here is closed at the end; a connection already open in data mode is reused and
        ' left open.
        Dim ObjBlnIsOpened As Boolean

        ObjBlnIsOpened = False

        ' When the data connection is not yet open in data mode, it is opened here; everything
        ' below uses ComMjOLE.PubCnDat, so it must be open before the transaction begins.
        If ComMjOLE.PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                Dim ObjStrMsg As String
                Dim ObjStrMsgType As String
                Dim ObjIntRtn As Integer

                ' The message reads "database OPEN error, processing is aborted".
                ObjStrMsg = "データベースOPENエラー" & vbNewLine & "処理を中止します。"
                ObjStrMsgType = "S"
                ObjIntRtn = 1
                ComMjMsgBox.S_MsgBox(
                    ObjStrMsg,
                    ObjStrMsgType,
                    ObjIntRtn
                )

                ' Leaves before any progress, SQL or log work, so no log file is written for this
                ' failure and the method returns False.
                Exit Function
            End If

            ' Set only after a successful open, so the close at the end matches exactly one open
            ' made by this call.
            ObjBlnIsOpened = True
        End If

        P_Update = False

        ProgressBar1.Minimum = 0
        ' The maximum allows one step per sheet row for each of the three phases: building,
        ' inserting and picture copying. Example: 10 rows give a maximum of 30; building ends at
        ' 10, 4 inserts reach 14, 2 picture slots reach 16, and the last line of the method forces
        ' 30.
        ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount * 3
        ProgressBar1.Value = 0

        Dim StrSQL_Header As String

        ' The column list below must stay in the same order as the values appended per row, one
        ' value per column (116 in all, numbered 0 to 115 by the trailing comments). Inserting or
        ' removing a column here requires the matching change at the same position in the value
        ' list.
        StrSQL_Header = "INSERT INTO TblMfCustomerCarNew"
        StrSQL_Header = StrSQL_Header & " ("
        ' CustCarIdKey is the first column, so the generated key is the first value appended for
        ' every row.
        StrSQL_Header = StrSQL_Header & "CustCarIdKey, "
        StrSQL_Header = StrSQL_Header & "CustomerCd, "
        StrSQL_Header = StrSQL_Header & "OrderNo, "
        StrSQL_Header = StrSQL_Header & "ShinChuKbn, "
        StrSQL_Header = StrSQL_Header & "ShireSharyoKey, "
        StrSQL_Header = StrSQL_Header & "ShiyoKbn, "
        StrSQL_Header = StrSQL_Header & "TenknboUmu, "
        StrSQL_Header = StrSQL_Header & "DateNosha, "
        StrSQL_Header = StrSQL_Header & "SokoKyoriNosha, "
        StrSQL_Header = StrSQL_Header & "NoshaKbn, "
        StrSQL_Header = StrSQL_Header & "HoshoKbn, "
        StrSQL_Header = StrSQL_Header & "HoshoMonths, "
        StrSQL_Header = StrSQL_Header & "HoshoKyori, "
        StrSQL_Header = StrSQL_Header & "CarName, "
        StrSQL_Header = StrSQL_Header & "CarKindNm, "
        StrSQL_Header = StrSQL_Header & "GradeType, "
        StrSQL_Header = StrSQL_Header & "BodyColor, "
        StrSQL_Header = StrSQL_Header & "Katashiki, "
        StrSQL_Header = StrSQL_Header & "GendokiKatashiki, "
        StrSQL_Header = StrSQL_Header & "Doors, "
        StrSQL_Header = StrSQL_Header & "KatashikiNo, "
        StrSQL_Header = StrSQL_Header & "RuibetsuNo, "
        StrSQL_Header = StrSQL_Header & "SoHaikiryo1, "
        StrSQL_Header = StrSQL_Header & "SoHaikiryoView1, "
        StrSQL_Header = StrSQL_Header & "HaikiryoUnit1, "
        StrSQL_Header = StrSQL_Header & "SoHaikiryo2, "
        StrSQL_Header = StrSQL_Header & "SoHaikiryoView2, "
        StrSQL_Header = StrSQL_Header & "HaikiryoUnit2, "
        StrSQL_Header = StrSQL_Header & "Hensokuki, "
        StrSQL_Header = StrSQL_Header & "Sobihin, "
        StrSQL_Header = StrSQL_Header & "JidoshaShubetsu, "
        StrSQL_Header = StrSQL_Header & "Youto, "
        StrSQL_Header = StrSQL_Header & "JikaJigyoKbn, "
        StrSQL_Header = StrSQL_Header & "ShataiKeijo, "
        StrSQL_Header = StrSQL_Header & "SaidaiSekisai1, "
        StrSQL_Header = StrSQL_Header & "SaidaiSekisai2, "
        StrSQL_Header = StrSQL_Header & "sharyoSojuryo1, "
        StrSQL_Header = StrSQL_Header & "sharyoSojuryo2, "
        StrSQL_Header = StrSQL_Header & "JoshaTeiin1, "
        StrSQL_Header = StrSQL_Header & "JoshaTeiin2, "
        StrSQL_Header = StrSQL_Header & "SharyoJuryo, "
        StrSQL_Header = StrSQL_Header & "JikuJuMaeMae, "
        StrSQL_Header = StrSQL_Header & "JikuJuMaeAto, "
        StrSQL_Header = StrSQL_Header & "JikuJuAtoMae, "
        StrSQL_Header = StrSQL_Header & "JikuJuAtoAto, "
        StrSQL_Header = StrSQL_Header & "SizeNagasa, "
        StrSQL_Header = StrSQL_Header & "SizeHaba, "
        StrSQL_Header = StrSQL_Header & "SizeTakasa, "
        StrSQL_Header = StrSQL_Header & "NenryoShurui, "
        StrSQL_Header = StrSQL_Header & "NenryoKbnNo, "
        StrSQL_Header = StrSQL_Header & "ShonenGengo, "
        StrSQL_Header = StrSQL_Header & "ShonenNen, "
        StrSQL_Header = StrSQL_Header & "ShonenTuki, "
        StrSQL_Header = StrSQL_Header & "DateToroku, "
        StrSQL_Header = StrSQL_Header & "ShadaiBango, "
        StrSQL_Header = StrSQL_Header & "RikuunKyoku, "
        StrSQL_Header = StrSQL_Header & "NumPlateNum1, "
        StrSQL_Header = StrSQL_Header & "NumPlateKigo, "
        StrSQL_Header = StrSQL_Header & "NumPlateNum2, "
        StrSQL_Header = StrSQL_Header & "Gengo, "
        StrSQL_Header = StrSQL_Header & "Nenshiki_Keishiki, "
        StrSQL_Header = StrSQL_Header & "DateShaken, "
        StrSQL_Header = StrSQL_Header & "SokoKyori, "
        StrSQL_Header = StrSQL_Header & "OwnerName, "
        StrSQL_Header = StrSQL_Header & "OwnerAddress, "
        StrSQL_Header = StrSQL_Header & "OperaterName, "
        StrSQL_Header = StrSQL_Header & "OperaterAddress, "
        StrSQL_Header = StrSQL_Header & "SiyoHonkyoti, "
        StrSQL_Header = StrSQL_Header & "JidoshaShozaiti, "
        StrSQL_Header = StrSQL_Header & "Notes, "
        StrSQL_Header = StrSQL_Header & "NiniHokenShurui, "
        StrSQL_Header = StrSQL_Header & "NiniHokenSharyoMensekiKin, "
        StrSQL_Header = StrSQL_Header & "NiniHokenSharyoShurui, "
        StrSQL_Header = StrSQL_Header & "NiniHokenSharyoKin, "
        StrSQL_Header = StrSQL_Header & "NiniHokenGenteiShurui, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTaijinKbn, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTaijinShurui, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTaijinKin, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTaibutsuKbn, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTaibutsuMensekiKin, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTaibutsuShurui, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTaibutsuKin, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTojoshaShurui, "
        StrSQL_Header = StrSQL_Header & "NiniHokenTojoshaKin, "
        StrSQL_Header = StrSQL_Header & "NiniHokenKin, "
        StrSQL_Header = StrSQL_Header & "NiniHokenCompany, "
        StrSQL_Header = StrSQL_Header & "NiniHokenShoshoNo, "
        StrSQL_Header = StrSQL_Header & "NiniHokenSta, "
        StrSQL_Header = StrSQL_Header & "NiniHokenEnd, "
        StrSQL_Header = StrSQL_Header & "NiniHokenNotes, "
        StrSQL_Header = StrSQL_Header & "JibaisekiCompany, "
        StrSQL_Header = StrSQL_Header & "JibaisekiShoshoNo, "
        StrSQL_Header = StrSQL_Header & "JibaisekiSta, "
        StrSQL_Header = StrSQL_Header & "JibaisekiEnd, "
        StrSQL_Header = StrSQL_Header & "JibaisekiNotes, "
        StrSQL_Header = StrSQL_Header & "SecretNotes, "
        StrSQL_Header = StrSQL_Header & "PictureName1, "
        StrSQL_Header = StrSQL_Header & "PictureName2, "
        StrSQL_Header = StrSQL_Header & "PictureName3, "
        StrSQL_Header = StrSQL_Header & "PictureName4, "
        StrSQL_Header = StrSQL_Header & "PictureName5, "
        StrSQL_Header = StrSQL_Header & "TextYobi1, "
        StrSQL_Header = StrSQL_Header & "TextYobi2, "
        StrSQL_Header = StrSQL_Header & "TextYobi3, "
        StrSQL_Header = StrSQL_Header & "TextYobi4, "
        StrSQL_Header = StrSQL_Header & "TextYobi5, "
        StrSQL_Header = StrSQL_Header & "OutFlg1, "
        StrSQL_Header = StrSQL_Header & "OutFlg2, "
        StrSQL_Header = StrSQL_Header & "OutFlg3, "
        StrSQL_Header = StrSQL_Header & "OutFlg4, "
        StrSQL_Header = StrSQL_Header & "OutFlg5, "
        StrSQL_Header = StrSQL_Header & "CreateDay, "
        StrSQL_Header = StrSQL_Header & "CreateUser, "
        StrSQL_Header = StrSQL_Header & "UpdateDay, "
        StrSQL_Header = StrSQL_Header & "UpdateUser, "
        ' DeleteFlg is the last column and has no trailing comma; its value '0' is the one that
        ' closes the VALUES parenthesis.
        StrSQL_Header = StrSQL_Header & "DeleteFlg "
        StrSQL_Header = StrSQL_Header & ") "
        ' Each row's value string is appended to this shared header, so the header is built once
        ' and reused for every statement.
        StrSQL_Header = StrSQL_Header & "values ("

        Dim IntInsertSqlCnt As Integer
        IntInsertSqlCnt = 0
        Dim ObjStrArrayInsertSQL() As String
        ' The statement array is used from index 1: slot 0 stays empty, each queued statement goes
        ' to the next index, and execution runs from 1 to UBound. With nothing queued, UBound is 0
        ' and the execution loop does not run.
        ReDim ObjStrArrayInsertSQL(IntInsertSqlCnt)

        I_InsertNum = 0
        I_UpdateNum = 0

        Dim ObjLngNewCode As Long
        ' The value returned here is the base for new keys: each row added with a new code takes
        ' the next number. Example: a result of 120 gives 121, 122, … in sheet order. It is held
        ' in a Long so that stepping past Int32.MaxValue can be detected rather than overflowing.
        ObjLngNewCode = ComMjOLE.P_GetMaxValue("TblMfCustomerCarNew", "CustCarIdKey", "")

        Dim ObjIntInsertableCount As Integer

        ObjIntInsertableCount = 0

        ' The count this call leaves in ObjIntInsertableCount is consulted only when PubBlnDemo is
        ' True, right after each statement is queued.
        MjComFunc.P_RecordAddNewDemoLimitCheck(
            "TblMfCustomerCarNew",
            "",
            True, True,
            ObjIntInsertableCount
        )

        Dim IntCarPicCnt As Integer

        ' These six arrays run in parallel, indexed from 1 like the statement array. Slot k holds
        ' the new key of a queued row and the source paths of its up to five pictures; a path is
        ' "" when that picture is not taken.
        Dim ObjStrArrayCustCarNo() As String
        Dim ObjStrArrayCarPicOrgFileName1() As String '格納するオリジナルファイル名 
        Dim ObjStrArrayCarPicOrgFileName2() As String '格納するオリジナルファイル名
        Dim ObjStrArrayCarPicOrgFileName3() As String
        Dim ObjStrArrayCarPicOrgFileName4() As String
        Dim ObjStrArrayCarPicOrgFileName5() As String

        IntCarPicCnt = 0

        ReDim ObjStrArrayCustCarNo(IntCarPicCnt)
        ReDim ObjStrArrayCarPicOrgFileName1(IntCarPicCnt)  '格納するオリジナルファイル名 
        ReDim ObjStrArrayCarPicOrgFileName2(IntCarPicCnt)
        ReDim ObjStrArrayCarPicOrgFileName3(IntCarPicCnt)
        ReDim ObjStrArrayCarPicOrgFileName4(IntCarPicCnt)
        ReDim ObjStrArrayCarPicOrgFileName5(IntCarPicCnt)

        Dim IntRowCounter As Integer

        ' Neither flag is ever reset inside the loop. Once the demo quota is reached or the key
        ' range is exceeded, every later row that needs a new code is skipped and logged, while
        ' rows marked to skip are still logged normally.
        Dim ObjBlnIsAddingStopped As Boolean
        Dim ObjBlnIsAddingOverLimit As Boolean

        ObjBlnIsAddingStopped = False
        ObjBlnIsAddingOverLimit = False

        ' Each sheet row ends in exactly one outcome: a queued INSERT or a log line explaining why
        ' it was not added.
        For IntRowCounter = 0 To FpSpread1.ActiveSheet.RowCount - 1
            Dim StrInsertSQL_Spep As String = ""
            Dim IntOprFlg As Integer
            Dim ObjColor As System.Drawing.Color

            ' Column 1's background colour classifies the row by matching the background of one of
            ' two legend labels. For a match, the radio button belonging to that case decides
            ' between adding under a new code (2) and leaving the row out (0).
            ObjColor = FpSpread1.ActiveSheet.Cells(IntRowCounter, 1).BackColor
            ' A row coloured like lblCode3DblMf is added under a new code only when Rbtn2NewCd is
            ' checked.
            If ObjColor = lblCode3DblMf.BackColor Then
                If Rbtn2NewCd.Checked = True Then
                    IntOprFlg = 2
                Else
                    IntOprFlg = 0
                End If

            ElseIf ObjColor = lblCode4DblImpData.BackColor Then
                ' A row coloured like lblCode4DblImpData follows RbtnDbl2_2NewCd instead, so the
                ' two colour cases can be set independently.
                If RbtnDbl2_2NewCd.Checked = True Then
                    IntOprFlg = 2
                Else
                    IntOprFlg = 0
                End If

            Else
                ' Any other colour, which means neither legend case applies, is always added under
                ' a new code.
                IntOprFlg = 2

            End If

            ' Holds the VALUES portion for this one row; it is rebuilt from "" on every iteration.
            Dim ObjStrSQL_Date As String = ""

            Dim ObjStrCarNoNew As String = ""

            ' Only code 2 consumes a key. A row with code 0 falls to the Else branch and is logged
            ' with its column-0 text.
            If IntOprFlg = 2 Then
                '取得値をインクリメントする
                ObjLngNewCode = ObjLngNewCode + 1
                '範囲外は処理をスキップする(上下に振り切った場合2147483648になる）
                If ObjLngNewCode > Int32.MaxValue Then
                    ' The key keeps rising on later rows even after this is set, so every further
                    ' new-code row also fails the range check and is skipped.
                    ObjBlnIsAddingOverLimit = True
                End If

                ' Values are built only while neither stop condition holds. Each trailing numbered
                ' comment below names the column of the value appended just above it. Numeric
                ' columns go through P_GetForDbSetNumber, text columns are quoted after
                ' P_GetForDbSetString, and columns not taken from the sheet get fixed 0 or ''
                ' values.
                If ObjBlnIsAddingStopped = False And ObjBlnIsAddingOverLimit = False Then
                    ' The key is written unquoted as the numeric CustCarIdKey; the same number
                    ' later names the picture files, so the record and its files stay linked.
                    ObjStrSQL_Date = ObjStrSQL_Date & CStr(ObjLngNewCode) & ","
                    '0 CustCarIdKey
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 2).Value & "")) & ","
                    '1 CustomerCd
                    ObjStrSQL_Date = ObjStrSQL_Date & "0, "
                    '2 OrderNo
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 44).Value & "")) & "',"
                    '3 ShinChuKbn
                    ObjStrSQL_Date = ObjStrSQL_Date & "0, "
                    '4 ShireSharyoKey
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '5 ShiyoKbn
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '6 TenknboUmu
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 46).Value & "")) & "',"
                    '7 DateNosha
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 47).Value & "")) & "',"
                    '8 SokoKyoriNosha
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 45).Value & "")) & "',"
                    '9 NoshaKbn
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 48).Value & "")) & "',"
                    '10 HoshoKbn
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 49).Value & "")) & ","
                    '11 HoshoMonths
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, ObjCnIntRecUp).Value & "")) & ","
                    '12 HoshoKyori
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 3).Value & "")) & "',"
                    '13 CarName
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 4).Value & "")) & "',"
                    '14 CarKindNm
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 13).Value & "")) & "',"
                    '15 GradeType
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 14).Value & "")) & "',"
                    '16 BodyColor
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 15).Value & "")) & "',"
                    '17 Katashiki
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 16).Value & "")) & "',"
                    '18 GendokiKatashiki
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 17).Value & "")) & ","
                    '19 Doors
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 38).Value & "")) & "',"
                    '20 KatashikiNo
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 39).Value & "")) & "',"
                    '21 RuibetsuNo
                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 40).Value & "")) Then
                        ' Cell 40 feeds two columns. This one gets the numeric form with thousands
                        ' separators removed (for example "1,998" becomes 1998), and the next
                        ' value stores the same text quoted.
                        ObjStrSQL_Date = ObjStrSQL_Date & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 40).Value & "").Replace(",", "") & ","
                    Else
                        ' Text that IsNumeric rejects, including an empty cell, becomes 0 here
                        ' rather than a quoted string, unlike P_GetForDbSetNumber, which would
                        ' quote it.
                        ObjStrSQL_Date = ObjStrSQL_Date & "0,"
                    End If
                    '22 SoHaikiryo1
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 40).Value & "")) & "',"
                    '23 SoHaikiryoView1
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 92).Value & "")) & "',"
                    '24 HaikiryoUnit1
                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 84).Value & "")) Then
                        ' Cell 84 is handled exactly like cell 40: digits without commas for this
                        ' numeric column, and the raw text again for the following quoted one.
                        ObjStrSQL_Date = ObjStrSQL_Date & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 84).Value & "").Replace(",", "") & ","
                    Else
                        ' Non-numeric or empty text yields 0 so that the numeric column always
                        ' receives a number.
                        ObjStrSQL_Date = ObjStrSQL_Date & "0,"
                    End If
                    '25 SoHaikiryo2
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 84).Value & "")) & "',"
                    '26 SoHaikiryoView2
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 93).Value & "")) & "',"
                    '27 HaikiryoUnit2
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 42).Value & "")) & "',"
                    '28 Hensokuki
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 43).Value & "")) & "',"
                    '29 Sobihin
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 88).Value & "")) & "',"
                    '30 JidoshaShubetsu
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 89).Value & "")) & "',"
                    '31 Youto
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 90).Value & "")) & "',"
                    '32 JikaJigyoKbn
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 8).Value & "")) & "',"
                    '33 ShataiKeijo
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 18).Value & "")) & ","
                    '34 SaidaiSekisai1
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 19).Value & "")) & ","
                    '35 SaidaiSekisai2
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 20).Value & "")) & ","
                    '36 sharyoSojuryo1
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 21).Value & "")) & ","
                    '37 sharyoSojuryo2
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 22).Value & "")) & ","
                    '38 JoshaTeiin1
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 23).Value & "")) & ","
                    '39 JoshaTeiin2
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 24).Value & "")) & ","
                    '40 SharyoJuryo
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 25).Value & "")) & ","
                    '41 JikuJuMaeMae
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 26).Value & "")) & ","
                    '42 JikuJuMaeAto
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 27).Value & "")) & ","
                    '43 JikuJuAtoMae
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 28).Value & "")) & ","
                    '44 JikuJuAtoAto
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 29).Value & "")) & ","
                    '45 SizeNagasa
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 30).Value & "")) & ","
                    '46 SizeHaba
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 31).Value & "")) & ","
                    '47 SizeTakasa
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 91).Value & "")) & "',"
                    '48 NenryoShurui
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '49 NenryoKbnNo
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 33).Value & "")) & "',"
                    '50 ShonenGengo
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 34).Value & "")) & "',"
                    '51 ShonenNen
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 35).Value & "")) & "',"
                    '52 ShonenTuki
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 36).Value & "")) & "',"
                    '53 DateToroku
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 1).Value & "")) & "',"
                    '54 ShadaiBango
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 9).Value & "")) & "',"
                    '55 RikuunKyoku
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 10).Value & "")) & "',"
                    '56 NumPlateNum1
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 11).Value & "")) & "',"
                    '57 NumPlateKigo
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 12).Value & "")) & "',"
                    '58 NumPlateNum2
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '59 Gengo
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '60 Nenshiki_Keishiki
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 37).Value & "")) & "',"
                    '61 DateShaken
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 51).Value & "")) & "',"
                    '62 SokoKyori
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 52).Value & "")) & "',"
                    '63 OwnerName
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 53).Value & "")) & "',"
                    '64 OwnerAddress
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 54).Value & "")) & "',"
                    '65 OperaterName
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 55).Value & "")) & "',"
                    '66 OperaterAddress
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 56).Value & "")) & "',"
                    '67 SiyoHonkyoti
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '68 JidoshaShozaiti
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 57).Value & "")) & "',"
                    '69 Notes
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 58).Value & "")) & "',"
                    '70 NiniHokenShurui
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 59).Value & "")) & ","
                    '71 NiniHokenSharyoMensekiKin
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 60).Value & "")) & ","
                    '72 NiniHokenSharyoShurui
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 61).Value & "")) & ","
                    '73 NiniHokenSharyoKin
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 62).Value & "")) & "',"
                    '74 NiniHokenGenteiShurui
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 63).Value & "")) & "',"
                    '75 NiniHokenTaijinKbn
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 64).Value & "")) & ","
                    '76 NiniHokenTaijinShurui
                    ObjStrSQL_Date = ObjStrSQL_Date & "0, "
                    '77 NiniHokenTaijinKin
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 65).Value & "")) & "',"
                    '78 NiniHokenTaibutsuKbn
                    ObjStrSQL_Date = ObjStrSQL_Date & "0, "
                    '79 NiniHokenTaibutsuMensekiKin
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 66).Value & "")) & ","
                    '80 NiniHokenTaibutsuShurui
                    ObjStrSQL_Date = ObjStrSQL_Date & "0, "
                    '81 NiniHokenTaibutsuKin
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 67).Value & "")) & ","
                    '82 NiniHokenTojoshaShurui
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 68).Value & "")) & ","
                    '83 NiniHokenTojoshaKin
                    ObjStrSQL_Date = ObjStrSQL_Date & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 94).Value & "")) & ","
                    '84 NiniHokenKin
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 69).Value & "")) & "',"
                    '85 NiniHokenCompany
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 70).Value & "")) & "',"
                    '86 NiniHokenShoshoNo
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 71).Value & "")) & "',"
                    '87 NiniHokenSta
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 72).Value & "")) & "',"
                    '88 NiniHokenEnd
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '89 NiniHokenNotes
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 73).Value & "")) & "',"
                    '90 JibaisekiCompany
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 74).Value & "")) & "',"
                    '91 JibaisekiShoshoNo
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 75).Value & "")) & "',"
                    '92 JibaisekiSta
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 76).Value & "")) & "',"
                    '93 JibaisekiEnd
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '94 JibaisekiNotes
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 77).Value & "")) & "',"
                    '95 SecretNotes

                    '96～100 PictureName1～5
                    If (Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 78).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 78).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 78).BackColor = System.Drawing.Color.LightCyan)) Or _
                        (Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 79).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 79).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 79).BackColor = System.Drawing.Color.LightCyan)) Or _
                        (Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 80).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 80).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 80).BackColor = System.Drawing.Color.LightCyan)) Or _
                        (Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 81).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 81).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 81).BackColor = System.Drawing.Color.LightCyan)) Or _
                        (Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 82).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 82).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 82).BackColor = System.Drawing.Color.LightCyan)) Then

                        ' Reached when at least one of cells 78 to 82 holds a file name and has a
                        ' White or LightCyan background; names in cells of any other colour are
                        ' ignored. All six arrays grow together with Preserve, so index
                        ' IntCarPicCnt refers to the same row in each.
                        IntCarPicCnt = IntCarPicCnt + 1
                        ReDim Preserve ObjStrArrayCustCarNo(IntCarPicCnt)
                        ReDim Preserve ObjStrArrayCarPicOrgFileName1(IntCarPicCnt)  '格納するオリジナルファイル名 
                        ReDim Preserve ObjStrArrayCarPicOrgFileName2(IntCarPicCnt)
                        ReDim Preserve ObjStrArrayCarPicOrgFileName3(IntCarPicCnt)
                        ReDim Preserve ObjStrArrayCarPicOrgFileName4(IntCarPicCnt)
                        ReDim Preserve ObjStrArrayCarPicOrgFileName5(IntCarPicCnt)

                        '顧客車両№（ｶｽﾀﾑｶｰNO連番)
                        ObjStrArrayCustCarNo(IntCarPicCnt) = CStr(ObjLngNewCode)
                        ' Each of the five picture cells repeats the same two-part test as the
                        ' outer condition, so one row may fill some slots and leave others empty.
                        If Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 78).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 78).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 78).BackColor = System.Drawing.Color.LightCyan) Then

                            ' The source path joins cell 83 and the file name with no separator
                            ' added, so cell 83's folder text must already end with one for the
                            ' path to resolve.
                            ObjStrArrayCarPicOrgFileName1(IntCarPicCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 83).Value & "") & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 78).Value & "")
                            ' The stored picture name is the new key, "_1." and the extension that
                            ' P_GetFileExtMark takes from the original name. The copy loop builds
                            ' the destination with the same expression, so the file name and the
                            ' database column agree.
                            ObjStrSQL_Date = ObjStrSQL_Date & "'" & ObjLngNewCode & "_1." & MjComStringProc.P_GetFileExtMark(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 78).Value & "")) & "',"
                        Else
                            ' An empty source path makes the copy loop skip this slot.
                            ObjStrArrayCarPicOrgFileName1(IntCarPicCnt) = ""
                            ' Keeps the column count intact when picture 1 is not taken.
                            ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        End If
                        If Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 79).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 79).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 79).BackColor = System.Drawing.Color.LightCyan) Then

                            ObjStrArrayCarPicOrgFileName2(IntCarPicCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 83).Value & "") & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 79).Value & "")
                            ' Picture 2 follows the same scheme with "_2", so the five slots map
                            ' to the suffixes _1 to _5.
                            ObjStrSQL_Date = ObjStrSQL_Date & "'" & ObjLngNewCode & "_2." & MjComStringProc.P_GetFileExtMark(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 79).Value & "")) & "',"
                        Else
                            ObjStrArrayCarPicOrgFileName2(IntCarPicCnt) = ""
                            ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        End If
                        If Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 80).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 80).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 80).BackColor = System.Drawing.Color.LightCyan) Then

                            ObjStrArrayCarPicOrgFileName3(IntCarPicCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 83).Value & "") & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 80).Value & "")
                            ' The suffix comes from the slot, not from how many pictures are
                            ' present, so a row with only cell 80 filled stores "<key>_3.<ext>".
                            ObjStrSQL_Date = ObjStrSQL_Date & "'" & ObjLngNewCode & "_3." & MjComStringProc.P_GetFileExtMark(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 80).Value & "")) & "',"
                        Else
                            ObjStrArrayCarPicOrgFileName3(IntCarPicCnt) = ""
                            ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        End If
                        If Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 81).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 81).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 81).BackColor = System.Drawing.Color.LightCyan) Then

                            ObjStrArrayCarPicOrgFileName4(IntCarPicCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 83).Value & "") & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 81).Value & "")
                            ' Slot 4 uses cell 81 for the name and the shared folder in cell 83.
                            ObjStrSQL_Date = ObjStrSQL_Date & "'" & ObjLngNewCode & "_4." & MjComStringProc.P_GetFileExtMark(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 81).Value & "")) & "',"
                        Else
                            ObjStrArrayCarPicOrgFileName4(IntCarPicCnt) = ""
                            ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        End If
                        If Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 82).Value & "") <> "" And _
                        (FpSpread1.ActiveSheet.Cells(IntRowCounter, 82).BackColor = System.Drawing.Color.White Or _
                        FpSpread1.ActiveSheet.Cells(IntRowCounter, 82).BackColor = System.Drawing.Color.LightCyan) Then

                            ObjStrArrayCarPicOrgFileName5(IntCarPicCnt) = Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 83).Value & "") & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 82).Value & "")
                            ' Slot 5 uses cell 82; the copy loop later reads
                            ' ObjStrArrayCarPicOrgFileName5 at the same index.
                            ObjStrSQL_Date = ObjStrSQL_Date & "'" & ObjLngNewCode & "_5." & MjComStringProc.P_GetFileExtMark(Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 82).Value & "")) & "',"
                        Else
                            ObjStrArrayCarPicOrgFileName5(IntCarPicCnt) = ""

                            ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        End If
                    Else
                        ' With no qualifying picture cell, the five picture columns are filled
                        ' with empty strings and no picture slot is created, so this row never
                        ' appears in the copy loop.
                        ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                        ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    End If

                    ' This is the first of ten empty strings filling TextYobi1 to TextYobi5 and
                    ' OutFlg1 to OutFlg5.
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '101 TextYobi1
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '102 TextYobi2
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '103 TextYobi3
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '104 TextYobi4
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '105 TextYobi5
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '106 OutFlg1
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '107 OutFlg2
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '108 OutFlg3
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '109 OutFlg4
                    ObjStrSQL_Date = ObjStrSQL_Date & "'', "
                    '110 OutFlg5
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(1)) & "',"
                    '111 CreateDay
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                    '112 CreateUser
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(1)) & "',"
                    '113 UpdateDay
                    ObjStrSQL_Date = ObjStrSQL_Date & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                    '114 UpdateUser
                    ObjStrSQL_Date = ObjStrSQL_Date & "'0') "
                    '115 DeleteFlg

                    StrInsertSQL_Spep = StrSQL_Header & ObjStrSQL_Date

                    ' Counted as soon as the statement is queued. If an INSERT later fails, the
                    ' whole batch rolls back and this count is never shown.
                    I_InsertNum = I_InsertNum + 1

                    '更新SQL数↓
                    IntInsertSqlCnt = IntInsertSqlCnt + 1
                    ' The statement array grows by one per queued row, keeping index = queued
                    ' count.
                    ReDim Preserve ObjStrArrayInsertSQL(IntInsertSqlCnt)
                    ObjStrArrayInsertSQL(IntInsertSqlCnt) = StrInsertSQL_Spep

                    ' The row number logged is the zero-based sheet index. Line breaks in the
                    ' column-0 text are replaced by tabs, so each outcome stays on one log line.
                    StrLog_Info = StrLog_Info _
                                        & CStr(IntRowCounter) & "行目=◎追加しました。" _
                                        & "CD=" & ObjLngNewCode _
                                        & " MSG=" & vbTab & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 0).Value & "").Replace(vbNewLine, vbTab) _
                                        & vbNewLine

                    ' The quota is checked after the row has been queued. Example: with
                    ' ObjIntInsertableCount = 5, the fifth queued row sets the stop flag and the
                    ' sixth new-code row is skipped. With a count of 0, the first qualifying row
                    ' is still queued before the flag is set.
                    If PubBlnDemo = True Then
                        If ObjIntInsertableCount <= I_InsertNum Then
                            ObjBlnIsAddingStopped = True
                        End If
                    End If

                ElseIf ObjBlnIsAddingStopped = True Then
                    ' When both conditions hold, the combined message names both the demo limit
                    ' and the code limit; this branch is tested before the code-limit-only case.
                    If ObjBlnIsAddingOverLimit = True Then
                        StrLog_Info = StrLog_Info _
                            & CStr(IntRowCounter) & "行目=×追加しません。" _
                            & "MSG=" & vbTab & "評価版追加制限オーバー、顧客車両コード限界値オーバー" & vbNewLine
                    Else
                        StrLog_Info = StrLog_Info _
                            & CStr(IntRowCounter) & "行目=×追加しません。" _
                            & "MSG=" & vbTab & "評価版追加制限オーバー" & vbNewLine
                    End If
                ElseIf ObjBlnIsAddingOverLimit = True Then
                    ' Reached only when the key range has been exceeded and the demo quota has not
                    ' stopped adding.
                    StrLog_Info = StrLog_Info _
                                    & CStr(IntRowCounter) & "行目=×追加しません。" _
                                    & "MSG=" & vbTab & "顧客車両コード限界値オーバー" & vbNewLine
                End If


            Else
                ' Rows with code 0, meaning duplicates the user chose not to add, are logged with
                ' their column-0 message.
                StrLog_Info = StrLog_Info _
                                & CStr(IntRowCounter) & "行目=×追加しません。" _
                                & "MSG=" & vbTab & Trim(FpSpread1.ActiveSheet.Cells(IntRowCounter, 0).Value & "").Replace(vbNewLine, vbTab) _
                                & vbNewLine

            End If

            ' Phase one advances the bar by one per sheet row, ending at RowCount.
            ProgressBar1.Value = (IntRowCounter) + 1
        Next IntRowCounter

        '更新処理開始

        Dim ObjTransaction_Date As OleDbTransaction
        ' All INSERTs share one ReadCommitted transaction on PubCnDat, so the batch is stored
        ' completely or not at all.
        ObjTransaction_Date = ComMjOLE.PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

        Dim ObjIntCommand_Date As OleDbCommand

        Dim ObjIntBeginRtn_Date As Integer
        ' Phase two continues from the end of phase one, so the bar moves forward instead of
        ' restarting.
        ObjIntBeginRtn_Date = ProgressBar1.Value ''取込行数取得⇒開始位置

        Dim ObjBLnIsUpdErr As Boolean
        ObjBLnIsUpdErr = False

        ' The loop starts at 1 because slot 0 of the statement array is never filled.
        For IntRowCounter = 1 To UBound(ObjStrArrayInsertSQL)
            Try

                ' The command must be bound to the open transaction; ADO.NET rejects
                ' ExecuteNonQuery on a connection with a pending local transaction when the
                ' command's Transaction is not set.
                ObjIntCommand_Date = New OleDbCommand(ObjStrArrayInsertSQL(IntRowCounter), ComMjOLE.PubCnDat)
                ObjIntCommand_Date.Transaction = ObjTransaction_Date
                ObjIntCommand_Date.ExecuteNonQuery()
                ObjIntCommand_Date.Dispose()

            Catch ex As Exception
                Dim ObjStrMsg As String
                Dim ObjStrMsgType As String
                Dim ObjIntRtn As Integer

                ' The failing SQL text is included in the message so the offending row's values
                ' can be seen.
                ObjStrMsg = ex.Message.ToString() & vbNewLine & _
                    "P_Update Error" & vbNewLine & _
                    ObjStrArrayInsertSQL(IntRowCounter)
                ObjStrMsgType = "S"
                ObjIntRtn = 1
                ComMjMsgBox.S_MsgBox(
                    ObjStrMsg,
                    ObjStrMsgType,
                    ObjIntRtn
                )
                ' The same details also go to the debug output, which outlives the message box.
                MjComStringProc.S_DebugPrintCommon(ex.Message.ToString() & "P_Update Error" & vbNewLine & ObjStrArrayInsertSQL(IntRowCounter))

                ' Marks the batch as failed, so the check after the loop rolls back every
                ' statement already executed.
                ObjBLnIsUpdErr = True

                StrLog_Info = StrLog_Info _
                                & "更新エラー発生:" & ex.Message.ToString() _
                                & vbNewLine
                ' Stops at the first failure; later statements are not attempted.
                Exit For

            End Try

            ' Progress during phase two is the phase-one total plus the number of statements
            ' attempted.
            ProgressBar1.Value = ObjIntBeginRtn_Date + IntRowCounter
        Next IntRowCounter
        ' Commit happens only when every statement succeeded; picture copying runs only in this
        ' branch.
        If ObjBLnIsUpdErr = False Then
            ObjTransaction_Date.Commit()

            ' With nothing queued, the label and ObjStrUpdMsg report zero rows added or
            ' overwritten.
            If I_InsertNum = 0 And I_UpdateNum = 0 Then
                lblInfo.Text = "追加、上書 対象件数は ０ 件でした。"
                StrLog_Info = StrLog_Info & lblInfo.Text & vbNewLine
                ObjStrUpdMsg = lblInfo.Text
            Else
                If I_InsertNum > 0 Then
                    ' The label shows the queued count, for example "3 件 追加しました。". ObjStrUpdMsg
                    ' takes the same text, and picture failures and the log path are appended to
                    ' it later.
                    lblInfo.Text = I_InsertNum & " 件 追加しました。"
                    StrLog_Info = StrLog_Info & lblInfo.Text & vbNewLine
                    ObjStrUpdMsg = lblInfo.Text
                End If
                If I_UpdateNum > 0 Then
                    ' Appended to the label text rather than replacing it, so an added count and
                    ' an overwritten count would appear together.
                    lblInfo.Text = lblInfo.Text & "  " & I_UpdateNum & " 件 上書きしました。"
                    StrLog_Info = StrLog_Info & lblInfo.Text & vbNewLine
                    ObjStrUpdMsg = lblInfo.Text
                End If
            End If


            ' Phase three continues from where the insert phase left the bar.
            ObjIntBeginRtn_Date = ProgressBar1.Value ''取込行数取得⇒開始位置

            IntCarPicCnt = IntCarPicCnt + 1
            '画像データ登録
            If IntCarPicCnt > 0 Then

                ' Walks picture slots 1 to UBound; with no slots, UBound is 0 and nothing is
                ' copied.
                For IntRowCounter = 1 To UBound(ObjStrArrayCustCarNo)
                    '顧客車両画像フォルダへのコピー
                    If (Trim(ObjStrArrayCarPicOrgFileName1(IntRowCounter) & "") <> "") And (Dir(ObjStrArrayCarPicOrgFileName1(IntRowCounter)) <> "") Then

                        ' A slot is copied only when its path is non-empty and Dir finds the file;
                        ' a missing source file is skipped without any message. The destination
                        ' name is built exactly as stored in the database. A failed copy is
                        ' reported in ObjStrUpdMsg and in the log, but the committed records
                        ' remain and the return value is unaffected.
                        If MjComFileCtrl.P_FileCopy(ObjStrArrayCarPicOrgFileName1(IntRowCounter), _
                                                PubStrDataPathPicOfUserCar & ObjStrArrayCustCarNo(IntRowCounter) & "_1." & MjComStringProc.P_GetFileExtMark(ObjStrArrayCarPicOrgFileName1(IntRowCounter)), True) = False Then
                            ObjStrUpdMsg = ObjStrUpdMsg & vbNewLine & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像1の設定に失敗しました。"
                            StrLog_Info = StrLog_Info & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像1の設定に失敗しました。" & vbNewLine
                        End If
                    End If
                    If (Trim(ObjStrArrayCarPicOrgFileName2(IntRowCounter) & "") <> "") And (Dir(ObjStrArrayCarPicOrgFileName2(IntRowCounter)) <> "") Then

                        ' Picture 2 is copied to "<key>_2.<ext>", matching PictureName2 written
                        ' for the same row.
                        If MjComFileCtrl.P_FileCopy(ObjStrArrayCarPicOrgFileName2(IntRowCounter), _
                                                PubStrDataPathPicOfUserCar & ObjStrArrayCustCarNo(IntRowCounter) & "_2." & MjComStringProc.P_GetFileExtMark(ObjStrArrayCarPicOrgFileName2(IntRowCounter)), True) = False Then
                            ObjStrUpdMsg = ObjStrUpdMsg & vbNewLine & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像2の設定に失敗しました。"
                            StrLog_Info = StrLog_Info & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像2の設定に失敗しました。" & vbNewLine
                        End If
                    End If
                    If (Trim(ObjStrArrayCarPicOrgFileName3(IntRowCounter) & "") <> "") And (Dir(ObjStrArrayCarPicOrgFileName3(IntRowCounter)) <> "") Then

                        ' Picture 3 is handled the same way with suffix "_3".
                        If MjComFileCtrl.P_FileCopy(ObjStrArrayCarPicOrgFileName3(IntRowCounter), _
                                                PubStrDataPathPicOfUserCar & ObjStrArrayCustCarNo(IntRowCounter) & "_3." & MjComStringProc.P_GetFileExtMark(ObjStrArrayCarPicOrgFileName3(IntRowCounter)), True) = False Then
                            ObjStrUpdMsg = ObjStrUpdMsg & vbNewLine & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像3の設定に失敗しました。"
                            StrLog_Info = StrLog_Info & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像3の設定に失敗しました。" & vbNewLine
                        End If
                    End If
                    If (Trim(ObjStrArrayCarPicOrgFileName4(IntRowCounter) & "") <> "") And (Dir(ObjStrArrayCarPicOrgFileName4(IntRowCounter)) <> "") Then

                        ' Picture 4 is handled the same way with suffix "_4".
                        If MjComFileCtrl.P_FileCopy(ObjStrArrayCarPicOrgFileName4(IntRowCounter), _
                                                PubStrDataPathPicOfUserCar & ObjStrArrayCustCarNo(IntRowCounter) & "_4." & MjComStringProc.P_GetFileExtMark(ObjStrArrayCarPicOrgFileName4(IntRowCounter)), True) = False Then
                            ObjStrUpdMsg = ObjStrUpdMsg & vbNewLine & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像4の設定に失敗しました。"
                            StrLog_Info = StrLog_Info & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像4の設定に失敗しました。" & vbNewLine
                        End If
                    End If
                    If (Trim(ObjStrArrayCarPicOrgFileName5(IntRowCounter) & "") <> "") And (Dir(ObjStrArrayCarPicOrgFileName5(IntRowCounter)) <> "") Then

                        ' Picture 5 is handled the same way with suffix "_5".
                        If MjComFileCtrl.P_FileCopy(ObjStrArrayCarPicOrgFileName5(IntRowCounter), _
                                                PubStrDataPathPicOfUserCar & ObjStrArrayCustCarNo(IntRowCounter) & "_5." & MjComStringProc.P_GetFileExtMark(ObjStrArrayCarPicOrgFileName5(IntRowCounter)), True) = False Then
                            ObjStrUpdMsg = ObjStrUpdMsg & vbNewLine & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像5の設定に失敗しました。"
                            StrLog_Info = StrLog_Info & "CD=" & ObjStrArrayCustCarNo(IntRowCounter) & " の画像5の設定に失敗しました。" & vbNewLine
                        End If
                    End If
                    ' One progress step per picture slot, whether or not any file in it was
                    ' copied.
                    ProgressBar1.Value = ObjIntBeginRtn_Date + IntRowCounter
                Next IntRowCounter

            End If

            ' True means the inserts were committed; picture copy failures do not turn the result
            ' to False.
            P_Update = True
        Else
            ' After a rollback no records exist and no pictures are copied. The method still
            ' closes its own connection, shows any limit message and writes the log before
            ' returning False.
            ObjTransaction_Date.Rollback()
        End If
        ' The connection is closed only if this call opened it.
        If ObjBlnIsOpened = True Then
            ComMjOLE.S_JetMdbCloseDataMdb()
        End If
        ' Limit messages are shown after the database work, whichever way the transaction ended.
        ' The combined case is checked first, then the code limit alone, then the demo limit
        ' alone.
        If ObjBlnIsAddingOverLimit = True Then
            If ObjBlnIsAddingStopped = True Then
                Dim ObjStrMsg As String
                Dim ObjStrMsgType As String
                Dim ObjIntRtn As Integer

                ' The message says the evaluation limit and the management limit were both
                ' exceeded, and that no more customer car data can be added, so some rows were not
                ' added.
                ObjStrMsg = "評価版の制限値を超えました。" & vbNewLine & _
                            "管理機能の限界を超えました。" & vbNewLine & _
                            "これ以上の顧客車両データは追加できません。" & vbNewLine & _
                            "追加できないデータが発生しました。"
                ObjStrMsgType = "S"
                ObjIntRtn = 1
                ComMjMsgBox.S_MsgBox(
                    ObjStrMsg,
                    ObjStrMsgType,
                    ObjIntRtn
                )
                ' The logging call takes no arguments, so these two shared values are what
                ' distinguish the three limit cases in what it records.
                ComMjVariable.PubStrCtrl001 = "DL"
                ComMjVariable.PubStrLogMemo = "評価版と管理機能の制限値オーバー"
                ComMjMenuCtrl.S_PutLogCP8DB011Control()
            Else
                Dim ObjStrMsg As String
                Dim ObjStrMsgType As String
                Dim ObjIntRtn As Integer

                ' The message says the management limit was exceeded and no more customer car data
                ' can be added, so some rows were not added.
                ObjStrMsg = "管理機能の限界を超えました。" & vbNewLine & _
                            "これ以上の顧客車両データは追加できません。" & vbNewLine & _
                            "追加できないデータが発生しました。"
                ObjStrMsgType = "S"
                ObjIntRtn = 1
                ComMjMsgBox.S_MsgBox(
                    ObjStrMsg,
                    ObjStrMsgType,
                    ObjIntRtn
                )
                ComMjVariable.PubStrCtrl001 = "DL"
                ' The memo text identifies the code-limit-only case.
                ComMjVariable.PubStrLogMemo = "管理機能の制限値オーバー"
                ComMjMenuCtrl.S_PutLogCP8DB011Control()
            End If
        ElseIf ObjBlnIsAddingStopped = True Then
            Dim ObjStrMsg As String
            Dim ObjStrMsgType As String
            Dim ObjIntRtn As Integer

            ' The message says the evaluation limit was exceeded and no more customer car data can
            ' be added, so some rows were not added.
            ObjStrMsg = "評価版の制限値を超えました。" & vbNewLine & _
                        "これ以上の顧客車両データは追加できません。" & vbNewLine & _
                        "追加できないデータが発生しました。"
            ObjStrMsgType = "S"
            ObjIntRtn = 1
            ComMjMsgBox.S_MsgBox(
                ObjStrMsg,
                ObjStrMsgType,
                ObjIntRtn
            )
            ComMjVariable.PubStrCtrl001 = "DL"
            ' The memo text identifies the demo-limit-only case.
            ComMjVariable.PubStrLogMemo = "評価版の制限値オーバー"
            ComMjMenuCtrl.S_PutLogCP8DB011Control()
        End If
        '''ログ書き込み
        If StrLog_Info <> "" Then
            ' Because the log always starts with the source-file line, this write happens on every
            ' run that gets past opening the database, including runs that rolled back.
            MjComFunc.S_PutTextData(StrFilNam, StrLog_Info, False)
            ' Tells the user where the log went, after any result and picture-failure text already
            ' in ObjStrUpdMsg.
            ObjStrUpdMsg = ObjStrUpdMsg & vbNewLine & vbNewLine & _
                            "ログファイルを　" & StrFilNam & " に出力しました。"
        End If

        ' The three phases usually stop short of RowCount × 3, since not every row is queued or
        ' has pictures, so the bar is filled explicitly at the end.
        ProgressBar1.Value = ProgressBar1.Maximum
    End Function

    '数値項目をSQLに設定します。数値以外は文字列として設定します。
    Private Function P_GetForDbSetNumber(ByVal StrValue As String) As String
        ' IsNumeric accepts thousands separators, so "12,345" passes and becomes 12345 once the
        ' commas are removed. Text it rejects, including an empty string, is returned quoted, so
        ' "abc" becomes 'abc' and "" becomes ''. The result is always something that can be placed
        ' directly into the VALUES list.
        If IsNumeric(StrValue) Then
            P_GetForDbSetNumber = StrValue.Replace(",", "")
        Else
            ' The quoted text goes through P_GetForDbSetString, the same treatment the text
            ' columns receive in P_Update.
            P_GetForDbSetNumber = "'" & MjComStringProc.P_GetForDbSetString(StrValue) & "'"
        End If
    End Function
End Class
