' Double-clicking a hidden label, entering the stored product ID and confirming resets the
' internet-information fetch counter in Environ.ini to zero.
Partial Public Class faMainMenu
    Inherits System.Windows.Forms.Form

    Private Sub lblHideCommand_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHideCommand.DoubleClick

        Dim TmpInputBox As String

        TmpInputBox = InputBox("プロダクトIDを入力して下さい。", "EntryProductID", "")
        ' Cancelled or blank input exits silently.
        If Trim(TmpInputBox & "") = "" Then Exit Sub
        If Trim(TmpInputBox & "") <> ComMjVariable.PubStr_ProductID Then
            ComMjMsgBox.S_MsgBox("入力値に誤りがあります。", "S", 1)
            Exit Sub
        End If

        If ComMjMsgBox.P_MsgYorN("インターネット情報取得回数をクリアしてよろしいですか？", 1, 1) = False Then Exit Sub
        ' The zero is encoded before writing; success is reported only when the write returns
        ' True.
        If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & ComMjConst.PubStrRegKey2, "N002", MjComUnicode.P_StringEncode("0")) Then
            ComMjMsgBox.S_MsgBox("インターネット情報取得回数をクリアしました。", "I", 1)
        End If
    End Sub

End Class
