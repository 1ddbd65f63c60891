Option Strict Off
Imports System.Windows.Forms

''' <summary>
''' テスト1件分のデータフォルダ（data-schema/*.sql から作る AllData / PostNo / TempDat1）。プログラムの共通変数をそこへ向け、
''' AllData を開き、メインメニューと同じテーブルチェック（TblDtUrikake* を作る）を行う。
''' 開いた ComFrmMsgBox は文言を控えて最初のボタン（はい／OK）で閉じ、OnForm に他のモーダル画面を渡す。
''' HAN00050/70/80/90 の各テストが同じこのファイルを使う。Prg は各テストプロジェクトの Import 別名（そのプログラムのルート名前空間）。
''' </summary>
Friend NotInheritable Class DataFolder
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own folder under the system temp path, and the "N" GUID format keeps
    ''' the name unique. Dispose deletes the folder and everything in it.
    ''' </summary>
    Public ReadOnly Path As String
    ''' <summary>
    ''' S_Tick adds the program's current message text here on every tick that finds a visible
    ''' ComFrmMsgBox. Tests check which prompts and results were shown.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' When True, S_Tick tries Button3 and then Button2 instead of Button1 and then Button2. The
    ''' first of them that exists and is visible is clicked.
    ''' </summary>
    Public AnswerNo As Boolean = False
    ''' <summary>
    ''' Called for any visible modal form that is not one of the two message boxes. Tests replace it
    ''' to record values, close the form, or drive it.
    ''' </summary>
    Public OnForm As Action(Of Form)
    ''' <summary>
    ''' This is a Windows Forms timer, so it fires only while a message loop runs. That happens
    ''' inside a modal dialog's loop or during Application.DoEvents, which is how it reaches dialogs
    ''' opened from inside a PerformClick call.
    ''' </summary>
    Private ReadOnly ObjTimer As New Timer() With {.Interval = 100}

    Public Sub New()
        ' The schema scripts are looked up three folders above the test assembly's folder.
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(DataFolder).Assembly.Location), "..", "..", "..", "data-schema"))
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "hantest_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Path, "TEMP"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "PostNo.sql"), IO.Path.Combine(Path, "PostNo.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "TempDat1.sql"), IO.Path.Combine(Path, "TempDat1.mdb"))
        ' A second copy is placed under TEMP because PubStrTmpSourceName points at the root copy
        ' and PubStrTmpFullName1 points at the TEMP copy.
        IO.File.Copy(IO.Path.Combine(Path, "TempDat1.mdb"), IO.Path.Combine(Path, "TEMP", "TempDat1.mdb"))

        ' The remaining paths are assigned after S_InitializeGlobalGetOtherPath, so the values
        ' left in these globals are the ones written here.
        Prg.ComMjVariable.PubStrDataPath = Path & "\"
        Prg.ComMjVariable.S_InitializeGlobalGetOtherPath()
        Prg.ComMjVariable.PubStrCurrentPath = Path & "\"
        Prg.ComMjVariable.PubStrPostNoPath = Path & "\"
        Prg.ComMjVariable.PubStrTmpSourceName = Path & "\TempDat1.mdb"
        Prg.ComMjVariable.PubStrTmpFullName1 = Path & "\TEMP\TempDat1.mdb"
        Prg.ComMjVariable.PubStrUserId = "tester"
        Prg.ComMjVariable.PubStrSelectIndex1 = ""
        Prg.ComMjVariable.PubStrSelectIndex2 = ""
        ' The program's module state lives for the whole process, so a connection left open by an
        ' earlier test is closed before opening this folder's AllData.
        If Prg.ComMjOLE.PubBlnOpenModeData Then Prg.ComMjOLE.S_JetMdbCloseDataMdb()
        If Not Prg.ComMjOLE.P_JetMdbOpenDataMDB() Then Throw New InvalidOperationException("AllData.mdb did not open")
        Prg.ComMjTableCheck.AP_CheckMdbTableAndLayout()
        ' The table check may leave the data connection closed, so it is reopened when needed;
        ' Scalar and Exec rely on PubCnDat being open.
        If Not Prg.ComMjOLE.PubBlnOpenModeData Then Prg.ComMjOLE.P_JetMdbOpenDataMDB()

        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' The list is copied first because clicking, closing or handling forms changes
        ' Application.OpenForms during the loop.
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not frm.Visible Then Continue For
            If frm.Name = "ComFrmMsgBox" Then
                Messages.Add(Prg.ComMjMsgBox.PubStrMsgBoxMsgString)
                For Each StrName As String In If(AnswerNo, New String() {"Button3", "Button2"}, New String() {"Button1", "Button2"})
                    Dim found As Control() = frm.Controls.Find(StrName, True)
                    If found.Length > 0 AndAlso found(0).Visible Then CType(found(0), Button).PerformClick() : Exit For
                Next
            ElseIf frm.Name = "ComFrmMsgDummy" Then
                ' This form is closed without recording any message text.
                frm.Close()
            ElseIf frm.Modal AndAlso OnForm IsNot Nothing Then
                ' Non-modal forms, such as the main screen under test, are never passed to OnForm.
                OnForm(frm)
            End If
        Next
    End Sub

    ''' <summary>プログラムが開いている AllData（ComMjOLE.PubCnDat）で SQL を実行する（プログラム内の OleDb 型を使う）。</summary>
    Private Function P_NewCommand(ByVal InStrSql As String) As Object
        ' The command type is taken from the program's own assembly because PubCnDat is a
        ' connection of that assembly's OleDb type. With Option Strict Off, the returned object is
        ' called late-bound.
        Dim TypCmd As Type = GetType(Prg.frm_Main).Assembly.GetType("System.Data.OleDb.OleDbCommand")
        Return Activator.CreateInstance(TypCmd, New Object() {InStrSql, Prg.ComMjOLE.PubCnDat})
    End Function

    Public Function Scalar(ByVal InStrSql As String) As Object
        Return P_NewCommand(InStrSql).ExecuteScalar()
    End Function

    Public Sub Exec(ByVal InStrSql As String)
        P_NewCommand(InStrSql).ExecuteNonQuery()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped first so no tick runs against forms that are being disposed.
        ObjTimer.Stop()
        ObjTimer.Dispose()
        ' Every open form is disposed so the next test does not inherit visible or modal
        ' leftovers.
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Dispose()
        Next
        ' A close error is ignored, for example when the test or the program has already closed
        ' AllData.
        Try
            Prg.ComMjOLE.S_JetMdbCloseDataMdb()
        Catch ex As Exception
        End Try
        Try
            ' The deletion may fail while a database file is still held, and that failure is
            ' ignored.
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
