Imports Xunit
Imports CarPrint8DB

''' <summary>The main menu's start and its buttons, through faMainMenu's own Load and Button_Click.</summary>
Public Class MainMenuTests

    <Fact>
    Public Sub StartReachesTheMenuAsTheEvaluationVersion()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Try
                Assert.True(f.Visible)
                Assert.True(ComMjVariable.PubBlnDemo)
                Assert.Contains("ユーザ情報取得失敗" & vbNewLine & "評価版として機能します。", dlg.Messages)
                Assert.Contains("評価版です。", f.txtInfo.Text)
                ' the data path is the program folder's Data\, TempDat1.mdb was copied into TEMP\
                Assert.Equal(m.Folder & "\Data\", ComMjVariable.PubStrDataPath)
                Assert.True(IO.File.Exists(m.Exe("TEMP/TempDat1.mdb")))
                ' the table layout check brought AllData.mdb to its newest layout, and the program reads that date back
                Assert.Equal("2018/02/23", MjComTranslator.P_GetTransDataBaseVersion(False))
                Assert.Equal("2018/02/23", S_DataVersion(IO.Path.Combine(m.DataDir, "AllData.mdb")))
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>Without the optional PrtData.mdb the menu shows the Z database version that ZdataLog.mdb holds.</summary>
    <Fact>
    Public Sub StartWithoutPrintDatabaseShowsTheZdataVersion()
        Using m As New MenuFolder(), dlg As New Dialogs()
            IO.File.Delete(IO.Path.Combine(m.DataDir, "PrtData.mdb"))
            m.WithMenu(Sub(f) Assert.Contains("<データベースバージョン Z>  2011/01/05", f.txtInfo.Text))
        End Using
    End Sub

    <Fact>
    Public Sub StartStopsWithE011WithoutCP8DB011()
        Using m As New MenuFolder(withCP8DB011:=False), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Assert.Contains("環境ファイル無し " & vbNewLine & "処理を中止します。(*11)" & vbNewLine & "E011", dlg.Messages)
            Assert.False(f.Visible)
            Assert.DoesNotContain(dlg.Messages, Function(s) s.Contains("評価版として機能します"))
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub StockEntryButtonStartsFennodexWithTheDataPathAndJobCode()
        Using m As New MenuFolder(), dlg As New Dialogs()
            ' FENNODEX.exe stands in as the CP8DB011 stand-in, which writes the line it was started with to CP8DB011_LOG.TXT
            IO.File.Copy(m.Exe("CP8DB011.exe"), m.Exe("FENNODEX.exe"))
            Dim f As faMainMenu = m.ShowMenu()
            Try
                MenuFolder.Press(f.Btn7_01)
                Dim line As String = IO.File.ReadAllLines(m.Exe("CP8DB011_LOG.TXT"), Text.Encoding.UTF8).Last(Function(l) l.Contains(vbTab))
                ' CP8DB011 logs Command(); under Mono that wraps the one argument in quotes, which P_GetCommandLine leaves off
                line = line.Trim(""""c)
                Assert.Equal(12, MjComStringProc.P_GetCommandLineSplit(line))
                Assert.Equal(m.Folder & "\Data\", ComMjVariable.PubStrDataPath)
                Assert.True(ComMjVariable.PubBlnDemo)
                Assert.Equal("1", ComMjVariable.PubStrCtrl001)
                Assert.Equal("4", ComMjVariable.PubStrCtrl002)   ' 製品種別 CarPrint8DB
                Assert.Equal("1", ComMjVariable.PubStrCtrl003)   ' 1 = 入出庫入力（2 = 取込）
                Assert.True(f.Visible)                          ' the menu comes back when the program ends
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' 各種設定1 SHIFT+F5 starts CP8DB002 for 付属品設定 (…1, 6). Shift is let go while that program is up, so the
    ''' hidden menu never gets its key-up; the next plain F6 still starts 装備品種類設定 (…1, 7), not SHIFT+F6's (…1, 1).
    ''' </summary>
    <Fact>
    Public Sub PlainFKeyAfterAShiftFKeyStartStartsItsOwnJob()
        Using m As New MenuFolder(), dlg As New Dialogs()
            IO.File.Copy(m.Exe("CP8DB011.exe"), m.Exe("CP8DB002.exe"))    ' the CP8DB011 stand-in logs the line it got
            m.WithMenu(Sub(f)
                f.TabControl1.SelectedIndex = 1
                Const NP As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
                ' Shift pressed on the menu, in Mono's (X11) own key table that KeyEventArgs.Modifiers come from
                Dim kb As Object = Type.GetType("System.Windows.Forms.XplatUIX11, " & GetType(Windows.Forms.Form).Assembly.FullName).GetField("Keyboard", NP).GetValue(Nothing)
                CType(kb.GetType().GetField("key_state_table", NP).GetValue(kb), Byte())(Windows.Forms.Keys.ShiftKey) = &H80
                For Each k As Windows.Forms.Keys In {Windows.Forms.Keys.F5, Windows.Forms.Keys.F6}   ' as the menu's window gets them
                    GetType(Windows.Forms.Control).GetMethod("WndProc", NP).Invoke(f, {Windows.Forms.Message.Create(f.Handle, &H100, New IntPtr(k), IntPtr.Zero)})
                Next
                Dim lines As String() = IO.File.ReadAllLines(m.Exe("CP8DB011_LOG.TXT"), Text.Encoding.UTF8).Where(Function(l) l.Contains(vbTab)).ToArray()
                Assert.EndsWith(vbTab & "1" & vbTab & "6", lines(lines.Length - 2).Trim(""""c))
                Assert.EndsWith(vbTab & "1" & vbTab & "7", lines.Last().Trim(""""c))
            End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub BackupThenRestoreBringsAllDataBack()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim mdb As String = IO.Path.Combine(m.DataDir, "AllData.mdb")
            Dim bk As String = IO.Path.Combine(m.Folder, "Backup")
            IO.Directory.CreateDirectory(bk)
            ComMjAPI.P_IniWrite(m.Exe("Environ.ini"), "AllData.mdb", "DB-BACKUP", bk)   ' バックアップ先フォルダ
            S_Sql(mdb, "INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1) VALUES (9999, 1, 'バックアップ前')")
            Dim f As faMainMenu = m.ShowMenu()
            Try
                ' Btn6_07: はい → バックアップ画面で F10:開始 → はい → 閉じる
                dlg.Steps("ComFrmFileSelect") = New Queue(Of Action(Of Windows.Forms.Form))(
                    {Sub(frm) Dialogs.Click(frm.Controls.Find("CmdKey10", True)(0)), Sub(frm) frm.Close()})
                MenuFolder.Press(f.Btn6_07)
                Assert.Contains(dlg.Messages, Function(s) s.EndsWith("にバックアップファイルを保存しました。"))
                Assert.True(IO.File.Exists(IO.Path.Combine(bk, "BU1", "BkAllData.mdb")) OrElse
                            IO.Directory.GetFiles(bk, "*.mdb", IO.SearchOption.AllDirectories).Length > 0)

                S_Sql(mdb, "DELETE FROM TblMfCarEtc WHERE GrpCd = 9999")
                ' Btn6_07S: はい → リストア画面で一覧の1行目を選び F10:開始 → はい（成功で画面が閉じる）
                dlg.Steps("ComFrmFileSelect") = New Queue(Of Action(Of Windows.Forms.Form))(
                    {Sub(frm)
                         Dialogs.CallPrivate(frm, "S_Selected", 0)
                         Dialogs.Click(frm.Controls.Find("CmdKey10", True)(0))
                     End Sub, Sub(frm) frm.Close()})
                MenuFolder.Press(f.Btn6_07S)
                Assert.Contains("バックアップデータベース戻し（リストア）に成功しました。", dlg.Messages)
                Assert.Equal("バックアップ前", S_Scalar(mdb, "SELECT Name1 FROM TblMfCarEtc WHERE GrpCd = 9999 AND DtlKey = 1"))
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CompactionLeavesTheDataReadable()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim mdb As String = IO.Path.Combine(m.DataDir, "AllData.mdb")
            S_Sql(mdb, "INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1) VALUES (9999, 2, '最適化前')")
            Dim f As faMainMenu = m.ShowMenu()
            Try
                MenuFolder.Press(f.Btn6_09)       ' はい → P_MdbCompress(AllData.mdb)
                Assert.Contains("データベース最適化に成功しました。", dlg.Messages)
                Assert.Equal("最適化前", S_Scalar(mdb, "SELECT Name1 FROM TblMfCarEtc WHERE GrpCd = 9999 AND DtlKey = 2"))
                Assert.Equal("2018/02/23", S_DataVersion(mdb))
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    Private Shared Sub S_Sql(ByVal mdb As String, ByVal sql As String)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function S_Scalar(ByVal mdb As String, ByVal sql As String) As Object
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>a_Version IdKey 1 (the layout date the table checks write), read from the file itself.</summary>
    Private Shared Function S_DataVersion(ByVal mdb As String) As String
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("SELECT UpdateDate FROM a_Version WHERE IdKey = 1", cn)
                Return Format(CDate(cmd.ExecuteScalar()), "yyyy/MM/dd")
            End Using
        End Using
    End Function

End Class
