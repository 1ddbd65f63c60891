' Handles the main form's window events: logging and ending the program when it closes, sending
' function keys to the on-screen button handlers, and keeping the window at or above a minimum
' size. KeyDown turns each F-key press and its modifier state into a call on the matching CmdFkey
' button, so a key press and a button click share one code path through CmdFkey_Click,
' CmdFkey_ClickShift or CmdFkey_ClickControl. On close, shared fields are set just before the
' logging call.
Option Strict Off
Option Explicit On
Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
	'┌─────────────────────────────────────┐
	'│　共通状態変数                                                                                        │
	'└─────────────────────────────────────┘
	
	'----------------------------------------------
	'★flag「shift」が押されている時のファンクションイベント…通常ボタンに同じ
	'★flag「control」が押されている時のファンクションイベント…CTRLボタンに同じ
	'----------------------------------------------
	
	'Form閉じた時の処理
	Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Both shared fields must be set before P_GlobalMenuControlStart runs, since the call
		' itself receives only the log name and the form.
		PubStrCtrl001 = "e" '制御文字１にパラメータ"e"セット
		PubStrLogMemo = "Finish"
		' Logging comes before Dispose and End because End stops the whole process at once, so
		' nothing after it runs.
		P_GlobalMenuControlStart("CP8DB_LOG", Me) '処理時のログを掛ける
		'----------------------------------------------------------------------
		'★他と違うProperty
		Me.Dispose() '画面を閉じる
		'----------------------------------------------------------------------
		End '処理終了
	End Sub
	Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim CtrlFlg As Short
		Dim Keycode As Short
		Dim Shift As Short
		Keycode = CShort(e.KeyCode) '押されたキーデータが示す値を取得
		' KeyData keeps modifiers in the bits above 0xFFFF, so integer division by &H10000 leaves
		' 1 for Shift, 2 for Ctrl, 4 for Alt, summed: Shift+F3 is &H10072, which gives 1.
		Shift = CShort(e.KeyData \ &H10000) '押されているキーを取得
		
		' ※※スプレッドシートのファンクションキーを使用する場合はフォームキーダウン
		' を無効にすること
		
		If e.Modifiers = System.Windows.Forms.Keys.Control Then
			CtrlFlg = 1
		Else
			CtrlFlg = 0
		End If
		
		' Only a lone Ctrl sets CtrlFlg; Ctrl+Shift, Ctrl+Alt and any Alt combination leave it 0
		' with Shift nonzero, so they take the Shift branch.
		If CtrlFlg = 0 Then
			If Shift = 0 Then '通常のキーの場合……shift などが押されている状態ではない
				Select Case Keycode
					Case System.Windows.Forms.Keys.F1
						Call CmdFkey_Click(CmdFkey1, e) 'イベント実行
					Case System.Windows.Forms.Keys.F2
						Call CmdFkey_Click(CmdFkey2, e) 'イベント実行
					Case System.Windows.Forms.Keys.F3
						Call CmdFkey_Click(CmdFkey3, e) 'イベント実行
					Case System.Windows.Forms.Keys.F4
						Call CmdFkey_Click(CmdFkey4, e) 'イベント実行
					Case System.Windows.Forms.Keys.F5
						Call CmdFkey_Click(CmdFkey5, e) 'イベント実行
						
					Case System.Windows.Forms.Keys.F6
						Call CmdFkey_Click(CmdFkey6, e) 'イベント実行
					Case System.Windows.Forms.Keys.F7
						Call CmdFkey_Click(CmdFkey7, e) 'イベント実行
					Case System.Windows.Forms.Keys.F8
						Call CmdFkey_Click(CmdFkey8, e) 'イベント実行
					Case System.Windows.Forms.Keys.F9
						Call CmdFkey_Click(CmdFkey9, e) 'イベント実行
					' Unlike the other keys, a plain F10 calls S_CmdF10KeyRun directly rather than
					' passing CmdFkey10 to CmdFkey_Click.
					Case System.Windows.Forms.Keys.F10
						'更新　詳細画面・・次伝票へ
						Call S_CmdF10KeyRun() 'イベント実行
					Case System.Windows.Forms.Keys.F11
						Call CmdFkey_Click(CmdFkey11, e) 'イベント実行
					Case System.Windows.Forms.Keys.F12
						Call CmdFkey_Click(CmdFkey12, e) 'イベント実行
				End Select
				
			Else 'Shift キーの場合
				' This branch lists F1 through F11; any other key falls through the Select with no
				' action.
				Select Case Keycode
					'★'★flag「shift」が押されている時のファンクションイベント…通常ボタンに同じ
					Case System.Windows.Forms.Keys.F1
						Call CmdFkey_ClickShift(CmdFkey1, e) 'イベント実行
					Case System.Windows.Forms.Keys.F2
						Call CmdFkey_ClickShift(CmdFkey2, e) 'イベント実行
					Case System.Windows.Forms.Keys.F3
						Call CmdFkey_ClickShift(CmdFkey3, e) 'イベント実行
					Case System.Windows.Forms.Keys.F4
						Call CmdFkey_ClickShift(CmdFkey4, e) 'イベント実行
					Case System.Windows.Forms.Keys.F5
						Call CmdFkey_ClickShift(CmdFkey5, e) 'イベント実行
					Case System.Windows.Forms.Keys.F6
						Call CmdFkey_ClickShift(CmdFkey6, e) 'イベント実行
					Case System.Windows.Forms.Keys.F7
						Call CmdFkey_ClickShift(CmdFkey7, e) 'イベント実行
					Case System.Windows.Forms.Keys.F8
						Call CmdFkey_ClickShift(CmdFkey8, e) 'イベント実行
					Case System.Windows.Forms.Keys.F9
						Call CmdFkey_ClickShift(CmdFkey9, e) 'イベント実行
					Case System.Windows.Forms.Keys.F10
						Call CmdFkey_ClickShift(CmdFkey10, e) 'イベント実行
					Case System.Windows.Forms.Keys.F11
						Call CmdFkey_ClickShift(CmdFkey11, e) 'イベント実行
				End Select
			End If
		Else 'Ctrl の場合
			' Each F-key here goes to CmdFkey_ClickControl with its matching button, F1 through
			' F12.
			Select Case Keycode
				'★flag「control」が押されている時のファンクションイベント…CTRLボタンに同じ
				Case System.Windows.Forms.Keys.F1
					Call CmdFkey_ClickControl(CmdFkey1, e) 'イベント実行
				Case System.Windows.Forms.Keys.F2
					Call CmdFkey_ClickControl(CmdFkey2, e) 'イベント実行
				Case System.Windows.Forms.Keys.F3
					Call CmdFkey_ClickControl(CmdFkey3, e) 'イベント実行
				Case System.Windows.Forms.Keys.F4
					Call CmdFkey_ClickControl(CmdFkey4, e) 'イベント実行
				Case System.Windows.Forms.Keys.F5
					Call CmdFkey_ClickControl(CmdFkey5, e) 'イベント実行
					
				Case System.Windows.Forms.Keys.F6
					Call CmdFkey_ClickControl(CmdFkey6, e) 'イベント実行
				Case System.Windows.Forms.Keys.F7
					Call CmdFkey_ClickControl(CmdFkey7, e) 'イベント実行
				Case System.Windows.Forms.Keys.F8
					Call CmdFkey_ClickControl(CmdFkey8, e) 'イベント実行
				Case System.Windows.Forms.Keys.F9
					Call CmdFkey_ClickControl(CmdFkey9, e) 'イベント実行
				Case System.Windows.Forms.Keys.F10
					Call CmdFkey_ClickControl(CmdFkey10, e) 'イベント実行
				Case System.Windows.Forms.Keys.F11
					Call CmdFkey_ClickControl(CmdFkey11, e) 'イベント実行
				Case System.Windows.Forms.Keys.F12
					Call CmdFkey_ClickControl(CmdFkey12, e) 'イベント実行
			End Select
		End If
		'KeyCode定数表のため、中綴じキー、コンテキスト、メニューキーの組み合わせに対応できないため対応を保留
	End Sub
	Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
		' Errors raised by the size assignments are ignored until On Error GoTo 0 restores normal
		' handling. Setting Width or Height raises Resize again, but the second pass finds the
		' size already at the minimum and changes nothing.
		On Error Resume Next
		If Me.Width < ObjIntMinWidth Then
			Me.Width = ObjIntMinWidth
		End If
		If Me.Height < ObjIntMinHeigt Then
			Me.Height = ObjIntMinHeigt
		End If
		On Error GoTo 0
	End Sub
End Class
