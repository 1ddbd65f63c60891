' Lets the user edit one of three grouping tables (TblMfGrp2, TblMfGrp3 or TblMfGrp4) in a grid;
' the table is chosen by a numeric command-line value. Load opens the database, makes the
' temporary file and picks the table. It then builds the grid columns with S_GridInit1 and fills
' them with P_FormSetGridEx1. Each row keeps hidden copies of its loaded name, sort number and
' delete flag. Saving, from the button, F1 or closing the form, first runs P_DataCheck and then
' P_Update, which compares each row with its hidden copies and writes only the differences in one
' transaction. After a button save the grid is rebuilt and reloaded, so the hidden copies match
' the saved data again.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Public Class frm_Main
    ''' <summary>
    ''' Table name set once in Load from the job mode; every SELECT and UPDATE in this form is built
    ''' on it.
    ''' </summary>
    Private ObjStrTargetTbl As String
    ''' <summary>
    ''' Column of the cell being edited, set when the editing control is shown;
    ''' TextEditCtrl_KeyPress reads it because one editing control serves every text column.
    ''' </summary>
    Private colNo As Integer
    Private rowNo As Integer
    ''' <summary>
    ''' Editing control of the current text cell, kept so its KeyPress handler can be detached and
    ''' attached again.
    ''' </summary>
    Private TextEditCtrl As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Maximum input length for the visible and hidden name columns.
    ''' </summary>
    Private ObjIntMaxLength As Integer
    ''' <summary>
    ''' Minimum form size enforced by the Resize handler; Load sets it and Shown scales it.
    ''' </summary>
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeight As Integer
    Private IntMinWidth As Integer          '変更前のフォーム幅を格納するバッファー
    Private IntMinHeigt As Integer          '変更前のフォーム高さを格納するバッファー
    Private ObjShtEntryMode As Short
    Private ObjintUpdAddNewAcc As Integer
    ''' <summary>
    ''' Job mode from the command line; only 2, 3 and 4 are accepted, one for each target table.
    ''' </summary>
    Private ObjIntJobMode As Integer
    Private ObjStrJobTitle As String
    ''' <summary>
    ''' True while Load runs, so a close that Load itself triggers skips the data check and the save
    ''' in FormClosing.
    ''' </summary>
    Private ObjFirstFlg As Boolean

    Private Sub frm_Main_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the data database once the form has closed; the save has already run in
        ' FormClosing.
        Call S_JetMdbCloseDataMdb()
        Me.Dispose()
    End Sub

    Private Sub frm_Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load sets this flag first and clears it only after it succeeds, so any early exit from
        ' Load closes the form without validating or saving.
        If ObjFirstFlg = True Then Exit Sub
        ' A failed check cancels the close so the user can correct the marked cells. A failed
        ' update only shows a message, and the form still closes.
        If P_DataCheck() = False Then
            e.Cancel = True
        Else
            If P_Update() = False Then
                Call S_MsgBox("設定値の更新に失敗しました。", "S", 1)
            End If

        End If
    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim CtrlDown As Short
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Modifier keys sit in the upper word of KeyData, so this division leaves only the
        ' modifier bits. For example, Shift+F1 gives 1, Ctrl gives 2 and Alt gives 4; any held
        ' modifier makes the value nonzero.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        ' CtrlDown is 1 only when Control is the sole modifier. Ctrl+Shift falls into the branch
        ' for keys held with a modifier.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            CtrlDown = 1
        Else
            CtrlDown = 0
        End If
        If CtrlDown = 0 Then
            If Shift = 0 Then
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                        ' F1 passes the save button as sender, so CmdExit_Click runs the check,
                        ' save and reload path; F12 passes the exit button and closes the form.
                        Call CmdExit_Click(CmdBtn1, e)
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F9
                    Case System.Windows.Forms.Keys.F10
                    Case System.Windows.Forms.Keys.F11
                    Case System.Windows.Forms.Keys.F12
                        Call CmdExit_Click(CmdExit, e)
                End Select
            Else
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                End Select
            End If
        Else
            Select Case KeyCode
                Case System.Windows.Forms.Keys.F11
                Case System.Windows.Forms.Keys.F12
                Case System.Windows.Forms.Keys.F1
                Case System.Windows.Forms.Keys.F2
                Case System.Windows.Forms.Keys.F3
                Case System.Windows.Forms.Keys.F4
                Case System.Windows.Forms.Keys.F5
                Case System.Windows.Forms.Keys.F6
                Case System.Windows.Forms.Keys.F7
                Case System.Windows.Forms.Keys.F8
                Case System.Windows.Forms.Keys.F9
                Case System.Windows.Forms.Keys.F10
            End Select
        End If
    End Sub
    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Marks the form as loading, so a Me.Close in any of the error paths below does not start
        ' a save.
        ObjFirstFlg = True
        Me.KeyPreview = True
        ObjShtEntryMode = 0

        Dim strArgs(9) As Object

        Dim i As Integer
        For i = 0 To 9
            strArgs(i) = ""
        Next i

        ' A zero result from splitting the command line counts as an argument error and ends the
        ' load.
        i = P_GetCommandLineSplit(P_GetCommandLine())
        If i = 0 Then
            Me.Close()
            Call S_MsgBox("引数エラー 1", "S", 1)
            Exit Sub
        End If
        ' Appending a space before Trim makes a Nothing string and a blank string both compare
        ' equal to an empty string; the same idiom is used for grid cell values throughout this
        ' form.
        If Trim(PubStrCtrl001 + Space(1)) = "" Then
            Call S_MsgBox("引数エラー 3", "S", 1)
            Exit Sub
        ElseIf IsNumeric(PubStrCtrl001) Then
            ' The numeric argument is stored as an Integer job mode; the Select below turns it
            ' into the table name and the title.
            ObjIntJobMode = PubStrCtrl001
        Else
            Call S_MsgBox("引数エラー 3b", "S", 1)
            Exit Sub
        End If
        Call S_InitializeGlobalGetOtherPath()

        If P_JetMdbOpenDataMDB() = False Then
            Call S_MsgBox("データベースOPENエラー", "S", 1)
            Me.Close()
            Exit Sub
        End If

        ' The temporary copy must succeed before the form goes on; otherwise it closes with a
        ' message.
        If P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, False) = False Then
            Call S_MsgBox("テンポラリファイル作成エラー", "S", 1)
            Me.Close()
            Exit Sub
        End If

        ObjIntMinWidth = 0
        ObjIntMinHeight = 0
        ObjIntMinWidth = 360
        ObjIntMinHeight = 550

        ObjIntMaxLength = 10

        ' Any job mode other than 2, 3 or 4 closes the form, so ObjStrTargetTbl is always set once
        ' Load gets past this point.
        Select Case ObjIntJobMode
            Case 2
                ObjStrTargetTbl = "TblMfGrp2"
                ObjStrJobTitle = "分類２設定"
            Case 3
                ObjStrTargetTbl = "TblMfGrp3"
                ObjStrJobTitle = "分類３設定"
            Case 4
                ObjStrTargetTbl = "TblMfGrp4"
                ObjStrJobTitle = "分類４設定"
            Case Else
                Call S_MsgBox("引数エラー 4", "S", 1)
                Me.Close()
                Exit Sub
        End Select

        ' Setting the size here raises Resize, which already clamps to the 360×550 minimum set
        ' above.
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight
        Me.Text = ObjStrJobTitle & Space(1) & P_GetVersion(0)

        Me.KeyPreview = True

        ' Columns must exist before the fill, because P_FormSetGridEx1 writes cells by the column
        ' positions that S_GridInit1 creates.
        Call S_GridInit1()
        Call P_FormSetGridEx1()

        ' Cleared only on the path that succeeds, so closing and saving work normally from here
        ' on.
        ObjFirstFlg = False

    End Sub

    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Errors while resizing are ignored, so a failed size change cannot stop the form from
        ' handling the event.
        On Error Resume Next
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth           'フォームの幅が予め設定した最小値より小さくならないようにする
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight       'フォームの高さが予め設定した最小値より小さくならないようにする
        End If

        ' The grid keeps a 30-pixel horizontal margin and a 130-pixel vertical margin inside the
        ' form. At the minimum of 360×550 the grid is 330×420.
        DataGridViewEx1.Width = Me.Width - (10 * 3)
        DataGridViewEx1.Height = Me.Height - (50 + 80)
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Mono は Load の後でフォント比率の自動スケールを子コントロールに掛けるため、Load で決めた最小の幅と高さでは
    ''' F1・F12 ボタンがフォームの外へはみ出る。表示後に最小値を同じ比率（設計時の AutoScaleDimensions 6×12 に対する今の値）で広げ、
    ''' もう一度同じ配置をする（.NET では比率 1 で変わらない）。
    ''' </summary>
    Private Sub frm_Main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Worked example: with a current scale of 7×14, 360 becomes 420, and 550 becomes 641.67,
        ' which is stored as 642 in the Integer field.
        ObjIntMinWidth = ObjIntMinWidth * CurrentAutoScaleDimensions.Width / 6
        ObjIntMinHeight = ObjIntMinHeight * CurrentAutoScaleDimensions.Height / 12
        Call frm_Main_Resize(sender, e)
    End Sub

    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal e As System.EventArgs)
        Dim txtBox As TextBox = CType(eventSender, TextBox)
        txtBox.SelectAll()
    End Sub
    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim txtBox As TextBox = CType(sender, TextBox)
        Dim strName As String = CType(sender, TextBox).Name
        txtBox.ImeMode = System.Windows.Forms.ImeMode.Off
    End Sub
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case Chr(System.Windows.Forms.Keys.Enter)
                ' Moves focus forward through tab stops, into nested controls and back to the
                ' first control after the last. Handled stops the Enter character from reaching
                ' the text box.
                Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
                e.Handled = True
        End Select
    End Sub

