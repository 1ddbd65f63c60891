Option Strict Off
Imports System.Windows.Forms
Imports CALVAREN

''' <summary>
''' One test's data folder (AllData, PrtData, PostNo, ZdataLog and TempDat1 made from data-schema/*.sql and brought to
''' the newest layout by the program's own table checks) and the program's globals pointed at it, as frm_Pre_Load sets
''' them from a caller's line (…, data path, "4"). Also answers the program's message boxes while a test runs:
''' ComFrmMsgBox with its first button (はい / OK), every other modal form through OnForm.
''' </summary>
Friend NotInheritable Class Billing
    Implements IDisposable

    ''' <summary>
    ''' A folder of its own under the temp directory, named calvtest_ plus a GUID without hyphens;
    ''' Dispose deletes it.
    ''' </summary>
    Public ReadOnly Path As String
    ''' <summary>
    ''' The text of each ComFrmMsgBox that S_Tick answers, in the order the boxes were seen, taken
    ''' from ComMjMsgBox.PubStrMsgBoxMsgString at that moment.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' If this is Nothing, modal forms other than ComFrmMsgBox are left open. A form that is still
    ''' visible and modal after the call returns is handed over again on a later tick.
    ''' </summary>
    Public OnForm As Action(Of Form)
    ''' <summary>
    ''' This is a Windows Forms timer, so Tick runs on the message loop every 100 ms. That includes
    ''' the loop a modal ShowDialog runs.
    ''' </summary>
    Private ReadOnly ObjTimer As New Timer()
    ''' <summary>
    ''' Holds the forms whose OnForm call is posted but not finished, so that ticks during that call
    ''' don't post it a second time.
    ''' </summary>
    Private ReadOnly ObjBusy As New HashSet(Of Form)
    ''' <summary>
    ''' Captured before the constructor changes the current directory; Dispose restores it.
    ''' </summary>
    Private ReadOnly StrOldDir As String = Environment.CurrentDirectory

    ''' <summary>
    ''' CInt(InStrKind) throws for non-numeric text. The order of steps matters: the databases exist
    ''' before the globals point at them, old connections close before AllData opens, and the table
    ''' checks run on that open connection.
    ''' </summary>
    Public Sub New(ByVal InStrKind As String)
        Dim StrSchema As String = IO.Path.GetDirectoryName(GetType(Billing).Assembly.Location)
        ' Walks up from the test assembly's folder to the first ancestor holding data-schema. If
        ' none has one, GetDirectoryName reaches Nothing at the root and Path.Combine throws
        ' ArgumentNullException.
        Do Until IO.Directory.Exists(IO.Path.Combine(StrSchema, "data-schema"))
            StrSchema = IO.Path.GetDirectoryName(StrSchema)
        Loop
        StrSchema = IO.Path.Combine(StrSchema, "data-schema")
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "calvtest_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Path, "TEMP"))
        For Each StrDb As String In {"AllData", "PrtData", "PostNo", "ZdataLog", "TempDat1"}
            System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, StrDb & ".sql"), IO.Path.Combine(Path, StrDb & ".mdb"))
        Next
        ' The program gets two TempDat1 files: PubStrTmpSourceName names the copy in Path, and
        ' PubStrTmpFullName1 names this one under TEMP.
        IO.File.Copy(IO.Path.Combine(Path, "TempDat1.mdb"), IO.Path.Combine(Path, "TEMP", "TempDat1.mdb"))
        'HAN00040.exe は起動ジョブの現在フォルダから名前だけで探される: ここには無いので「無し」の通知の後に締処理へ進む
        Environment.CurrentDirectory = Path

        ComMjVariable.PubStrDataPath = Path & "\"
        ComMjVariable.PubStrCtrl001 = InStrKind
        ComMjVariable.PubIntProductOfKind = CInt(InStrKind)
        ComMjVariable.PubStrUserId = "tester"
        ComMjVariable.PubBlnDemo = False
        ' The four paths below are assigned after this call, so they point at this folder whatever
        ' it set them to.
        ComMjVariable.S_InitializeGlobalGetOtherPath()
        ComMjVariable.PubStrCurrentPath = Path & "\"
        ComMjVariable.PubStrPostNoPath = Path & "\"
        ComMjVariable.PubStrTmpSourceName = Path & "\TempDat1.mdb"
        ComMjVariable.PubStrTmpFullName1 = Path & "\TEMP\TempDat1.mdb"
        S_CloseAll()
        ComMjOLE.P_JetMdbOpenDataMDB()
        ComMjTableCheck.AP_CheckMdbTableAndLayout()
        ComMjTableCheck.AP_PRT_CheckMdbTableAndLayout()
        ' If AllData is not open after the table checks, it is reopened, because Scalar and Exec
        ' use PubCnDat.
        If Not ComMjOLE.PubBlnOpenModeData Then ComMjOLE.P_JetMdbOpenDataMDB()

        AddHandler Application.ThreadException, AddressOf S_ThreadException
        ObjTimer.Interval = 100
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    ''' <summary>
    ''' The text of each exception passed to S_ThreadException, including those thrown inside
    ''' OnForm.
    ''' </summary>
    Public ReadOnly Errors As New List(Of String)

    '画面の処理で起きた例外 (メッセージループが受ける): 記録して画面を閉じる
    Private Sub S_ThreadException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Errors.Add(e.Exception.ToString())
        Console.Error.WriteLine(e.Exception.ToString())
        ' The loop runs over a snapshot, since Close removes forms from Application.OpenForms
        ' during the loop. Closing every modal form lets its ShowDialog return, so the test does
        ' not hang.
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frm.Modal Then frm.Enabled = True : frm.Close()
        Next
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' A snapshot again, because PerformClick or Close can change Application.OpenForms.
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not frm.Visible Then Continue For
            If frm.Name = "ComFrmMsgBox" Then
                Messages.Add(ComMjMsgBox.PubStrMsgBoxMsgString)
                Dim btn As Control = Nothing
                ' Button1 is tried before Button2, so in a yes/no box はい is pressed. If neither
                ' button is visible, the box is just closed.
                For Each StrName As String In {"Button1", "Button2"}
                    Dim found As Control() = frm.Controls.Find(StrName, True)
                    If found.Length > 0 AndAlso found(0).Visible Then btn = found(0) : Exit For
                Next
                If btn IsNot Nothing Then CType(btn, Button).PerformClick() Else frm.Close()
            ElseIf frm.Modal AndAlso OnForm IsNot Nothing AndAlso Not ObjBusy.Contains(frm) Then
                ObjBusy.Add(frm)
                Dim frmTarget As Form = frm
                ' BeginInvoke posts the call, so Tick returns at once and the timer keeps
                ' answering message boxes that OnForm's own actions open. Its exceptions go to
                ' S_ThreadException, and Finally frees the form for a later tick.
                frm.BeginInvoke(New Action(Sub()
                                               Try
                                                   OnForm(frmTarget)
                                               Catch ex As Exception
                                                   S_ThreadException(Nothing, New Threading.ThreadExceptionEventArgs(ex))
                                               Finally
                                                   ObjBusy.Remove(frmTarget)
                                               End Try
                                           End Sub))
            End If
        Next
    End Sub

    ''' <summary>SQL on the program's own AllData connection (its OleDb is the JetOleDb stand-in, named late-bound).</summary>
    Public Function Scalar(ByVal InStrSql As String) As Object
        ' PubCnDat must already be open; the constructor makes sure it is.
        Return P_Cmd(InStrSql, ComMjOLE.PubCnDat).ExecuteScalar()
    End Function

    Public Sub Exec(ByVal InStrSql As String)
        P_Cmd(InStrSql, ComMjOLE.PubCnDat).ExecuteNonQuery()
    End Sub

    Public Function PrtScalar(ByVal InStrSql As String) As Object
        ' The connection type is taken from the program's assembly, so the same class the program
        ' uses is created. Each call opens a new PrtData.mdb connection, and Finally closes it
        ' even when the query throws.
        Dim TypCn As Type = GetType(frm_Pre).Assembly.GetType("System.Data.OleDb.OleDbConnection")
        Dim cn As Object = Activator.CreateInstance(TypCn, New Object() {"Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path & "\PrtData.mdb"})
        cn.Open()
        Try
            Return P_Cmd(InStrSql, cn).ExecuteScalar()
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Activator picks the (String, connection) constructor at run time from the actual types of
    ''' the two arguments.
    ''' </summary>
    Private Function P_Cmd(ByVal InStrSql As String, ByVal InCn As Object) As Object
        Dim TypCmd As Type = GetType(frm_Pre).Assembly.GetType("System.Data.OleDb.OleDbCommand")
        Return Activator.CreateInstance(TypCmd, New Object() {InStrSql, InCn})
    End Function

    ''' <summary>A customer billed at its closing day (請求区分 2 = 締請求) and one sale of it not yet billed.</summary>
    Public Sub AddCustomerAndSale(ByVal InIntCustomer As Integer, ByVal InIntOrderNo As Integer, ByVal InStrDateSaled As String, ByVal InDblTotal As Double)
        ' BillingCd equals CustomerCd, so the customer bills itself, with closing day 31.
        Exec("INSERT INTO TblMfCustomer (CustomerCd, KbnTraide, KbnCustomer, CutomerName, BillKubun, BillingCd, BillShimeDay, DeleteFlg) " &
             "VALUES (" & InIntCustomer & ", '1', '1', '請求 太郎', '2', " & InIntCustomer & ", 31, '0')")
        ' The sale is tax-included at 10%. For InDblTotal 1100, TotalZeinukiGaku is 1100 / 1.1
        ' (1000 up to floating-point rounding) and TotalTaxGaku is the remaining 100. All three
        ' dates get InStrDateSaled.
        Exec("INSERT INTO TblDtOrderMain (OrderNo, DateOrder, DateSeikyu, DateSaled, DatePrintSeikyusho, ReportType, TotalNyukinGaku, " &
             "TotalGokeiGaku, TotalZeinukiGaku, TaxRitsu, TaxKbn, TaxHasuShori, TotalTaxGaku, CustomerCd, CutomerName, BillKubun, " &
             "BillingCd, BillingName, BillShimeDay, HanbaiKbn, YobiNum1, DeleteFlg) VALUES (" & InIntOrderNo & ", '" & InStrDateSaled &
             "', '" & InStrDateSaled & "', '" & InStrDateSaled & "', '', 201, 0, " & InDblTotal & ", " & InDblTotal / 1.1 & ", 10, 1, 1, " &
             InDblTotal - InDblTotal / 1.1 & ", " & InIntCustomer & ", '請求 太郎', '2', " & InIntCustomer & ", '請求 太郎', 31, 1, 0, '0')")
        '伝票入力が必ず入れる金額項目 (税区分 1 = 内税: 課税対象額 = 税込合計)
        Exec("UPDATE TblDtOrderMain SET TotalKazeiTaishoGaku=TotalGokeiGaku, TotalHikazeiTaishoGaku=0, TotalKazeiTaishoGakuGenka=0, " &
             "TotalHikazeiTaishoGakuGenka=0, TotalGijutsu=0, TotalBuhin=0, TotalSonota=0, TotalZeiHoken=0, TotalNebiki=0, TotalGenka=0, " &
             "TotalGijutsuGenka=0, TotalBuhinGenka=0, TotalSonotaGenka=0, TotalZeiHokenGenka=0, YobiNum2=0, YobiNum3=0, MeisaiTankaShosu=0, " &
             "BillKaishuMonth=0, BillKaishuDay=0, MemberCnt=0, NyukinKbn=0 WHERE OrderNo=" & InIntOrderNo)
    End Sub

    ''' <summary>Calls a private member of a form (the F-key handler and the routines its Load runs).</summary>
    Public Shared Sub Invoke(ByVal InObj As Object, ByVal InStrName As String, ParamArray InArgs() As Object)
        ' Only non-public instance methods are found. A public or missing name makes GetMethod
        ' return Nothing, an overloaded name throws AmbiguousMatchException, and errors inside the
        ' method arrive wrapped in TargetInvocationException.
        InObj.GetType().GetMethod(InStrName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(InObj, InArgs)
    End Sub

    '前のテストのフォルダを指したまま開いている接続 (プログラムの共通接続) を閉じる
    Private Shared Sub S_CloseAll()
        ' Each close runs only if its flag says open. A throw from one close skips those after it
        ' and is swallowed.
        Try
            If ComMjOLE.PubBlnOpenModeData Then ComMjOLE.S_JetMdbCloseDataMdb()
            If ComMjOLE.PubBlnOpenModeDataRo Then ComMjOLE.S_JetMdbCloseDataMdbRO()
            If ComMjOLE.PubBlnOpenModeDataPrtData Then ComMjOLE.S_JetMdbCloseDataMdbPrtData()
            If ComMjOLE.PubBlnOpenModeTemp1 Then ComMjOLE.S_JetMdbCloseTempMdb1()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The timer stops first, so no tick answers forms during teardown. The old directory is
    ''' restored and the connections closed before the folder is deleted; a failed delete is ignored
    ''' and leaves the folder behind.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ObjTimer.Stop()
        ObjTimer.Dispose()
        RemoveHandler Application.ThreadException, AddressOf S_ThreadException
        Environment.CurrentDirectory = StrOldDir
        S_CloseAll()
        Try
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
