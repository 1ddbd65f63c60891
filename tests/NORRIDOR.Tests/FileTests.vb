Imports System.Windows.Forms
Imports Xunit
Imports NORRIDOR

''' <summary>The licence and environment tab: old-data deletion (NORRIDOR's own MjMyPrj) and database compaction.</summary>
Public Class FileTests

    <Fact>
    Public Sub OldDataDeletionWritesTheOldRowsOutAndDeletesThem()
        Using m As New MenuFolder()
            Dim outDir As String = m.Exe("Old")
            IO.Directory.CreateDirectory(outDir)
            ' Sets the export folder under the AllData.mdb section of Environ.ini, so the deleted
            ' rows are written out into outDir.
            ComMjAPI.P_IniWrite(m.Exe("Environ.ini"), "AllData.mdb", "DELETE-OUT-DIR", outDir)   ' テキスト出力先
            ' One row dated 2020 and one dated today; only the 2020 row falls before the cut-off
            ' date.
            m.Sql("AllData.mdb", "INSERT INTO TblDtBackUpLog (BackUpDayTime, BackUpFile, BackUpPC) VALUES ('2020/01/05 10:00:00', 'old.mdb', 'PC')")
            m.Sql("AllData.mdb", "INSERT INTO TblDtBackUpLog (BackUpDayTime, BackUpFile, BackUpPC) VALUES ('" & Date.Today.ToString("yyyy/MM/dd") & " 10:00:00', 'new.mdb', 'PC')")
            Dim f = m.ShowMenu()
            Try
                ' はい → 旧データ削除画面（削除対象日付は6か月前の月末）で F10:開始 → はい
                m.OnForm("ComFrmFileSelect") = Sub(frm) MenuFolder.Press(frm.Controls.Find("CmdKey10", True)(0))
                MenuFolder.Press(f.Btn6_08S)
                Assert.Equal(0L, CLng(m.Sql("AllData.mdb", "SELECT COUNT(*) FROM TblDtBackUpLog WHERE BackUpFile = 'old.mdb'")))
                Assert.Equal(1L, CLng(m.Sql("AllData.mdb", "SELECT COUNT(*) FROM TblDtBackUpLog WHERE BackUpFile = 'new.mdb'")))
                ' The export is searched for recursively as Unicode text, because the test fixes
                ' only the folder, not the file's name or place.
                Assert.Contains(IO.Directory.GetFiles(outDir, "*", IO.SearchOption.AllDirectories),
                                Function(p) IO.File.ReadAllText(p, Text.Encoding.Unicode).Contains("old.mdb"))
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PostalDictionaryUpdateCopiesTheChosenFileOverTheCurrentOne()
        Using m As New MenuFolder()
            Dim newDic As String = m.Exe("NewPostNo.mdb")
            System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(MenuFolder.RepoRoot, "data-schema", "PostNo.sql"), newDic)
            ' Appended bytes make the new file differ from the current dictionary, so the byte
            ' comparison below proves that the copy happened.
            IO.File.AppendAllText(newDic, "new edition")                ' tells the two files apart
            Dim f = m.ShowMenu()
            Try
                ' 郵便番号辞書更新: the file F5 would pick, then F10:開始
                m.OnForm("ComFrmFileSelect") = Sub(frm)
                                                   ' Sets the dialog's private selected-path field
                                                   ' directly instead of choosing the file through F5's
                                                   ' picker.
                                                   frm.GetType().GetField("ObjSelectObjectName", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(frm, newDic)
                                                   MenuFolder.Press(frm.Controls.Find("CmdKey10", True)(0))
                                               End Sub
                MenuFolder.Press(f.Btn6_01S)
                Assert.Contains("指定したファイルを設定しました。", m.Messages)
                Assert.Equal(IO.File.ReadAllBytes(newDic), IO.File.ReadAllBytes(m.DataFile("PostNo.mdb")))
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CompactionOfTheThreeDatabasesSucceeds()
        Using m As New MenuFolder()
            ' This marker row must read back unchanged after the compaction, showing that the data
            ' survived it.
            m.Sql("AllData.mdb", "INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1) VALUES (9999, 2, '最適化前')")
            Dim f = m.ShowMenu()
            Try
                MenuFolder.Press(f.Btn6_09)       ' はい → AllData / PrtData / ZdataLog を P_MdbCompress
                Assert.Contains("データベース最適化に成功しました。", m.Messages)
                Assert.Equal("最適化前", m.Sql("AllData.mdb", "SELECT Name1 FROM TblMfCarEtc WHERE GrpCd = 9999 AND DtlKey = 2"))
            Finally
                f.Close()
            End Try
        End Using
    End Sub

End Class