#Region "グリッド関係のイベント"
    ''' <summary>
    ''' Column positions in the grid. S_GridInit1 inserts the columns in this order, so each value
    ''' is also the column index used with Item and Cells.
    ''' </summary>
    Public Enum ObjDataGridViewEx1
        ''' <summary>
        ''' Hidden button column at index 0.
        ''' </summary>
        SEL_BTN
        TXT_NAME
        NUM_SORT
        NUM_DELETE
        ''' <summary>
        ''' The three _OLD columns are hidden and read-only; they hold the values as loaded, and
        ''' P_Update compares against them to decide what to write.
        ''' </summary>
        TXT_NAME_OLD
        NUM_SORT_OLD
        NUM_DELETE_OLD
    End Enum
    Private Sub DataGridViewEx1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewEx1.CellEnter
        ' Turns on Japanese hiragana input only in the name column; the sort column and the check
        ' boxes get IME disabled.
        Select Case e.ColumnIndex
            Case ObjDataGridViewEx1.TXT_NAME
                '名称
                DataGridViewEx1.ImeMode = Windows.Forms.ImeMode.Hiragana
            Case Else
                DataGridViewEx1.ImeMode = Windows.Forms.ImeMode.Disable
        End Select


    End Sub
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridViewEx1.EditingControlShowing
        '入力可能な文字を制限
        TextEditCtrl = e.Control
        ' The grid reuses one editing control for every text cell, so the column is recorded here
        ' for the KeyPress handler.
        colNo = DataGridViewEx1.CurrentCell.ColumnIndex
        ' Removing the handler before adding it keeps exactly one attached to the reused control;
        ' without this, each edit would add another copy that runs on every key.
        RemoveHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
        AddHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
    End Sub
    Private Sub TextEditCtrl_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Only the sort column is limited, to digits and backspace. With its MaxInputLength of 5
        ' this allows up to 99999, which P_DataCheck then clamps to 32767.
        Select Case colNo
            Case ObjDataGridViewEx1.NUM_SORT
                ' 用途を制限する場合
                Select Case e.KeyChar
                    Case Chr(&H8)                              'backspace %H08
                        '処理なし
                    Case "0"C To "9"C
                        '処理なし
                    Case Else
                        e.Handled = True
                End Select
                '入力値　キャンセル
            Case Else
                '処理なし
        End Select
    End Sub

    Private Sub DataGridView1_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridViewEx1.DefaultValuesNeeded
        '新しい行に初期値設定
        e.Row.Cells(ObjDataGridViewEx1.TXT_NAME).Value = ""
        e.Row.Cells(ObjDataGridViewEx1.TXT_NAME_OLD).Value = ""
        ' A new row has empty name and old name. P_Update treats an empty old name with a filled
        ' name as an insert, so any row typed here is added as a new record.
        e.Row.Cells(ObjDataGridViewEx1.NUM_SORT).Value = "00000"
        e.Row.Cells(ObjDataGridViewEx1.NUM_SORT_OLD).Value = "00000"

    End Sub
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridViewEx1.CellValidating

    End Sub

    Private Sub DataGridViewEx1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewEx1.CellValidated
        ' After the sort cell is edited, a numeric value is passed through P_NumFormatVB with the
        ' mask "00000", the same mask as the column display format and the loader. A non-numeric
        ' value is left for P_DataCheck to flag.
        If e.ColumnIndex <> ObjDataGridViewEx1.NUM_SORT Then
        Else
            If IsNumeric(DataGridViewEx1(CInt(ObjDataGridViewEx1.NUM_SORT), e.RowIndex).Value) Then
                DataGridViewEx1(CInt(ObjDataGridViewEx1.NUM_SORT), e.RowIndex).Value = _
                P_NumFormatVB(DataGridViewEx1(CInt(ObjDataGridViewEx1.NUM_SORT), e.RowIndex).Value, "00000")
            End If
        End If
    End Sub
#End Region
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click, CmdBtn1.Click
        Dim ctlButton As System.Windows.Forms.Button

        ctlButton = CType(sender, System.Windows.Forms.Button)

        ' The two buttons are told apart by name, so the keyboard shortcuts only need to pass the
        ' right button as sender.
        Select Case ctlButton.Name
            Case CmdBtn1.Name
                If P_DataCheck() = False Then
                    Exit Sub
                End If
                If P_Update() = False Then
                    Exit Sub
                End If
                ' The grid is rebuilt and reloaded after a save so the hidden _OLD columns hold
                ' the saved values. Without this, a second save would compare against stale names,
                ' and its UPDATEs would match names that no longer exist.
                Call S_GridInit1()
                If P_FormSetGridEx1() = False Then
                    Exit Sub
                End If
            Case CmdExit.Name
                Me.Close()
        End Select

    End Sub
    Private Function P_FormSetGridEx1() As Boolean
        ' Returns False until the end is reached.
        P_FormSetGridEx1 = False

        Dim objSelect As String
        Dim objFrom As String
        Dim objWhere As String
        Dim objORDER As String

        Dim objCm As OleDb.OleDbCommand
        Dim objDR As OleDb.OleDbDataReader

        objSelect = "SELECT * "
        objFrom = "FROM " & ObjStrTargetTbl & " "

        objWhere = ""
        ' Rows are ordered by DeleteFlg, then SortId, then GrpName. P_Update writes DeleteFlg as
        ' '0' or '1', so active rows list before the invalid ones under both text and numeric
        ' order.
        objORDER = "ORDER BY "
        objORDER = objORDER & ObjStrTargetTbl & ".DeleteFlg, "
        objORDER = objORDER & ObjStrTargetTbl & ".SortId, "
        objORDER = objORDER & ObjStrTargetTbl & ".GrpName "

        Dim ObjStrPrn As String

        ObjStrPrn = objSelect & objFrom & objWhere & objORDER

        objCm = New OleDb.OleDbCommand(ObjStrPrn, PubCnDat)
        objDR = objCm.ExecuteReader

        Dim ObjIntRowCnt As Integer
        With DataGridViewEx1
            Try
                ObjIntRowCnt = 0
                Do Until objDR.Read = False
                    ' RowCount grows by one for each record read, so the new last row, at index
                    ' ObjIntRowCnt - 1, is the one filled below.
                    ObjIntRowCnt = ObjIntRowCnt + 1
                    '*************************************************************
                    '更新用のDataGridViewEx1に設定する
                    '*************************************************************
                    .RowCount = ObjIntRowCnt

                    .Item(CInt(ObjDataGridViewEx1.TXT_NAME), ObjIntRowCnt - 1).Value = objDR.Item("GrpName").ToString
                    .Item(CInt(ObjDataGridViewEx1.TXT_NAME_OLD), ObjIntRowCnt - 1).Value = objDR.Item("GrpName").ToString
                    .Item(CInt(ObjDataGridViewEx1.NUM_SORT_OLD), ObjIntRowCnt - 1).Value = _
                        P_NumFormatVB(objDR.Item("SortId").ToString, "00000")
                    .Item(CInt(ObjDataGridViewEx1.NUM_SORT), ObjIntRowCnt - 1).Value = _
                        P_NumFormatVB(objDR.Item("SortId").ToString, "00000")
                    ' Only a DeleteFlg of "0" counts as active; any other value, including an
                    ' empty one, loads the row with the invalid box checked.
                    If Trim(objDR.Item("DeleteFlg").ToString & "") = "0" Then
                        .Item(CInt(ObjDataGridViewEx1.NUM_DELETE), ObjIntRowCnt - 1).Value = False
                        .Item(CInt(ObjDataGridViewEx1.NUM_DELETE_OLD), ObjIntRowCnt - 1).Value = False
                    Else
                        .Item(CInt(ObjDataGridViewEx1.NUM_DELETE), ObjIntRowCnt - 1).Value = True
                        .Item(CInt(ObjDataGridViewEx1.NUM_DELETE_OLD), ObjIntRowCnt - 1).Value = True
                    End If
                Loop

            Catch ex As Exception
                ' A read error is reported, and the rows loaded before it stay in the grid.
                Call S_MsgBox(ex.Message.ToString & vbNewLine & "P_FormSetGridEx1", "S", 1)
            End Try
        End With

        objDR.Close()
        objCm.Dispose()

        DataGridViewEx1.AutoGenerateColumns = True


        ' The blank entry row is turned on only after loading, so it appears below the data. Its
        ' cells stay empty, so the check and save loops skip it even though it counts in RowCount.
        DataGridViewEx1.AllowUserToAddRows = True

        P_FormSetGridEx1 = True
    End Function

    Private Function P_Update() As Boolean
        ' Returns whether every statement succeeded: no changes at all still yields True, though
        ' nothing is committed.
        P_Update = False

        Dim objCm As OleDb.OleDbCommand
        Dim objTransaction As System.Data.OleDb.OleDbTransaction

        Dim i As Integer
        Dim ObjIntErrCount As Integer
        Dim ObjIntJobCount As Integer
        Dim ObjStrMsg As String
        Dim ObjUpdateFlg As Integer
        Dim ObjStrTextName As String
        Dim ObjStrTextNameOld As String
        Dim ObjNumSort As Double
        Dim ObjNumSortOld As Double
        Dim ObjNumDeleted As Integer
        Dim ObjNumDeletedOld As Integer
        Dim ObjSQLString As String

        ' With no rows, no transaction is started.
        If DataGridViewEx1.RowCount <= 0 Then
            Return True
        End If

        '//////////////////////////////////////////////////////////////////////////
        '設定画面のOPEN
        '＜データベースへのアクセス＞
        objTransaction = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
        ' All statements below run in this ReadCommitted transaction. OleDb requires each command
        ' on a connection with an open transaction to have its Transaction set, so each command
        ' gets it.
        ObjIntErrCount = 0
        ObjIntJobCount = 0
        ObjStrMsg = ""

        ' Each row is sorted into one of four cases: 0 = no change, 1 = insert, 2 = update of a
        ' loaded row, 3 = mark the loaded row deleted.
        For i = 0 To DataGridViewEx1.RowCount - 1

            ObjStrTextName = ""
            ' If the sort cell of a changed row is not numeric, 100 is written as its sort value.
            ObjNumSort = 100
            ObjNumDeleted = 0
            ObjStrTextNameOld = ""
            ' A filled name with a filled old name is a loaded row. A filled name with no old name
            ' is a new row. An empty name with a filled old name goes to case 3.
            If Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Value & Space(1)) <> "" Then
                '新規か変更の構成
                ObjStrTextName = Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Value & Space(1))
                If Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.TXT_NAME_OLD), i).Value & Space(1)) <> "" Then
                    '変更
                    ObjStrTextNameOld = Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.TXT_NAME_OLD), i).Value & Space(1))
                    ObjStrTextNameOld = ObjStrTextNameOld
                    ' The cell text is turned into a Double so "00012" and 12 compare equal with
                    ' the old value. For example, "00012" against an old "00012" gives 12 = 12,
                    ' and with the same name and flag no SQL is sent.
                    If IsNumeric(Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value & Space(1))) Then
                        ObjNumSort = CDbl(CDbl(Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value & Space(1))).ToString)
                    End If
                    If IsNumeric(Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.NUM_SORT_OLD), i).Value & Space(1))) Then
                        ObjNumSortOld = CDbl(CDbl(Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.NUM_SORT_OLD), i).Value & Space(1))).ToString)
                    Else
                        ObjNumSortOld = 100
                    End If
                    If DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.NUM_DELETE), i).Value = False Then
                        ObjNumDeleted = 0
                    Else
                        ObjNumDeleted = 1
                    End If
                    If DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.NUM_DELETE_OLD), i).Value = False Then
                        ObjNumDeletedOld = 0
                    Else
                        ObjNumDeletedOld = 1
                    End If

                    ' Any difference in name, sort number or invalid flag turns the row into an
                    ' UPDATE; otherwise nothing is written.
                    If ObjStrTextName = ObjStrTextNameOld And ObjNumSort = ObjNumSortOld And ObjNumDeleted = ObjNumDeletedOld Then
                        ObjUpdateFlg = 0
                    Else
                        ObjUpdateFlg = 2
                    End If

                Else
                    '新規追加
                    ObjUpdateFlg = 1
                    ObjStrTextName = Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Value & Space(1))
                    ObjStrTextNameOld = ObjStrTextName
                    ' No numeric check here: the insert relies on P_DataCheck having left a number
                    ' in the sort cell.
                    ObjNumSort = CDbl(CDbl(Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value & Space(1))).ToString)
                    If DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.NUM_DELETE), i).Value = False Then
                        ObjNumDeleted = 0
                    Else
                        ObjNumDeleted = 1
                    End If
                End If
            ElseIf Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.TXT_NAME_OLD), i).Value & Space(1)) <> "" Then
                '更新
                ObjUpdateFlg = 3
                ' Case 3 needs only the old name, because its UPDATE sets just the flag and the
                ' audit fields.
                ObjStrTextNameOld = Trim(DataGridViewEx1.Item(CInt(ObjDataGridViewEx1.TXT_NAME_OLD), i).Value & Space(1))
            Else
                '更新無し
                ObjUpdateFlg = 0

            End If

            If ObjUpdateFlg <> 0 Then
                '//////////////////////////////////////////////////////////////////////////
                'データの更新  2へ
                ObjStrTextName = P_GetForDbSetString(ObjStrTextName)
                ' Both names go through P_GetForDbSetString before being placed in single quotes
                ' in the SQL below.
                ObjStrTextNameOld = P_GetForDbSetString(ObjStrTextNameOld)
                ObjSQLString = ""
                ' Each statement is built as literal SQL text: names, dates and the user id in
                ' quotes, and the sort number unquoted.
                Select Case ObjUpdateFlg

                    Case 1
                        ' A new row gets the same value for creation and update date and user, and
                        ' a Null OldName, like the rows changed in this save.
                        ObjSQLString = "INSERT INTO " & ObjStrTargetTbl
                        ObjSQLString = ObjSQLString & " ("
                        ObjSQLString = ObjSQLString & "GrpName, "
                        ObjSQLString = ObjSQLString & "OldName, "
                        ObjSQLString = ObjSQLString & "SortId, "
                        ObjSQLString = ObjSQLString & "CreateDay, "
                        ObjSQLString = ObjSQLString & "CreateUser, "
                        ObjSQLString = ObjSQLString & "UpdateDay, "
                        ObjSQLString = ObjSQLString & "UpdateUser, "
                        ObjSQLString = ObjSQLString & "DeleteFlg) "
                        ObjSQLString = ObjSQLString & "values ("
                        ObjSQLString = ObjSQLString & "'" & ObjStrTextName & "',"
                        ObjSQLString = ObjSQLString & "Null,"
                        ObjSQLString = ObjSQLString & "" & ObjNumSort & ","
                        ObjSQLString = ObjSQLString & "'" & P_GetDayOfNow(1) & "',"
                        ObjSQLString = ObjSQLString & "'" & P_GetForDbSetString(Trim(PubStrUserId + Space(1))) & "',"
                        ObjSQLString = ObjSQLString & "'" & P_GetDayOfNow(1) & "',"
                        ObjSQLString = ObjSQLString & "'" & P_GetForDbSetString(Trim(PubStrUserId + Space(1))) & "',"
                        ' DeleteFlg is written as quoted text '0' or '1', the form that
                        ' P_FormSetGridEx1 compares with "0".
                        ObjSQLString = ObjSQLString & "'" & ObjNumDeleted.ToString & "'"
                        ObjSQLString = ObjSQLString & ")"
                    ' Swap trace: row 1 edits A to B, and row 2 edits B to A. Row 1's UPDATE turns
                    ' the A record into B and sets its OldName to Null. Row 2's UPDATE then
                    ' matches only the original B record, because the new B has a Null OldName,
                    ' and turns it into A.
                    Case 2
                        ObjSQLString = "UPDATE " & ObjStrTargetTbl & " "
                        ObjSQLString = ObjSQLString & "SET "
                        ObjSQLString = ObjSQLString & "GrpName='" & ObjStrTextName & "', "
                        ' Insert and update leave OldName Null, marking the rows written in this
                        ' save; at the end of the save it is set to GrpName, so it mirrors GrpName
                        ' as last saved.
                        ObjSQLString = ObjSQLString & "OldName=Null, "
                        ObjSQLString = ObjSQLString & "SortId=" & ObjNumSort & ", "
                        ObjSQLString = ObjSQLString & "UpdateDay='" & P_GetDayOfNow(1) & "', "
                        ObjSQLString = ObjSQLString & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId + Space(1))) & "', "
                        ObjSQLString = ObjSQLString & "DeleteFlg='" & ObjNumDeleted.ToString & "' "
                        ' Rows are matched by their loaded name among the rows not yet written in
                        ' this save, so a row that took this name earlier in the save (names
                        ' swapped, or a new row) is left alone. P_DataCheck rejects duplicate
                        ' names: a repeated loaded name would let this UPDATE change every row
                        ' sharing it.
                        ObjSQLString = ObjSQLString & "WHERE (GrpName = '" & ObjStrTextNameOld & "' AND OldName Is Not Null) "
                    ' Sets only the invalid flag and the audit fields; the name and sort number
                    ' are kept.
                    Case 3
                        ObjSQLString = "UPDATE " & ObjStrTargetTbl & " "
                        ObjSQLString = ObjSQLString & "SET "
                        ObjSQLString = ObjSQLString & "DeleteFlg='" & "1" & "', "
                        ObjSQLString = ObjSQLString & "UpdateDay='" & P_GetDayOfNow(1) & "', "
                        ObjSQLString = ObjSQLString & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId + Space(1))) & "' "
                        ' Unlike case 2, this match does not filter on OldName.
                        ObjSQLString = ObjSQLString & "WHERE (GrpName = '" & ObjStrTextNameOld & "') "
                End Select

                If ObjUpdateFlg <> 0 Then
                    '＜データベースへのアクセス＞  1
                    Try
                        objCm = New OleDb.OleDbCommand(ObjSQLString, PubCnDat)
                        ' Each command joins the shared transaction so a later rollback also
                        ' undoes it.
                        objCm.Transaction() = objTransaction
                        objCm.ExecuteNonQuery()
                        objCm.Dispose()
                        ObjIntJobCount = ObjIntJobCount + 1
                    Catch ex As Exception
                        ' A failed statement is counted and its message and SQL are collected, and
                        ' the loop goes on. All failures are reported together, and any error
                        ' rolls the whole save back.
                        ObjIntErrCount = ObjIntErrCount + 1
                        ObjStrMsg = ObjStrMsg & ex.Message.ToString & vbNewLine & "P_Update Error" & vbNewLine & ObjSQLString & vbNewLine
                        If objCm IsNot Nothing Then objCm.Dispose()
                    End Try
                    '以上データ書き込み  1
                End If
                '以上データ書き込み  2
            End If
        Next
        ' Commit happens only when at least one statement ran and none failed. With no changes,
        ' the empty transaction is rolled back.
        ' Before the commit, the rows written in this save get OldName back from GrpName.
        If ObjIntJobCount > 0 And ObjIntErrCount = 0 Then
            ' Restores OldName on the rows written in this save; this must run before Commit so it
            ' is part of the same transaction.
            objCm = New OleDb.OleDbCommand("UPDATE " & ObjStrTargetTbl & " SET OldName = GrpName WHERE OldName Is Null", PubCnDat)
            objCm.Transaction() = objTransaction
            objCm.ExecuteNonQuery()
            objCm.Dispose()
            objTransaction.Commit()
            P_Update = True
        Else
            ' Also runs when no row needed a change, which simply ends the empty transaction.
            objTransaction.Rollback()
            If ObjStrMsg <> "" Then
                Call S_MsgBox(ObjStrMsg, "S", 1)
            End If
        End If

        objTransaction.Dispose()

        ' Returns True when there were no changes as well as when the commit succeeded.
        Return (ObjIntErrCount = 0)

    End Function

    Private Sub S_GridInit1()

        With DataGridViewEx1

            ' Clearing the columns also drops every row, so this serves both as the first setup
            ' and as the reset before each reload.
            .Columns.Clear()

            Dim CommandSelectGrd As New System.Windows.Forms.DataGridViewButtonColumn
            CommandSelectGrd.Name = "SELECT_BTN"
            CommandSelectGrd.HeaderText = "選択"
            CommandSelectGrd.Text = "F5:選択"
            CommandSelectGrd.Width = 5
            CommandSelectGrd.MinimumWidth = CommandSelectGrd.Width
            CommandSelectGrd.UseColumnTextForButtonValue = True
            CommandSelectGrd.DefaultCellStyle.BackColor = Color.LightGray
            CommandSelectGrd.Visible = False

            ' Columns are inserted at their ObjDataGridViewEx1 positions in ascending order, so
            ' every index matches the enum.
            .Columns.Insert(0, CommandSelectGrd)

            Dim TxtCol02 As New System.Windows.Forms.DataGridViewTextBoxColumn
            TxtCol02.HeaderText = "名称"
            TxtCol02.Name = "TextColumn2"
            TxtCol02.Width = 120
            TxtCol02.MinimumWidth = 120
            TxtCol02.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            TxtCol02.ReadOnly = False
            TxtCol02.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            TxtCol02.MaxInputLength = ObjIntMaxLength

            ' Visible name column, editable, limited to ObjIntMaxLength characters.
            .Columns.Insert(ObjDataGridViewEx1.TXT_NAME, TxtCol02)

            Dim TxtCol05 As New System.Windows.Forms.DataGridViewTextBoxColumn
            TxtCol05.HeaderText = "並び"
            TxtCol05.Width = 60
            TxtCol05.MinimumWidth = 60
            TxtCol05.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            TxtCol05.ReadOnly = False
            TxtCol05.DefaultCellStyle.Format = "00000"
            TxtCol05.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            TxtCol05.Name = "TextColumn5"
            ' Five characters match the "00000" display mask used by the loader and by
            ' CellValidated.
            TxtCol05.MaxInputLength = 5

            .Columns.Insert(ObjDataGridViewEx1.NUM_SORT, TxtCol05)

            Dim ChkCol06 As New System.Windows.Forms.DataGridViewCheckBoxColumn
            ChkCol06.HeaderText = "無効"
            ChkCol06.Width = 60
            ChkCol06.MinimumWidth = 60
            ChkCol06.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            ChkCol06.ReadOnly = False
            ChkCol06.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ChkCol06.Name = "TextColumn6"

            .Columns.Insert(ObjDataGridViewEx1.NUM_DELETE, ChkCol06)

            Dim TxtCol07 As New System.Windows.Forms.DataGridViewTextBoxColumn
            TxtCol07.HeaderText = "名称"
            TxtCol07.Name = "TextColumn7"
            TxtCol07.Width = 5
            TxtCol07.MinimumWidth = 5
            TxtCol07.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            TxtCol07.ReadOnly = True
            TxtCol07.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            TxtCol07.MaxInputLength = ObjIntMaxLength
            ' The hidden read-only copies need no useful width; they are kept only to compare
            ' values.
            TxtCol07.Visible = False

            .Columns.Insert(ObjDataGridViewEx1.TXT_NAME_OLD, TxtCol07)

            Dim TxtCol0A As New System.Windows.Forms.DataGridViewTextBoxColumn
            TxtCol0A.HeaderText = "並び"
            TxtCol0A.Width = 5
            TxtCol0A.MinimumWidth = 5
            TxtCol0A.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            TxtCol0A.ReadOnly = True
            TxtCol0A.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            TxtCol0A.Name = "TextColumnA"
            TxtCol0A.Visible = False

            .Columns.Insert(ObjDataGridViewEx1.NUM_SORT_OLD, TxtCol0A)


            Dim ChkCol0B As New System.Windows.Forms.DataGridViewCheckBoxColumn
            ChkCol0B.HeaderText = "無効"
            ChkCol0B.Width = 5
            ChkCol0B.MinimumWidth = 5
            ChkCol0B.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            ChkCol0B.ReadOnly = True
            ChkCol0B.Visible = False
            ChkCol0B.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ChkCol0B.Name = "TextColumnB"

            ChkCol0B.Visible = False

            .Columns.Insert(ObjDataGridViewEx1.NUM_DELETE_OLD, ChkCol0B)

            ' The columns are defined here, so none are generated from data.
            .AutoGenerateColumns = False
            ' Editing starts on typing or F2, not on click, which leaves F1 and F12 to the
            ' form-level KeyDown handler until a cell is in edit.
            .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            ' The entry row stays off until P_FormSetGridEx1 has filled the data.
            .AllowUserToAddRows = False
            .MultiSelect = False
            .RowCount = 0
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersHeight = 30
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .RowHeadersVisible = False
            .ScrollBars = ScrollBars.Both

        End With

    End Sub


    '------------------------------------------------------------
    'データの文字列チェック
    '------------------------------------------------------------
    Private Function P_DataCheck() As Boolean
        Dim i As Integer
        Dim k As Integer
        Dim ObjStrSetNameItem() As String
        Dim ObjRowAddr() As Integer
        Dim ObjCount As Integer
        Dim ObjBoolDouble As Boolean
        Dim ObjIntNumNG As Integer
        Dim ObjBoolDelete As Boolean

        Dim ObjBoolUpdate As Boolean

        ' Returns False unless the end of the checks is reached with no sort error and no
        ' duplicate name.
        P_DataCheck = False

        With DataGridViewEx1
            If .RowCount = 0 Then Return True

            ' Moving the current cell ends any edit in progress, so the value being typed is
            ' committed and formatted before the rows are read.
            S_GridMoveCurrentCell(DataGridViewEx1)

            ObjCount = 0
            ' The name and row arrays are used from index 1; index 0 is never filled and the
            ' duplicate loop starts at 1.
            ReDim ObjStrSetNameItem(ObjCount)
            ReDim ObjRowAddr(ObjCount)

            ObjIntNumNG = 0
            ObjBoolDelete = False

            For i = 0 To .RowCount - 1

                ' Error colors from an earlier check are cleared before this pass marks cells
                ' again.
                .Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Style.BackColor = Color.White
                .Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Style.BackColor = Color.White

                ' A name cannot be removed: a blanked name is put back from the hidden loaded name
                ' and marked yellow, and the save goes on with a notice.
                If Trim(.Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Value & Space(1)) = "" And _
                        Trim(.Item(CInt(ObjDataGridViewEx1.TXT_NAME_OLD), i).Value & Space(1)) <> "" Then
                    '削除
                    .Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Value = .Item(CInt(ObjDataGridViewEx1.TXT_NAME_OLD), i).Value
                    .Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Style.BackColor = Color.Yellow
                    ObjBoolDelete = True
                End If

                'UPDATEの是非
                If Trim(.Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Value & Space(1)) = "" And _
                        Trim(.Item(CInt(ObjDataGridViewEx1.TXT_NAME_OLD), i).Value & Space(1)) = "" Then
                    ' Rows with neither a name nor a loaded name, such as the blank entry row, are
                    ' skipped by every check.
                    ObjBoolUpdate = False
                Else
                    ObjBoolUpdate = True
                End If
                If ObjBoolUpdate Then
                    ' Rows marked invalid are collected too, so a duplicate name is rejected even
                    ' between invalid rows.
                    ObjCount = ObjCount + 1
                    ReDim Preserve ObjStrSetNameItem(ObjCount)
                    ReDim Preserve ObjRowAddr(ObjCount)
                    ObjStrSetNameItem(ObjCount) = Trim(.Item(CInt(ObjDataGridViewEx1.TXT_NAME), i).Value & "")   '文字をString型に強制キャスト
                    ObjRowAddr(ObjCount) = i
                    If IsNumeric(Trim(.Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value & Space(1))) Then
                        ' Values over 32767 are cut to 32767, and Int then drops any fraction. For
                        ' example, "40000" becomes 32767.
                        If CDbl(Trim(.Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value & Space(1))) > 32767 Then
                            .Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value = 32767
                        End If
                        .Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value = Int(.Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value)
                    ' A non-numeric sort number is an error only on an active row; the cell is
                    ' turned red and made current so the user lands on it.
                    ElseIf .Item(CInt(ObjDataGridViewEx1.NUM_DELETE), i).Value = False Then
                        .Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Style.BackColor = Color.Red
                        .CurrentCell = .Item(CInt(ObjDataGridViewEx1.NUM_SORT), i)
                        ObjIntNumNG = ObjIntNumNG + 1
                    ElseIf IsNumeric(Trim(.Item(CInt(ObjDataGridViewEx1.NUM_SORT_OLD), i).Value & Space(1))) Then
                        ' An invalid row with a bad sort number gets back its loaded number, or
                        ' 32767 if it has none.
                        .Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value = .Item(CInt(ObjDataGridViewEx1.NUM_SORT_OLD), i).Value
                    Else
                        .Item(CInt(ObjDataGridViewEx1.NUM_SORT), i).Value = "32767"
                    End If
                End If
            Next
            ObjBoolDouble = False
            If UBound(ObjStrSetNameItem) > 0 Then
                ' Each pair of collected names is compared once. For example, names A, B, A at
                ' rows 0, 1, 2 mark rows 0 and 2 red. The comparison is on the trimmed text and is
                ' exact.
                For i = 1 To UBound(ObjStrSetNameItem) - 1
                    For k = i + 1 To UBound(ObjStrSetNameItem)
                        If (ObjStrSetNameItem(i)) = (ObjStrSetNameItem(k)) Then
                            ObjBoolDouble = True
                            .Item(CInt(ObjDataGridViewEx1.TXT_NAME), ObjRowAddr(i)).Style.BackColor = Color.Red
                            .Item(CInt(ObjDataGridViewEx1.TXT_NAME), ObjRowAddr(k)).Style.BackColor = Color.Red
                        End If
                    Next
                Next
            End If
            Dim ObjStrErrmsg As String
            ObjStrErrmsg = ""
            If ObjIntNumNG > 0 Then
                ObjStrErrmsg = ObjStrErrmsg & "並びは数値を設定して下さい。" & vbNewLine
            End If
            If ObjBoolDouble = True Then
                ObjStrErrmsg = ObjStrErrmsg & "重複した名称があります。" & vbNewLine
            End If
            If ObjBoolDelete Then
                ObjStrErrmsg = ObjStrErrmsg & "名称の削除はできません。削除した名称を削除前に戻しました。" & vbNewLine
            End If
            ' Sort and duplicate errors block the save. A restored name alone is shown as an
            ' information message and the check passes.
            If ObjIntNumNG = 0 And ObjBoolDouble = False Then
                If ObjStrErrmsg <> "" Then
                    Call S_MsgBox(ObjStrErrmsg, "I", 1)
                End If
                Return True
            Else
                If ObjStrErrmsg <> "" Then
                    ' Error messages are shown with the "S" type, and the function returns the
                    ' False set at its start.
                    Call S_MsgBox(ObjStrErrmsg, "S", 1)
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Moves the current cell across the visible cells of its row and then back, which commits a
    ''' pending edit. Focus then returns to the control that had it, and any error during this is
    ''' ignored.
    ''' </summary>
    Private Sub S_GridMoveCurrentCell(ByVal InObjName As System.Windows.Forms.DataGridView)
        Dim i As Integer
        Dim IntRowNo As Integer
        Dim IntColNo As Integer
        Dim ObjName As Object
        Try
            ' The active control is saved so focus can return to it after the grid takes focus.
            ObjName = Me.ActiveControl
            InObjName.Focus()
            If InObjName.CurrentCell Is Nothing Then
                IntRowNo = 0
                IntColNo = 0
            Else
                IntRowNo = InObjName.CurrentCell.RowIndex
                IntColNo = InObjName.CurrentCell.ColumnIndex
            End If

            ' Hidden cells cannot become current, so only visible cells in the row are visited;
            ' each change of current cell ends the edit in the cell it leaves.
            For i = 0 To (InObjName.ColumnCount() - 1)
                If InObjName.Item(i, IntRowNo).Visible = True Then
                    InObjName.CurrentCell = InObjName.Item(i, IntRowNo)
                End If
            Next i

            If InObjName.CurrentCell Is Nothing Then
                '処置なし
            Else
                ' Puts the user back on the cell they were in before the check.
                InObjName.CurrentCell = InObjName.Item(IntColNo, IntRowNo)
            End If
            ' Late-bound call on the saved active control, which Option Strict Off allows.
            ObjName.focus()
        Catch ex As Exception
        End Try
    End Sub
End Class
