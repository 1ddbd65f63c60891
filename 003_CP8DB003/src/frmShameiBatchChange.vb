' Form that renames a car name across the TblMfCarKind table in one step. On load it fills both
' combo boxes with car names. The F5 key or the start button validates the two selections, checks
' that active records use the old name, asks for confirmation and then calls P_Update. P_Update
' runs one parameterized UPDATE inside a transaction on the shared connection PubCnDat. The load
' handler and P_Update each open the data database only when PubBlnOpenModeData shows it is
' closed, and close it again only in that case, so a connection the caller already holds stays
' open.
Option Strict Off
Option Explicit On

Public Class frmShameiBatchChange

	Private Sub frmShameiBatchChange_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Me.Dispose()
	End Sub

	Private Sub frmShameiBatchChange_KeyDown(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Keys stores modifier flags above bit 16, so this division leaves only those flags: plain
		' F5 gives 0, Shift+F5 gives 1 and Ctrl+F5 gives 2.
		Dim Shift As Short = eventArgs.KeyData \ &H10000


        Dim intCntrlKey As Short
        ' Only Control on its own sets the flag. Ctrl+Shift has other modifiers too, so it goes to
        ' the first branch with Shift equal to 3 and is not matched there.
        If eventArgs.Modifiers = System.Windows.Forms.Keys.Control Then
            intCntrlKey = 1
        Else
            intCntrlKey = 0
        End If
        If intCntrlKey = 0 Then
            Select Case Shift
                Case 0
                    Select Case KeyCode
                        Case System.Windows.Forms.Keys.F5 '登録処理
                            CmdBtn_Click(CmdBtn5, eventArgs)
                        Case System.Windows.Forms.Keys.F12
                            CmdBtn_Click(CmdExit, eventArgs)
                        Case System.Windows.Forms.Keys.F10
                            ' Any error from SendKeys is ignored so that F10 cannot raise an
                            ' exception from the key handler.
                            On Error Resume Next
                            SendKeys.Send("{ESC}")
                            On Error GoTo 0
                    End Select
                Case 2 'コントロール
            End Select
        Else
            Select Case KeyCode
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
                Case System.Windows.Forms.Keys.F11
                Case System.Windows.Forms.Keys.F12
            End Select
        End If


	End Sub

    Private Sub frmShameiBatchChange_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        '
        Me.Text = "車種設定 車名一括変更" & Space(1) & MjComFileCtrl.P_GetVersion(0)

        '▼データベースOPEN
        Dim BlnOpenMode As Boolean = False
        ' BlnOpenMode records that the database was opened here, so only this handler closes it at
        ' the end.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー", "S", 1)
                Me.Close()
                Exit Sub
            End If
            BlnOpenMode = True
        End If

        '▼車種コンボボックス作成
        ComMjComboBox.S_SetComboBox_TblMfCarNameNonCode(CmbCarName1, 0, 0)
        '▼車種コンボボックス作成
        ComMjComboBox.S_SetComboBox_TblMfCarNameNonCode(CmbCarName2, 0, 0)


        If BlnOpenMode = True Then
            'データベースCLOSE
            S_JetMdbCloseDataMdb()
        End If
	End Sub

    Private Sub CmdBtn_Click(sender As Object, e As System.EventArgs) Handles CmdBtn5.Click, CmdExit.Click
		Dim wkStr As String
		Select Case CType(sender, System.Windows.Forms.Button).Name
            Case CmdBtn5.Name '開始ボタン
                ' Appending a space before Trim turns an empty Text into "", so the test is just a
                ' comparison with the empty string.
                If Trim(CmbCarName1.Text & Space(1)) = "" Then
                    S_MsgBox("変換前の車名を選択して下さい。", "S", 1)
                    Exit Sub
                End If
                If Trim(CmbCarName2.Text & Space(1)) = "" Then
                    S_MsgBox("変換後の車名を選択して下さい。", "S", 1)
                    Exit Sub
                End If
                If Trim(CmbCarName1.Text & Space(1)) = Trim(CmbCarName2.Text & Space(1)) Then
                    S_MsgBox("変換前と変換後の車名が同じです。", "S", 1)
                    Exit Sub
                End If
                ' Single quotes in the name are doubled so the name can sit inside the SQL
                ' literal. The count includes only rows with DeleteFlg '0', while the UPDATE in
                ' P_Update matches on CarName alone.
                wkStr = "WHERE(CarName='" & Replace(Trim(CmbCarName1.Text & Space(1)), "'", "''") & "') " & "AND (DeleteFlg='0') "
                If P_GetRecCount("TblMfCarKind", wkStr) = 0 Then
                    S_MsgBox("変換前の車名に関連付けられた車種データは０件です。", "I", 1)
                    Exit Sub
                End If
                If P_MsgYorN("車名の一括変換を開始しますか？", 0, 1) = False Then
                    Exit Sub
                End If
                If Me.P_Update = False Then
                    S_MsgBox("車名一括変換に失敗しました。", "S", 1)
                Else
                    S_MsgBox("車名を一括変換しました。", "I", 1)
                End If
                ' The form closes after both success and failure.
                Me.Close()
            Case CmdExit.Name    '中止

                If P_MsgYorN("中止してよろしいですか？", 0, 1) = False Then
                    Exit Sub
                End If
                Me.Close()

        End Select

	End Sub

    ''' <summary>
    ''' Returns True only after the commit succeeds. It returns False if the open fails or any step
    ''' throws.
    ''' </summary>
    Private Function P_Update() As Boolean
        P_Update = False
        '▼OLEイベント
        Dim BlnOpenMode As Boolean = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー", "S", 1)
                Me.Close()
                Exit Function
            End If
            BlnOpenMode = True
        End If


        Dim SqlStr1 As String
        Dim SqlStr2 As String
        Dim SqlStr As String
        ' OleDb binds the ? placeholders by position, so the new name must be added first and the
        ' old name second. The @ names passed to AddWithValue do not control the binding.
        SqlStr1 = "UPDATE TblMfCarKind SET TblMfCarKind.CarName = ? "
        SqlStr2 = "WHERE (((TblMfCarKind.CarName)=?)) "
        SqlStr = SqlStr1 & SqlStr2

        ' トランザクション開始
        Dim myTrans As System.Data.OleDb.OleDbTransaction = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
        Dim myCmd As OleDb.OleDbCommand = Nothing
        Try
            ' コマンドオブジェクト作成
            myCmd = New OleDb.OleDbCommand(SqlStr, PubCnDat)
            myCmd.Parameters.AddWithValue("@NewCarName", Trim(CmbCarName2.Text & Space(1)))
            myCmd.Parameters.AddWithValue("@OldCarName", Trim(CmbCarName1.Text & Space(1)))

            ' トランザクション設定
            myCmd.Transaction = myTrans

            ' コマンド実行
            myCmd.ExecuteNonQuery()

            ' コミット
            myCmd.Transaction.Commit()

            ' コマンドに設定されているトランザクションを解除
            myCmd.Dispose()
            '
            P_Update = True

        Catch ex As Exception
            ' A failing rollback is swallowed in its own Try so the original exception message is
            ' still shown.
            Try
                myTrans.Rollback()
            Catch
            End Try
            S_MsgBox(ex.Message.ToString & vbNewLine & "P_Update Error" & vbNewLine & SqlStr, "S", 1)
        Finally
            If myCmd IsNot Nothing Then myCmd.Dispose()
            myTrans.Dispose()
        End Try


        ' The connection is closed only if this function opened it.
        If BlnOpenMode = True Then
            'データベースCLOSE
            S_JetMdbCloseDataMdb()
        End If

    End Function
End Class
