' A settings form shows five saved defaults (a category index and four printer names) in combo
' boxes and writes them back to an ini file when it closes. Load fills the combos, then P_FormSet
' reads values 1 to 5 through MjComTranslator.P_TransGetDefaultFile and selects the matching
' items. FormClosing runs P_DataCheck and then P_Update, which writes the same five values under
' section "CarPrn17" with keys 1 to 5. The combos must be filled before P_FormSet runs, because
' the stored text is looked up among their items.
Option Strict Off
Option Explicit On

Public Class f_SetDefault
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds the designer size captured in Load. Resize uses this and ObjIntMinHeight as lower
	''' bounds.
	''' </summary>
	Private ObjIntMinWidth As Integer
	Private ObjIntMinHeight As Integer
	
	'-----------------------------------------------
	'　閉じるボタン
	'-----------------------------------------------
	Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
		Me.Close()
	End Sub
	
	
	Private Sub f_SetDefault_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Disposing after FormClosed releases the form's controls once the save in FormClosing has
		' finished.
		Me.Dispose()
	End Sub
	
	'-----------------------------------------------
	'　画面が閉じられる時
	'-----------------------------------------------
	Private Sub f_SetDefault_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		' Setting Cancel keeps the form open when the check fails, so P_Update only runs after a
		' passing check.
		If P_DataCheck() = False Then
			eventArgs.Cancel = True
			Exit Sub
		End If
		
		' A failed save only shows a message. The close is not cancelled, so the form still
		' closes.
		If P_Update() = False Then
			Call ComMjMsgBox.S_MsgBox("設定値の更新に失敗しました。", "S", 1)
		End If
	End Sub
	
	Private Sub f_SetHensokuki_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Integer division by &H10000 leaves only the modifier bits. For example, Shift+F1 gives
		' KeyData &H10070, so Shift is 1, while Ctrl+Shift gives 3.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim wCtrlMask As Short
		' CShort of a Boolean is -1 or 0, so wCtrlMask is nonzero only when Control is the sole
		' modifier. Ctrl+Shift falls to the first branch with Shift = 3 and matches no case.
		wCtrlMask = CShort(eventArgs.Modifiers = System.Windows.Forms.Keys.Control)
		
		'ファンクション・キー表示
		If wCtrlMask = 0 Then
			Select Case Shift
				Case 0
					Select Case KeyCode
						' These keys fall into an empty case and do nothing.
						Case System.Windows.Forms.Keys.F1, System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.F5, System.Windows.Forms.Keys.F6, System.Windows.Forms.Keys.F7, System.Windows.Forms.Keys.F8, System.Windows.Forms.Keys.F9, System.Windows.Forms.Keys.F10, System.Windows.Forms.Keys.F11
						' Unmodified F12 goes through the close button handler, so it triggers the
						' same check-and-save path as clicking it.
						Case System.Windows.Forms.Keys.F12 : Call CmdExit_Click(CmdExit, eventArgs)
					End Select
				Case 1 'SHIFT
					Select Case KeyCode
						Case System.Windows.Forms.Keys.F1, System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.F5, System.Windows.Forms.Keys.F6
					End Select
			End Select
		Else 'CTRL
			Select Case KeyCode
				Case System.Windows.Forms.Keys.F11, System.Windows.Forms.Keys.F12
				Case System.Windows.Forms.Keys.F1, System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.F5, System.Windows.Forms.Keys.F6, System.Windows.Forms.Keys.F7, System.Windows.Forms.Keys.F8, System.Windows.Forms.Keys.F9, System.Windows.Forms.Keys.F10
			End Select
		End If
	End Sub
	
	Private Sub f_SetDefault_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim WkTabIndex As Integer
		
		Me.Text = "初期値設定"
		
		' KeyPreview lets the form's KeyDown see function keys before the focused combo does.
		Me.KeyPreview = True
		
		'最小の大きさを記憶（フォームサイズ変更のため）
		ObjIntMinWidth = Me.Width
		ObjIntMinHeight = Me.Height
		
		
		' Tab order runs from 0 to 4 down the five combos, and Enter in S_EnterKeyToNextControl
		' follows it.
		WkTabIndex = 0
		CmbShinChuKbnNm.TabIndex = WkTabIndex
		WkTabIndex = WkTabIndex + 1
		CmbPrinterEstSenyo.TabIndex = WkTabIndex
		WkTabIndex = WkTabIndex + 1
        CmbPrinterOdrSenyo.TabIndex = WkTabIndex
        WkTabIndex = WkTabIndex + 1
        CmbPrinterEstA4.TabIndex = WkTabIndex
        WkTabIndex = WkTabIndex + 1
        CmbPrinterOdrA4.TabIndex = WkTabIndex


        'コンボボックスセット
        Call ComMjComboBox.S_SetComboBox_ConstShinChu(CmbShinChuKbnNm)
        Call ComMjComboBox.S_SetCmboBoxPrinterList(CmbPrinterEstSenyo)
        Call ComMjComboBox.S_SetCmboBoxPrinterList(CmbPrinterOdrSenyo)
        Call ComMjComboBox.S_SetCmboBoxPrinterList(CmbPrinterEstA4)
        Call ComMjComboBox.S_SetCmboBoxPrinterList(CmbPrinterOdrA4)

        ' Only the first printer combo is checked. All four are filled by the same routine, so an
        ' empty list disables all four.
        If CmbPrinterEstSenyo.Items.Count = 0 Then
            CmbPrinterEstSenyo.Enabled = False
            CmbPrinterOdrSenyo.Enabled = False
            CmbPrinterEstA4.Enabled = False
            CmbPrinterOdrA4.Enabled = False
        End If

        ' This runs after the combos are filled, so the saved printer names can be found among
        ' their items.
        If P_FormSet() = False Then
            Call ComMjMsgBox.S_MsgBox("設定値ファイルの読込に失敗しました。初期値を表示します。", "S", 1)
        End If

    End Sub


    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbShinChuKbnNm.GotFocus, CmbPrinterEstSenyo.GotFocus, CmbPrinterOdrSenyo.GotFocus, CmbPrinterEstA4.GotFocus, CmbPrinterOdrA4.GotFocus

        ' The check compares the exact runtime type name, so a class derived from ComboBox would
        ' not get the IME setting.
        If sender.GetType().Name = "ComboBox" Then
            Dim c1 As ComboBox = DirectCast(sender, ComboBox)
            c1.ImeMode = System.Windows.Forms.ImeMode.Disable
        End If
    End Sub

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbShinChuKbnNm.KeyPress, CmbPrinterEstSenyo.KeyPress, CmbPrinterOdrSenyo.KeyPress, CmbPrinterEstA4.KeyPress, CmbPrinterOdrA4.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ' The arguments select the next tab stop forward, and at the last combo focus wraps
            ' back to the first. Setting Handled stops the Enter character from reaching the
            ' combo.
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbShinChuKbnNm.Enter, CmbPrinterEstSenyo.Enter, CmbPrinterOdrSenyo.Enter, CmbPrinterEstA4.Enter, CmbPrinterOdrA4.Enter
        If sender.GetType().Name = "ComboBox" Then
            Dim c1 As ComboBox = DirectCast(sender, ComboBox)
            c1.SelectAll()
        Else
            ' Only combos are wired to this handler. A sender that is neither a ComboBox nor a
            ' TextBox would make DirectCast throw.
            Dim t1 As TextBox = DirectCast(sender, TextBox)
            t1.SelectAll()
        End If

    End Sub

    Private Sub f_SetDefault_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        'フォームが最小サイズより小さい場合、コントロールの位置がおかしくなるため、ここで対応

        On Error Resume Next

        '最小幅より大きい場合は、ウインドウ幅変更に合わせる
        If Me.Width < ObjIntMinWidth Then
            ' Setting Width raises Resize again, and the second pass finds the size at the minimum
            ' and changes nothing.
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If

        On Error GoTo 0

    End Sub

    '***************************************
    '機能      :F10キー押下時処理
    '返り値    :なし
    '***************************************
    Private Sub S_CmdF10KeyRun()

    End Sub

    '-----------------------------------------------
    '機能      :F10ファンクションキー使用禁止
    '-----------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        'MS-Accessのエラー回避のため（MS-Accessを未対応としている場合無視）
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            ' Returning True marks F10 as handled, so it never reaches the base key processing.
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    '-----------------------------------------------
    '機能      :フォームセット処理
    '返り値    :True  ：　正常　  False :　エラー
    '-----------------------------------------------
    Private Function P_FormSet() As Boolean
        Dim WkIndex As Integer
        Dim WkFormIniString As String

        ' The result stays False unless all five values have been applied.
        P_FormSet = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


        ' Indices 1 to 5 must keep the same field mapping as the keys written in P_Update.
        For WkIndex = 1 To 5
            'メニューファイルから設定値を読込み設定

            WkFormIniString = MjComTranslator.P_TransGetDefaultFile(WkIndex)

            Select Case WkIndex
                Case 1
                    ' The stored text is the SelectedIndex written by P_Update. For example, "2"
                    ' selects the third item and "-1" leaves nothing selected.
                    CmbShinChuKbnNm.SelectedIndex = CInt(WkFormIniString)
                Case 2
                    ' Appending a space before Trim turns a Nothing value into "", so null and
                    ' blank entries both clear the selection.
                    If Trim(WkFormIniString & Space(1)) <> "" Then
                        ' The position returned by the search is assigned directly as
                        ' SelectedIndex.
                        CmbPrinterEstSenyo.SelectedIndex = ComMjComboBox.P_SearchComboText(CmbPrinterEstSenyo, WkFormIniString)
                    Else
                        CmbPrinterEstSenyo.SelectedIndex = -1
                    End If
                Case 3
                    If Trim(WkFormIniString & Space(1)) <> "" Then
                        CmbPrinterOdrSenyo.SelectedIndex = ComMjComboBox.P_SearchComboText(CmbPrinterOdrSenyo, WkFormIniString)
                    Else
                        CmbPrinterOdrSenyo.SelectedIndex = -1
                    End If
                Case 4
                    If Trim(WkFormIniString & Space(1)) <> "" Then
                        CmbPrinterEstA4.SelectedIndex = ComMjComboBox.P_SearchComboText(CmbPrinterEstA4, WkFormIniString)
                    Else
                        CmbPrinterEstA4.SelectedIndex = -1
                    End If
                Case 5
                    If Trim(WkFormIniString & Space(1)) <> "" Then
                        CmbPrinterOdrA4.SelectedIndex = ComMjComboBox.P_SearchComboText(CmbPrinterOdrA4, WkFormIniString)
                    Else
                        CmbPrinterOdrA4.SelectedIndex = -1
                    End If
            End Select
        Next

        P_FormSet = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Function

    '-----------------------------------------------
    '機能      ：初期設定ファイルを更新する
    '返り値    ：True  ：　正常
    '            False　：　エラー
    '機能説明  ：初期設定ファイルを更新する
    '-----------------------------------------------
    Private Function P_Update() As Boolean

        Dim WkIndex As Integer

        P_Update = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' Any exception while probing the ini path ends the function with False through
            ' Proc_End.
            If Dir(ComMjVariable.PubStrCurrentPath & "CarPrn17.ini", vbHidden) <> "" Then
            End If
        Catch ex As Exception
            GoTo Proc_End
        End Try

        ' Each value is passed through P_StringEncode before it is written under the same key
        ' numbers that P_FormSet reads.
        For WkIndex = 1 To 5

            Select Case WkIndex
                Case 1
                    ' The selected index is written as text. For example, the first item gives "0"
                    ' and no selection gives "-1", which P_FormSet turns back into an index with
                    ' CInt.
                    ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "CarPrn17.ini", "CarPrn17", WkIndex, MjComUnicode.P_StringEncode(CmbShinChuKbnNm.SelectedIndex & ""))
                Case 2
                    ' The combo's Text is saved rather than the selected item, and the appended
                    ' space plus Trim write an empty box as "".
                    ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "CarPrn17.ini", "CarPrn17", WkIndex, MjComUnicode.P_StringEncode(Trim(CmbPrinterEstSenyo.Text & Space(1)) & ""))
                Case 3
                    ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "CarPrn17.ini", "CarPrn17", WkIndex, MjComUnicode.P_StringEncode(Trim(CmbPrinterOdrSenyo.Text & Space(1)) & ""))
                Case 4
                    ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "CarPrn17.ini", "CarPrn17", WkIndex, MjComUnicode.P_StringEncode(Trim(CmbPrinterEstA4.Text & Space(1)) & ""))
                Case 5
                    ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "CarPrn17.ini", "CarPrn17", WkIndex, MjComUnicode.P_StringEncode(Trim(CmbPrinterOdrA4.Text & Space(1)) & ""))
            End Select
        Next

        Try
        Catch ex As Exception
            GoTo Proc_End
        End Try

        ' True is set only after all five writes have been issued.
        P_Update = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

Proc_End:

    End Function

    '-----------------------------------------------
    '機能      ：フォーム上データチェック
    '返り値    ：True  ：　正常
    '            False　：　エラー
    '-----------------------------------------------
    Private Function P_DataCheck() As Boolean

        P_DataCheck = False

        ' The result is True, so the close in FormClosing is not cancelled and P_Update runs.
        P_DataCheck = True

    End Function
End Class
