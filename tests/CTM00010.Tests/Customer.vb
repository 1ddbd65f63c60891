Option Strict Off
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' A data folder from the shipped schema (AllData.mdb brought to the newest layout by the program's own table check,
''' PostNo.mdb) and a customer screen (frm_Main) in the state its Load leaves (control arrays, combos from TblMfCommon)
''' — Load itself reads the process command line, which a test runner cannot give it. Modal message boxes are
''' answered with their first button and their text kept in Messages.
''' </summary>
Friend NotInheritable Class Customer
    Implements IDisposable

    Public ReadOnly Path As String
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread only while messages are pumped, so it fires
    ''' inside the message loop of a modal message box and can answer it.
    ''' </summary>
    Private ReadOnly ObjTimer As New Timer With {.Interval = 100}

    Public Sub New()
        ' The schema folder is resolved three levels above the test assembly's folder, so the
        ' tests depend on that build-output depth.
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Customer).Assembly.Location), "..", "..", "..", "data-schema"))
        ' Guid "N" format gives 32 hex digits with no dashes, so every Customer gets a fresh
        ' folder of its own and two instances never share databases.
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "ctm10test_" & Guid.NewGuid().ToString("N"))
        ' CreateDirectory makes Path and its TEMP subfolder in one call.
        IO.Directory.CreateDirectory(IO.Path.Combine(Path, "TEMP"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "PostNo.sql"), IO.Path.Combine(Path, "PostNo.mdb"))
        ' These globals are shared static state: each new Customer points them at its own folder
        ' with a trailing backslash, replacing whatever an earlier instance set.
        CTM00010.ComMjVariable.PubStrDataPath = Path & "\"
        CTM00010.ComMjVariable.PubStrCurrentPath = Path & "\"
        CTM00010.ComMjVariable.PubStrPostNoPath = Path & "\"
        CTM00010.ComMjVariable.PubBlnDemo = False
        CTM00010.ComMjVariable.PubIntProductOfKind = 4
        CTM00010.ComMjVariable.PubStrUserId = "tester"
        ' The data database must open before the table check runs; if it does not open,
        ' construction stops here with an exception.
        If Not CTM00010.ComMjOLE.P_JetMdbOpenDataMDB() Then Throw New InvalidOperationException("AllData.mdb did not open")
        CTM00010.ComMjTableCheck.AP_CheckMdbTableAndLayout()
        ' The table check can leave the data database closed, so it is opened again only when
        ' PubBlnOpenModeData says it is not open.
        If Not CTM00010.ComMjOLE.PubBlnOpenModeData Then CTM00010.ComMjOLE.P_JetMdbOpenDataMDB()
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ' The timer starts last, once the databases are ready, so no dialog is answered before the
        ' folder exists.
        ObjTimer.Start()
    End Sub

    ''' <summary>
    ''' OpenForms is copied with ToList first because clicking a button closes the dialog, which
    ''' would change the collection during the loop.
    ''' </summary>
    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frm.Visible AndAlso frm.Name = "ComFrmMsgBox" Then
                ' The text is taken from the global that the message box code fills, not from the
                ' form's controls; one entry is added per tick that finds a visible dialog.
                Messages.Add(CTM00010.ComMjMsgBox.PubStrMsgBoxMsgString)
                ' Button1 is tried before Button2, so the first visible one is clicked; Exit For
                ' leaves only this inner loop, and other open forms are still checked on the same
                ' tick.
                For Each StrName As String In New String() {"Button1", "Button2"}
                    Dim found As Control() = frm.Controls.Find(StrName, True)
                    ' Find with True also searches nested containers; CType throws if the control
                    ' found is not a Button.
                    If found.Length > 0 AndAlso found(0).Visible Then CType(found(0), Button).PerformClick() : Exit For
                Next
            End If
        Next
    End Sub

    ''' <summary>A customer screen as frm_Main_Load (Frm_Main.LoadAndResize.vb:319-380, 727-751) leaves it.</summary>
    Public Function NewScreen() As CTM00010.frm_Main
        ' The form is created but not shown, so its Load does not run; the steps below set up what
        ' Load would leave.
        Dim frm As New CTM00010.frm_Main
        ' For example, "ChkEtcFlg", 10, "00" finds ChkEtcFlg01 to ChkEtcFlg10, while "txtDate", 5,
        ' "0" finds txtDate1 to txtDate5.
        S_Set(frm, "ObjChkEtcFlg", P_Array(Of CheckBox)(frm, "ChkEtcFlg", 10, "00"))
        S_Set(frm, "ObjtxtDate", P_Array(Of TextBox)(frm, "txtDate", 5, "0"))
        S_Set(frm, "ObjtxtDateSta", P_Array(Of TextBox)(frm, "txtDateSta", 8, "00"))
        S_Set(frm, "ObjtxtDateEnd", P_Array(Of TextBox)(frm, "txtDateEnd", 8, "00"))
        ' These combos are filled from the data folder's tables, which is why the databases are
        ' opened in the constructor before any screen is made.
        CTM00010.ComMjComboBox.P_SetComboBox_MF_COMMON(frm.CmbKbnTraide, 15, 0, 0)
        CTM00010.ComMjComboBox.P_SetComboBox_MF_COMMON(frm.CmbKbnCustomer, 16, 0, 0)
        CTM00010.ComMjComboBox.P_SetComboBox_MF_COMMON(frm.CmbE_MailKbn, 11, 0, 0)
        CTM00010.ComMjComboBox.P_SetComboBox_MF_COMMON(frm.CmbE_MailCellKbn, 11, 0, 0)
        For Each cmb As ComboBox In New ComboBox() {frm.CmbAtenaKbn1, frm.CmbAtenaNenga, frm.CmbAtenaShochu, frm.CmbAtenaEvent}
            CTM00010.ComMjComboBox.P_SetComboBox_MF_COMMON(cmb, 10, 0, 0)
        Next
        CTM00010.ComMjComboBox.S_SetComboBox_MF_Blanch(frm.CmbBlanch, 3, 0)
        CTM00010.ComMjComboBox.S_SetComboBox_MfStaff_TblMfCarEtc(frm.CmbStaff, 0, 3, 0)
        CTM00010.ComMjComboBox.P_SetComboBox_MF_COMMON(frm.CmbBillKubun, 12, 0, 0)
        CTM00010.ComMjComboBox.S_SetComboBox_ConstBillShimeDay(frm.CmbBillShimeDay)
        CTM00010.ComMjComboBox.S_SetComboBox_ConstNyukinOnlyKbn(frm.CmbNyukinKbn)
        ' S_FormClear is called last, after the arrays and combos are in place.
        Call0(frm, "S_FormClear", True)
        Return frm
    End Function

    ''' <summary>
    ''' The array has InIntMax + 1 slots and slot 0 stays Nothing, so each control's number equals
    ''' its index; Find(...)(0) throws if no control has that name.
    ''' </summary>
    Private Shared Function P_Array(Of T As Control)(ByVal frm As Form, ByVal InStrName As String, ByVal InIntMax As Integer, ByVal InStrFmt As String) As T()
        Dim arr(InIntMax) As T
        For i As Integer = 1 To InIntMax
            arr(i) = CType(frm.Controls.Find(InStrName & Format(i, InStrFmt), True)(0), T)
        Next
        Return arr
    End Function

    Public Shared Sub S_Set(ByVal frm As Object, ByVal InStrField As String, ByVal InValue As Object)
        ' GetField looks only at instance fields declared on the runtime type; an unknown name
        ' gives Nothing and a NullReferenceException, and SetValue does not convert, so callers
        ' pass the field's exact type (for example CShort).
        frm.GetType().GetField(InStrField, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(frm, InValue)
    End Sub

    Public Shared Function Call0(ByVal frm As Object, ByVal InStrMethod As String, ParamArray InArgs() As Object) As Object
        ' GetMethod throws AmbiguousMatchException if the name is overloaded; an exception inside
        ' the method comes back wrapped in TargetInvocationException.
        Return frm.GetType().GetMethod(InStrMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(frm, InArgs)
    End Function

    ''' <summary>Runs SQL on AllData.mdb with a raw SQLite connection (first column of the first row).</summary>
    Public Function Sql(ByVal InStrSql As String) As Object
        ' The .mdb file is opened as an SQLite database, the format MakeDatabase writes, with a
        ' new connection on each call; for statements with no result set, callers ignore the
        ' return value.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Path, "AllData.mdb"))
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(InStrSql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped first so that no tick touches forms while the databases close.
        ObjTimer.Stop()
        ' Close errors are swallowed so that the folder delete below is still attempted.
        Try
            CTM00010.ComMjOLE.S_JetMdbCloseDataMdb()
            If CTM00010.ComMjOLE.PubBlnOpenModePostNo Then CTM00010.ComMjOLE.S_JetMdbClosePostNoMdb()
        Catch ex As Exception
        End Try
        Try
            ' If deletion fails, for example on a file still in use, the temp folder is left
            ' behind and no error is raised.
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
