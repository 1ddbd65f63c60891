Imports Mono.Data.Sqlite

''' <summary>
''' One test's data: a temporary folder with AllData.mdb (shipped schema, one order in TblDtOrderMain and
''' TblDtOrderHanMain) and TEMP\TempDat1.mdb (shipped schema) holding one slip in TmpRptHANA4WPMain/Sub, as HAN00010 /
''' CALVAREN fill it before they start HAN00040 (HAN00010 before HAN00030, whose tests link this file). The program's globals are set as frm_Main's Load sets them from the
''' arguments (data path, report type, copies, product kind).
''' </summary>
Friend NotInheritable Class SlipData
    Implements IDisposable

    Public ReadOnly Path As String
    Public Const OrderNo As Integer = 1001

    Public Sub New(ByVal InIntReportType As Integer, Optional ByVal InIntProductOfKind As Integer = 2)
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(SlipData).Assembly.Location), "..", "..", "..", "data-schema"))
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "slipdatatest_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Path, "TEMP"))
        S_MakeDatabase(IO.Path.Combine(StrSchema, "AllData.sql"), "AllData.mdb")
        S_MakeDatabase(IO.Path.Combine(StrSchema, "TempDat1.sql"), "TEMP\TempDat1.mdb")
        Exec("AllData.mdb", "INSERT INTO TblDtOrderMain (OrderNo) VALUES (" & OrderNo & ")")
        Exec("AllData.mdb", "INSERT INTO TblDtOrderHanMain (OrderNo) VALUES (" & OrderNo & ")")

        Dim StrMain As String = "INSERT INTO TmpRptHANA4WPMain (OrderNo,TopRight1,TopRight2,CustomerCd,CutomerName,CustomerStaffName,CutomerPostNo,CutomerAddress1," &
            "TaxInfo,KazeiTotal,HikazeiTotal,ShohizeiMoney,TotalMoney,JishaPostNo,JishaAdress1,JishaTelFax," &
            "IkkatsuZenkai,IkkatsuNyukin,IkkatsuZan,IkkatsuUri,IkkatsuSeikyu,TaxKbn) VALUES (" & OrderNo & ",'001001-000001','2026/12/14',1," &
            "'株式会社テスト顧客 御中','山田 太郎 様','〒100-0001','東京都千代田区千代田1-1','消費税(10%対象)','13,000','0','1,300','\14,300-'," &
            "'〒100-0002','東京都中央区中央1-1','TEL 03-1111-1111','5000','5000','0','13000','14300','1')"
        Exec("TEMP\TempDat1.mdb", StrMain)
        S_AddLine(1, "エンジンオイル交換", "3,000", "1", "3,000")
        S_AddLine(2, "タイヤ交換", "2,500", "4", "10,000")
        '呼び出し側（ComMjMakeTemp）と同じく、値の無い項目は空文字
        S_BlankNulls("TmpRptHANA4WPMain")
        S_BlankNulls("TmpRptHANA4WPSub")

        '引数で設定される値（frm_Main の Load と同じ）
        ComMjVariable.PubBlnDemo = False
        ComMjVariable.PubStrUserId = "tester"
        ComMjVariable.PubStrDataPath = Path & "\"
        ComMjVariable.PubIntReportType = InIntReportType
        ComMjVariable.PubIntArg5 = 1
        ComMjVariable.PubIntProductOfKind = InIntProductOfKind
        ComMjVariable.PubBlnTaxNotOut = False
        ComMjVariable.S_InitializeGlobalGetOtherPath()
        '一時データベースと設定ファイル（margine.ini, CarPrn08.ini）はこのテストのフォルダ
        ComMjVariable.PubStrTmpFullName1 = IO.Path.Combine(Path, "TEMP", "TempDat1.mdb")
        ComMjVariable.PubStrCurrentPath = Path & "\"
    End Sub

    Private Sub S_AddLine(ByVal InIntBlc As Integer, ByVal InStrName As String, ByVal InStrPrice As String, ByVal InStrQty As String, ByVal InStrMoney As String)
        Exec("TEMP\TempDat1.mdb", "INSERT INTO TmpRptHANA4WPSub (OrderNo,BlcNo,BlcNoSub,HINMEI,PRICE,Suryo,Unit,ShohiyoMoney,IkkatsuSeikyuMem,Tax,Pages,MaxPages) VALUES (" &
             OrderNo & "," & InIntBlc & ",0,'" & InStrName & "','" & InStrPrice & "','" & InStrQty & "','個','" & InStrMoney & "','" & InStrMoney.Replace(",", "") & "','*',1,1)")
    End Sub

    ''' <summary>The shipped schema file run as it stands (SQLite takes the Jet DDL), into a new .mdb of this folder.</summary>
    Private Sub S_MakeDatabase(ByVal InStrSchema As String, ByVal InStrMdb As String)
        Exec(InStrMdb, IO.File.ReadAllText(InStrSchema))
    End Sub

    Private Sub S_BlankNulls(ByVal InStrTable As String)
        Dim LstCols As New List(Of String)
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Path, "TEMP", "TempDat1.mdb"))
            cn.Open()
            Using cmd As New SqliteCommand("PRAGMA table_info(" & InStrTable & ")", cn)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        LstCols.Add(rd("name").ToString)
                    End While
                End Using
            End Using
        End Using
        For Each StrCol As String In LstCols
            Exec("TEMP\TempDat1.mdb", "UPDATE " & InStrTable & " SET " & StrCol & "='' WHERE " & StrCol & " IS NULL")
        Next
    End Sub

    Public Sub Exec(ByVal InStrMdb As String, ByVal InStrSql As String)
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Path, InStrMdb.Replace("\", "/")))
            cn.Open()
            Using cmd As New SqliteCommand(InStrSql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Scalar(ByVal InStrSql As String) As Object
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Path, "AllData.mdb"))
            cn.Open()
            Using cmd As New SqliteCommand(InStrSql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If ComMjOLE.PubBlnOpenModeData Then ComMjOLE.S_JetMdbCloseDataMdb()
        Try
            IO.Directory.Delete(Path, True)
        Catch
        End Try
    End Sub
    ''' <summary>Runs a key press that prints; with a printer (a CUPS queue) the print dialog shows and is answered OK.</summary>
    Public Shared Sub PressAnsweringPrintDialog(ByVal InPress As Action)
        Using t As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(o) o.Visible AndAlso o.Text = "Print").ToList().ForEach(Sub(o) CType(o.AcceptButton, System.Windows.Forms.Button).PerformClick())
            t.Start()
            InPress()
        End Using
    End Sub

End Class
