' Exports the car records chosen by the form's current filter in one of two layouts. CSV mode
' writes a tab-separated file with Japanese column titles and joins in customer data. Text mode
' writes a wider, coded layout headed M001 to M085 and also copies each car's picture files into a
' CustCarPic folder next to the output. P_PutTextData asks for a target file through
' SaveFileDialog1 and builds one SELECT from its own column list, the shared ObjNowSqlWhere clause
' and a fixed ORDER BY. It then streams the reader row by row into a UTF-16 StreamWriter while
' advancing ProgressBar1. Picture paths are collected in parallel arrays during the read and
' copied only after the writer and reader are closed.
Option Strict Off
Option Explicit On


Imports System.Data.OleDb


Partial Public Class ComFrmMfCustomerCarLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' テキストデータ出力
    ''' </summary>
    ''' <param name="InIntPutType">1:CSV それ以外:TEXT</param>
    Private Function P_PutTextData(ByVal InIntPutType As Integer) As Boolean

        ' Loop index, used both for splitting the title row and for the picture copy pass after
        ' the read.
        Dim IntCtr As Integer
        Dim StrOrderBy As String
        Dim StrSql As String
        ' Command and reader are opened before the output file, so the error paths below close
        ' them when the writer cannot be created or the export fails.
        Dim PicCmd As OleDbCommand
        Dim PicReader As OleDbDataReader
        ' Count of rows read so far; it triggers the title row on the first record, drives the
        ' progress bar and is reported in the final message.
        Dim IntRecCount As Integer
        ' Number of rows that had at least one existing picture, and so the highest filled index
        ' of the picture arrays; index 0 is never filled, which is why the copy loop starts at 1.
        Dim IntCount As Integer
        Dim ObjStreamWriter As IO.StreamWriter
        ' Reused buffer: first the complete SQL text, then the title line, then each output row,
        ' and finally the completion message.
        Dim StrWk As String
        ' Holds a looked-up prefecture or city name in CSV mode, or the upper-cased, widened
        ' displacement unit in text mode.
        Dim StrWk1 As String
        Dim StrSql1 As String
        ' Comma-separated title list; it is split into cells and written as the first line of the
        ' file.
        Dim StrSql2 As String
        ' Destination folder for copied pictures, always ending in a backslash in text mode; it is
        ' also written into every text row and stays empty in CSV mode.
        Dim StrSaveFilePath As String
        ' The ten arrays work in pairs, source path and destination path, one pair per picture
        ' column; index i of every array belongs to the i-th row that had a picture, and an empty
        ' string means that slot has nothing to copy.
        Dim StrPicFileName1() As String
        Dim StrSaveFileName1() As String
        Dim StrPicFileName2() As String
        Dim StrSaveFileName2() As String
        Dim StrPicFileName3() As String
        Dim StrSaveFileName3() As String
        Dim StrPicFileName4() As String
        Dim StrSaveFileName4() As String
        Dim StrPicFileName5() As String
        Dim StrSaveFileName5() As String

        Dim StrOutPutFileName As String

        ' Title text and its split cells, used only while writing the header line.
        Dim StrTitleLine As String
        Dim StrTitleItemArray() As String

        ' First-registration cell for CSV mode: an era label, then year "/" month, or empty.
        Dim ShonenGengoYear As String

        ' StrGengo is only passed to P_GetPathFileName together with the output path.
        Dim StrGengo As String
        ' Snapshot of the progress value after the record pass, so the copy pass can continue
        ' counting from there.
        Dim IntWork As Int32

        ' Defaults to False; it becomes True only after the export and copy pass finish, so a
        ' cancel or a caught exception returns False.
        P_PutTextData = False

        With SaveFileDialog1
            .Title = "出力先･出力ファイル名を指定して下さい。"
            .CheckPathExists = True
            .CheckFileExists = False
            ' Default file name: "CC" for CSV and "C7" for text, followed by the result of
            ' P_GetDayOfNow(120) and the matching extension.
            Select Case InIntPutType
                Case 1
                    .Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
                    .FileName = "CC" & P_GetDayOfNow(120) & ".csv"
                Case Else
                    .Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                    .FileName = "C7" & P_GetDayOfNow(120) & ".txt"
            End Select
            ' Starts in the user's Personal (Documents) folder; RestoreDirectory puts the
            ' process's current directory back after the dialog closes.
            .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            .FilterIndex = 1
            .RestoreDirectory = True
            ' The dialog's own overwrite prompt is off because the existence check is done below
            ' with a custom Yes/No message.
            .OverwritePrompt = False
            ' Cancelling shows the "中止しました" message and returns False before any file or reader is
            ' opened.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                StrOutPutFileName = .FileName
            Else
                Call S_MsgBox("中止しました。", "I", 1)
                Exit Function
            End If

        End With
        ' CSV mode never copies pictures, so the picture folder stays empty and StrGengo is only
        ' used on the text path.
        StrSaveFilePath = ""
        StrGengo = ""
        Select Case InIntPutType
            Case 1
                ' The extension is forced to match the mode, compared upper-cased: "export"
                ' becomes "export.csv", while "export.Csv" is left alone.
                If StrConv(P_GetFileExtMark(StrOutPutFileName), VbStrConv.Uppercase) <> "CSV" Then
                    StrOutPutFileName = StrOutPutFileName & ".csv"
                End If
            Case Else
                If StrConv(P_GetFileExtMark(StrOutPutFileName), VbStrConv.Uppercase) <> "TXT" Then
                    StrOutPutFileName = StrOutPutFileName & ".txt"
                End If
                ' When P_GetPathFileName succeeds it supplies the folder part of the output path
                ' in StrSaveFilePath, and CustCarPic is appended; for example "D:\Out" becomes
                ' "D:\Out\CustCarPic\". When it fails, the fixed folder C:\CustCarPic\ is used
                ' instead.
                If P_GetPathFileName(StrOutPutFileName, StrSaveFilePath, StrGengo) = False Then
                    StrSaveFilePath = "C:\CustCarPic\"
                Else
                    ' A trailing backslash is added so picture file names can be appended directly
                    ' to the folder.
                    If P_GetStringRight(StrSaveFilePath, 1) <> "\" Then
                        StrSaveFilePath = StrSaveFilePath & "\"
                    End If
                    StrSaveFilePath = StrSaveFilePath & "CustCarPic\"
                End If
        End Select

        ' Start with no picture rows; every array gets a single slot 0, which stays unused.
        IntCount = 0

        ReDim StrPicFileName1(IntCount)
        ReDim StrSaveFileName1(IntCount)
        ReDim StrPicFileName2(IntCount)
        ReDim StrSaveFileName2(IntCount)
        ReDim StrPicFileName3(IntCount)
        ReDim StrSaveFileName3(IntCount)
        ReDim StrPicFileName4(IntCount)
        ReDim StrSaveFileName4(IntCount)
        ReDim StrPicFileName5(IntCount)
        ReDim StrSaveFileName5(IntCount)

        '' ･・・出力先にファイルが既に存在する場合は、削除してよいか確認する
        If Dir(StrOutPutFileName) <> "" Then
            If P_MsgYorN(StrOutPutFileName & vbCrLf & "は既に存在しています。" & vbCrLf & _
                            "既存ファイルは新しいデータで上書き削除されますが、" & vbCrLf & _
                            "よろしいですか？", 1, 1) = False Then
                Call S_MsgBox("中止しました。", "I", 1)
                Exit Function
            End If
        End If
        ' DoEvents lets the closed dialogs repaint before the long export starts, and the wait
        ' cursor shows that work is in progress.
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Select Case InIntPutType
            Case 1
                '' ･・・SELECT文生成（CSV用）
                StrSql = "SELECT "
                StrSql = StrSql & "TblMfCustomerCarNew.CustCarIdKey, "
                StrSql = StrSql & "TblMfCustomerCarNew.CustomerCd, "
                StrSql = StrSql & "TblMfCustomerCarNew.ShinChuKbn, "
                StrSql = StrSql & "TblMfCustomerCarNew.DateNosha, "
                StrSql = StrSql & "TblMfCustomerCarNew.SokoKyoriNosha, "
                StrSql = StrSql & "TblMfCustomerCarNew.NoshaKbn, "
                StrSql = StrSql & "TblMfCustomerCarNew.HoshoKbn, "
                StrSql = StrSql & "TblMfCustomerCarNew.HoshoMonths, "
                StrSql = StrSql & "TblMfCustomerCarNew.HoshoKyori, "
                StrSql = StrSql & "TblMfCustomerCarNew.KatashikiNo, "
                StrSql = StrSql & "TblMfCustomerCarNew.RuibetsuNo, "
                StrSql = StrSql & "TblMfCustomerCarNew.CarName, "
                StrSql = StrSql & "TblMfCustomerCarNew.CarKindNm, "
                StrSql = StrSql & "TblMfCustomerCarNew.GradeType, "
                StrSql = StrSql & "TblMfCustomerCarNew.BodyColor, "
                StrSql = StrSql & "TblMfCustomerCarNew.Katashiki, "
                StrSql = StrSql & "TblMfCustomerCarNew.GendokiKatashiki, "
                StrSql = StrSql & "TblMfCustomerCarNew.Doors, "
                StrSql = StrSql & "TblMfCustomerCarNew.SoHaikiryoView1, "
                StrSql = StrSql & "TblMfCustomerCarNew.HaikiryoUnit1, "
                StrSql = StrSql & "TblMfCustomerCarNew.SoHaikiryoView2, "
                StrSql = StrSql & "TblMfCustomerCarNew.HaikiryoUnit2, "
                StrSql = StrSql & "TblMfCustomerCarNew.Hensokuki, "
                StrSql = StrSql & "TblMfCustomerCarNew.Sobihin, "
                StrSql = StrSql & "TblMfCustomerCarNew.JidoshaShubetsu, "
                StrSql = StrSql & "TblMfCustomerCarNew.Youto, "
                StrSql = StrSql & "TblMfCustomerCarNew.JikaJigyoKbn, "
                StrSql = StrSql & "TblMfCustomerCarNew.ShataiKeijo, "
                StrSql = StrSql & "TblMfCustomerCarNew.NenryoShurui, "
                StrSql = StrSql & "TblMfCustomerCarNew.ShonenGengo, "
                StrSql = StrSql & "TblMfCustomerCarNew.ShonenNen, "
                StrSql = StrSql & "TblMfCustomerCarNew.ShonenTuki, "
                StrSql = StrSql & "TblMfCustomerCarNew.DateToroku, "
                StrSql = StrSql & "TblMfCustomerCarNew.ShadaiBango, "
                StrSql = StrSql & "TblMfCustomerCarNew.RikuunKyoku, "
                StrSql = StrSql & "TblMfCustomerCarNew.NumPlateNum1, "
                StrSql = StrSql & "TblMfCustomerCarNew.NumPlateKigo, "
                StrSql = StrSql & "TblMfCustomerCarNew.NumPlateNum2, "
                StrSql = StrSql & "TblMfCustomerCarNew.DateShaken, "
                StrSql = StrSql & "TblMfCustomerCarNew.SokoKyori, "
                StrSql = StrSql & "TblMfCustomerCarNew.OwnerName, "
                StrSql = StrSql & "TblMfCustomerCarNew.OwnerAddress, "
                StrSql = StrSql & "TblMfCustomerCarNew.OperaterName, "
                StrSql = StrSql & "TblMfCustomerCarNew.OperaterAddress, "
                StrSql = StrSql & "TblMfCustomerCarNew.SiyoHonkyoti, "
                StrSql = StrSql & "TblMfCustomerCarNew.JidoshaShozaiti, "
                StrSql = StrSql & "TblMfCustomerCarNew.Notes, "
                StrSql = StrSql & "TblMfCustomerCarNew.NiniHokenCompany, "
                StrSql = StrSql & "TblMfCustomerCarNew.NiniHokenShoshoNo, "
                StrSql = StrSql & "TblMfCustomerCarNew.NiniHokenSta, "
                StrSql = StrSql & "TblMfCustomerCarNew.NiniHokenEnd, "
                StrSql = StrSql & "TblMfCustomerCarNew.NiniHokenKin, "
                StrSql = StrSql & "TblMfCustomerCarNew.NiniHokenNotes, "
                StrSql = StrSql & "TblMfCustomerCarNew.JibaisekiCompany, "
                StrSql = StrSql & "TblMfCustomerCarNew.JibaisekiShoshoNo, "
                StrSql = StrSql & "TblMfCustomerCarNew.JibaisekiSta, "
                StrSql = StrSql & "TblMfCustomerCarNew.JibaisekiEnd, "
                StrSql = StrSql & "TblMfCustomerCarNew.SecretNotes, "
                StrSql = StrSql & "TblMfCustomer.CutomerName, "
                StrSql = StrSql & "TblMfCustomer.CustomerGroupName, "
                StrSql = StrSql & "TblMfCustomer.CustomerStaffName, "
                StrSql = StrSql & "TblMfCustomer.CustomerBD, "
                StrSql = StrSql & "TblMfCustomer.CityCd, "
                StrSql = StrSql & "TblMfCustomer.PostNo, "
                StrSql = StrSql & "TblMfCustomer.PrefName, "
                StrSql = StrSql & "TblMfCustomer.CityName, "
                StrSql = StrSql & "TblMfCustomer.ChoikiName, "
                StrSql = StrSql & "TblMfCustomer.Banchi, "
                StrSql = StrSql & "TblMfCustomer.BuillName, "
                StrSql = StrSql & "TblMfCustomer.RoomNo, "
                StrSql = StrSql & "TblMfCustomer.TelNo, "
                StrSql = StrSql & "TblMfCustomer.Tel_CellNo, "
                StrSql = StrSql & "TblMfCustomerCarNew.DeleteFlg "

                ' The LEFT JOIN keeps cars whose CustomerCd has no customer row; their customer
                ' columns come back as DBNull, which ToString turns into an empty string.
                StrSql1 = "FROM TblMfCustomerCarNew "
                StrSql1 = StrSql1 & "LEFT JOIN TblMfCustomer ON "
                StrSql1 = StrSql1 & "TblMfCustomerCarNew.CustomerCd = TblMfCustomer.CustomerCd "

                ' Both modes sort by chassis number, then customer code, then car key, so rows
                ' with the same chassis number come out in a stable order.
                StrOrderBy = "ORDER BY TblMfCustomerCarNew.ShadaiBango, "
                StrOrderBy = StrOrderBy & "TblMfCustomerCarNew.CustomerCd, "
                StrOrderBy = StrOrderBy & "TblMfCustomerCarNew.CustCarIdKey;"

                ' Titles for the CSV layout, one per cell written below; "車名車種" is a single title
                ' because car name and kind are joined into one cell.
                StrSql2 = "車CD,顧客CD,新車中古車区分,納車日,納車時の走行距離,納車区分,補償区分有無,保証月数,保証距離,型式指定番号,類別,車名車種,グレード,塗色,型式,原動機型式,ドア,総排気量1,総排気量単位1,総排気量2,総排気量単位2,変速器,装備品,自動車種別,用途,自家_事業区分,車体形状,燃料種類,初年度登録年月,登録年月日,車台番号,陸運局,番号1,記号,番号2,車検有効期限,走行距離,所有者氏名,所有者住所,使用者氏名,使用者住所,使用本拠位置,備考1,任意保険会社,任意保険証書番号,任意保険自,任意保険至,任意保険金合計,任意保険備考,自賠責保険会社,自賠責保険証書番号,自賠責保険自,自賠責保険至,備考2,顧客名,顧客所属名,顧客担当者名,誕生日,公共団体CD,郵便番号,都道府県,郡市区町村,町域名,番地等,ビル名等, 部屋番号等,電話番号"

            Case Else
                ' Text mode reads every column of the car table with no join. This supplies the
                ' columns the CSV list does not name, such as the size and weight fields and
                ' PictureName1 to PictureName5.
                StrSql = "SELECT * "

                StrSql1 = "FROM TblMfCustomerCarNew "

                StrOrderBy = "ORDER BY TblMfCustomerCarNew.ShadaiBango, "
                StrOrderBy = StrOrderBy & "TblMfCustomerCarNew.CustomerCd, "
                StrOrderBy = StrOrderBy & "TblMfCustomerCarNew.CustCarIdKey;"

                ' One M-number per cell written in the text branch, in the same order; M083 is the
                ' cell that holds the picture folder.
                StrSql2 = "M001,M002,M003,M004,M005,M006,M007,M008,M009,M010,M011,M012,M013,M014,M015,M016,M017,M018,M019,M020,M021,M022,M023,M024,M025,M026,M027,M028,M029,M030,M031,M032,M033,M034,M035,M036,M037,M038,M039,M040,M041,M042,M043,M044,M045,M046,M047,M048,M049,M050,M051,M052,M053,M054,M055,M056,M057,M058,M059,M060,M061,M062,M063,M064,M065,M066,M067,M068,M069,M070,M071,M072,M073,M074,M075,M076,M077,M078,M079,M080,M081,M082,M083,M084,M085"
        End Select

        ' The bar is sized from the grid's row count; text mode doubles it to leave room for the
        ' picture copy pass after the record pass.
        ProgressBar1.Minimum = 0
        If InIntPutType = 1 Then
            ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount
        Else
            ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount * 2
        End If
        ProgressBar1.Value = 0

        ' Full statement: SELECT list, FROM clause, the form's ObjNowSqlWhere, then ORDER BY.
        ' StrOrderBy has no leading space, so ObjNowSqlWhere must be empty or end with whitespace;
        ' StrSql1 already ends with a space, so the WHERE part can follow it directly.
        StrWk = StrSql & StrSql1 & ObjNowSqlWhere & StrOrderBy
        ' Runs on the shared connection PubCnDat, which has to be open already.
        PicCmd = New OleDbCommand(StrWk, PubCnDat)
        PicReader = PicCmd.ExecuteReader()
        ' If the output file cannot be created, the reader and command are closed and the
        ' exception is rethrown, so the caller gets an exception instead of a False result.
        Try
            ' Append is False, so an existing file is truncated; the "unicode" encoding is UTF-16
            ' little-endian, and StreamWriter writes its byte-order mark at the start.
            ObjStreamWriter = New IO.StreamWriter(StrOutPutFileName, False, System.Text.Encoding.GetEncoding("unicode"))
        Catch
            PicReader.Close()
            PicCmd.Dispose()
            Throw
        End Try
        IntRecCount = 0

        Try
            Do Until PicReader.Read = False
                IntRecCount = IntRecCount + 1

                ' The title line is written only once the first record has been read, so an empty
                ' result leaves an empty file and the message reports 0 件.
                If IntRecCount = 1 Then
                    StrWk = ""
                    ''・・・タイトル行をCSVファイルへ書き込む
                    StrTitleLine = StrSql2
                    ' Each title passes through P_GetForCsvSetStringTabSeparate and the titles are
                    ' joined with tabs, so both modes produce tab-separated lines despite the .csv
                    ' extension.
                    StrTitleItemArray = StrTitleLine.Split(CChar(","))
                    For IntCtr = 0 To UBound(StrTitleItemArray)
                        If StrWk = "" Then
                            StrWk = P_GetForCsvSetStringTabSeparate(StrTitleItemArray(IntCtr) & "")
                        Else
                            StrWk = StrWk & vbTab & P_GetForCsvSetStringTabSeparate(StrTitleItemArray(IntCtr) & "")
                        End If
                    Next
                    ObjStreamWriter.WriteLine(StrWk)
                End If

                ' Every field after the first is appended with a leading tab even when its value
                ' is empty, so each row keeps a fixed number of cells.
                StrWk = ""
                ''各レコードの各項目をCSVデータとしてCSVファイルへ書き込む
                Select Case InIntPutType
                    Case 1
                        ' Common CSV cell pattern: the column's ToString (empty for DBNull) goes
                        ' through the separator helper, then a space is appended and Trim removes
                        ' it again. The cell ends up as the helper's output, trimmed.
                        StrWk = StrWk & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CustCarIdKey").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CustomerCd").ToString & "") & Space(1))
                        ' Coded columns are translated only when numeric: for example "2" goes
                        ' through Int and CInt to 2 and is passed to P_TransComboConst_ShinChu. A
                        ' blank or non-numeric value produces an empty cell, a tab alone, so the
                        ' columns still line up.
                        If IsNumeric(Trim(PicReader("ShinChuKbn").ToString & Space(1))) = True Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(P_TransComboConst_ShinChu(CInt(Int(Trim(PicReader("ShinChuKbn").ToString & Space(1))))) & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab
                        End If
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("DateNosha").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SokoKyoriNosha").ToString & "") & Space(1))
                        If IsNumeric(Trim(PicReader("NoshaKbn").ToString & Space(1))) = True Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(P_TransComboConst_NoshaKbn(CInt(Int(Trim(PicReader("NoshaKbn").ToString & Space(1))))) & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab
                        End If
                        If IsNumeric(Trim(PicReader("HoshoKbn").ToString & Space(1))) = True Then
                            ' Unlike the other coded columns, HoshoKbn is passed to its translator
                            ' as the trimmed string rather than as an integer.
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(P_TransComboConst_HoshoKbn(Trim(PicReader("HoshoKbn").ToString & Space(1)))) & Space(1))
                        Else
                            StrWk = StrWk & vbTab
                        End If
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("HoshoMonths").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("HoshoKyori").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("KatashikiNo").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("RuibetsuNo").ToString & "") & Space(1))
                        ' When PubBlnDemo is True, fixed 評価版 labels replace the real values and
                        ' the column is not read at all. Otherwise car name and car kind are
                        ' joined by one space into a single cell.
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CarName").ToString & "") & Space(1)) & _
                                         Space(1) & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CarKindNm").ToString & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 車名") & Space(1)) & _
                                         Space(1) & Trim(P_GetForCsvSetStringTabSeparate("評価版 車種") & Space(1))
                        End If
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("GradeType").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("BodyColor").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Katashiki").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("GendokiKatashiki").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Doors").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SoHaikiryoView1").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("HaikiryoUnit1").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SoHaikiryoView2").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("HaikiryoUnit2").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Hensokuki").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Sobihin").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JidoshaShubetsu").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Youto").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JikaJigyoKbn").ToString & "") & Space(1))
                        ' The body-shape code is translated through P_GetTransTblMfCarEtc with the
                        ' arguments 3100 and 0; a non-numeric value leaves the cell empty.
                        If IsNumeric(Trim(PicReader("ShataiKeijo").ToString & Space(1))) = True Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(P_GetTransTblMfCarEtc(3100, CInt(Int(Trim(PicReader("ShataiKeijo").ToString & Space(1)))), 0)) & Space(1))
                        Else
                            StrWk = StrWk & vbTab
                        End If
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NenryoShurui").ToString & "") & Space(1))
                        ' The cell is built only when era, year and month are all numeric and none
                        ' is "0". For example, year "5" and month "4" give the era label from
                        ' P_TransComboConst_Gengo(…, 1) followed by "5/4". The result is written
                        ' without the separator helper.
                        If IsNumeric(Trim(PicReader("ShonenGengo").ToString & Space(1))) = True And Trim(PicReader("ShonenGengo").ToString & Space(1)) <> "0" And _
                            IsNumeric(Trim(PicReader("ShonenNen").ToString & Space(1))) = True And Trim(PicReader("ShonenNen").ToString & Space(1)) <> "0" And _
                            IsNumeric(Trim(PicReader("ShonenTuki").ToString & Space(1))) = True And Trim(PicReader("ShonenTuki").ToString & Space(1)) <> "0" Then
                            ShonenGengoYear = P_TransComboConst_Gengo(Trim(PicReader("ShonenGengo").ToString & Space(1)), 1)
                            ShonenGengoYear = ShonenGengoYear & Trim(PicReader("ShonenNen").ToString & Space(1)) & "/" & _
                                              Trim(PicReader("ShonenTuki").ToString & Space(1))
                        Else
                            ShonenGengoYear = ""
                        End If
                        StrWk = StrWk & vbTab & ShonenGengoYear
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("DateToroku").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("ShadaiBango").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("RikuunKyoku").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NumPlateNum1").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NumPlateKigo").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NumPlateNum2").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("DateShaken").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SokoKyori").ToString & "") & Space(1))
                        ' Owner and user names follow the same PubBlnDemo rule as the car name,
                        ' but the addresses next to them are always written as stored.
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("OwnerName").ToString & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 所有者氏名") & Space(1))
                        End If
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("OwnerAddress").ToString & "") & Space(1))
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("OperaterName").ToString & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 使用者氏名") & Space(1))
                        End If
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("OperaterAddress").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SiyoHonkyoti").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Notes").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenCompany").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenShoshoNo").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenSta").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenEnd").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenKin").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenNotes").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JibaisekiCompany").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JibaisekiShoshoNo").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JibaisekiSta").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JibaisekiEnd").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SecretNotes").ToString & "") & Space(1))
                        ' These three customer cells come from the joined customer table and are
                        ' replaced by fixed labels when PubBlnDemo is True.
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CutomerName").ToString & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 顧客名") & Space(1))
                        End If
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CustomerGroupName").ToString & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 顧客所属名") & Space(1))
                        End If
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CustomerStaffName").ToString & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 顧客担当者名") & Space(1))
                        End If
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CustomerBD").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CityCd").ToString & "") & Space(1))
                        ' The postcode is reformatted by P_GetPostNoFormat before it goes through
                        ' the separator helper.
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(P_GetPostNoFormat(Trim(PicReader("PostNo").ToString & Space(1)))) & Space(1))
                        ' The prefecture is looked up from postcode and city code (selector 2)
                        ' only when both are present; a blank lookup result, or a missing postcode
                        ' or city code, falls back to the stored PrefName. A looked-up name is
                        ' written without the separator helper.
                        If Trim(PicReader("PostNo").ToString & Space(1)) <> "" And Trim(PicReader("CityCd").ToString & Space(1)) <> "" Then
                            StrWk1 = P_GetTransPostNoPrefCityNm(Trim(PicReader("PostNo").ToString & Space(1)), Trim(PicReader("CityCd").ToString & Space(1)), 2)
                            If Trim(StrWk1 & Space(1)) = "" Then
                                StrWk1 = Trim(P_GetForCsvSetStringTabSeparate(PicReader("PrefName").ToString & "") & Space(1))
                            End If
                        Else
                            StrWk1 = Trim(P_GetForCsvSetStringTabSeparate(PicReader("PrefName").ToString & "") & Space(1))
                        End If
                        StrWk = StrWk & vbTab & StrWk1
                        ' Same rule for the city name, using selector 3 and falling back to the
                        ' stored CityName.
                        If Trim(PicReader("PostNo").ToString & Space(1)) <> "" And Trim(PicReader("CityCd").ToString & Space(1)) <> "" Then
                            StrWk1 = P_GetTransPostNoPrefCityNm(Trim(PicReader("PostNo").ToString & Space(1)), Trim(PicReader("CityCd").ToString & Space(1)), 3)
                            If Trim(StrWk1 & Space(1)) = "" Then
                                StrWk1 = Trim(P_GetForCsvSetStringTabSeparate(PicReader("CityName").ToString & "") & Space(1))
                            End If
                        Else
                            StrWk1 = Trim(P_GetForCsvSetStringTabSeparate(PicReader("CityName").ToString & "") & Space(1))
                        End If
                        StrWk = StrWk & vbTab & StrWk1
                        ' Street-area and lot cells are masked when PubBlnDemo is True; building
                        ' and room are always written.
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("ChoikiName").ToString & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 町域名") & Space(1))
                        End If
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Banchi").ToString & "") & Space(1))
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 番地等") & Space(1))
                        End If
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("BuillName").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("RoomNo").ToString & "") & Space(1))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("TelNo").ToString & "") & Space(1))
                    ' Text layout: cell order must match the M001 to M085 titles. Values are
                    ' trimmed directly, without the append-a-space step used in CSV mode.
                    Case Else
                        StrWk = StrWk & Trim(P_GetForCsvSetStringTabSeparate(PicReader("ShadaiBango").ToString & "") & "")
                        ' In text mode, PubBlnDemo masks only customer code, car name and car
                        ' kind; owner and user names further down are written as stored.
                        If PubBlnDemo = False Then
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CustomerCd").ToString & "") & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CarName").ToString & "") & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("CarKindNm").ToString & "") & "")
                        Else
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 顧客コード") & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 車名") & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate("評価版 車種") & "")
                        End If
                        ' Vehicle-type text becomes a code: "普通" 2, "軽自動車" 3, "特種用途" 4, "大型特殊" 5;
                        ' anything else, including blank, becomes 1.
                        Select Case Trim(PicReader("JidoshaShubetsu").ToString & "")
                            Case "普通"
                                StrWk = StrWk & vbTab & "2"
                            Case "軽自動車"
                                StrWk = StrWk & vbTab & "3"
                            Case "特種用途"
                                StrWk = StrWk & vbTab & "4"
                            Case "大型特殊"
                                StrWk = StrWk & vbTab & "5"
                            Case Else
                                StrWk = StrWk & vbTab & "1"
                        End Select
                        ' Usage text becomes a code from 2 to 7 for the six listed words; any
                        ' other value, including blank, becomes 1.
                        Select Case Trim(PicReader("Youto").ToString & "")
                            Case "貨物"
                                StrWk = StrWk & vbTab & "2"
                            Case "乗合"
                                StrWk = StrWk & vbTab & "3"
                            Case "特殊"
                                StrWk = StrWk & vbTab & "4"
                            Case "貸渡"
                                StrWk = StrWk & vbTab & "5"
                            Case "幼児専用"
                                StrWk = StrWk & vbTab & "6"
                            Case "建設機械"
                                StrWk = StrWk & vbTab & "7"
                            Case Else
                                StrWk = StrWk & vbTab & "1"
                        End Select
                        ' Only the exact text "自家用" gives 1; every other value, blank included,
                        ' gives 2.
                        Select Case Trim(PicReader("JikaJigyoKbn").ToString & "")
                            Case "自家用"
                                StrWk = StrWk & vbTab & "1"
                            Case Else
                                StrWk = StrWk & vbTab & "2"
                        End Select
                        ' Body shape is written here as its raw stored value, whereas CSV mode
                        ' translates it.
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("ShataiKeijo").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("RikuunKyoku").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NumPlateNum1").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NumPlateKigo").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NumPlateNum2").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("GradeType").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("BodyColor").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Katashiki").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("GendokiKatashiki").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Doors").ToString & "") & "")
                        ' Load, weight, capacity, axle and size columns are copied as stored, one
                        ' cell each.
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SaidaiSekisai1").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SaidaiSekisai2").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("sharyoSojuryo1").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("sharyoSojuryo2").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JoshaTeiin1").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JoshaTeiin2").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SharyoJuryo").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JikuJuMaeMae").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JikuJuMaeAto").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JikuJuAtoMae").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JikuJuAtoAto").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SizeNagasa").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SizeHaba").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SizeTakasa").ToString & "") & "")
                        ' Fuel names map to 1 through 6; an unknown or blank fuel gives an empty
                        ' cell rather than a default code.
                        Select Case Trim(PicReader("NenryoShurui").ToString & "")
                            Case "ガソリン"
                                StrWk = StrWk & vbTab & "1"
                            Case "軽油"
                                StrWk = StrWk & vbTab & "2"
                            Case "LPG"
                                StrWk = StrWk & vbTab & "3"
                            Case "CNG"
                                StrWk = StrWk & vbTab & "4"
                            Case "電気"
                                StrWk = StrWk & vbTab & "5"
                            Case "メタノール"
                                StrWk = StrWk & vbTab & "6"
                            Case Else
                                StrWk = StrWk & vbTab
                        End Select
                        ' Era, year and month go out as three separate raw cells, not as the
                        ' combined text used in CSV mode.
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("ShonenGengo").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("ShonenNen").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("ShonenTuki").ToString & "") & "")
                        ' Registration and inspection dates are normalised by P_DateFormat with
                        ' mode 0 and written without the separator helper.
                        StrWk = StrWk & vbTab & P_DateFormat(0, Trim(PicReader("DateToroku").ToString & ""))
                        StrWk = StrWk & vbTab & P_DateFormat(0, Trim(PicReader("DateShaken").ToString & ""))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("KatashikiNo").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("RuibetsuNo").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SoHaikiryoView1").ToString & "") & "")
                        ' Unit code: exact symbols are tried first. Otherwise the text is
                        ' upper-cased, widened to full-width and compared again: "cc" becomes "ＣＣ"
                        ' and gives 2, "kw" becomes "ＫＷ" and gives 3, "l" becomes "Ｌ" and gives 1.
                        ' Anything unmatched gives an empty cell.
                        Select Case Trim(PicReader("HaikiryoUnit1").ToString & "")
                            Case "ℓ"
                                StrWk = StrWk & vbTab & "1"
                            Case "mℓ", "㏄"
                                StrWk = StrWk & vbTab & "2"
                            Case "㌗", "㎾"
                                StrWk = StrWk & vbTab & "3"
                            Case Else
                                StrWk1 = StrConv(StrConv(Trim(PicReader("HaikiryoUnit1").ToString & ""), VbStrConv.Uppercase), VbStrConv.Wide)
                                Select Case StrWk1
                                    Case "Ｌ", "㍑", "リットル", "りっとる"
                                        StrWk = StrWk & vbTab & "1"
                                    Case "ＣＣ", "ＭＬ"
                                        StrWk = StrWk & vbTab & "2"
                                    Case "ＫＷ"
                                        StrWk = StrWk & vbTab & "3"
                                    Case Else
                                        StrWk = StrWk & vbTab
                                End Select
                        End Select
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Hensokuki").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Sobihin").ToString & "") & "")
                        ' Sale type, delivery type and warranty type go out as raw stored values,
                        ' whereas CSV mode translates them.
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("ShinChuKbn").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NoshaKbn").ToString & "") & "")
                        StrWk = StrWk & vbTab & P_DateFormat(0, Trim(PicReader("DateNosha").ToString & ""))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SokoKyoriNosha").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("HoshoKbn").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("HoshoMonths").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("HoshoKyori").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SokoKyori").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("OwnerName").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("OwnerAddress").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("OperaterName").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("OperaterAddress").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SiyoHonkyoti").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("Notes").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenShurui").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenSharyoMensekiKin").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenSharyoShurui").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenSharyoKin").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenGenteiShurui").ToString & "") & "")
                        ' Coverage kind: "無制限" gives 1, "金額" gives 2, and anything else, including
                        ' blank, gives 0.
                        Select Case Trim(PicReader("NiniHokenTaijinKbn").ToString & "")
                            Case "無制限"
                                StrWk = StrWk & vbTab & "1"
                            Case "金額"
                                StrWk = StrWk & vbTab & "2"
                            Case Else
                                StrWk = StrWk & vbTab & "0"
                        End Select
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenTaijinShurui").ToString & "") & "")
                        ' Same three-way coding for the property-damage coverage kind.
                        Select Case Trim(PicReader("NiniHokenTaibutsuKbn").ToString & "")
                            Case "無制限"
                                StrWk = StrWk & vbTab & "1"
                            Case "金額"
                                StrWk = StrWk & vbTab & "2"
                            Case Else
                                StrWk = StrWk & vbTab & "0"
                        End Select
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenTaibutsuShurui").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenTojoshaShurui").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenTojoshaKin").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenCompany").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("NiniHokenShoshoNo").ToString & "") & "")
                        ' Policy start and end dates use the same P_DateFormat(0, …) normalisation
                        ' as the other dates.
                        StrWk = StrWk & vbTab & P_DateFormat(0, Trim(PicReader("NiniHokenSta").ToString & ""))
                        StrWk = StrWk & vbTab & P_DateFormat(0, Trim(PicReader("NiniHokenEnd").ToString & ""))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JibaisekiCompany").ToString & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("JibaisekiShoshoNo").ToString & "") & "")
                        StrWk = StrWk & vbTab & P_DateFormat(0, Trim(PicReader("JibaisekiSta").ToString & ""))
                        StrWk = StrWk & vbTab & P_DateFormat(0, Trim(PicReader("JibaisekiEnd").ToString & ""))
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SecretNotes").ToString & "") & "")

                        ' And binds tighter than Or, so this holds when any of the five picture
                        ' names is non-blank and exists under PubStrDataPathPicOfUserCar. In that
                        ' case every array grows by one slot, keeping the same index for this row
                        ' across all ten arrays.
                        If Trim(PicReader("PictureName1").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName1").ToString & "")) <> "" Or _
                           Trim(PicReader("PictureName2").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName2").ToString & "")) <> "" Or _
                           Trim(PicReader("PictureName3").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName3").ToString & "")) <> "" Or _
                           Trim(PicReader("PictureName4").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName4").ToString & "")) <> "" Or _
                           Trim(PicReader("PictureName5").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName5").ToString & "")) <> "" Then
                            IntCount = IntCount + 1
                            ' ReDim Preserve keeps the earlier rows' paths. The new slot is
                            ' blanked so that picture columns missing for this row are skipped in
                            ' the copy pass.
                            ReDim Preserve StrPicFileName1(IntCount)
                            ReDim Preserve StrSaveFileName1(IntCount)
                            ReDim Preserve StrPicFileName2(IntCount)
                            ReDim Preserve StrSaveFileName2(IntCount)
                            ReDim Preserve StrPicFileName3(IntCount)
                            ReDim Preserve StrSaveFileName3(IntCount)
                            ReDim Preserve StrPicFileName4(IntCount)
                            ReDim Preserve StrSaveFileName4(IntCount)
                            ReDim Preserve StrPicFileName5(IntCount)
                            ReDim Preserve StrSaveFileName5(IntCount)
                            StrPicFileName1(IntCount) = ""
                            StrPicFileName2(IntCount) = ""
                            StrPicFileName3(IntCount) = ""
                            StrPicFileName4(IntCount) = ""
                            StrPicFileName5(IntCount) = ""
                            StrSaveFileName1(IntCount) = ""
                            StrSaveFileName2(IntCount) = ""
                            StrSaveFileName3(IntCount) = ""
                            StrSaveFileName4(IntCount) = ""
                            StrSaveFileName5(IntCount) = ""
                        End If

                        '*** PictureName1 のファイル ******************
                        If Trim(PicReader("PictureName1").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName1").ToString & "")) <> "" Then
                            StrPicFileName1(IntCount) = PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName1").ToString & "")
                            StrSaveFileName1(IntCount) = StrSaveFilePath & Trim(PicReader("PictureName1").ToString & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("PictureName1").ToString & "") & "")
                        Else
                            StrWk = StrWk & vbTab
                        End If

                        '*** PictureName2 のファイル ******************
                        If Trim(PicReader("PictureName2").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName2").ToString & "")) <> "" Then
                            ' Pictures 2 to 5 repeat the same steps, each with its own source and
                            ' destination array pair.
                            StrPicFileName2(IntCount) = PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName2").ToString & "")
                            StrSaveFileName2(IntCount) = StrSaveFilePath & Trim(PicReader("PictureName2").ToString & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("PictureName2").ToString & "") & "")
                        Else
                            StrWk = StrWk & vbTab
                        End If

                        '*** PictureName3 のファイル ******************
                        If Trim(PicReader("PictureName3").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName3").ToString & "")) <> "" Then
                            StrPicFileName3(IntCount) = PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName3").ToString & "")
                            StrSaveFileName3(IntCount) = StrSaveFilePath & Trim(PicReader("PictureName3").ToString & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("PictureName3").ToString & "") & "")
                        Else
                            StrWk = StrWk & vbTab
                        End If

                        '*** PictureName4 のファイル ******************
                        If Trim(PicReader("PictureName4").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName4").ToString & "")) <> "" Then
                            StrPicFileName4(IntCount) = PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName4").ToString & "")
                            StrSaveFileName4(IntCount) = StrSaveFilePath & Trim(PicReader("PictureName4").ToString & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("PictureName4").ToString & "") & "")
                        Else
                            StrWk = StrWk & vbTab
                        End If

                        '*** PictureName5 のファイル ******************
                        If Trim(PicReader("PictureName5").ToString & "") <> "" And Dir(PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName5").ToString & "")) <> "" Then
                            StrPicFileName5(IntCount) = PubStrDataPathPicOfUserCar & Trim(PicReader("PictureName5").ToString & "")
                            StrSaveFileName5(IntCount) = StrSaveFilePath & Trim(PicReader("PictureName5").ToString & "")
                            StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("PictureName5").ToString & "") & "")
                        Else
                            StrWk = StrWk & vbTab
                        End If

                        ' Every text row carries the destination picture folder in this cell,
                        ' whether or not the row had pictures; the completion message tells the
                        ' user to edit it if the folder is moved.
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(StrSaveFilePath & "") & "")
                        StrWk = StrWk & vbTab & Trim(P_GetForCsvSetStringTabSeparate(PicReader("SoHaikiryoView2").ToString & "") & "")
                        ' The second displacement unit uses the same two-stage mapping as the
                        ' first.
                        Select Case Trim(PicReader("HaikiryoUnit2").ToString & "")
                            Case "ℓ"
                                StrWk = StrWk & vbTab & "1"
                            Case "mℓ", "㏄"
                                StrWk = StrWk & vbTab & "2"
                            Case "㌗", "㎾"
                                StrWk = StrWk & vbTab & "3"
                            Case Else
                                StrWk1 = StrConv(StrConv(Trim(PicReader("HaikiryoUnit2").ToString & ""), VbStrConv.Uppercase), VbStrConv.Wide)
                                Select Case StrWk1
                                    Case "Ｌ", "㍑", "リットル", "りっとる"
                                        StrWk = StrWk & vbTab & "1"
                                    Case "ＣＣ", "ＭＬ"
                                        StrWk = StrWk & vbTab & "2"
                                    Case "ＫＷ"
                                        StrWk = StrWk & vbTab & "3"
                                    Case Else
                                        StrWk = StrWk & vbTab
                                End Select
                        End Select
                End Select
                ' One line per record; the progress bar shows the number of rows read.
                ObjStreamWriter.WriteLine(StrWk)
                ProgressBar1.Value = IntRecCount
            Loop
            ' The writer and reader are closed before any copying, so the exported file is
            ' complete and the connection is released while the pictures are copied.
            ObjStreamWriter.Close()
            ObjStreamWriter.Dispose()
            PicReader.Close()
            PicCmd.Dispose()
            IntWork = ProgressBar1.Value
            ''***　該当レコードの読み込み終了 ******

            If IntCount > 0 Then
                For IntCtr = 1 To UBound(StrPicFileName1)

                    ' Each source is checked again at copy time, and an empty slot is skipped;
                    ' P_FileCopy receives source, destination and True.
                    If Trim(StrPicFileName1(IntCtr) & "") <> "" And Dir(StrPicFileName1(IntCtr)) <> "" Then
                        Call P_FileCopy(StrPicFileName1(IntCtr), StrSaveFileName1(IntCtr), True)
                    End If

                    If Trim(StrPicFileName2(IntCtr) & "") <> "" And Dir(StrPicFileName2(IntCtr)) <> "" Then
                        Call P_FileCopy(StrPicFileName2(IntCtr), StrSaveFileName2(IntCtr), True)
                    End If

                    If Trim(StrPicFileName3(IntCtr) & "") <> "" And Dir(StrPicFileName3(IntCtr)) <> "" Then
                        Call P_FileCopy(StrPicFileName3(IntCtr), StrSaveFileName3(IntCtr), True)
                    End If

                    If Trim(StrPicFileName4(IntCtr) & "") <> "" And Dir(StrPicFileName4(IntCtr)) <> "" Then
                        Call P_FileCopy(StrPicFileName4(IntCtr), StrSaveFileName4(IntCtr), True)
                    End If

                    If Trim(StrPicFileName5(IntCtr) & "") <> "" And Dir(StrPicFileName5(IntCtr)) <> "" Then
                        Call P_FileCopy(StrPicFileName5(IntCtr), StrSaveFileName5(IntCtr), True)
                    End If

                    ' The bar advances one step per queued row, starting from where the record
                    ' pass stopped.
                    ProgressBar1.Value = IntWork + IntCtr
                Next
            End If

            ' The message gives the record count and output file; when pictures were queued it
            ' adds the picture folder and a note about the M083 column.
            StrWk = CStr(IntRecCount) & " 件" & vbCrLf & StrOutPutFileName & " にデータを出力しました。"
            If IntCount > 0 Then
                StrWk = StrWk & vbCrLf & vbCrLf & "画像ファイルを " & vbCrLf & StrSaveFilePath & vbCrLf & " に出力しました。"
                StrWk = StrWk & vbCrLf & vbCrLf & "画像ファイルのフォルダを変更した場合は "
                StrWk = StrWk & vbCrLf & "データのM083の列の値も変更先のフォルダ名に変更して下さい。"
            End If

            ' The bar is filled while the message is shown, then reset to 0 once the user
            ' dismisses it.
            ProgressBar1.Value = ProgressBar1.Maximum
            Call S_MsgBox(StrWk, "I", 1)
            ProgressBar1.Value = 0

            ' Reached only after both passes finish without an exception.
            P_PutTextData = True
        Catch Exce As Exception
            ' On any failure in either pass, the message is logged with the method name, reader
            ' and command are closed, and the result stays False. The writer's Close has its own
            ' Try so that a failure there cannot escape the handler.
            S_DebugPrintCommon(Exce.Message.ToString & " P_PutTextData ERR")
            PicReader.Close()
            PicCmd.Dispose()
            Try
                ObjStreamWriter.Close()
            Catch
            End Try
        End Try

    End Function
End Class
