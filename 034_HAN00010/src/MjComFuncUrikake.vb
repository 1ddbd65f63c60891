' Works out closing dates from a sale date and a closing day number, and reads a previous closing
' date back from a common transaction lookup. P_GetShimeDate is the core: it turns a date and a
' closing day into the first closing date on or after that date. P_GetShimeYYYYMMDD calls it once
' to check the sale date against a clear date, then calls it on the first of a month, walking back
' a month at a time, to find the latest closing date not after the clear date. Dates are compared
' as fixed-width yyyymmdd strings built with P_DateFormat2 code 201, and results come back both as
' the return value and through year, month and day ByRef outputs.
Option Compare Text
Option Strict Off
Option Explicit On

Module MjComFuncUrikake
	'機能：請求日付、締日、最終締日から、締日付を取得する
	'＜請求書発行以外で請求日付から集計期間を求めるような場合に使用する関数＞
	'請求日付から締日付（締日－月－年）を集計期間として求める為､請求日付が引数となる｡
	'引数：InStrSaledDay       = 請求日付
	'引数：InStrShimeDay       = 適用マスターより取得した締日
	'引数：InStrMaxShimeDate   = クリア日付（この日付より後の締日付は求めない）
	'引数：InStrShimeBeforeDay = 前回の締日を指定する。ない場合””
	'                     求めた締日付がこの日付以前の場合は””を返す。
	'戻り値:集計期間（年月日）を返す。　ないときは　”戻り値＝””””
	Function P_GetShimeYYYYMMDD(InStrSaledDay As String, InStrShimeDay As String, InStrMaxShimeDate As String, InStrShimeBeforeDay As String, ByRef OutStrYYYY As String, ByRef OutStrMM As String, ByRef OutStrDD As String) As String
		Dim VsRtnShimeDate As String
		Dim VsYYYYMMDD1 As String
		Dim VsYYYY As String
		Dim VsMM As String
		Dim VsDD As String
		Dim VsMAXYYYYMMDD As String
		Dim Flg As Boolean

		' The clear date is put into the same yyyymmdd shape so the string comparisons against it
		' below line up digit for digit.
		VsMAXYYYYMMDD = P_DateFormat2(InStrMaxShimeDate, 201)
		' Result and outputs are cleared first, so every early exit returns "" with empty year,
		' month and day.
		P_GetShimeYYYYMMDD = ""

		OutStrYYYY = ""
		OutStrMM = ""
		OutStrDD = ""

		If IsDate(Trim(InStrSaledDay & "")) = False Then

			Exit Function
		End If

		VsYYYY = ""

		VsMM = ""

		VsDD = ""
		' The sale date's own closing date only acts as a check here; its year and month are
		' replaced below.
		VsYYYYMMDD1 = P_GetShimeDate(InStrSaledDay, InStrShimeDay, VsYYYY, VsMM, VsDD)

		If VsYYYYMMDD1 = "" Then

			Exit Function
		End If

		If (VsYYYY <> "") And (VsMM <> "") And (VsDD <> "") Then

			'請求日付の締日付がクリア日付より後だったら終了
			If P_NumFormatVB(VsYYYY, "0000") & P_NumFormatVB(VsMM, "00") & P_NumFormatVB(VsDD, "00") > VsMAXYYYYMMDD Then

				Exit Function
			End If

			'クリア日付の年月で締日付を求めなおす
			VsYYYY = P_GetStringLeft(VsMAXYYYYMMDD, 4)
			' Start again from the clear date's year and month.
			VsMM = P_GetStringMid(VsMAXYYYYMMDD, 5, 2)
			VsRtnShimeDate = P_NumFormatVB(VsYYYY, "0000") & "/" & P_NumFormatVB(VsMM, "00") & "/" & P_NumFormatVB(VsDD, "00")

			If IsDate(VsRtnShimeDate) = False Then
				VsRtnShimeDate = P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 0)
				VsDD = P_GetStringRight(VsRtnShimeDate, 2)
			End If

			' Calling P_GetShimeDate on the 1st always stays in that month, since no closing day
			' falls before the 1st, so this gives the clear month's closing date and overwrites
			' VsYYYY, VsMM and VsDD.
			VsYYYYMMDD1 = P_GetShimeDate(VsYYYY & "/" & VsMM & "/01", InStrShimeDay, VsYYYY, VsMM, VsDD)

			If VsYYYYMMDD1 <> "" Then
				VsRtnShimeDate = VsYYYY & "/" & VsMM & "/" & VsDD

				Flg = False
				' Example: closing day 20, clear date 2024/06/15: June gives 2024/06/20, which is
				' later, so step back to May, get 2024/05/20 and stop; the result is the latest
				' closing date not after the clear date.
				Do Until Flg

					'締日付がクリア日付より後だったら、前月の締日付を求める
					If P_DateFormat2(VsRtnShimeDate, 201) > VsMAXYYYYMMDD Then

						' January wraps to December of the year before, with the year padded back
						' to four digits.
						If Int(VsMM) = 1 Then

							VsYYYY = P_NumFormatVB(CStr(Int(VsYYYY) - 1), "0000")
							VsMM = "12"
						Else

							VsMM = P_NumFormatVB(CStr(Int(VsMM) - 1), "00")
						End If

						If IsDate(VsRtnShimeDate) = False Then
							VsRtnShimeDate = P_DateFormat2(P_GetDateFinishDay(VsMAXYYYYMMDD & "/" & VsMM & "/01"), 0)
							VsDD = P_GetStringRight(VsRtnShimeDate, 2)

						End If
						'請求日付の締日付を得る（前月の１日付）
						VsYYYYMMDD1 = P_GetShimeDate(VsYYYY & "/" & VsMM & "/01", InStrShimeDay, VsYYYY, VsMM, VsDD)

						' P_GetShimeDate returns "" only when its date is not a valid date.
						If VsYYYYMMDD1 = "" Then

							Exit Function
						End If

						VsRtnShimeDate = VsYYYY & "/" & VsMM & "/" & VsDD
					Else

						Flg = True
					End If

				Loop
				'  指定済みの締日付が得られた　＝終了期日かどうか



				If (InStrShimeBeforeDay <> "") Then

					' A previous closing date on or after the result means that period is already
					' closed, so the function returns "" with the outputs still empty.
					If (P_DateFormat2(InStrShimeBeforeDay, 201) >= P_DateFormat2(VsRtnShimeDate, 201)) Then

						Exit Function
					End If
				End If


				OutStrYYYY = VsYYYY
				OutStrMM = VsMM
				OutStrDD = VsDD
				' Each part is already zero-padded, so the return value is an eight-character
				' yyyymmdd string.
				P_GetShimeYYYYMMDD = OutStrYYYY & OutStrMM & OutStrDD
			End If
		End If

		Exit Function

	End Function


	'機能：請求日付、締日から締日付を取得する
	'＜請求書発行以外で請求日付から集計期間を求めるような場合に使用する関数＞
	'請求日付から締日付（締日－月－年）を集計期間として求める為､請求日付が引数となる｡
	'引数：InStrSaledDay  = 請求日付
	'引数：InStrShimeDay  = 適用マスターより取得した締日
	'戻り値:集計期間（年月日）を返す。　ないときは　”戻り値＝””””
	Function P_GetShimeDate(InStrSaledDay As String, InStrShimeDay As String, ByRef OutStrYYYY As String, ByRef OutStrMM As String, ByRef OutStrDD As String) As String

		' Outputs are cleared first so an invalid sale date leaves them empty.
		P_GetShimeDate = ""

		OutStrYYYY = ""
		OutStrMM = ""
		OutStrDD = ""

		If IsDate(Trim(InStrSaledDay & "")) = False Then

			Exit Function
		End If

		Dim VsHanbaiDate As String
		Dim VsWrkDate As String
		Dim Vsw_mm As String
		Dim VsYYYY As String
		Dim VsMM As String
		Dim VsDD As String

		VsHanbaiDate = P_DateFormat2(InStrSaledDay, 201)
		VsWrkDate = P_GetStringLeft(VsHanbaiDate, 4)
		Vsw_mm = P_GetStringMid(VsHanbaiDate, 5, 2)

		' A non-numeric closing day becomes "0", which falls to Case Else and, being outside 1 to
		' 27, gives the month end.
		If IsNumeric(Trim(InStrShimeDay & "")) = False Then
			InStrShimeDay = "0"
		End If
		Select Case Trim(InStrShimeDay & "")
			' Closing day 30 means the 30th in 31-day months and the month end elsewhere, so
			' February gives 28 or 29 and April gives 30.
			Case "30"
				VsYYYY = VsWrkDate
				VsMM = Vsw_mm
				Select Case Int(Vsw_mm)
                    Case 1, 3, 5, 7, 8, 10, 12
                        VsDD = "30"
                    Case Else
                        VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
				End Select
			' 28 and 29 matter only in February: 29 gives the month end, 28 gives the 28th; other
			' months use the number as is.
			Case "28", "29"
				VsYYYY = VsWrkDate
				VsMM = Vsw_mm
				Select Case Int(Vsw_mm)
					Case 2
						If (Trim(InStrShimeDay & "") = "29") Then
							VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
						Else
							VsWrkDate = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
							If VsWrkDate = "28" Then
								VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
							Else
								VsDD = "28"
							End If
						End If
					Case Else
                        VsDD = P_NumFormatVB(Trim(InStrShimeDay & ""), "00")
				End Select
			Case Else
				VsYYYY = VsWrkDate
				VsMM = Vsw_mm
                ' Days 1 to 27 are used as is; anything else, such as 0 or 31, means the last day
                ' of the month.
                If Int(Trim(InStrShimeDay & "")) >= 1 And Int(Trim(InStrShimeDay & "")) <= 27 Then
                    VsDD = P_NumFormatVB(Trim(InStrShimeDay & ""), "00")
                Else
					VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
				End If
		End Select

        Dim VsYYYYMMDD As String
        VsYYYYMMDD = P_NumFormatVB(VsYYYY, "0000") & P_NumFormatVB(VsMM, "00") & P_NumFormatVB(VsDD, "00")
        ' Example: sale 2024/03/25, closing day 20: 20240320 is before 20240325, so the closing
        ' date moves to April, giving 20240420; a sale on the closing day itself stays in its own
        ' month.
        If VsYYYYMMDD < VsHanbaiDate Then

			' Adding one month to the 1st moves to the next month's first day, so December rolls
			' into January of the next year.
			VsWrkDate = P_DateFormat2(P_GetDateAddMonth(1, VsYYYY & "/" & VsMM & "/01"), 201)

			VsYYYY = P_GetStringLeft(VsWrkDate, 4)
			VsMM = P_GetStringMid(VsWrkDate, 5, 2)

			' The same closing-day rules are applied again for the new month.
			Select Case Trim(InStrShimeDay & "")
				Case "30"
					Select Case Int(VsMM)
						Case 1, 3, 5, 7, 8, 10, 12
							VsDD = "30"
						Case Else
							VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
					End Select
				Case "28", "29"
					Select Case Int(VsMM)
						Case 2
							If (Trim(InStrShimeDay & "") = "29") Then
								VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
							Else
								VsWrkDate = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)

								If VsWrkDate = "28" Then
									VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
								Else
									VsDD = "28"
								End If
							End If
						Case Else
                            VsDD = P_NumFormatVB(Trim(InStrShimeDay & ""), "00")
					End Select
				Case Else
                    If Int(Trim(InStrShimeDay & "")) >= 1 And Int(Trim(InStrShimeDay & "")) <= 27 Then
                        VsDD = P_NumFormatVB(Trim(InStrShimeDay & ""), "00")
                    Else
						VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
					End If
			End Select

        End If

		If (VsYYYY <> "") And (VsMM <> "") And (VsDD <> "") Then

			OutStrYYYY = VsYYYY
			OutStrMM = VsMM
			OutStrDD = VsDD
			P_GetShimeDate = OutStrYYYY & OutStrMM & OutStrDD
		End If

		Exit Function


	End Function


	'機能：売掛の前回締日付を取得する。
	'戻り値：締日付（年月日）を返す。　ないときは　"戻り値=""""
	'引数：InIntOutMode - 0:(デフォルト）”YYYY/MM/DD”　形式
	'                     1:年、月、日のタブ区切り形式
    Function P_GetUrikakeZenkaiShimebi(InIntOutMode As Integer) As String
        Dim VsKey As String

        ' Product kind 4 reads key "10001"; every other kind reads "10000".
        If ComMjVariable.PubIntProductOfKind = 4 Then
            VsKey = "10001"
        Else
            VsKey = "10000"
        End If

        P_GetUrikakeZenkaiShimebi = ""

        Dim VsResult As String
        VsResult = P_GetTransCommon(VsKey, "0".ToString(), 0)

        Dim vsTrn() As String

        vsTrn = VsResult.Split(Microsoft.VisualBasic.ControlChars.Tab)

        Dim VsYYYY As String
        Dim VsMM As String
        Dim VsDD As String

        VsYYYY = ""
        VsMM = ""
        VsDD = ""

        ' The lookup must give exactly three tab-separated fields, none equal to "0"; otherwise
        ' the result is "".
        If UBound(vsTrn) = 2 Then

            If vsTrn(0) <> "0" And vsTrn(1) <> "0" And vsTrn(2) <> "0" Then

                ' A six-character third field is read as yyyymm with the month's last day, so
                ' "202403" gives 2024/03/31; eight characters are read as yyyymmdd; any other
                ' length gives "".
                Select Case Trim(vsTrn(2) & "").Length
                    Case 6
                        VsYYYY = P_GetStringLeft(vsTrn(2), 4)
                        VsMM = P_GetStringMid(vsTrn(2), 5, 2)
                        VsDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(VsYYYY & "/" & VsMM & "/01"), 201), 2)
                    Case 8
                        VsYYYY = P_GetStringLeft(vsTrn(2), 4)
                        VsMM = P_GetStringMid(vsTrn(2), 5, 2)
                        VsDD = P_GetStringMid(vsTrn(2), 7, 2)
                    Case Else
                End Select

            End If

        End If

        If (VsYYYY <> "") And (VsMM <> "") And (VsDD <> "") Then

            ' Mode 0 gives YYYY/MM/DD; any other mode gives year, month and day separated by tabs.
            Select Case InIntOutMode

                Case 0

                    P_GetUrikakeZenkaiShimebi = VsYYYY & "/" & VsMM & "/" & VsDD

                Case Else

                    P_GetUrikakeZenkaiShimebi = VsYYYY & vbTab & VsMM & vbTab & VsDD

            End Select
        End If

    End Function

End Module
