' Handles clicks on the twelve function-key buttons of the import form, choosing an action from
' the name of the button clicked. F1 picks a text file, shows it and the target database, sizes
' the progress bar from the file's record count and, after a yes/no prompt, runs S_MainProc. F10
' confirms, then runs P_Update with the form locked and reports its message. F12 closes the form.
Imports CP8DB009.ComMjConstant
Imports CP8DB009.ComMjVariable
Imports CP8DB009.ComMjMessage
Imports CP8DB009.ComMjCtrl
Imports CP8DB009.ComMjCtrl_Win
Imports CP8DB009.ComMjMsgBox
Imports CP8DB009.MjComFileCtrl


Partial Public Class frm_InportCar
    Inherits Form

#Region "プライベート変数"

#End Region

#Region "イベント処理"

	'' ************************************************************************************************
    '' CMD_FKEY_Click 
    ''
    ''   機能　 : Ｆキーコマンドボタンがクリックされたとき発生する
    ''
    '' 変更履歴 : 2005/11/05 FOR VB.NET 2003
	'' ************************************************************************************************
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click

        Dim i As Integer

        ' The info label is cleared on every press, so a previous status never stays on screen.
        lblInfo.Text = ""
        ' A button whose caption is blank or only spaces, or which is disabled, does no action of
        ' its own.
        If Trim(CType(sender, Button).Text & Space(1)) = "" Or Not CType(sender, Button).Enabled Then
            Select Case CType(sender, Button).Name

                ' In that state only F10 does anything: it sends an Escape keystroke.
                Case CmdFkey10.Name
                    SendKeys.Send("{ESC}")
            End Select
            Exit Sub
        End If

        Select Case CType(sender, Button).Name

            Case CmdFkey1.Name

                ' If P_GetFileName returns False, nothing is shown and nothing is read.
                If P_GetFileName(4) = False Then
                    Exit Sub
                End If
                lblFile.Text = "読込対象ファイル=" & ObjStrFileName
                lblInfo.Text = "対象データベース=" & PubStrDataPath & "AllData.mdb"
                i = P_GetRecordCntFrmTextFile(ObjStrFileName)

                ProgressBar1.Minimum = 0
                ' The bar's range is twice the record count: for example, 50 records gives a range
                ' from 0 to 100.
                ProgressBar1.Maximum = 2 * i
                ProgressBar1.Value = 0

                ' If the prompt returns False, the file is not read, although the labels and
                ' progress bar are already set.
                If P_MsgYorN(ObjStrFileName & vbCrLf & "を読込みますか？", 0, 1) = False Then
                    Exit Sub
                End If
                S_MainProc()
            Case CmdFkey2.Name

            Case CmdFkey3.Name
            Case CmdFkey5.Name
            Case CmdFkey7.Name
            Case CmdFkey9.Name
            Case CmdFkey10.Name
                If P_MsgYorN("取込を開始します。" & vbCrLf & "よろしいですか？", 0, 1) = False Then
                    Exit Sub
                End If

                lblInfoSpd.Text = "取込中です。"
                ' DoEvents lets the "importing" label repaint before the form is disabled for the
                ' long update.
                Application.DoEvents()
                Me.Enabled = False
                ProgressBar1.Visible = True
                ' The message is cleared so that the text shown afterwards comes from this
                ' P_Update call.
                ObjStrUpdMsg = ""
                If P_Update() = False Then
                    S_MsgBox("取込エラーが発生しました。" & vbCrLf & ObjStrUpdMsg, "S", 1)
                Else
                    S_MsgBox(ObjStrUpdMsg & vbCrLf & vbCrLf & "終了します。", "I", 1)
                    Me.Close()
                End If
                ' These lines run after either outcome, so a failed import leaves the form usable
                ' again.
                ProgressBar1.Visible = False
                Me.Enabled = True


            Case CmdFkey11.Name

            Case CmdFkey12.Name
                Me.Close()
        End Select
	End Sub

#End Region

End Class
