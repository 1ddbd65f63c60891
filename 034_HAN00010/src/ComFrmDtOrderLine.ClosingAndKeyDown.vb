' Saves this order-line list form's layout and filters when it closes, and maps its keyboard
' shortcuts. On close it closes the data MDB if the form's flag says it is open, and writes the
' height and width to FormSize.ini. It then writes the date-type combo index and both date-range
' texts to Environ.ini, in a section built from the title, form name and ObjIntMode, and disposes
' the form. Enter pressed with no modifier on the grid's first column selects the active row
' through S_Selected. F1–F12 go to the matching function-key button's handler only when that
' button is enabled.
Imports CP8GETE2
Imports TsunagiComLib
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports CP8GETNTP.FuncDLL


Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
    Public WithEvents CmbSelBillKbn As System.Windows.Forms.ComboBox
    Public WithEvents lblSelBillKbn As System.Windows.Forms.Label
#End Region

    '
    'DataBase変数

    Private Sub ComFrmDtOrderLine_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub ComFrmDtOrderLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The MDB is closed only when this flag is True; otherwise the step is skipped.
        If ObjblnMyDbOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

        'フォームの状態を保存
        Call P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "H", CStr(Me.Height))
        ' The section name repeats the application title twice before the form name, e.g. title
        ' "X" and form "F" give "X-X-F".
        Call P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "W", CStr(Me.Width))

        'コンボボックスの状態をiniに保存
        Dim strWork As String
        ' SelectedIndex is -1 when nothing is chosen; skipping the write then leaves the index
        ' saved earlier untouched.
        If CmbSelDateType.SelectedIndex >= 0 Then
            strWork = CmbSelDateType.SelectedIndex.ToString
            ' Adding ObjIntMode keeps separate settings per mode, e.g. mode 2 writes to section
            ' "X-X-F-2".
            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name & "-" & CStr(ObjIntMode), "CmbSelDateType", strWork)
        End If
        ' Appending "" turns a Nothing Text into an empty string before Trim; an empty field is
        ' still written, replacing the earlier value.
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name & "-" & CStr(ObjIntMode), "txtDateSta1", Trim(txtDateSta1.Text & ""))
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name & "-" & CStr(ObjIntMode), "txtDateEnd1", Trim(txtDateEnd1.Text & ""))

        '一覧表示Form用
        Me.Dispose()

    End Sub

    Private Sub ComFrmDtOrderLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim I_Shift As Short
        Dim I_KeyCode As Short
        Dim I_KeyShift As Short

        I_KeyCode = CShort(e.KeyCode)
        ' Integer division by &H10000 drops the key-code bits and keeps only the Shift/Ctrl/Alt
        ' flags, so any held modifier makes this nonzero.
        I_KeyShift = CShort(e.KeyData \ &H10000) 'Shiftﾎﾞﾀﾝが押されている状態を取得

        ' I_Shift is 1 only when Ctrl alone is held.
        If e.Modifiers = Keys.Control Then
            I_Shift = 1
        Else
            I_Shift = 0
        End If

        'ALT,SHIFT,CTRLKeyが押されていないことをチェック
        If I_Shift = 0 And I_KeyShift = 0 Then

            Select Case I_KeyCode
                Case Keys.Enter 'ENTERキー

                ' An empty sheet exits before ActiveRow is read.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    'レコードが無い時はなにもしない
                    Exit Sub
                End If

                ' Enter pressed while another control has focus is ignored here.
                If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub

                ' Only column 0 acts as the selection column; Enter in any other column does
                ' nothing in this handler.
                If FpSpread1.ActiveSheet.ActiveColumn.Index = 0 Then  '選択列
                    If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                        Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                    End If
                End If

                Case Keys.F1  'ファンクションキー(F1〜F12)
                    If CmdFkey1.Enabled = True Then
                        ' The button is passed as the sender so the shared click handler can tell
                        ' which key fired; a disabled button makes its key do nothing.
                        Call CmdFkey_Click(CmdFkey1, e)
                    End If
                Case Keys.F2
                    If CmdFkey2.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey2, e)
                    End If
                Case Keys.F3
                    If CmdFkey3.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey3, e)
                    End If
                Case Keys.F4
                    If CmdFkey4.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey4, e)
                    End If
                Case Keys.F5
                    If CmdFkey5.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey5, e)
                    End If
                Case Keys.F6
                    If CmdFkey6.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey6, e)
                    End If
                Case Keys.F7
                    If CmdFkey7.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey7, e)
                    End If
                Case Keys.F8
                    If CmdFkey8.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey8, e)
                    End If
                Case Keys.F9
                    If CmdFkey9.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey9, e)
                    End If
                Case Keys.F10
                    If CmdFkey10.Enabled = True Then
                        ' F10 calls S_CmdF10KeyRun directly instead of CmdFkey_Click, though it
                        ' still depends on the button being enabled.
                        Call S_CmdF10KeyRun()
                    End If
                Case Keys.F11
                    If CmdFkey11.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey11, e)
                    End If
                Case Keys.F12
                    If CmdFkey12.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey12, e)
                    End If
            End Select
        End If

    End Sub

End Class
