' Shows modal message dialogs for the rest of the program through one shared form, ComFrmMsgBox,
' and the public fields declared below. Each routine fills those fields with the message type,
' default button index, title, message, icon code, auto-close interval and, for the multi-button
' variants, button captions. It may beep, then calls ComFrmMsgBox.ShowDialog with no arguments, so
' the fields are the only hand-off. After the dialog closes, the functions read the chosen button
' index from PubIntMsgBoxReturn and map it to their own result. Fields that a routine does not
' assign keep whatever the previous call left in them.
Option Strict Off
Option Explicit On
Module ComMjMsgBox
	
	''***************************************************************
	''*  システム     : 共通モジュール
	''*  処理機能     : メッセージボックスを表示する
	''*
	''*  変更履歴     : 2002/11/27　移植
	''***************************************************************
	
	'UPGRADE_NOTE: Public は Public に更新されました。 アップグレード ヘルパー をクリックしてください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="96E7CC-044E-4FF7-A458-CE8C7A148719"'
	Public PubIntMsgBoxType As Integer ''メッセージ種別
	'UPGRADE_NOTE: Public は Public に更新されました。 アップグレード ヘルパー をクリックしてください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="96E7CC-044E-4FF7-A458-CE8C7A148719"'
	Public PubIntMsgBoxDefBtn As Integer ''デファウルドボタン
	'UPGRADE_NOTE: Public は Public に更新されました。 アップグレード ヘルパー をクリックしてください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="96E7CC-044E-4FF7-A458-CE8C7A148719"'
	Public PubIntMsgBoxReturn As Integer 'リターン値
	'UPGRADE_NOTE: Public は Public に更新されました。 アップグレード ヘルパー をクリックしてください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="96E7CC-044E-4FF7-A458-CE8C7A148719"'
	Public PubStrMsgBoxICON As String 'アイコン
	'UPGRADE_NOTE: Public は Public に更新されました。 アップグレード ヘルパー をクリックしてください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="96E7CC-044E-4FF7-A458-CE8C7A148719"'
	Public PubStrMsgBoxMsgString As String 'メッセージ
	'UPGRADE_NOTE: Public は Public に更新されました。 アップグレード ヘルパー をクリックしてください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="96E7CC-044E-4FF7-A458-CE8C7A148719"'
	Public PubStrMsgBoxTitleString As String 'タイトル
	'UPGRADE_NOTE: Public は Public に更新されました。 アップグレード ヘルパー をクリックしてください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="96E7CC-044E-4FF7-A458-CE8C7A148719"'
	Public PubIntMsgInterval As Integer '自動クローズメッセージ間隔
	'UPGRADE_NOTE: Public は Public に更新されました。 アップグレード ヘルパー をクリックしてください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="96E7CC-044E-4FF7-A458-CE8C7A148719"'
	Public PubStrMsgBoxFontName As String
	
	
	'''********************************************************************************
	'''* 処理概要   : ｳｨﾝﾄﾞｳに出力するメッセージ
	'''* 引数       : ARG1  メッセージﾃｷｽﾄ
	'''*            : ARG2  アイコンタイプ
	'''*            : ARG3  鳴動制御
	'''********************************************************************************
	Public Sub S_MsgBox(ByRef InStrMsg As String, ByRef InTyp As String, ByRef InBep As Integer)
		
		
		'=== シスイベントメッセージ初期化 ===
		PubIntMsgBoxType = 1
		' A plain notice uses message type 1 and default button index 0; S_MsgBoxAutoClose sets
		' the same pair.
		PubIntMsgBoxDefBtn = 0
		' Every routine in this module writes this same fixed title, so callers cannot change the
		' title through these routines.
		PubStrMsgBoxTitleString = "SampleVendorCorp" 'システムプロパティよりタイトルを編集する
		
		'=== メッセージセット ===
		PubStrMsgBoxMsgString = InStrMsg
		
		'=== アイコンのセット ===
		Select Case InTyp
			Case "S"
				PubStrMsgBoxICON = "S"
			Case "Q"
				PubStrMsgBoxICON = "Q"
			Case "I"
				PubStrMsgBoxICON = "I"
			Case "C"
				PubStrMsgBoxICON = "E"
		End Select
		
		'=== ビープ制御 ===
		If InBep <> 0 Then
			' Beep sounds before the dialog opens whenever InBep is nonzero, so 1 and -1 both beep
			' and only 0 stays silent.
			Call Beep()
		End If
		
		'=== インターバル制御（最大５秒） ===
		PubIntMsgInterval = 0
		
		'=== メッセージの表示 ===
		Try
			' Any exception from showing the dialog is caught and discarded here, so the caller
			' carries on with no error. The question functions below rethrow instead.
			ComFrmMsgBox.ShowDialog()
		Catch ex As Exception
		End Try
		
	End Sub
	''' <summary>
	''' Follows the same steps as S_MsgBox, except that InIntInterval is stored in PubIntMsgInterval
	''' as passed. This routine does no clamping or range check on the interval.
	''' </summary>
	Public Sub S_MsgBoxAutoClose(ByRef InStrMsg As String, ByRef InStrIconType As String, ByRef InIntBeep As Integer, ByVal InIntInterval As Integer)
		
		
		'=== シスイベントメッセージ初期化 ===
		PubIntMsgBoxType = 1
		PubIntMsgBoxDefBtn = 0
		PubStrMsgBoxTitleString = "SampleVendorCorp" 'システムプロパティよりタイトルを編集する
		
		'=== メッセージセット ===
		PubStrMsgBoxMsgString = InStrMsg
		
		'=== アイコンのセット ===
		Select Case InStrIconType
			' Uses the same icon mapping as S_MsgBox: C becomes E, and an unmatched code keeps the
			' previous icon.
			Case "S"
				PubStrMsgBoxICON = "S"
			Case "Q"
				PubStrMsgBoxICON = "Q"
			Case "I"
				PubStrMsgBoxICON = "I"
			Case "C"
				PubStrMsgBoxICON = "E"
		End Select
		
		'=== ビープ制御 ===
		If InIntBeep <> 0 Then
			Call Beep()
		End If
		
		'=== インターバル制御（最大５秒） ===
		PubIntMsgInterval = InIntInterval
		
		'=== メッセージの表示 ===
		Try
			' Errors from the dialog are swallowed here as well, so the caller cannot tell whether
			' the auto-close dialog appeared.
			ComFrmMsgBox.ShowDialog()
		Catch ex As Exception
		End Try
		
	End Sub
	'
	'''********************************************************************************
	'''* 処理概要   : ｳｨﾝﾄﾞｳのｺｰﾙﾄﾞ関数(YesOrNo)
	'''* 引数       : ARG1  　メッセージﾃｷｽﾄ
	'''*            : ARG2     デファルト選択
	'''*            : ARG3  鳴動制御
	'''*
	'''********************************************************************************
	Public Function P_MsgYorN(ByVal InStrMsg As String, ByVal InDef As Integer, ByVal InBep As Integer) As Boolean
		
		
		'=== メッセージID セット ===
		PubIntMsgBoxType = 2
		
		'=== ボタン選択 ===
		Select Case InDef
			' InDef 0 selects default index 0; every other value, for example 1 or -5, selects
			' index 2.
			Case 0
				PubIntMsgBoxDefBtn = 0
			Case Else
				PubIntMsgBoxDefBtn = 2
		End Select
		
		'=== タイトルのセット ===
		PubStrMsgBoxTitleString = "SampleVendorCorp" 'システムプロパティよりタイトルを編集する
		
		'=== メッセージのセット ===
		PubStrMsgBoxMsgString = InStrMsg
		
		'=== アイコンのセット ===
		PubStrMsgBoxICON = "Q"
		
		'=== ビープ制御 ===
		If InBep <> 0 Then
			Call Beep()
		End If
		
		'=== インターバル制御（最大５秒） ===
		PubIntMsgInterval = 0
		
		'=== 表示処理 ===
		Try
			ComFrmMsgBox.ShowDialog()
		Catch ex As Exception
			' Throw with no argument rethrows the original exception with its stack trace. The
			' caller must handle dialog failures and receives no Boolean.
			Throw
		End Try
		
		' If the dialog failed, the exception goes back to the caller and this is not reached.
		' Index 0 yields True, and every other value, including the
		' second button, yields False.
		Select Case PubIntMsgBoxReturn
			Case 0
				P_MsgYorN = True
			Case Else
				P_MsgYorN = False
		End Select
		
	End Function
	
	'''********************************************************************************
	'''* 処理概要   : ｳｨﾝﾄﾞｳのｺｰﾙﾄﾞ関数(YesOrNo)
	'''* 引数       : ARG1  　メッセージﾃｷｽﾄ
	'''*            : ARG2    デファルト選択
	'''*            : ARG3  鳴動制御
	'''*
	'''********************************************************************************
	Public Function P_MsgYorN2(ByRef InStrMsg As String, ByRef InDef As Integer, ByRef InTyp As Integer, ByRef InBep As Integer) As Integer
		
		
		'=== メッセージID セット ===
		
		If InTyp = 2 Then
			' InTyp 2 requests message type 3 with three possible defaults, and any other InTyp
			' falls to type 2 below. For example, InTyp 2 with InDef 2 sets default index 1, while
			' InDef 3 or 0 sets index 2.
			PubIntMsgBoxType = 3
			
			'=== ボタン選択 ===
			Select Case InDef
				Case 1
					PubIntMsgBoxDefBtn = 0
				Case 2
					PubIntMsgBoxDefBtn = 1
				Case Else
					PubIntMsgBoxDefBtn = 2
			End Select
			
		Else
			' In this branch only InDef 1 chooses index 0, and every other value, including 2,
			' chooses index 2. Index 1 is therefore never the default for type 2.
			PubIntMsgBoxType = 2
			
			'=== ボタン選択 ===
			Select Case InDef
				Case 1
					PubIntMsgBoxDefBtn = 0
				Case Else
					PubIntMsgBoxDefBtn = 2
			End Select
			
		End If
		
		'=== タイトルのセット ===
		PubStrMsgBoxTitleString = "SampleVendorCorp" 'システムプロパティよりタイトルを編集する
		
		'=== メッセージのセット ===
		PubStrMsgBoxMsgString = InStrMsg
		
		'=== アイコンのセット ===
		PubStrMsgBoxICON = "Q"
		
		'=== ビープ制御 ===
		If InBep <> 0 Then
			Call Beep()
		End If
		
		'=== インターバル制御（最大５秒） ===
		PubIntMsgInterval = 0
		
		'=== 表示処理 ===
		Try
			ComFrmMsgBox.ShowDialog()
		Catch ex As Exception
			Throw
		End Try
		
		' Results 0 and 1 pass through unchanged, and any other return value, for example 2 or -1,
		' collapses to 2. Callers therefore only ever see 0, 1 or 2.
		Select Case PubIntMsgBoxReturn
			Case 0
				P_MsgYorN2 = 0
			Case 1
				P_MsgYorN2 = 1
			Case Else
				P_MsgYorN2 = 2
		End Select
		
	End Function
	
	'''********************************************************************************
	'''* 処理概要   : ｳｨﾝﾄﾞｳのｺｰﾙﾄﾞ関数(YesOrNo)
	'''* 引数       : ARG1  　メッセージﾃｷｽﾄ
	'''*            : ARG2  ボタン表示名１
	'''*            : ARG3  ボタン表示名２
	'''*            : ARG4  ボタン表示名３
	'''*            : ARG5  デファルト選択
	'''*            : ARG6  鳴動制御
	'''*
	'''********************************************************************************
	Public Function P_MsgYorN_ARG(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
		
		
		'=== ボタン選択 ===
		
		Select Case InDef
			' InDef 1 and 2 map to indexes 0 and 1; any other value, including 3 or 0, maps to
			' index 2.
			Case 1
				PubIntMsgBoxDefBtn = 0
			Case 2
				PubIntMsgBoxDefBtn = 1
			Case Else
				PubIntMsgBoxDefBtn = 2
		End Select
		
		'=== タイトルのセット ===
		PubStrMsgBoxTitleString = "SampleVendorCorp" 'システムプロパティよりタイトルを編集する
		
		'=== メッセージのセット ===
		PubStrMsgBoxMsgString = InStrMsg
		
		'=== アイコンのセット ===
		PubStrMsgBoxICON = "E"
		' The three captions go into PubStrArg3, PubStrArg4 and PubStrArg5 rather than
		' PubStrArgTable1, with icon code E unlike the other question routines. Type 4 is recorded
		' last, but every field is in place before ShowDialog runs, so the order within this block
		' does not matter.
		PubStrArg3 = InStrBtn1
		PubStrArg4 = InStrBtn2
		PubStrArg5 = InStrBtn3
		PubIntMsgBoxType = 4
		
		'=== ビープ制御 ===
		If InBeep <> 0 Then
			Call Beep()
		End If
		
		'=== インターバル制御（最大５秒） ===
		PubIntMsgInterval = 0
		
		'=== 表示処理 ===
		Try
			ComFrmMsgBox.ShowDialog()
		Catch ex As Exception
			Throw
		End Try
		
		' The dialog index is renumbered: 0 returns 1, 1 returns 3, and anything else returns 2. A
		' dialog index of 2 therefore gives 2, and an index of 1 gives 3.
		Select Case PubIntMsgBoxReturn
			Case 0
				P_MsgYorN_ARG = 1
			Case 1
				P_MsgYorN_ARG = 3
			Case Else
				P_MsgYorN_ARG = 2
		End Select
		
	End Function
	
	'''********************************************************************************
	'''* 処理概要   : ｳｨﾝﾄﾞｳのｺｰﾙﾄﾞ関数(YesOrNo)
	'''* 引数       : ARG1   メッセージﾃｷｽﾄ
	'''*            : ARG2-7    ボタン表示名１～6
	'''*            : ARG8    デファルト選択
	'''*            : ARG9    鳴動制御
	'''*
	'''********************************************************************************
	Public Function P_MsgYorN_ARG6(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, ByVal InStrBtn5 As String, ByVal InStrBtn6 As String, ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
		
		
		'=== ボタン選択 ===
		
		Select Case InDef
			' InDef 1 to 5 become indexes 0 to 4; any other value, such as 6 or 0, becomes 5, the
			' last slot.
			Case 1
				PubIntMsgBoxDefBtn = 0
			Case 2
				PubIntMsgBoxDefBtn = 1
			Case 3
				PubIntMsgBoxDefBtn = 2
			Case 4
				PubIntMsgBoxDefBtn = 3
			Case 5
				PubIntMsgBoxDefBtn = 4
			Case Else
				PubIntMsgBoxDefBtn = 5
		End Select
		
		'=== タイトルのセット ===
		PubStrMsgBoxTitleString = "SampleVendorCorp" 'システムプロパティよりタイトルを編集する
		
		'=== メッセージのセット ===
		PubStrMsgBoxMsgString = InStrMsg
		
		'=== アイコンのセット ===
		PubStrMsgBoxICON = "Q"
		
		' ReDim with an upper bound of 5 creates six elements, indexes 0 to 5, and discards any
		' captions left from an earlier call. Each slot then receives one caption in argument
		' order.
		ReDim PubStrArgTable1(5)
		PubStrArgTable1(0) = InStrBtn1
		PubStrArgTable1(1) = InStrBtn2
		PubStrArgTable1(2) = InStrBtn3
		PubStrArgTable1(3) = InStrBtn4
		PubStrArgTable1(4) = InStrBtn5
		PubStrArgTable1(5) = InStrBtn6
		PubIntMsgBoxType = 5
		
		'=== ビープ制御 ===
		If InBeep <> 0 Then
			Call Beep()
		End If
		
		'=== インターバル制御（最大５秒） ===
		PubIntMsgInterval = 0
		
		'=== 表示処理 ===
		Try
			ComFrmMsgBox.ShowDialog()
		Catch ex As Exception
			Throw
		End Try
		
		' The dialog index is returned unchanged, so this result is zero-based, unlike
		' P_MsgYorN_ARG, which renumbers it.
		P_MsgYorN_ARG6 = PubIntMsgBoxReturn
		
	End Function
	
	'''********************************************************************************
	'''* 処理概要   : ｳｨﾝﾄﾞｳのｺｰﾙﾄﾞ関数
	'''* 引数       : ARG1   メッセージﾃｷｽﾄ
	'''*            : ARG2-13   ボタン表示名１～12
	'''*            : ARG14   ボタン数
	'''*            : ARG15    デファルト選択
	'''*            : ARG16    鳴動制御
	'''*
	'''********************************************************************************
	Public Function P_MsgYorN_ARG12(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, ByVal InStrBtn5 As String, ByVal InStrBtn6 As String, ByVal InStrBtn7 As String, ByVal InStrBtn8 As String, ByVal InStrBtn9 As String, ByVal InStrBtn10 As String, ByVal InStrBtn11 As String, ByVal InStrBtn12 As String, ByVal InIntNeedBtns As Integer, ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
		
		
		'=== ボタン選択 ===
		
		Select Case InDef
			' Each InDef from 1 to 11 becomes InDef minus 1, so 4 gives 3; anything else,
			' including 12, 0 or 20, gives 11. The default is not checked against InIntNeedBtns,
			' so with fewer buttons it can point past the last filled caption.
			Case 1
				PubIntMsgBoxDefBtn = 0
			Case 2
				PubIntMsgBoxDefBtn = 1
			Case 3
				PubIntMsgBoxDefBtn = 2
			Case 4
				PubIntMsgBoxDefBtn = 3
			Case 5
				PubIntMsgBoxDefBtn = 4
			Case 6
				PubIntMsgBoxDefBtn = 5
			Case 7
				PubIntMsgBoxDefBtn = 6
			Case 8
				PubIntMsgBoxDefBtn = 7
			Case 9
				PubIntMsgBoxDefBtn = 8
			Case 10
				PubIntMsgBoxDefBtn = 9
			Case 11
				PubIntMsgBoxDefBtn = 10
			Case Else
				PubIntMsgBoxDefBtn = 11
		End Select
		
		'=== タイトルのセット ===
		PubStrMsgBoxTitleString = "SampleVendorCorp" 'システムプロパティよりタイトルを編集する
		
		'=== メッセージのセット ===
		PubStrMsgBoxMsgString = InStrMsg
		
		'=== アイコンのセット ===
		PubStrMsgBoxICON = "Q" ''「？」がいい
		
		' ReDim with InIntNeedBtns as the upper bound creates InIntNeedBtns + 1 elements, and only
		' the first InIntNeedBtns receive captions. For example, 3 gives indexes 0 to 3, with 0 to
		' 2 filled and 3 left Nothing. Counts above 12 still size the array but fill only twelve,
		' and 0 leaves a single empty slot.
		ReDim PubStrArgTable1(InIntNeedBtns)
		If InIntNeedBtns >= 1 Then
			PubStrArgTable1(0) = InStrBtn1
		End If
		If InIntNeedBtns >= 2 Then
			PubStrArgTable1(1) = InStrBtn2
		End If
		If InIntNeedBtns >= 3 Then
			PubStrArgTable1(2) = InStrBtn3
		End If
		If InIntNeedBtns >= 4 Then
			PubStrArgTable1(3) = InStrBtn4
		End If
		If InIntNeedBtns >= 5 Then
			PubStrArgTable1(4) = InStrBtn5
		End If
		If InIntNeedBtns >= 6 Then
			PubStrArgTable1(5) = InStrBtn6
		End If
		If InIntNeedBtns >= 7 Then
			PubStrArgTable1(6) = InStrBtn7
		End If
		If InIntNeedBtns >= 8 Then
			PubStrArgTable1(7) = InStrBtn8
		End If
		If InIntNeedBtns >= 9 Then
			PubStrArgTable1(8) = InStrBtn9
		End If
		If InIntNeedBtns >= 10 Then
			PubStrArgTable1(9) = InStrBtn10
		End If
		If InIntNeedBtns >= 11 Then
			PubStrArgTable1(10) = InStrBtn11
		End If
		If InIntNeedBtns >= 12 Then
			PubStrArgTable1(11) = InStrBtn12
		End If
		
		' Type 6 marks the variable-count layout, and P_MsgYorN_ARG13 sets the same type.
		PubIntMsgBoxType = 6
		
		'=== ビープ制御 ===
		If InBeep <> 0 Then
			Call Beep()
		End If
		
		'=== インターバル制御（最大５秒） ===
		PubIntMsgInterval = 0
		
		'=== 表示処理 ===
		Try
			ComFrmMsgBox.ShowDialog()
		Catch ex As Exception
			Throw
		End Try
		
		' The zero-based dialog index is returned as is, with no renumbering.
		P_MsgYorN_ARG12 = PubIntMsgBoxReturn
		
	End Function
	
	''''********************************************************************************
	'''* 処理概要   : ｳｨﾝﾄﾞｳのｺｰﾙﾄﾞ関数
	'''* 引数       : ARG1   メッセージﾃｷｽﾄ
	'''*            : ARG2-14   ボタン表示名１～13
	'''*            : ARG15   ボタン数
	'''*            : ARG16    デファルト選択
	'''*            : ARG17    鳴動制御
	'''*
	'''********************************************************************************
	Public Function P_MsgYorN_ARG13(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, ByVal InStrBtn5 As String, ByVal InStrBtn6 As String, ByVal InStrBtn7 As String, ByVal InStrBtn8 As String, ByVal InStrBtn9 As String, ByVal InStrBtn10 As String, ByVal InStrBtn11 As String, ByVal InStrBtn12 As String, ByVal InStrBtn13 As String, ByVal InIntNeedBtns As Integer, ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
		
		'=== ボタン選択 ===
		
		Select Case InDef
			' Uses the same mapping extended by one: InDef 1 to 12 become 0 to 11, and any other
			' value becomes 12.
			Case 1
				PubIntMsgBoxDefBtn = 0
			Case 2
				PubIntMsgBoxDefBtn = 1
			Case 3
				PubIntMsgBoxDefBtn = 2
			Case 4
				PubIntMsgBoxDefBtn = 3
			Case 5
				PubIntMsgBoxDefBtn = 4
			Case 6
				PubIntMsgBoxDefBtn = 5
			Case 7
				PubIntMsgBoxDefBtn = 6
			Case 8
				PubIntMsgBoxDefBtn = 7
			Case 9
				PubIntMsgBoxDefBtn = 8
			Case 10
				PubIntMsgBoxDefBtn = 9
			Case 11
				PubIntMsgBoxDefBtn = 10
			Case 12
				PubIntMsgBoxDefBtn = 11
			Case Else
				PubIntMsgBoxDefBtn = 12
		End Select
		
		'=== タイトルのセット ===
		PubStrMsgBoxTitleString = "SampleVendorCorp" 'システムプロパティよりタイトルを編集する
		
		'=== メッセージのセット ===
		PubStrMsgBoxMsgString = InStrMsg
		
		'=== アイコンのセット ===
		PubStrMsgBoxICON = "Q" ''「？」がいい
		
		' Sizing follows P_MsgYorN_ARG12, with captions filled up to thirteen. For example, 13
		' gives fourteen elements, with index 13 left Nothing.
		ReDim PubStrArgTable1(InIntNeedBtns)
		If InIntNeedBtns >= 1 Then
			PubStrArgTable1(0) = InStrBtn1
		End If
		If InIntNeedBtns >= 2 Then
			PubStrArgTable1(1) = InStrBtn2
		End If
		If InIntNeedBtns >= 3 Then
			PubStrArgTable1(2) = InStrBtn3
		End If
		If InIntNeedBtns >= 4 Then
			PubStrArgTable1(3) = InStrBtn4
		End If
		If InIntNeedBtns >= 5 Then
			PubStrArgTable1(4) = InStrBtn5
		End If
		If InIntNeedBtns >= 6 Then
			PubStrArgTable1(5) = InStrBtn6
		End If
		If InIntNeedBtns >= 7 Then
			PubStrArgTable1(6) = InStrBtn7
		End If
		If InIntNeedBtns >= 8 Then
			PubStrArgTable1(7) = InStrBtn8
		End If
		If InIntNeedBtns >= 9 Then
			PubStrArgTable1(8) = InStrBtn9
		End If
		If InIntNeedBtns >= 10 Then
			PubStrArgTable1(9) = InStrBtn10
		End If
		If InIntNeedBtns >= 11 Then
			PubStrArgTable1(10) = InStrBtn11
		End If
		If InIntNeedBtns >= 12 Then
			PubStrArgTable1(11) = InStrBtn12
		End If
		If InIntNeedBtns >= 13 Then
			PubStrArgTable1(12) = InStrBtn13
		End If
		
		PubIntMsgBoxType = 6
		
		'=== ビープ制御 ===
		If InBeep <> 0 Then
			Call Beep()
		End If
		
		'=== インターバル制御（最大５秒） ===
		PubIntMsgInterval = 0
		
		'=== 表示処理 ===
		Try
			ComFrmMsgBox.ShowDialog()
		Catch ex As Exception
			' A dialog failure propagates to the caller with no result assigned.
			Throw
		End Try
		
		' Returned unchanged and zero-based, as in P_MsgYorN_ARG12.
		P_MsgYorN_ARG13 = PubIntMsgBoxReturn
		
	End Function
	
End Module
