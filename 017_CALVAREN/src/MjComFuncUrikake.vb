Option Compare Text

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Module MjComFuncUrikake
    ''' <summary>
    ''' Finds the latest closing date that is not after InStrMaxShimeDate, and that is after
    ''' InStrShimeBeforeDay when that is given. Returns "" with empty outputs when the sale day is
    ''' not a date, when the closing date following the sale day is already past the maximum, or
    ''' when the found date fails the previous-date check.
    ''' </summary>
    Public Function P_GetShimeYYYYMMDD(ByVal InStrSaledDay As String, ByVal InStrShimeDay As String, ByVal InStrMaxShimeDate As String, ByVal InStrShimeBeforeDay As String, ByRef OutStrYYYY As String, ByRef OutStrMM As String, ByRef OutStrDD As String) As String
        'Purpose      :請求締日より逆算して最も近い月度の伝票発行済み日を取得する
        '
        'Parameter    :InStrSaledDay ⇒ (INPUT)売上伝票発行済み日
        '             :InStrShimeDay ⇒ (INPUT)請求締日
        '             :InStrMaxShimeDate ⇒ (INPUT)売上伝票発行済み日の最大値
        '             :InStrShimeBeforeDay ⇒ (INPUT)請求締日の前回日付
        '             :
        '             :OutStrYYYY ⇒ (Output)請求締年月日(西暦年)
        '             :OutStrMM   ⇒ (Output)請求締年月日(月)
        '             :OutStrDD   ⇒ (Output)請求締年月日(日)
        '             :P_GetShimeYYYYMMDD ⇒ (Output)請求締年月日(YYYYMMDD)
        '
        'Return       :請求締年月日(YYYYMMDD) ⇒ 請求締日取得成功
        '             :空文字 ⇒ 売上データ不正
        '             :請求締日が未来の月になる場合、戻り値は存在しない日付の場合がある場合があります

        Dim BlnFlag As Boolean
        Dim StrCC As String
        Dim StrProcDate As String
        Dim StrMaxShimeDate As String
        Dim StrMax_Shime_Date_YYYY As String
        Dim StrMax_Shime_Date_MM As String
        Dim StrMax_Shime_Date_DD As String

        ' Format 201 is treated throughout as an 8-character YYYYMMDD string, sliced 4+2+2.
        ' Because of this, the plain string comparisons below order dates chronologically.
        StrMaxShimeDate = P_DateFormat2(InStrMaxShimeDate, 201)

        P_GetShimeYYYYMMDD = ""

        OutStrYYYY = ""
        OutStrMM = ""
        OutStrDD = ""

        ' Appending "" turns Nothing into an empty string before Trim and IsDate.
        If IsDate(Trim(InStrSaledDay & "")) = False Then Exit Function

        StrMax_Shime_Date_YYYY = ""
        StrMax_Shime_Date_MM = ""
        StrMax_Shime_Date_DD = ""
        ' Gets the first closing date on or after the sale day; P_GetShimeDate returns "" only
        ' when the sale day is not a date.
        StrCC = P_GetShimeDate(InStrSaledDay, InStrShimeDay, StrMax_Shime_Date_YYYY, StrMax_Shime_Date_MM, StrMax_Shime_Date_DD)

        If StrCC = "" Then Exit Function

        If StrMax_Shime_Date_YYYY <> "" And StrMax_Shime_Date_MM <> "" And StrMax_Shime_Date_DD <> "" Then
            ' If the sale's own closing date already lies past the maximum, there is no valid date
            ' to report.
            If P_NumFormatVB(StrMax_Shime_Date_YYYY, "0000") & _
                P_NumFormatVB(StrMax_Shime_Date_MM, "00") & _
                P_NumFormatVB(StrMax_Shime_Date_DD, "00") > StrMaxShimeDate Then Exit Function

            ' The search starts in the maximum date's year and month, keeping the day from the
            ' sale's closing date.
            StrMax_Shime_Date_YYYY = P_GetStringLeft(StrMaxShimeDate, 4)
            StrMax_Shime_Date_MM = P_GetStringMid(StrMaxShimeDate, 5, 2)
            StrProcDate = P_NumFormatVB(StrMax_Shime_Date_YYYY, "0000") & "/" & P_NumFormatVB(StrMax_Shime_Date_MM, "00") & "/" & P_NumFormatVB(StrMax_Shime_Date_DD, "00")

            ' When that day does not exist in the new month (for example day 31 in a 30-day
            ' month), the day comes from P_GetDateFinishDay for the first of that month instead.
            If IsDate(StrProcDate) = False Then
                StrProcDate = P_DateFormat2(P_GetDateFinishDay(StrMax_Shime_Date_YYYY & "/" & StrMax_Shime_Date_MM & "/01"), 0)
                StrMax_Shime_Date_DD = P_GetStringRight(StrProcDate, 2)
            End If

            ' Starting from the first of the month makes P_GetShimeDate return that month's own
            ' closing date, because no closing day falls before the 1st; this also overwrites the
            ' day.
            StrCC = P_GetShimeDate(StrMax_Shime_Date_YYYY & "/" & StrMax_Shime_Date_MM & "/01", InStrShimeDay, StrMax_Shime_Date_YYYY, StrMax_Shime_Date_MM, StrMax_Shime_Date_DD)
            If StrCC = "" Then Exit Function

            StrProcDate = StrMax_Shime_Date_YYYY & "/" & StrMax_Shime_Date_MM & "/" & StrMax_Shime_Date_DD

            BlnFlag = False
            ' Steps back one month at a time until the closing date is on or before the maximum.
            ' Example: with closing day 25 and a maximum on the 10th of month M, the 25th of M is
            ' later, so the loop moves to M-1 and stops at its 25th.
            Do Until BlnFlag = True
                If P_DateFormat2(StrProcDate, 201) > StrMaxShimeDate Then

                    'ループ前月へ
                    If Int(StrMax_Shime_Date_MM) = 1 Then
                        ' January steps back to December of the previous year, keeping the
                        ' four-digit year format.
                        StrMax_Shime_Date_YYYY = P_NumFormatVB(Int(StrMax_Shime_Date_YYYY) - 1, "0000")
                        StrMax_Shime_Date_MM = "12"
                    Else
                        StrMax_Shime_Date_MM = P_NumFormatVB(Int(StrMax_Shime_Date_MM) - 1, "00")
                    End If
                    If IsDate(StrProcDate) = False Then
                        StrProcDate = P_DateFormat2(P_GetDateFinishDay(StrMaxShimeDate & "/" & StrMax_Shime_Date_MM & "/01"), 0)
                        StrMax_Shime_Date_DD = P_GetStringRight(StrProcDate, 2)
                    End If

                    ' Recomputing from the first of the stepped-back month again gives that
                    ' month's own closing date and day.
                    StrCC = P_GetShimeDate(StrMax_Shime_Date_YYYY & "/" & StrMax_Shime_Date_MM & "/01", InStrShimeDay, StrMax_Shime_Date_YYYY, StrMax_Shime_Date_MM, StrMax_Shime_Date_DD)
                    If StrCC = "" Then Exit Function

                    StrProcDate = StrMax_Shime_Date_YYYY & "/" & StrMax_Shime_Date_MM & "/" & StrMax_Shime_Date_DD
                Else
                    BlnFlag = True
                End If
            Loop

            ' An empty InStrShimeBeforeDay skips this check; otherwise the result must be strictly
            ' later than the previous closing date.
            If InStrShimeBeforeDay <> "" Then
                If P_DateFormat2(InStrShimeBeforeDay, 201) >= P_DateFormat2(StrProcDate, 201) Then Exit Function
            End If

            OutStrYYYY = StrMax_Shime_Date_YYYY
            OutStrMM = StrMax_Shime_Date_MM
            OutStrDD = StrMax_Shime_Date_DD
            ' The return value is the three parts joined as YYYYMMDD.
            P_GetShimeYYYYMMDD = OutStrYYYY & OutStrMM & OutStrDD
        End If

    End Function

    ''' <summary>
    ''' Returns the first closing date on or after the sale day for the given closing-day setting,
    ''' as YYYYMMDD and as three parts. Returns "" with empty outputs if the sale day is not a date.
    ''' </summary>
    Public Function P_GetShimeDate(ByVal InStrSaledDay As String, ByVal InStrShimeDay As String, ByRef OutStrYYYY As String, ByRef OutStrMM As String, ByRef OutStrDD As String) As String

        '' Purpose        :最も近い請求締日を取得する
        ''                :
        '' Parameter      :InStrSaledDay     ⇒ (INPUT)売上伝票発行済み日
        ''                :InStrShimeDay     ⇒ (INPUT)月末回収区分
        ''                :OutStrShimeYYYY   ⇒ (Output)請求締日(年)
        ''                :OutStrShimeMM     ⇒ (Output)請求締日(月)
        ''                :OutStrShimeDD     ⇒ (Output)請求締日(日)
        '' Return         :P_GetShimeDate    ⇒ (Output)請求締日(YYYYMMDD)

        P_GetShimeDate = ""

        OutStrYYYY = ""
        OutStrMM = ""
        OutStrDD = ""

        If IsDate(Trim(InStrSaledDay & "")) = False Then Exit Function

        '請求年月日(Int)編集・取得
        Dim StrSaledDay As String
        Dim StrSaledYYYY As String
        Dim StrSaledMM As String
        Dim StrWork As String

        Dim StrShimeYYYY As String
        Dim StrShimeMM As String
        Dim StrShimeDD As String

        ' The sale day as YYYYMMDD; its year and month seed the candidate closing date.
        StrSaledDay = P_DateFormat2(InStrSaledDay, 201)

        StrSaledYYYY = P_GetStringLeft(StrSaledDay, 4)
        StrSaledMM = P_GetStringMid(StrSaledDay, 5, 2)

        ' A non-numeric setting becomes "0". The Else branch then closes at month end, because 0
        ' is outside 1-27.
        If IsNumeric(Trim(InStrShimeDay & "")) = False Then
            InStrShimeDay = "0"
        End If

        Select Case Trim(InStrShimeDay & "")
            ' With setting 30, 31-day months close on the 30th; other months take their day from
            ' P_GetDateFinishDay for the first of the month.
            Case "30"
                StrShimeYYYY = StrSaledYYYY
                StrShimeMM = StrSaledMM

                Select Case Int(StrSaledMM)
                    Case 1, 3, 5, 7, 8, 10, 12
                        StrShimeDD = "30"
                    Case Else
                        StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                End Select

            ' Settings 28 and 29 use that day directly except in February. There, 29 takes the day
            ' from P_GetDateFinishDay, and 28 gives 28 on either branch of the inner check.
            Case "28", "29"
                StrShimeYYYY = StrSaledYYYY
                StrShimeMM = StrSaledMM

                Select Case Int(StrSaledMM)
                    Case 2
                        If Trim(InStrShimeDay & "") = "29" Then
                            StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                        Else
                            StrWork = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                            If StrWork = "28" Then
                                StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                            Else
                                StrShimeDD = "28"
                            End If
                        End If

                    Case Else
                        StrShimeDD = P_NumFormatVB(Trim(InStrShimeDay & ""), "00")
                End Select

            ' Settings 1-27 close on that day; any other number, such as 0 or 31, takes the day
            ' from P_GetDateFinishDay.
            Case Else
                StrShimeYYYY = StrSaledYYYY
                StrShimeMM = StrSaledMM

                If Int(Trim(InStrShimeDay & "")) >= 1 And Int(Trim(InStrShimeDay & "")) <= 27 Then
                    StrShimeDD = P_NumFormatVB(Trim(InStrShimeDay & ""), "00")
                Else
                    StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                End If
        End Select

        StrWork = P_NumFormatVB(StrShimeYYYY, "0000") & _
                    P_NumFormatVB(StrShimeMM, "00") & _
                    P_NumFormatVB(StrShimeDD, "00")

        ' If the candidate closing date is before the sale day, it moves to the next month and
        ' applies the same day rules. A sale on the closing day itself stays in that month.
        ' Example: with setting 15, a sale on the 20th gives the 15th of the following month,
        ' while a sale on the 10th gives the 15th of the same month.
        If StrWork < StrSaledDay Then
            StrWork = P_DateFormat2(P_GetDateAddMonth(1, StrShimeYYYY & "/" & StrShimeMM & "/01"), 201)
            StrShimeYYYY = P_GetStringLeft(StrWork, 4)
            StrShimeMM = P_GetStringMid(StrWork, 5, 2)
            Select Case Trim(InStrShimeDay & "")

                Case "30"
                    Select Case Int(StrShimeMM)
                        Case 1, 3, 5, 7, 8, 10, 12
                            StrShimeDD = "30"
                        Case Else
                            StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                    End Select

                Case "28", "29"
                    Select Case Int(StrShimeMM)
                        Case 2
                            If Trim(InStrShimeDay & "") = "29" Then
                                StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                            Else
                                StrWork = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                                If StrWork = "28" Then
                                    StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                                Else
                                    StrShimeDD = "28"
                                End If
                            End If

                        Case Else
                            StrShimeDD = P_NumFormatVB(Trim(InStrShimeDay & ""), "00")
                    End Select

                Case Else    '上記以外

                    If Int(Trim(InStrShimeDay & "")) >= 1 And Int(Trim(InStrShimeDay & "")) <= 27 Then
                        StrShimeDD = P_NumFormatVB(Trim(InStrShimeDay & ""), "00")
                    Else
                        StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                    End If
            End Select
        End If

        ' Every branch above assigns all three parts, so a non-empty result follows whenever the
        ' sale day was a date.
        If StrShimeYYYY <> "" And StrShimeMM <> "" And StrShimeDD <> "" Then
            OutStrYYYY = StrShimeYYYY
            OutStrMM = StrShimeMM
            OutStrDD = StrShimeDD
            P_GetShimeDate = OutStrYYYY & OutStrMM & OutStrDD
        End If

    End Function

    ''' <summary>
    ''' Reads the previous closing date through P_GetTransCommon. Returns "YYYY/MM/DD" for mode 0,
    ''' year, month and day separated by tabs for any other mode, and "" when the reply cannot be
    ''' used.
    ''' </summary>
    Public Function P_GetUrikakeZenkaiShimebi(ByVal InIntOutMode As Integer) As String

        '' Purpose        :前回の請求締日を取得する
        ''                :
        '' Parameter      :InIntOutMode   ⇒ (INPUT)OUTPUTモード(0->/つき以外->Tabつき)
        Dim StrCC As String
        Dim StrIn As String
        Dim StrArrTable() As String
        Dim StrShimeYYYY As String
        Dim StrShimeMM As String
        Dim StrShimeDD As String

        ' Product kind 4 queries key "10001"; every other kind queries "10000".
        If PubIntProductOfKind = 4 Then
            StrIn = "10001"
        Else
            StrIn = "10000"
        End If

        P_GetUrikakeZenkaiShimebi = ""
        StrCC = P_GetTransCommon(StrIn, "0".ToString(), 0)
        StrArrTable = StrCC.Split(Chr(9))

        StrShimeYYYY = ""
        StrShimeMM = ""
        StrShimeDD = ""

        ' Only a reply with exactly three tab-separated fields, none of them equal to "0", is
        ' used; anything else yields "".
        If UBound(StrArrTable) = 2 Then
            If StrArrTable(0) <> "0" And StrArrTable(1) <> "0" And StrArrTable(2) <> "0" Then
                ' A 6-character third field is read as YYYYMM, with the day from
                ' P_GetDateFinishDay for that month. An 8-character field is read as YYYYMMDD. Any
                ' other length leaves the parts empty.
                Select Case Trim(StrArrTable(2) & "").Length
                    Case 6
                        StrShimeYYYY = P_GetStringLeft(StrArrTable(2), 4)
                        StrShimeMM = P_GetStringMid(StrArrTable(2), 5, 2)
                        StrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(StrShimeYYYY & "/" & StrShimeMM & "/01"), 201), 2)
                    Case 8
                        StrShimeYYYY = P_GetStringLeft(StrArrTable(2), 4)
                        StrShimeMM = P_GetStringMid(StrArrTable(2), 5, 2)
                        StrShimeDD = P_GetStringMid(StrArrTable(2), 7, 2)
                End Select
            End If
        End If

        If StrShimeYYYY <> "" And StrShimeMM <> "" And StrShimeDD <> "" Then
            Select Case InIntOutMode
                Case 0
                    P_GetUrikakeZenkaiShimebi = StrShimeYYYY & "/" & StrShimeMM & "/" & StrShimeDD
                Case Else
                    P_GetUrikakeZenkaiShimebi = StrShimeYYYY & vbTab & StrShimeMM & vbTab & StrShimeDD
            End Select
        End If

    End Function

End Module
