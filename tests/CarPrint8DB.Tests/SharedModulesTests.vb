Imports Xunit
Imports CarPrint8DB

''' <summary>The shared modules as the programs call them.</summary>
Public Class SharedModulesTests

    <Fact>
    Public Sub IniWriteThenReadGivesTheValueAndAMissingKeyGivesTheDefault()
        ' The third write reuses the section and key of the first, so the read below must return
        ' the later value and the file must keep a single DB= line.
        Using tmp As New TempFolder()
            Dim ini As String = tmp.Dir & "Environ.ini"
            Assert.True(ComMjAPI.P_IniWrite(ini, "AllData.mdb", "DB", "/data/cp8\"))
            Assert.True(ComMjAPI.P_IniWrite(ini, "SystemKbRL_Japan", "N0P5", "13"))
            Assert.True(ComMjAPI.P_IniWrite(ini, "AllData.mdb", "DB", "/data/cp8b\"))   ' 上書き

            Assert.Equal("/data/cp8b\", ComMjAPI.P_IniRead(ini, "AllData.mdb", "DB", ""))
            ' Section and key are read in lower case after being written in mixed case, so the
            ' match is checked to ignore case.
            Assert.Equal("13", ComMjAPI.P_IniRead(ini, "systemkbrl_japan", "n0p5", "1"))
            ' A key missing from an existing file, and a file that does not exist, both give back
            ' the default passed last.
            Assert.Equal("X", ComMjAPI.P_IniRead(ini, "AllData.mdb", "NoSuchKey", "X"))
            Assert.Equal("X", ComMjAPI.P_IniRead(tmp.Dir & "Missing.ini", "AllData.mdb", "DB", "X"))
            ' Counting the lines that start with DB= shows the overwrite replaced the entry
            ' instead of appending a second one.
            Assert.Equal(1, IO.File.ReadAllLines(tmp.File("Environ.ini")).Count(Function(l) l.StartsWith("DB=")))
        End Using
    End Sub

    <Fact>
    Public Sub CommandLineSplitFillsTheFieldsTheProgramsRead()
        ' Twelve tab-separated fields: the seventh, "True", becomes PubBlnDemo, the eighth the
        ' user ID, the ninth the data path, and the last three the control codes; fields four to
        ' six are not checked here.
        Dim line As String = String.Join(vbTab, {"SKCP-1", "評価版ユーザ名１", "名２", "999-9999", "東京都", "千代田区",
                                                 "True", "user(pc)", "/data/cp8\", "1", "4", "2"})
        Assert.Equal(12, MjComStringProc.P_GetCommandLineSplit(line))
        Assert.Equal("SKCP-1", ComMjVariable.PubStr_ProductID)
        Assert.Equal("評価版ユーザ名１", ComMjVariable.PubStr_UserName1)
        Assert.True(ComMjVariable.PubBlnDemo)
        Assert.Equal("user(pc)", ComMjVariable.PubStrUserId)
        Assert.Equal("/data/cp8\", ComMjVariable.PubStrDataPath)
        Assert.Equal("1", ComMjVariable.PubStrCtrl001)
        Assert.Equal("4", ComMjVariable.PubStrCtrl002)
        Assert.Equal("2", ComMjVariable.PubStrCtrl003)
        ' A line of only blanks yields a field count of zero.
        Assert.Equal(0, MjComStringProc.P_GetCommandLineSplit("  "))
    End Sub

    <Fact>
    Public Sub ConsumptionTaxIsRoundedAsAsked()
        ' 外税 (0): 10001 円 × 8% = 800.08
        Assert.Equal(800, MjComFunc.P_GetShohizeigaku("10001", "8", "0", "0"))      ' 切り捨て
        ' Worked: 10001 × 8 / 100 = 800.08; rounding code "2" takes any fraction up, giving 801.
        Assert.Equal(801, MjComFunc.P_GetShohizeigaku("10001", "8", "2", "0"))      ' 切り上げ
        ' Rounding code "1" rounds at the half, and 0.08 is below it, so the result stays 800.
        Assert.Equal(800, MjComFunc.P_GetShohizeigaku("10001", "8", "1", "0"))      ' 四捨五入
        ' 内税 (1): 10800 円のうち 8% = 800
        Assert.Equal(800, MjComFunc.P_GetShohizeigaku("10800", "8", "0", "1"))
        ' 税率が数字でない時は 5%
        Assert.Equal(500, MjComFunc.P_GetShohizeigaku("10000", "", "0", "0"))
        ' 内税から外税、外税から内税
        Assert.Equal("10000", MjComFunc.P_GetShohizeiChangeHoho(0, "10800", "8", "0"))
        ' Mode 1 adds 8% to 10000 to give 10800; mode 0 above takes it back out, 10800 / 1.08 =
        ' 10000.
        Assert.Equal("10800", MjComFunc.P_GetShohizeiChangeHoho(1, "10000", "8", "0"))
    End Sub

    <Fact>
    Public Sub DemoRecordLimitRefusesPastItsCount()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            Dim schema As String = tmp.File("schema.sql")
            IO.File.WriteAllText(schema, "CREATE TABLE TblMfCustomer (CustomerCd LONG, CustomerNm TEXT(50));" & vbLf)
            System.Data.OleDb.JetData.MakeDatabase(schema, tmp.File("AllData.mdb"))
            System.Data.OleDb.JetData.MakeDatabase(schema, tmp.File("TempDat1.mdb"))
            ComMjVariable.PubStrDataPath = tmp.Dir
            ComMjVariable.PubStrTmpFullName1 = tmp.File("TempDat1.mdb")   ' 利用ログが一時DBの版を読む
            ' 99 rows leave the customer table one below the limit of 100 that IntMax reports.
            S_AddCustomers(tmp.File("AllData.mdb"), 99)
            Assert.True(ComMjOLE.P_JetMdbOpenDataMDB())
            Try
                Dim IntMax As Integer = 0
                ' 99 件: まだ追加できる（上限は 100 件）
                Assert.True(MjComFunc.P_RecordAddNewDemoLimitCheck("TblMfCustomer", "", True, False, IntMax))
                Assert.Equal(100, IntMax)
                ' The program's connection is shut while the hundredth row is written straight
                ' into the file, then reopened so the next checks count it.
                ComMjOLE.S_JetMdbCloseDataMdb()
                S_AddCustomers(tmp.File("AllData.mdb"), 1)
                Assert.True(ComMjOLE.P_JetMdbOpenDataMDB())
                ' 100 件: 3 引数でも 5 引数でも拒む（メッセージを出して False）
                Assert.False(MjComFunc.P_RecordAddNewDemoLimitCheck("TblMfCustomer", "", True))
                Assert.False(MjComFunc.P_RecordAddNewDemoLimitCheck("TblMfCustomer", "", True, False, IntMax))
                ' Each refused call shows the same message once, so two refusals give exactly two
                ' entries.
                Assert.Equal({"評価版の使用制限でこれ以上のデータ追加はできません。", "評価版の使用制限でこれ以上のデータ追加はできません。"}, dlg.Messages)
                ' 上限値だけを取る時は数えない
                Assert.True(MjComFunc.P_RecordAddNewDemoLimitCheck("TblDtContractOfCarBought", "", True, True, IntMax))
                Assert.Equal(50, IntMax)
            Finally
                ' Closing in Finally keeps a failed assertion from leaving the shared data
                ' connection open for the tests that follow.
                ComMjOLE.S_JetMdbCloseDataMdb()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Opens one connection and inserts rows numbered 1 to count; numbering starts again at 1 on
    ''' each call, so the second call's row repeats code 1.
    ''' </summary>
    Private Shared Sub S_AddCustomers(ByVal mdb As String, ByVal count As Integer)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            For i As Integer = 1 To count
                Using cmd As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO TblMfCustomer (CustomerCd, CustomerNm) VALUES (@p1, @p2)", cn)
                    cmd.Parameters.AddWithValue("@p1", i)
                    cmd.Parameters.AddWithValue("@p2", "顧客" & i)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AnUnreadableLicenceFileLeavesTheEvaluationVersion()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            IO.File.Copy(IO.Path.Combine(MenuFolder.RepoRoot, "bin", "CP8GETE2.dll"), tmp.File("CP8GETE2.dll"))
            ' Four arbitrary bytes stand where a licence would be read, so user information falls
            ' back to the evaluation values asserted below.
            IO.File.WriteAllBytes(tmp.File("CP8EVRON.DLL"), New Byte() {1, 2, 3, 4})   ' nothing here decodes it
            ComMjVariable.PubStrCurrentPath = tmp.Dir
            ComMjVariable.PubIntProductOfKind = 4
            ' Falling back is not a failure: the call returns True and shows no message.
            Assert.True(ComMjRegistEtc.P_GetUserInformation())
            Assert.True(ComMjVariable.PubBlnDemo)
            Assert.Equal("評価版ユーザ名１", ComMjVariable.PubStr_UserName1)
            Assert.Equal("SKCP-0830-4187938-935500", ComMjVariable.PubStr_ProductID)
            Assert.Empty(dlg.Messages)
        End Using
    End Sub

    ''' <summary>A compact yyyyMMdd date is turned into yyyy/MM/dd, in the caller's variable too.</summary>
    <Fact>
    Public Sub CompactDateIsFormattedNotCleared()
        Dim d As String = "20240105"
        ' The second assert reads d itself, so P_DateFormat must write the formatted date back
        ' through its argument as well as return it.
        Assert.Equal("2024/01/05", MjComStringProc.P_DateFormat(0, d))
        Assert.Equal("2024/01/05", d)
    End Sub

    ''' <summary>An era letter (H, S) with yymmdd is turned into the Western yyyy/MM/dd.</summary>
    <Fact>
    Public Sub EraLetterDateIsConverted()
        ' H31 and S64 are the last years of the Heisei and Showa eras, 2019 and 1989, so both
        ' cases sit at an era's end.
        Assert.Equal("2019/04/30", MjComStringProc.P_DateExtFormat("H310430"))
        Assert.Equal("1989/01/07", MjComStringProc.P_DateExtFormat("S640107"))
    End Sub

    ''' <summary>An invoice form (41) without margins in margine.ini still reads its fonts from CarPrn08.ini.</summary>
    <Fact>
    Public Sub InvoiceFormWithoutMarginsReadsItsFonts()
        Using tmp As New TempFolder()
            ComMjVariable.PubStrCurrentPath = tmp.Dir
            ' CarPrn08.ini is written in the folder that PubStrCurrentPath points to, and section
            ' JnStyle_2_1 is the one form 41 takes its font from.
            Assert.True(ComMjAPI.P_IniWrite(tmp.Dir & "CarPrn08.ini", "JnStyle_2_1", "FontName", "IPAGothic"))
            MjComPrinter.P_PrinterGetOfSetting("41", False)
            Assert.Equal("IPAGothic", ComMjVariable.PubStrFontNameJisha1)
        End Using
    End Sub

    ''' <summary>With only the read-only connection open, a combo is filled from TblMfCarEtc.</summary>
    <Fact>
    Public Sub ComboIsFilledThroughAnOpenReadOnlyConnection()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            Dim schema As String = tmp.File("schema.sql")
            ' One row of group 2 with DeleteFlg "0" is the only item the combo should receive.
            IO.File.WriteAllText(schema, "CREATE TABLE TblMfCarEtc (GrpCd LONG, DtlKey LONG, Name1 TEXT(50), Name2 TEXT(50), SORT_ID LONG, DeleteFlg TEXT(1));" & vbLf &
                                         "INSERT INTO TblMfCarEtc VALUES (2, 1, 'AT', '', 1, '0');" & vbLf)
            System.Data.OleDb.JetData.MakeDatabase(schema, tmp.File("AllData.mdb"))
            ComMjVariable.PubStrDataPath = tmp.Dir
            Assert.True(ComMjOLE.P_JetMdbOpenDataMDBRO())
            Try
                Using cmb As New System.Windows.Forms.ComboBox()
                    ' Group code 2 picks the TblMfCarEtc rows with GrpCd 2; the other numeric
                    ' arguments are left at 0.
                    ComMjComboBox.S_SetComboBox_TblMfCarEtc(cmb, 2, 0, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
                    Assert.Equal({"AT"}, cmb.Items.Cast(Of String)().ToArray())
                End Using
                ' An empty message list shows the fill went through without an error dialog.
                Assert.Empty(dlg.Messages)
            Finally
                ' The read-only connection has its own close call, made in Finally so it is shut
                ' even when an assertion fails.
                ComMjOLE.S_JetMdbCloseDataMdbRO()
            End Try
        End Using
    End Sub

End Class
