' Shared string, number, date and path helpers that the rest of the program calls as plain module
' functions; the only state they touch is the set of public globals that P_GetCommandLineSplit
' fills. Dates pass through a small chain. P_IsDate decides whether text is a date, including
' Reiwa input written with an 'R', '令' or '令和' prefix. P_DateFormat2 turns accepted text into a
' fixed 'yyyyMMddHHmmss' stamp and slices it into the requested layout, and P_DateExtFormat
' rebuilds digit-only or era-letter text as 'yyyy/MM/dd'. The add-day, month-end, range and
' comparison helpers all normalise through P_DateFormat2 before doing arithmetic or comparing
' strings. Byte-length helpers measure text in Shift-JIS so that full-width characters count two
' bytes, and the left, right and line-splitting routines cut only between whole characters; the
' Check functions return a pass flag or code and, when their alarm argument is 1, report the
' failure through S_MsgBox.
Option Compare Text

''' <summary>
''' Option Compare Text above is in force for the whole module, so every =, &lt;, &gt;, Select Case
''' and default InStr on strings here compares case-insensitively using the current culture, not by
''' raw character code. The date checks still order correctly because they compare fixed-width digit
''' strings such as 'yyyyMMdd' or 'yyyy/MM/dd', where text order and time order agree.
''' </summary>
Module MjComStringProc

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　日付文字列を指定形式に変換する（和暦入力も可）
    '返り値　：　変換後の日付文字列（日付でない場合は長さ０）
    '引数　　：　InString        :日付文字列
    '　　      ：　InMode          :出力形式
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_DateFormat2(ByVal InString As String, ByVal InMode As Integer) As String
        ' Returns "" for blank text, text that is not a date, or an unknown mode. Otherwise the
        ' result is cut out of one 14-character 'yyyyMMddHHmmss' stamp, with the era letter, era
        ' name and era year chosen from that stamp for the modes that show a Japanese era. Reiwa
        ' input is first rewritten as Western 'yyyy/MM/dd HH:mm:ss' text, so every mode starts
        ' from the same kind of string. Other routines here depend on fixed modes: 0 for
        ' 'yyyy/MM/dd' and 201 for 'yyyyMMdd', and P_GetDayOfNow also uses 120, 202 and 205.
        Dim WW_IntStart As Integer
        Dim WW_Flag As Boolean
        Dim WW_IntI As Integer
        Dim WW_IntJ As Integer
        Dim WW_NengoYear As Integer
        Dim WW_Ret As String = ""

        '-----------------------------------------------------------------------------------------------
        '入力日付がなし
        '-----------------------------------------------------------------------------------------------
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        ' P_IsDate is the only gate to the rest of the method. Text it rejects returns "" here
        ' without reaching the P_DateExtFormat step below. Callers holding digit-only or
        ' era-letter text use P_DateFormat, which calls P_DateExtFormat itself.
        If P_IsDate(InString) = False Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------
        '入力日付が和暦
        '-----------------------------------------------------------------------------------------------
        WW_Flag = False
        ' Only the Reiwa era is recognised as a prefix here: an 'R' in either case, a leading '令和'
        ' or a leading '令'. '令和' is tested before '令' so that both of its characters are skipped.
        ' In every spelling WW_IntStart points at the first character after the prefix.
        If StrConv(P_GetStringLeft(InString, 1), vbUpperCase) = "R" Then
            WW_IntStart = 2
            WW_Flag = True
        ElseIf P_GetStringLeft(InString, 2) = "令和" Then
            WW_IntStart = 3
            WW_Flag = True
        ElseIf P_GetStringLeft(InString, 1) = "令" Then
            WW_IntStart = 2
            WW_Flag = True
        End If

        Dim WW_DateStr As String
        Dim WW_NengoName As String
        Dim WW_NengoAlpha As String
        Dim WW_Nen As String
        Dim WW_Tuki As String
        Dim WW_Hi As String
        Dim WW_HH As String
        Dim WW_MI As String
        Dim WW_SS As String

        ' Splits the rest of the text into up to six digit runs, year through second, by position.
        ' Each digit joins the current field and each non-digit moves on to the next one.
        ' 'R05/04/01 10:20:30' gives 05, 04, 01, 10, 20 and 30; the space after the day is what
        ' moves parsing into the hour field. Digits after the sixth field are dropped.
        If WW_Flag Then
            WW_Nen = ""
            WW_Tuki = ""
            WW_Hi = ""
            WW_HH = ""
            WW_MI = ""
            WW_SS = ""
            WW_IntJ = 0
            '-----------------------------------------------------------------------------------------------
            '年月日時分秒の抽出
            '-----------------------------------------------------------------------------------------------
            For WW_IntI = WW_IntStart To InString.Length
                If IsNumeric(P_GetStringMid(InString, WW_IntI, 1)) Then
                    If CInt(P_GetStringMid(InString, WW_IntI, 1)) >= 0 And CInt(P_GetStringMid(InString, WW_IntI, 1)) <= 9 Then
                        Select Case WW_IntJ
                            Case 0
                                WW_Nen = WW_Nen & P_GetStringMid(InString, WW_IntI, 1)
                            Case 1
                                WW_Tuki = WW_Tuki & P_GetStringMid(InString, WW_IntI, 1)
                            Case 2
                                WW_Hi = WW_Hi & P_GetStringMid(InString, WW_IntI, 1)
                            Case 3
                                WW_HH = WW_HH & P_GetStringMid(InString, WW_IntI, 1)
                            Case 4
                                WW_MI = WW_MI & P_GetStringMid(InString, WW_IntI, 1)
                            Case 5
                                WW_SS = WW_SS & P_GetStringMid(InString, WW_IntI, 1)
                            Case Else
                        End Select
                    Else
                        WW_IntJ = WW_IntJ + 1
                    End If
                Else
                    ' Each separator character advances the field, so two in a row skip a field:
                    ' 'R5--1' leaves the month empty and puts 1 in the day.
                    WW_IntJ = WW_IntJ + 1
                End If
            Next
            '-----------------------------------------------------------------------------------------------
            '年の変換
            '-----------------------------------------------------------------------------------------------
            If IsNumeric(WW_Nen) Then
                ' Reiwa year n is Western year n + 2018, so '05' becomes 2023 and '1' becomes
                ' 2019. Leading zeros are lost here, but that does not matter once the text is
                ' parsed as a date.
                WW_Nen = CStr(CInt(WW_Nen) + 2018)
            End If
            ' Rebuilds the input as plain Western text and fills any missing time part with '00'.
            ' 'R05/04/01' becomes '2023/04/01 00:00:00', so the CDate call further down reads the
            ' same layout it reads for non-era input.
            InString = WW_Nen & "/" & WW_Tuki & "/" & WW_Hi
            If WW_HH = "" Then
                WW_HH = "00"
            End If
            If WW_MI = "" Then
                WW_MI = "00"
            End If
            If WW_SS = "" Then
                WW_SS = "00"
            End If
            InString = InString & Space(1) & WW_HH & ":" & WW_MI & ":" & WW_SS
        End If

        ' Rebuilt text that P_IsDate still rejects, for example because a field is out of range,
        ' gets one more attempt through P_DateExtFormat. An empty result from there ends the
        ' method with "".
        If P_IsDate(InString) = False Then
            InString = P_DateExtFormat(InString)
            If InString = "" Then
                GoTo Exit_Function
            End If
        End If
        If P_IsDate(InString) = False Then
            GoTo Exit_Function
        End If

        Dim WW_Date As Date
        ' CDate parses using the current culture. From here on only the stamp is read, so every
        ' output mode works on fixed offsets: year at 0-3, month 4-5, day 6-7, hour 8-9, minute
        ' 10-11 and second 12-13.
        WW_Date = CDate(InString)
        WW_DateStr = WW_Date.ToString("yyyyMMddHHmmss")

        '-----------------------------------------------------------------------------------------------
        '元号の判定
        '-----------------------------------------------------------------------------------------------
        If WW_DateStr.Substring(0, 8) > "20190430" Then
            WW_NengoAlpha = "R"
            WW_NengoName = "令和"
            WW_NengoYear = Fix(WW_DateStr.Substring(0, 4)) - 2018
        ElseIf WW_DateStr.Substring(0, 8) > "19890107" Then
            WW_NengoAlpha = "H"
            WW_NengoName = "平成"
            WW_NengoYear = Fix(WW_DateStr.Substring(0, 4)) - 1988
        ElseIf WW_DateStr.Substring(0, 8) > "19261224" Then
            WW_NengoAlpha = "S"
            WW_NengoName = "昭和"
            WW_NengoYear = Fix(WW_DateStr.Substring(0, 4)) - 1925
        ElseIf WW_DateStr.Substring(0, 8) > "19120729" Then
            WW_NengoAlpha = "T"
            WW_NengoName = "大正"
            WW_NengoYear = Fix(WW_DateStr.Substring(0, 4)) - 1911
        ElseIf WW_DateStr.Substring(0, 8) > "18681022" Then
            WW_NengoAlpha = "M"
            WW_NengoName = "明治"
            WW_NengoYear = Fix(WW_DateStr.Substring(0, 4)) - 1867
        Else
            ' Dates at or before the oldest boundary get no era. WW_NengoYear 0 is the signal that
            ' the era modes below test before falling back to Western digits.
            WW_NengoAlpha = ""
            WW_NengoName = ""
            WW_NengoYear = 0
        End If

        '-----------------------------------------------------------------------------------------------
        '出力形式の編集
        '-----------------------------------------------------------------------------------------------
        Select Case InMode
            ' Modes 0 and 1 are Western with slashes, 'yyyy/MM/dd' and 'yy/MM/dd'. Modes 2 and 3
            ' put the era letter or the era name before a two-digit era year, so 2023/04/01 gives
            ' 'R05/04/01' and '令和05/04/01'. Without an era, both fall back to a four-digit Western
            ' year.
            Case 0
                WW_Ret = WW_DateStr.Substring(0, 4) & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2)
            Case 1
                WW_Ret = WW_DateStr.Substring(2, 2) & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2)
            Case 2
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoAlpha & WW_NengoYear.ToString("00") & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2)
                Else
                    WW_Ret = CDate(InString).ToString("yyyy/MM/dd")
                End If
            Case 3
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoName & WW_NengoYear.ToString("00") & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2)
                Else
                    WW_Ret = WW_DateStr.Substring(0, 4) & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2)
                End If
            ' The 10s use 年, 月 and 日 in place of slashes. 10 and 11 show the Western year with
            ' four and two digits; 12 and 13 add the era letter or era name, and without an era
            ' they show the two-digit Western year.
            Case 10
                WW_Ret = WW_DateStr.Substring(0, 4) & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日"
            Case 11
                WW_Ret = WW_DateStr.Substring(2, 2) & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日"
            Case 12
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoAlpha & WW_NengoYear.ToString("00") & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日"
                Else
                    WW_Ret = WW_DateStr.Substring(2, 2) & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日"
                End If
            Case 13
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoName & WW_NengoYear.ToString("00") & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日"
                Else
                    WW_Ret = WW_DateStr.Substring(2, 2) & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日"
                End If
            ' Mode 14 strips leading zeros and pads each part back to two characters with a
            ' half-width space, so the parts stay aligned. P_NumFormatVB('04', '0') gives '4', and
            ' the rightmost two characters of '  4' are ' 4'. 2023/04/01 becomes '令和 5年 4月 1日'.
            ' Mode 15 pads month and day the same way after a four-digit Western year.
            Case 14
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoName & P_GetStringRight(Space(2) & P_NumFormatVB(WW_NengoYear.ToString("00"), "0"), 2) & "年" &
                        P_GetStringRight(Space(2) & P_NumFormatVB(WW_DateStr.Substring(4, 2), "0"), 2) & "月" &
                        P_GetStringRight(Space(2) & P_NumFormatVB(WW_DateStr.Substring(6, 2), "0"), 2) & "日"
                Else
                    WW_Ret = WW_DateStr.Substring(2, 2) & "年" &
                        P_GetStringRight(Space(2) & P_NumFormatVB(WW_DateStr.Substring(4, 2), "0"), 2) & "月" &
                        P_GetStringRight(Space(2) & P_NumFormatVB(WW_DateStr.Substring(6, 2), "0"), 2) & "日"
                End If
            Case 15
                WW_Ret = WW_DateStr.Substring(0, 4) & "年" &
                    P_GetStringRight(Space(2) & P_NumFormatVB(WW_DateStr.Substring(4, 2), "0"), 2) & "月" &
                    P_GetStringRight(Space(2) & P_NumFormatVB(WW_DateStr.Substring(6, 2), "0"), 2) & "日"
            ' Mode 22 is the compact era form with no separators, so 2023/04/01 gives 'R050401'.
            Case 22
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoAlpha & WW_NengoYear.ToString("00") & WW_DateStr.Substring(4, 2) & WW_DateStr.Substring(6, 2)
                Else
                    WW_Ret = WW_DateStr.Substring(2, 2) & WW_DateStr.Substring(4, 2) & WW_DateStr.Substring(6, 2) & "日"
                End If
            ' The 110s and 120s add the time as 'HH:mm:ss' after the date, the 110s in the 年月日
            ' style and the 120s with slashes. The era variants 112, 113, 122 and 123 fall back to
            ' a four-digit Western year when there is no era. Reiwa input without a time shows
            ' '00:00:00' because the rebuilt text filled it in.
            Case 110
                WW_Ret = WW_DateStr.Substring(0, 4) & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日 " &
                    WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
            Case 111
                WW_Ret = WW_DateStr.Substring(2, 2) & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日 " &
                    WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
            Case 112
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoAlpha & WW_NengoYear.ToString("00") & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日 " &
                        WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
                Else
                    WW_Ret = WW_DateStr.Substring(0, 4) & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日 " &
                        WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
                End If
            Case 113
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoName & WW_NengoYear.ToString("00") & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日 " &
                        WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
                Else
                    WW_Ret = WW_DateStr.Substring(0, 4) & "年" & WW_DateStr.Substring(4, 2) & "月" & WW_DateStr.Substring(6, 2) & "日 " &
                        WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
                End If
            Case 120
                WW_Ret = WW_DateStr.Substring(0, 4) & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2) & " " &
                    WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
            Case 121
                WW_Ret = WW_DateStr.Substring(2, 2) & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2) & " " &
                    WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
            Case 122
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoAlpha & WW_NengoYear.ToString("00") & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2) & " " &
                        WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
                Else
                    WW_Ret = WW_DateStr.Substring(0, 4) & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2) & " " &
                        WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
                End If
            Case 123
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoName & WW_NengoYear.ToString("00") & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2) & " " &
                        WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
                Else
                    WW_Ret = WW_DateStr.Substring(0, 4) & "/" & WW_DateStr.Substring(4, 2) & "/" & WW_DateStr.Substring(6, 2) & " " &
                        WW_DateStr.Substring(8, 2) & ":" & WW_DateStr.Substring(10, 2) & ":" & WW_DateStr.Substring(12, 2)
                End If
            ' The 200s return bare pieces for storage and comparison: 201 'yyyyMMdd', 202 the
            ' whole stamp, 204 'yyyy', 205 'yyMMdd', 206 'MMdd' and 207 'yyyyMM'. 203 and 213 give
            ' the era year with or without its name, and 212 and 214 give the era year with the
            ' month.
            Case 201
                WW_Ret = WW_DateStr.Substring(0, 8)
            Case 202
                WW_Ret = WW_DateStr
            Case 203
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoName & WW_NengoYear.ToString("00")
                Else
                    WW_Ret = WW_DateStr.Substring(2, 2)
                End If
            Case 204
                WW_Ret = WW_DateStr.Substring(0, 4)
            Case 205
                WW_Ret = WW_DateStr.Substring(2, 6)
            Case 206
                WW_Ret = WW_DateStr.Substring(4, 4)
            Case 207
                WW_Ret = WW_DateStr.Substring(0, 6)
            Case 212
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoAlpha & WW_NengoYear.ToString("00") & "年" & WW_DateStr.Substring(4, 2) & "月"
                Else
                    WW_Ret = WW_DateStr.Substring(2, 2) & "年" & WW_DateStr.Substring(4, 2) & "月"
                End If
            Case 213
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoYear.ToString("00")
                Else
                    WW_Ret = WW_DateStr.Substring(2, 2)
                End If
            Case 214
                If WW_NengoYear > 0 Then
                    WW_Ret = WW_NengoAlpha & WW_NengoYear.ToString("00") & "/" & WW_DateStr.Substring(4, 2)
                Else
                    WW_Ret = CDate(InString).ToString("yyyy/MM")
                End If
            Case 215
                ' Takes ten characters starting at the third position of the stamp, which is
                ' 'yyMMddHHmm' without seconds.
                WW_Ret = P_GetStringMid(WW_DateStr, 3, 10)
            Case Else
        End Select

Exit_Function:
        ' Every exit path, including the early ones and the unmatched Case Else, reaches this
        ' label, so the result stays "" unless a mode filled WW_Ret.
        P_DateFormat2 = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　数値文字列の小数桁数を返す
    '引数　　：　InString        :数値文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_NumGetShosuKeta(ByRef InString As String) As Integer
        ' Counts every digit after the decimal point, trailing zeros included, so '12.50' gives 2
        ' and '12' gives 0. Non-numeric text also gives 0. P_GetShosuKetasu differs in that it
        ' ignores trailing zeros.
        Dim WW_flgPoint As Boolean
        Dim WW_I As Integer
        Dim WW_Cnt As Integer
        Dim WW_Str As String

        P_NumGetShosuKeta = 0
        If IsNumeric(Trim(InString + Space(1))) = False Then
            GoTo Exit_Function
        End If

        WW_flgPoint = False
        WW_Cnt = 0
        ' The trimmed text is rebuilt on each pass. Only digits seen after the point are counted,
        ' so a sign or thousands separators in front of it have no effect on the count.
        For WW_I = 1 To Trim(InString + Space(1)).Length
            WW_Str = P_GetStringMid(Trim(InString + Space(1)), WW_I, 1)
            If "." = WW_Str Then
                WW_flgPoint = True
            ElseIf IsNumeric(WW_Str) And WW_flgPoint Then
                WW_Cnt = WW_Cnt + 1
            End If
        Next
        P_NumGetShosuKeta = WW_Cnt

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　小数桁数分の書式文字列（.00 等）を返す
    '引数　　：　InIntShosuKeta  :小数桁数
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetNumFormatShosu(ByVal InIntShosuKeta As Integer) As String
        ' Builds a Format pattern of a point followed by one '0' per decimal place, so 3 gives
        ' '.000'. A count of zero or less gives "".
        Dim WW_Ret As String = ""
        Dim WW_I As Integer

        If InIntShosuKeta > 0 Then
            Dim WW_Format As String = "."
            For WW_I = 1 To InIntShosuKeta
                WW_Format = WW_Format & "0"
            Next
            WW_Ret = WW_Format
        End If
        P_GetNumFormatShosu = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　割り算の結果を切り上げて返す
    '引数　　：　InStrNumber        :割られる数
    '　　      ：　InStrDevideNumber  :割る数
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetNumRoundUp(ByVal InStrNumber As String, ByVal InStrDevideNumber As String) As Integer
        ' Returns the division rounded up to a whole number, or 0 when either text is not numeric.
        ' The quotient is floored with Int and then raised by one unless divisor times floor gives
        ' back the dividend exactly. For 7 / 2 = 3.5 the floor is 3, and 2 × 3 = 6 is not 7, so
        ' the result is 4; 6 / 2 stays 3.
        Dim WW_Number As Double
        Dim WW_Devide As Double
        Dim WW_Result As Double
        Dim WW_Ret As Integer

        P_GetNumRoundUp = 0
        If IsNumeric(Trim(InStrNumber + Space(1))) = False Or IsNumeric(Trim(InStrDevideNumber + Space(1))) = False Then
            GoTo Exit_Function
        End If

        WW_Number = CDbl(InStrNumber)
        WW_Devide = CDbl(InStrDevideNumber)
        WW_Result = WW_Number / WW_Devide
        ' Int floors toward minus infinity, so negative quotients also round up. -7 / 2 = -3.5
        ' floors to -4, 2 × -4 = -8 is not -7, and the result is -3.
        WW_Ret = Int(WW_Result)
        If WW_Devide * WW_Ret <> WW_Number Then
            WW_Ret = WW_Ret + 1
        End If
        P_GetNumRoundUp = WW_Ret

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　数値を万単位の文字列（小数第１位まで）で返す
    '引数　　：　InString        :数値文字列
    '備考　　：　1000未満の場合は長さ０
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetNumManKeta(ByVal InString As String) As String
        ' Expresses the number in units of ten thousand with one decimal digit, which is cut
        ' rather than rounded and is left off when it is 0. Values under 1000 and non-numeric text
        ' give "". 120000 gives '12', 12345 gives '1.2', 10500 gives '1' because 1.05 has 0 as its
        ' first decimal, and 1000 gives '0.1'.
        Dim WW_flgPoint As Boolean
        Dim WW_Man As Double
        Dim WW_I As Integer
        Dim WW_Seisu As String
        Dim WW_Shosu As String
        Dim WW_Str As String

        P_GetNumManKeta = ""
        If IsNumeric(Trim(InString + Space(1))) = False Then
            GoTo Exit_Function
        End If
        If CDbl(Trim(InString + Space(1))) < 1000 Then
            GoTo Exit_Function
        End If

        ' An exact multiple of ten thousand is formatted with group separators directly. Anything
        ' else is split as text at the point so that the first decimal digit can be taken without
        ' rounding.
        WW_Man = CDbl(Trim(InString + Space(1))) / 10000
        If Int(WW_Man) = WW_Man Then
            P_GetNumManKeta = P_NumFormatVB(WW_Man.ToString(), "#,##0")
        Else
            WW_Seisu = ""
            WW_Shosu = ""
            WW_flgPoint = False
            For WW_I = 1 To WW_Man.ToString().Length
                WW_Str = P_GetStringMid(WW_Man.ToString(), WW_I, 1)
                If WW_flgPoint Then
                    WW_Shosu = WW_Shosu & WW_Str
                ElseIf WW_Str = "." Then
                    WW_flgPoint = True
                Else
                    WW_Seisu = WW_Seisu & WW_Str
                End If
            Next
            ' Only the first decimal digit is kept; a '0' there means the value is shown as a
            ' whole number of ten-thousands.
            WW_Str = P_GetStringLeft(WW_Shosu, 1)
            If WW_Str <> "0" Then
                P_GetNumManKeta = P_NumFormatVB(WW_Seisu, "#,##0") & "." & WW_Str
            Else
                P_GetNumManKeta = P_NumFormatVB(WW_Seisu, "#,##0")
            End If
        End If

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　数値でない場合は "0" を返す
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetNumericData(ByVal InStrData As String) As String

        ' Returns the trimmed text when IsNumeric accepts it and '0' otherwise, so blank text,
        ' Nothing and words all become '0'. Numeric text passes through as written, thousands
        ' separators included.
        P_GetNumericData = "0"
        If IsNumeric(Trim(InStrData + Space(1))) Then
            P_GetNumericData = Trim(InStrData + Space(1))
        End If

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　偶数・奇数の判定
    '返り値　：　2:偶数　1:奇数
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetNumJudgeGusuKisu(ByVal InIntNumber As Integer) As Integer

        ' Checks whether halving leaves a fraction. 7 / 2 = 3.5 and Int gives 3, which differs, so
        ' 7 is odd; -3 / 2 = -1.5 floors to -2, still unequal, so -3 is odd; 0 counts as even. The
        ' initial 0 is always overwritten.
        P_GetNumJudgeGusuKisu = 0
        If Int(InIntNumber / 2) = InIntNumber / 2 Then
            P_GetNumJudgeGusuKisu = 2
        Else
            P_GetNumJudgeGusuKisu = 1
        End If

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　偶数・奇数の判定（小数の場合は最終桁で判定）
    '返り値　：　True:偶数　False:奇数
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetGusuKisu(ByVal InString As String) As Boolean
        ' For a whole number the test is Mod 2. For a number with a fraction, only the last
        ' significant decimal digit decides, so '2.34' counts as even and '1.5' as odd. Text that
        ' is not numeric returns True.
        Dim WW_Ketasu As Integer
        Dim WW_Long As Long

        P_GetGusuKisu = True
        If IsNumeric(Trim(InString & "")) = False Then
            GoTo Exit_Function
        End If

        ' P_GetShosuKetasu ignores trailing zeros, so '2.340' is formatted to two decimals and
        ' still ends in '4'. Formatting with exactly that many places reproduces the digits, so
        ' the rightmost character is the last significant decimal digit.
        If P_UmuShosu(CDbl(Trim(InString & ""))) Then
            WW_Ketasu = P_GetShosuKetasu(Trim(InString & ""))
            If WW_Ketasu > 0 Then
                Dim WW_Str As String
                WW_Str = P_NumFormatVB(Trim(InString & ""), P_GetNumFormatShosu(WW_Ketasu))
                Select Case P_GetStringRight(WW_Str, 1)
                    Case "1", "3", "5", "7", "9"
                        P_GetGusuKisu = False
                    Case "2", "4", "6", "8"
                        P_GetGusuKisu = True
                End Select
            Else
                WW_Long = CLng(Trim(InString & ""))
                If WW_Long Mod 2 <> 0 Then
                    P_GetGusuKisu = False
                Else
                    P_GetGusuKisu = True
                End If
            End If
        Else
            ' Whole numbers, including text such as '4.0', are tested as Long. A negative odd
            ' value gives a remainder of -1, which is still non-zero and so counts as odd.
            WW_Long = CLng(Trim(InString & ""))
            If WW_Long Mod 2 <> 0 Then
                P_GetGusuKisu = False
            Else
                P_GetGusuKisu = True
            End If
        End If

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　小数部の有無
    '返り値　：　True:小数部あり
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_UmuShosu(ByVal dValue As Double) As Boolean

        ' Subtracting Math.Floor leaves a fractional part from 0 up to 1 for negative values as
        ' well, so -2.5 - (-3) = 0.5 counts as having a fraction. A whole value reaches the end
        ' and returns the default False.
        If dValue - Math.Floor(dValue) <> 0 Then
            Return True
        End If

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　小数桁数（末尾の０を除く）を返す
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetShosuKetasu(ByVal InString As String) As Integer
        ' Returns the position of the last non-zero digit after the point, so '1.2300' gives 2 and
        ' '1.05' gives 2. Non-numeric text and whole values, including '3.000', give 0 because
        ' P_UmuShosu is checked first.
        Dim WW_flgPoint As Boolean
        Dim WW_I As Integer
        Dim WW_Ketasu As String
        Dim WW_Cnt As String
        Dim WW_Str As String

        P_GetShosuKetasu = 0
        If IsNumeric(Trim(InString & "")) = False Then
            GoTo Exit_Function
        End If
        If P_UmuShosu(CDbl(Trim(InString & ""))) = False Then
            GoTo Exit_Function
        End If

        InString = Trim(InString & "")
        WW_flgPoint = False
        WW_Ketasu = 0
        WW_Cnt = 0
        ' WW_Cnt counts every decimal digit, while WW_Ketasu moves only on a non-zero digit, so
        ' trailing zeros never raise the result.
        For WW_I = 1 To Len(InString)
            WW_Str = P_GetStringMid(InString, WW_I, 1)
            If WW_flgPoint = False Then
                If WW_Str = "." Then
                    WW_flgPoint = True
                End If
            Else
                WW_Cnt = WW_Cnt + 1
                If WW_Str <> "0" Then
                    WW_Ketasu = WW_Cnt
                End If
            End If
        Next
        P_GetShosuKetasu = WW_Ketasu

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　数値文字列を書式化する
    '引数　　：　InString        :数値文字列
    '　　      ：　InStrFormat     :書式
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_NumFormatVB(ByRef InString As String, ByRef InStrFormat As String) As String

        ' Returns "" for blank or non-numeric text. Otherwise the value goes through CDbl and the
        ' Format function, so the pattern follows Format's custom numeric syntax: '1234567' with
        ' '#,##0' gives '1,234,567', and '04' with '0' gives '4'. Both arguments are ByRef, but
        ' neither is changed.
        P_NumFormatVB = ""
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        If IsNumeric(InString) = False Then
            GoTo Exit_Function
        End If
        P_NumFormatVB = Format(CDbl(InString), InStrFormat)

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　指定桁で四捨五入する
    '引数　　：　InStrNumeric    :数値文字列
    '　　      ：　InIntFigure     :桁
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_Round(ByVal InStrNumeric As String, ByVal InIntFigure As Integer) As Double
        ' InIntFigure picks the digit that decides the rounding, and that digit is itself cleared.
        ' The value is shifted, floored with Int, and its last digit is compared with 4 to move
        ' the shifted number to the nearest ten. With 0 the value is only floored. Non-numeric
        ' text returns 0.
        Dim WW_Dbl As Double

        P_Round = 0
        If IsNumeric(Trim(InStrNumeric + Space(1))) = False Then
            GoTo Exit_Function
        End If

        If InIntFigure = 0 Then
            WW_Dbl = Int(CDbl(InStrNumeric))
        ElseIf InIntFigure > 0 Then
            ' For a positive figure, '1.2345' with 2 shifts to 123.45 and floors to 123. Its last
            ' digit 3 is not above 4, so it becomes 120, and dividing by 100 returns 1.2. With 3
            ' the shift gives 1234, the last digit 4 goes down to 1230, and the result is 1.23.
            WW_Dbl = CDbl(InStrNumeric) * 10 ^ InIntFigure
            WW_Dbl = Int(WW_Dbl)
            If CDbl(Right(CStr(WW_Dbl), 1)) > 4 Then
                WW_Dbl += 10 - Val(Right(CStr(WW_Dbl), 1))
            Else
                WW_Dbl -= Val(Right(CStr(WW_Dbl), 1))
            End If
            WW_Dbl /= 10 ^ InIntFigure
        Else
            ' Negative figures shift by one place less. With -1, 1234.56 floors to 1234 and rounds
            ' to 1230. With -2 it becomes 123, then 120, then is divided by 0.1, giving about
            ' 1200.
            WW_Dbl = CDbl(InStrNumeric) * 10 ^ (InIntFigure + 1)
            WW_Dbl = Int(WW_Dbl)
            If CDbl(Right(CStr(WW_Dbl), 1)) > 4 Then
                WW_Dbl += 10 - Val(Right(CStr(WW_Dbl), 1))
            Else
                WW_Dbl -= Val(Right(CStr(WW_Dbl), 1))
            End If
            WW_Dbl /= 10 ^ (InIntFigure + 1)
        End If
        P_Round = WW_Dbl

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　小数点以下を切り捨てた文字列を返す
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_Kirisute(ByVal InStrNumeric As String) As String
        ' Returns the characters before the first point as text, so '12.9' gives '12' and '-3.7'
        ' gives '-3'; the digits are cut, not rounded. Text with nothing before the point, such as
        ' '.5', and non-numeric text both give '0'.
        Dim WW_I As Integer
        Dim WW_Str As String

        P_Kirisute = "0"
        If IsNumeric(Trim(InStrNumeric + Space(1))) = False Then
            GoTo Exit_Function
        End If

        WW_Str = ""
        ' The original text is copied rather than the trimmed one, so leading spaces and any
        ' thousands separators stay in the result.
        For WW_I = 1 To InStrNumeric.Length
            If P_GetStringMid(InStrNumeric, WW_I, 1) = "." Then
                ' Setting the loop counter past the end makes Next finish the loop, so copying
                ' stops at the first point.
                WW_I = InStrNumeric.Length + 1
            Else
                WW_Str = WW_Str & P_GetStringMid(InStrNumeric, WW_I, 1)
            End If
        Next
        If WW_Str <> "" Then
            P_Kirisute = WW_Str
        End If

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列のバイト数(Shift-JIS)を返す
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_LenB(ByRef InString As String) As Long

        ' Returns 0 for Nothing, empty and all-blank text, even though blanks take up bytes;
        ' P_LenB_SPC counts them. Anything else is measured at its Shift-JIS size: ASCII and
        ' half-width katakana count 1 byte and full-width characters 2, so 'ABあ' → 4.
        P_LenB = 0
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        P_LenB = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(InString)

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列のバイト数(Unicode)を返す
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_LenB_Unicode(ByRef InString As String) As Long

        ' Counts UTF-16 bytes, two per code unit, so 'ABあ' gives 6. As with P_LenB, blank text or
        ' Nothing gives 0.
        P_LenB_Unicode = 0
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        P_LenB_Unicode = System.Text.Encoding.GetEncoding("unicode").GetByteCount(InString)

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列のバイト数(Shift-JIS)を返す（スペースも数える）
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_LenB_SPC(ByVal InString As String) As Integer

        ' Unlike P_LenB, spaces are counted, so '  ' gives 2, and appending "" turns Nothing into
        ' an empty string. Any exception from getting the encoding or from counting leaves the
        ' result at 0.
        P_LenB_SPC = 0
        Try
            P_LenB_SPC = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(InString & "")
        Catch ex As Exception
        End Try

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　指定バイト数以内の左文字列を返す
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_LeftB(ByRef InString As String, ByRef InDemandBytes As Long) As String
        ' Shortens the text one character at a time from the end until its Shift-JIS size fits, so
        ' a two-byte character is dropped whole rather than split: 'あいう' with a limit of 5 becomes
        ' 'あい' at 4 bytes. Text already within the limit comes back unchanged.
        Dim WW_LenB As Long = P_LenB(InString)
        Dim WW_Len As Long

        If WW_LenB > InDemandBytes Then
            WW_Len = Len(InString)
            Dim WW_Str As String = InString
            ' P_LenB counts an all-blank remainder as 0 bytes, so the loop also stops once only
            ' spaces are left.
            Do While WW_LenB > InDemandBytes
                WW_Len = WW_Len - 1
                WW_Str = Left(WW_Str, CInt(WW_Len))
                WW_LenB = P_LenB(WW_Str)
            Loop
            P_LeftB = WW_Str
        Else
            P_LeftB = InString
        End If

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　日付チェック
    '返り値　：　0:日付　1:日付でない
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_DateCheck(ByRef InData As String) As Integer

        ' Callers test the result with If P_DateCheck(...) Then, where any non-zero value means
        ' the text is not a date. Blank text or Nothing returns 1 without calling P_IsDate.
        If Trim(InData + Space(1)) = "" Then
            P_DateCheck = 1
        ElseIf P_IsDate(InData) = False Then
            P_DateCheck = 1
        Else
            P_DateCheck = 0
        End If

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　日付文字列を和暦カレンダーを使って指定形式に変換する
    '引数　　：　InIntOutMode    :出力形式
    '　　      ：　InData          :日付文字列
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_DateFormat(ByVal InIntOutMode As Integer, ByRef InData As String) As String
        ' Formats with .NET's JapaneseCalendar instead of the fixed offsets P_DateFormat2 uses.
        ' InData is ByRef and is overwritten with the normalised 'yyyy/MM/dd' form or with
        ' P_DateExtFormat's result, so the caller's variable changes. Returns "" when the text
        ' cannot be read as a date or when the mode is unknown.
        Dim WW_flgWareki As Boolean
        Dim WW_Culture As New System.Globalization.CultureInfo("ja-JP")
        ' With this calendar assigned to a ja-JP culture, 'gg' gives the era name and 'yy' the
        ' year within the era whenever a Date is formatted with this culture.
        WW_Culture.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()

        P_DateFormat = ""
        ' Text that P_IsDate accepts, Reiwa forms included, is rewritten as 'yyyy/MM/dd' through
        ' mode 0, which also drops any time.
        If P_IsDate(InData) Then
            InData = P_DateFormat2(InData, 0)
        End If
        ' Text that P_IsDate rejects gets a second reading through P_DateExtFormat, which takes
        ' digit-only dates and seven-character era-letter forms. This method therefore accepts
        ' more input shapes than P_DateFormat2.
        If P_IsDate(InData) = False Then
            InData = P_DateExtFormat(InData)
            If InData = "" Then
                GoTo Exit_Function
            End If
        End If

        If P_DateCheck(InData) = 0 Then
            Dim WW_NengoName As String
            Dim WW_NengoAlpha As String
            Dim WW_Nen As String
            Dim WW_Ret As String
            Dim WW_WarekiYYMMDD As String
            Dim WW_YYYYMMDD As String
            Dim WW_Date As Date

            ' WW_YYYYMMDD is compared with fixed eight-digit bounds as text, which orders the same
            ' way as the dates.
            WW_Date = CDate(InData)
            WW_YYYYMMDD = WW_Date.ToString("yyyyMMdd")
            WW_NengoName = ""
            WW_WarekiYYMMDD = ""
            WW_NengoAlpha = ""
            ' The lower bound matches the earliest date JapaneseCalendar supports. Earlier dates
            ' keep WW_flgWareki False and get Western output in the modes that test the flag.
            If WW_YYYYMMDD >= "18680908" Then
                If WW_YYYYMMDD < "20190501" Then
                    WW_WarekiYYMMDD = WW_Date.ToString("yyMMdd", WW_Culture)
                    WW_NengoName = WW_Date.ToString("gg", WW_Culture)
                    WW_flgWareki = True
                Else
                    ' From the Reiwa start the era year is computed as year - 2018 and padded to
                    ' two digits, while month and day come from characters 3 to 6 of the
                    ' calendar's own 'yyMMdd'. 2023/04/01 gives '050401' and the era name '令和'.
                    WW_Nen = Left(WW_YYYYMMDD, 4)
                    If IsNumeric(WW_Nen) Then
                        WW_Nen = P_NumFormatVB(CStr(CInt(WW_Nen) - 2018), "00")
                    End If
                    WW_WarekiYYMMDD = WW_Date.ToString("yyMMdd", WW_Culture)
                    WW_WarekiYYMMDD = WW_Nen & P_GetStringMid(WW_WarekiYYMMDD, 3, 4)
                    WW_NengoName = "令和"
                    WW_flgWareki = True
                End If
            Else
                WW_flgWareki = False
            End If

            If WW_flgWareki Then
                ' Maps the era name read from the calendar to its letter; for a name not listed,
                ' WW_NengoAlpha stays empty.
                Select Case WW_NengoName
                    Case "明治"
                        WW_NengoAlpha = "M"
                    Case "大正"
                        WW_NengoAlpha = "T"
                    Case "昭和"
                        WW_NengoAlpha = "S"
                    Case "平成"
                        WW_NengoAlpha = "H"
                    Case "令和"
                        WW_NengoAlpha = "R"
                End Select
            End If

            WW_Ret = ""
            ' Modes 2 and 12 show the full era name and modes 3 and 13 only its first character,
            ' so 2023/04/01 gives '令和05/04/01' and '令05/04/01'. Modes 4 and 14 use the letter,
            ' giving 'R05/04/01' and 'R05年04月01日'. Mode 15 is 'yyyyMMdd', 24 gives letter, era
            ' year and month as 'R05/04', and 25 gives '05/04/01' without a prefix.
            Select Case InIntOutMode
                Case 0
                    WW_Ret = WW_Date.ToString("yyyy/MM/dd")
                Case 1
                    WW_Ret = WW_Date.ToString("yy/MM/dd")
                Case 2
                    If WW_flgWareki Then
                        WW_Ret = WW_NengoName & WW_WarekiYYMMDD.Substring(0, 2) & "/" & WW_WarekiYYMMDD.Substring(2, 2) & "/" & WW_WarekiYYMMDD.Substring(4, 2)
                    Else
                        WW_Ret = WW_Date.ToString("yy/MM/dd")
                    End If
                Case 3
                    If WW_flgWareki Then
                        WW_Ret = WW_NengoName.Substring(0, 1) & WW_WarekiYYMMDD.Substring(0, 2) & "/" & WW_WarekiYYMMDD.Substring(2, 2) & "/" & WW_WarekiYYMMDD.Substring(4, 2)
                    Else
                        WW_Ret = WW_Date.ToString("yy/MM/dd")
                    End If
                Case 4
                    WW_Ret = WW_NengoAlpha & WW_WarekiYYMMDD.Substring(0, 2) & "/" & WW_WarekiYYMMDD.Substring(2, 2) & "/" & WW_WarekiYYMMDD.Substring(4, 2)
                Case 10
                    WW_Ret = WW_YYYYMMDD.Substring(0, 4) & "年" & WW_YYYYMMDD.Substring(4, 2) & "月" & WW_YYYYMMDD.Substring(6, 2) & "日"
                Case 11
                    WW_Ret = WW_YYYYMMDD.Substring(2, 2) & "年" & WW_YYYYMMDD.Substring(4, 2) & "月" & WW_YYYYMMDD.Substring(6, 2) & "日"
                Case 12
                    If WW_flgWareki Then
                        WW_Ret = WW_NengoName & WW_WarekiYYMMDD.Substring(0, 2) & "年" & WW_WarekiYYMMDD.Substring(2, 2) & "月" & WW_WarekiYYMMDD.Substring(4, 2) & "日"
                    Else
                        WW_Ret = WW_YYYYMMDD.Substring(2, 2) & "年" & WW_YYYYMMDD.Substring(4, 2) & "月" & WW_YYYYMMDD.Substring(6, 2) & "日"
                    End If
                Case 13
                    If WW_flgWareki Then
                        WW_Ret = WW_NengoName.Substring(0, 1) & WW_WarekiYYMMDD.Substring(0, 2) & "年" & WW_WarekiYYMMDD.Substring(2, 2) & "月" & WW_WarekiYYMMDD.Substring(4, 2) & "日"
                    Else
                        WW_Ret = WW_YYYYMMDD.Substring(2, 2) & "年" & WW_YYYYMMDD.Substring(4, 2) & "月" & WW_YYYYMMDD.Substring(6, 2) & "日"
                    End If
                Case 14
                    If WW_flgWareki Then
                        WW_Ret = WW_NengoAlpha & WW_WarekiYYMMDD.Substring(0, 2) & "年" & WW_WarekiYYMMDD.Substring(2, 2) & "月" & WW_WarekiYYMMDD.Substring(4, 2) & "日"
                    Else
                        WW_Ret = WW_YYYYMMDD.Substring(2, 2) & "年" & WW_YYYYMMDD.Substring(4, 2) & "月" & WW_YYYYMMDD.Substring(6, 2) & "日"
                    End If
                Case 15
                    WW_Ret = WW_Date.ToString("yyyyMMdd")
                Case 24
                    WW_Ret = WW_NengoAlpha & WW_WarekiYYMMDD.Substring(0, 2) & "/" & WW_WarekiYYMMDD.Substring(2, 2)
                Case 25
                    WW_Ret = WW_WarekiYYMMDD.Substring(0, 2) & "/" & WW_WarekiYYMMDD.Substring(2, 2) & "/" & WW_WarekiYYMMDD.Substring(4, 2)
            End Select
            ' An unknown mode leaves WW_Ret empty, so the result is "".
            P_DateFormat = WW_Ret
        End If

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　数字列・和暦記号付きの日付を yyyy/MM/dd 形式に変換する
    '引数　　：　InString        :YYYYMMDD / YYMMDD / MMDD / 記号+YYMMDD
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_DateExtFormat(ByVal InString As String) As String
        ' Turns three digit-only shapes and one era-letter shape into 'yyyy/MM/dd'; every other
        ' input gives "". Digit text of length 8 is read as yyyyMMdd, length 6 as yyMMdd and
        ' length 4 as MMdd in the current year. Seven characters made of an R, H, S, T or M in
        ' either case followed by six digits are read as era year, month and day.
        Dim WW_Ret As String
        ' The current year comes from the 'yyyyMMdd' form of P_GetDayOfNow, so the four-digit case
        ' depends on the clock: '0401' becomes '/04/01' in this year.
        Dim WW_YYYY As String = P_GetStringLeft(P_GetDayOfNow(110), 4)
        Dim WW_Str As String
        Dim WW_Nen As String

        WW_Ret = ""
        ' Digit-only text is handled entirely in this branch and never reaches the era-letter
        ' check. Lengths 5 and 7, and any other lengths not listed, give "".
        If IsNumeric(InString) Then
            Select Case InString.Length
                Case 8
                    WW_Str = P_GetStringLeft(InString, 4) & "/" & P_GetStringMid(InString, 5, 2) & "/" & P_GetStringRight(InString, 2)
                    If P_IsDate(WW_Str) Then
                        WW_Ret = CDate(WW_Str).ToString("yyyy/MM/dd")
                    End If
                ' Six digits are handed to CDate as 'yy/MM/dd', so the century comes from the
                ' culture's two-digit-year rule before the result is written with four digits.
                Case 6
                    WW_Str = P_GetStringLeft(InString, 2) & "/" & P_GetStringMid(InString, 3, 2) & "/" & P_GetStringRight(InString, 2)
                    If P_IsDate(WW_Str) Then
                        WW_Ret = CDate(WW_Str).ToString("yyyy/MM/dd")
                    End If
                Case 4
                    WW_Str = WW_YYYY & "/" & P_GetStringLeft(InString, 2) & "/" & P_GetStringRight(InString, 2)
                    If P_IsDate(WW_Str) Then
                        WW_Ret = CDate(WW_Str).ToString("yyyy/MM/dd")
                    End If
                Case 5, 7
                Case Else
            End Select
            GoTo Exit_Function
        End If

        ' A seven-character string whose first character is an era letter and whose last six
        ' characters are numeric is read as era year, month and day.
        If InString.Length = 7 Then
            WW_Str = P_GetStringLeft(InString, 1)
            If (StrConv(WW_Str, vbUpperCase) = "R" Or StrConv(WW_Str, vbUpperCase) = "H" Or StrConv(WW_Str, vbUpperCase) = "S" _
                Or StrConv(WW_Str, vbUpperCase) = "T" Or StrConv(WW_Str, vbUpperCase) = "M") _
                AndAlso IsNumeric(P_GetStringRight(InString, 6)) Then
                ' For R the Western year is the era year plus 2018, and the text is assembled
                ' directly without going through CDate, so 'R050401' gives '2023/04/01'.
                If StrConv(WW_Str, vbUpperCase) = "R" Then
                    WW_Nen = P_GetStringMid(InString, 2, 2)
                    WW_Nen = CStr(CInt(WW_Nen) + 2018)
                    WW_Ret = WW_Nen & "/" & P_GetStringMid(InString, 4, 2) & "/" & P_GetStringRight(InString, 2)
                Else
                    ' Other era letters add their era offset and build text such as 'H310430' →
                    ' '2019/04/30'. The result stays empty unless P_IsDate accepts that text.
                    WW_Nen = P_GetStringMid(InString, 2, 2)
                    Select Case StrConv(WW_Str, vbUpperCase)
                        Case "H" : WW_Nen = CStr(CInt(WW_Nen) + 1988)
                        Case "S" : WW_Nen = CStr(CInt(WW_Nen) + 1925)
                        Case "T" : WW_Nen = CStr(CInt(WW_Nen) + 1911)
                        Case "M" : WW_Nen = CStr(CInt(WW_Nen) + 1867)
                    End Select
                    WW_Str = WW_Nen & "/" & P_GetStringMid(InString, 4, 2) & "/" & P_GetStringRight(InString, 2)
                    If P_IsDate(WW_Str) Then
                        WW_Ret = CDate(WW_Str).ToString("yyyy/MM/dd")
                    End If
                End If
            End If
        End If

Exit_Function:
        P_DateExtFormat = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　YYYYMMDD を YYYY/MM/DD に変換する
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_DateFormatFrmYYYYMMDD(ByRef InString As String) As String

        ' Inserts slashes into exactly eight characters without checking them, so '20230401' gives
        ' '2023/04/01'. Any other length, and blank text, gives "". InString is ByRef but is not
        ' changed.
        P_DateFormatFrmYYYYMMDD = ""
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        If Len(InString) = 8 Then
            Dim WW_YYYY As String
            Dim WW_MM As String
            Dim WW_DD As String
            WW_YYYY = P_GetStringLeft(InString, 4)
            WW_MM = P_GetStringMid(InString, 5, 2)
            WW_DD = P_GetStringRight(InString, 2)
            P_DateFormatFrmYYYYMMDD = WW_YYYY & "/" & WW_MM & "/" & WW_DD
        End If

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　任意の文字数を戻す
    '返り値　：　
    '機能説明：　Microsoft.VisualBasic.Left() 誤動作解消
    '引数　　：　InString        :変換文字列
    '　　      ：　InGetSu         :取得したい文字数(文字単位)
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetStringLeft(ByVal InString As String, ByVal InGetSu As Integer) As String

        ' Returns at most InGetSu characters from the start, counting UTF-16 characters rather
        ' than bytes. Empty text, Nothing and a count of 0 or less give "", and a count beyond the
        ' length returns the whole text instead of throwing.
        Dim WW_Ret As String = ""
        '-----------------------------------------------------------------------------------------------
        '取得文字があるかチェック
        '-----------------------------------------------------------------------------------------------
        If Len(InString) = 0 Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------
        '指定文字数取得
        '-----------------------------------------------------------------------------------------------
        If InGetSu <= 0 Then
            '0以下を指定している場合
            GoTo Exit_Function
        End If
        If InGetSu > Len(InString) Then
            InGetSu = Len(InString)
        End If
        Dim WW_Str As String
        WW_Str = InString
        WW_Str = WW_Str.Substring(0, InGetSu)
        WW_Ret = WW_Str

Exit_Function:

        '-----------------------------------------------------------------------------------------------
        '戻り値セット
        '-----------------------------------------------------------------------------------------------
        P_GetStringLeft = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　左文字列を指定バイト数だけ返す
    '返り値　：　
    '機能説明：　Strings.Left()と違い指定バイト境界の全角文字を作らない
    '引数　　：　InString        :変換文字列
    '　　      ：　InGetSu         :取得したいバイト数(バイト単位)
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetStringLeftB(ByVal InString As String, ByVal InGetSu As Integer) As String
        ' Returns the longest leading run of whole characters whose Shift-JIS size, spaces
        ' included, fits InGetSu, so a two-byte character that would cross the limit is left out.
        ' 'AあB' with 2 gives 'A', and with 3 gives 'Aあ'.
        Dim I As Integer
        '-----------------------------------------------------------------------------------------------
        '定義
        '-----------------------------------------------------------------------------------------------
        Dim WW_Ret As String = ""
        Dim WW_RetTbl As String = ""
        Dim WW_Str As String = ""
        '-----------------------------------------------------------------------------------------------
        '取得文字があるかチェック
        '-----------------------------------------------------------------------------------------------
        If Len(InString) = 0 Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------
        '指定バイト数取得
        '-----------------------------------------------------------------------------------------------
        If InGetSu <= 0 Then
            '0バイト以下を指定している場合
            GoTo Exit_Function
        End If

        ' The size is measured again on the new character plus everything kept so far; adding the
        ' character in front or behind gives the same byte count. The loop stops at the first
        ' character that does not fit, even if a later one-byte character would have fitted.
        For I = 1 To InString.Length
            WW_Str = P_GetStringMid(InString, I, 1)
            If P_LenB_SPC(WW_Str + WW_RetTbl) > InGetSu Then
                Exit For
            End If
            '戻り文字の追加
            WW_RetTbl = WW_RetTbl & WW_Str
        Next

        WW_Ret = WW_RetTbl

Exit_Function:
        '-----------------------------------------------------------------------------------------------
        '戻り値セット
        '-----------------------------------------------------------------------------------------------
        P_GetStringLeftB = WW_Ret

    End Function
    ''' <summary>
    ''' Makes the same cut as P_GetStringLeftB and also returns in OutStrAmari the characters that
    ''' did not fit: 'あいうえ' with 5 bytes returns 'あい' and leaves 'うえ'. On empty text or a limit of 0
    ''' or less, OutStrAmari is not assigned, so the caller resets it beforehand.
    ''' </summary>
    Public Function P_GetStringLeftBandAmari(ByVal InString As String, ByVal InGetSu As Integer,
                                             ByRef OutStrAmari As String) As String
        Dim I As Integer
        '-----------------------------------------------------------------------------------------------
        '定義
        '-----------------------------------------------------------------------------------------------
        Dim WW_Ret As String = ""
        Dim WW_RetTbl As String = ""
        Dim WW_Str As String = ""
        '-----------------------------------------------------------------------------------------------
        '取得文字があるかチェック
        '-----------------------------------------------------------------------------------------------
        If Len(InString) = 0 Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------
        '指定バイト数取得
        '-----------------------------------------------------------------------------------------------
        If InGetSu <= 0 Then
            '0バイト以下を指定している場合
            GoTo Exit_Function
        End If

        For I = 1 To InString.Length
            WW_Str = P_GetStringMid(InString, I, 1)
            If P_LenB_SPC(WW_Str + WW_RetTbl) > InGetSu Then
                Exit For
            End If
            '戻り文字の追加
            WW_RetTbl = WW_RetTbl & WW_Str
        Next
        ' An empty remainder is what tells P_GetStringLengthTbl that the last line has been
        ' produced.
        If WW_RetTbl.Length >= InString.Length Then
            OutStrAmari = ""
        Else
            OutStrAmari = P_GetStringRight(InString, InString.Length - WW_RetTbl.Length)
        End If
        WW_Ret = WW_RetTbl

Exit_Function:
        '-----------------------------------------------------------------------------------------------
        '戻り値セット
        '-----------------------------------------------------------------------------------------------
        P_GetStringLeftBandAmari = WW_Ret

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　右文字列を指定文字数返す
    '返り値　：　
    '機能説明：　
    '引数　　：　InString        :変換文字列
    '　　      ：　InGetSu         :取得したい文字数(文字単位)
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetStringRight(ByVal InString As String, ByVal InGetSu As Integer) As String

        ' Returns the last InGetSu characters with the same clamping as P_GetStringLeft: empty
        ' text or a count of 0 or less gives "", and a larger count returns the whole text.
        Dim WW_Ret As String = ""
        '-----------------------------------------------------------------------------------------------
        '取得文字があるかチェック
        '-----------------------------------------------------------------------------------------------
        If Len(InString) = 0 Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------
        '指定文字数取得
        '-----------------------------------------------------------------------------------------------
        If InGetSu <= 0 Then
            '0以下を指定している場合
            GoTo Exit_Function
        End If
        If InGetSu > Len(InString) Then
            InGetSu = Len(InString)
        End If
        Dim WW_Str As String
        WW_Str = InString
        WW_Str = WW_Str.Substring(WW_Str.Length - InGetSu, InGetSu)
        WW_Ret = WW_Str

Exit_Function:
        '-----------------------------------------------------------------------------------------------
        '戻り値セット
        '-----------------------------------------------------------------------------------------------
        P_GetStringRight = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　右文字列を指定バイト数返す
    '返り値　：　
    '機能説明：　Microsoft.VisualBasic.Right() 誤動作解消
    '　　　　　：　InGetSu         :取得したいバイト数(バイト単位)
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetStringRightB(ByVal InString As String, ByVal InGetSu As Integer) As String
        '-----------------------------------------------------------------------------------------------
        '定義
        '-----------------------------------------------------------------------------------------------
        Dim WW_Ret As String = ""
        ' Walks from the end, putting each character in front of those already kept while the
        ' Shift-JIS size still fits, so a two-byte character at the cut is left out. 'ABあい' with 3
        ' bytes gives 'い' and with 5 gives 'Bあい'. P_GetStringAddHeadSpace uses this to right-align
        ' text after padding its front.
        Dim WW_RetTbl As String = ""
        Dim WW_Str As String = ""
        Dim I As Integer

        '-----------------------------------------------------------------------------------------------
        '取得文字があるかチェック
        '-----------------------------------------------------------------------------------------------
        If Len(InString) = 0 Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------
        '指定バイト数取得
        '-----------------------------------------------------------------------------------------------
        If InGetSu <= 0 Then
            '0バイト以下を指定している場合
            GoTo Exit_Function
        End If
        For I = InString.Length To 1 Step -1
            WW_Str = P_GetStringMid(InString, I, 1)
            If P_LenB_SPC(WW_Str + WW_RetTbl) > InGetSu Then
                Exit For
            End If
            '戻り文字の追加
            WW_RetTbl = WW_Str + WW_RetTbl
        Next

        WW_Ret = WW_RetTbl

Exit_Function:

        '-----------------------------------------------------------------------------------------------
        '戻り値セット
        '-----------------------------------------------------------------------------------------------
        P_GetStringRightB = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　任意の文字数を戻す
    '返り値　：　
    '機能説明：　Microsoft.VisualBasic.Mid ()
    '引数　　：　InString        :変換文字列
    '　　      ：　InStartPosition:取得開始位置
    '　　　　　：　InGetSu         :取得したい文字数(文字単位)
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetStringMid(ByVal InString As String, ByVal InStartPosition As Integer, ByVal InGetSu As Integer) As String

        ' Works like Mid with a 1-based start. Empty text, a start past the end or a count of 0 or
        ' less give "", and the count is shortened to what is left, so 'ABCDE' from 4 for 5 gives
        ' 'DE'.
        Dim WW_Ret As String = ""
        '-----------------------------------------------------------------------------------------------
        '取得文字があるかチェック
        '-----------------------------------------------------------------------------------------------
        If Len(InString) = 0 Then
            GoTo Exit_Function

        End If

        '-----------------------------------------------------------------------------------------------
        '指定データ取得
        '-----------------------------------------------------------------------------------------------
        If InStartPosition > Len(InString) Then
            GoTo Exit_Function

        End If
        If InGetSu <= 0 Then
            '0以下を指定している場合
            GoTo Exit_Function
        End If

        ' The characters left from the start number length - start + 1, which is 5 - 4 + 1 = 2 in
        ' that example.
        If InGetSu > Len(InString) - InStartPosition + 1 Then
            InGetSu = Len(InString) - InStartPosition + 1
        End If
        Dim WW_Str As String
        WW_Str = InString
        WW_Str = WW_Str.Substring(InStartPosition - 1, InGetSu)
        WW_Ret = WW_Str

Exit_Function:

        '-----------------------------------------------------------------------------------------------
        '戻り値セット
        '-----------------------------------------------------------------------------------------------
        P_GetStringMid = WW_Ret

    End Function


    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列を指定バイト数ごとの行に分割する
    '返り値　：　行数
    '機能説明：　
    '引数　　：　InIntMaxBytes   :１行の上限バイト数
    '　　      ：　InString        :変換文字列
    '　　　　　：　OutStrTbl(Strings):１行バイト数以内の文字列テーブル
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetStringLengthTbl(ByVal InIntMaxBytes As Integer,
                                         ByVal InString As String, ByRef OutStrTbl() As String) As Integer
        ' Splits text into lines that fit InIntMaxBytes Shift-JIS bytes and returns how many lines
        ' there are. OutStrTbl is filled from index 1 and index 0 stays unused, so the return
        ' value is also the last index. The lines may come back narrowed, because a half-width
        ' version is tried before any splitting. P_LenB counts blank text as 0 bytes, so blank
        ' text is one line.
        Dim WW_Index As Integer
        Dim WW_StrBuff As String

        '戻り値の設定
        P_GetStringLengthTbl = 0
        WW_Index = 0
        ' ReDim without Preserve replaces whatever array the caller passed in.
        ReDim OutStrTbl(WW_Index)

        WW_StrBuff = InString
        If InIntMaxBytes >= P_LenB(WW_StrBuff) Then
            WW_Index = WW_Index + 1
            ReDim Preserve OutStrTbl(WW_Index)
            OutStrTbl(WW_Index) = WW_StrBuff
            '戻り値の設定
            P_GetStringLengthTbl = WW_Index
            GoTo Exit_Function
        End If
        '半角変換を行いバイト数を取得する
        WW_StrBuff = StrConv(InString, vbNarrow)
        ' If narrowing full-width letters, digits and katakana makes the text fit, the narrowed
        ' text becomes the single line: 'ＡＢＣＤＥ' at 10 bytes becomes 'ABCDE' at 5 and fits a limit
        ' of 6.
        If InIntMaxBytes >= P_LenB(WW_StrBuff) Then
            WW_Index = WW_Index + 1
            ReDim Preserve OutStrTbl(WW_Index)
            OutStrTbl(WW_Index) = WW_StrBuff
            '戻り値の設定
            P_GetStringLengthTbl = WW_Index
            GoTo Exit_Function
        End If

        '１行が複数行になる場合
        Dim flgEndFLG As Boolean
        Dim WW_StrAmari As String
        flgEndFLG = False
        ' Otherwise the narrowed text is cut repeatedly. Each pass stores the part that fits and
        ' continues with the remainder until none is left, so 'あいうえお' with 4 bytes gives 'あい',
        ' 'うえ' and 'お' and returns 3.
        Do Until flgEndFLG
            WW_StrAmari = ""
            WW_StrBuff = P_GetStringLeftBandAmari(WW_StrBuff, InIntMaxBytes, WW_StrAmari)
            WW_Index = WW_Index + 1
            ReDim Preserve OutStrTbl(WW_Index)
            OutStrTbl(WW_Index) = WW_StrBuff

            If WW_StrAmari = "" Then
                flgEndFLG = True
            Else
                WW_StrBuff = WW_StrAmari
            End If
        Loop
        '戻り値の設定
        P_GetStringLengthTbl = WW_Index
Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　システム日付の取得
    '返り値　：　
    '機能説明：　Today()
    '引数　　：　なし
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetSystemDate() As String
        ' Today carries no time. The implicit conversion of that Date to String shows only the
        ' date part, in the current culture's short date format.
        Dim wwDate As Date

        wwDate = Today
        P_GetSystemDate = wwDate

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　フル パス名からファイル名を取得する
    '返り値　：　
    '機能説明：　Dir()
    '引数　　：　InStrFullName   : 文字列 (String)を指定します。フル パス名を指定します。
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetFileName(ByVal InStrFullName As String) As String
        ' Scans backward for the last '\' or ':' and returns what follows it, so 'C:\a\b.txt' and
        ' 'C:b.txt' both give 'b.txt'. Text with neither separator is returned whole, and '/' is
        ' not treated as a separator here.
        Dim wwflgEndFLG As Boolean
        Dim WW_PathLen As Integer
        Dim wwI As Integer
        Dim wwStr As String
        Dim WW_Ret As String

        WW_Ret = ""
        If Trim(InStrFullName + Space(1)) = "" Then
            GoTo Exit_Function
        End If

        WW_PathLen = Len(InStrFullName)
        wwflgEndFLG = False
        ' When no separator is found, the For loop ends with wwI at 0, so the Right call below
        ' takes the full length.
        For wwI = WW_PathLen To 1 Step -1
            wwStr = Mid(InStrFullName, wwI, 1)
            If wwStr = "\" Or wwStr = ":" Then
                '終了処理
                wwflgEndFLG = True
            Else
                '次の文字位置設定
            End If
            If wwI <= 0 Then
                wwflgEndFLG = True
            End If
            If wwflgEndFLG = True Then
                Exit For
            End If

        Next
        WW_Ret = Right(InStrFullName, WW_PathLen - wwI)

Exit_Function:
        P_GetFileName = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　フル パス名からファイル名とパスを取得する
    '返り値　：　
    '機能説明：　Dir()
    '引数　　：　InStrFullName   : 文字列 (String)を指定します。フル パス名を指定します。
    '　　　　：　OutStrPathName  : 返却
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetFileAndPathName(ByVal InStrFullName As String, ByRef OutStrPathName As String) As String
        ' Uses the same backward scan as P_GetFileName, and the path part keeps its separator:
        ' 'C:\a\b.txt' gives path 'C:\a\' and name 'b.txt'. With no separator the path is "", and
        ' blank input sets both to "".
        Dim wwflgEndFLG As Boolean
        Dim WW_PathLen As Integer
        Dim wwI As Integer
        Dim wwStr As String
        Dim WW_Ret As String

        WW_Ret = ""
        OutStrPathName = ""
        If Trim(InStrFullName + Space(1)) = "" Then
            GoTo Exit_Function
        End If

        WW_PathLen = Len(InStrFullName)
        wwflgEndFLG = False
        For wwI = WW_PathLen To 1 Step -1
            wwStr = Mid(InStrFullName, wwI, 1)
            If wwStr = "\" Or wwStr = ":" Then
                '終了処理
                wwflgEndFLG = True
            Else
                '次の文字位置設定
            End If

            If wwI <= 0 Then
                wwflgEndFLG = True
            End If
            If wwflgEndFLG = True Then
                Exit For
            End If

        Next
        OutStrPathName = Left(InStrFullName, wwI)
        WW_Ret = Right(InStrFullName, WW_PathLen - wwI)

Exit_Function:
        P_GetFileAndPathName = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　フルパス文字列からパスとファイル名に分離する
    '返り値　：　なし
    '機能説明：　
    '引数　　：　InStrFullName       : 文字列 (String)を指定します。フル パス名を指定します。
    '           OutStrPathName     :分離したパス名を返す
    '           OutStrFileName     :分離したファイル名を返す
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetPathFileName(ByVal InStrFullName As String, ByRef OutStrPathName As String, ByRef OutStrFileName As String) As Boolean
        ' Splits the same way as P_GetFileAndPathName, returning both parts through ByRef
        ' arguments along with True. Blank input returns False and leaves both arguments as they
        ' were.
        Dim wwflgEndFLG As Boolean
        Dim WW_PathLen As Integer
        Dim wwI As Integer
        Dim wwStr As String
        Dim WW_Ret As Boolean

        WW_Ret = False

        If Trim(InStrFullName + Space(1)) = "" Then
            GoTo Exit_Function
        End If

        WW_PathLen = Len(InStrFullName)
        wwflgEndFLG = False
        For wwI = WW_PathLen To 1 Step -1
            wwStr = Mid(InStrFullName, wwI, 1)
            If wwStr = "\" Or wwStr = ":" Then
                '終了処理
                wwflgEndFLG = True
            Else
                '次の文字位置設定
            End If

            If wwI <= 0 Then
                wwflgEndFLG = True
            End If
            If wwflgEndFLG = True Then
                Exit For
            End If
        Next
        OutStrPathName = Left(InStrFullName, wwI)
        OutStrFileName = Right(InStrFullName, WW_PathLen - wwI)
        WW_Ret = True

Exit_Function:
        P_GetPathFileName = WW_Ret

    End Function
    ''' <summary>
    ''' Mode 0 removes one trailing '\' and mode 1 adds one when it is missing: 'C:\a\' with 0 gives
    ''' 'C:\a', and 'C:\a' with 1 gives 'C:\a\'. Any other mode, or text already in the wanted
    ''' shape, comes back unchanged; blank text gives "".
    ''' </summary>
    Public Function P_GetPathNameChange(ByVal InStrPathName As String, ByVal InIntMode As Integer) As String
        Dim WW_Ret As String
        Dim wwflgEndFLG As Boolean
        WW_Ret = ""

        If Trim(InStrPathName + Space(1)) = "" Then
            GoTo Exit_Function
        End If

        wwflgEndFLG = False
        If Mid(InStrPathName, InStrPathName.Length, 1) = "\" Then
            If InIntMode = 0 Then
                WW_Ret = InStrPathName.Substring(0, InStrPathName.Length - 1)
            Else
                WW_Ret = InStrPathName
            End If
        Else
            If InIntMode = 1 Then
                WW_Ret = InStrPathName & "\"
            Else
                WW_Ret = InStrPathName
            End If
        End If

Exit_Function:

        P_GetPathNameChange = WW_Ret

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　ファイルの拡張子(.含まず)を返す
    '　　　　　　　拡張子がない場合は長さ０のデータ
    '返り値　：　
    '機能説明：　Dir()
    '引数　　：　InFileName   : 文字列 (String)を指定します。フル パス名を指定します。
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetFileExtMark(ByRef InFileName As String) As String
        ' Collects characters from the end into WW_MojiTbl until a point is found, then reverses
        ' them, so 'a.txt' gives 'txt'. Only the last point counts, so 'a.tar.gz' gives 'gz'. No
        ' point, or a point as the last character as in 'file.', gives "". InFileName is ByRef but
        ' is not changed.
        Dim WW_Ret As String
        Dim WW_flgEndFLG As Boolean
        Dim WW_Flag As Boolean
        Dim WW_I As Integer
        Dim WW_CurrentPoint As Integer
        Dim WW_MojiSuu As Integer
        Dim WW_MojiTbl() As String
        Dim WW_MojiBuff As String

        WW_Ret = ""

        If Trim(InFileName + Space(1)) = "" Then
            GoTo Exit_Function
        End If

        WW_MojiSuu = InFileName.Length
        WW_flgEndFLG = False
        WW_Flag = False
        WW_CurrentPoint = WW_MojiSuu
        WW_I = 0
        ReDim WW_MojiTbl(WW_I)
        ' The loop also stops at the first character, so a name that starts with a point, such as
        ' '.cfg', still gives 'cfg'.
        Do Until WW_flgEndFLG
            If P_GetStringMid(InFileName, WW_CurrentPoint, 1) = "." Then
                WW_Flag = True
                WW_flgEndFLG = True
            Else
                WW_I = WW_I + 1
                ReDim Preserve WW_MojiTbl(WW_I)
                WW_MojiTbl(WW_I) = P_GetStringMid(InFileName, WW_CurrentPoint, 1)
            End If
            WW_CurrentPoint = WW_CurrentPoint - 1
            If WW_CurrentPoint <= 0 Then
                WW_flgEndFLG = True
            End If
        Loop
        WW_MojiBuff = ""
        ' WW_MojiTbl holds the extension back to front from index 1, so it is read from WW_I down
        ' to 1.
        If WW_Flag And WW_I > 0 Then
            For WW_CurrentPoint = WW_I To 1 Step -1
                WW_MojiBuff = WW_MojiBuff & WW_MojiTbl(WW_CurrentPoint)
            Next

        End If
        WW_Ret = WW_MojiBuff
Exit_Function:

        P_GetFileExtMark = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　フルパスからパス名を返す
    '返り値　：　
    '機能説明：　Dir()
    '引数　　：　InStrFullName   : 文字列 (String)を指定します。フル パス名を指定します。
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetFileDir(ByVal InStrFullName As String) As String
        ' Blank input gives ""; otherwise this is the same backward scan as P_GetFileName, except
        ' that '/' also ends it.
        Dim WW_Ret As String
        Dim wwPathLen As Integer
        Dim wwflgEndFLG As Boolean
        Dim wwI As Integer
        Dim wwStr As String

        WW_Ret = ""

        If Trim(InStrFullName + Space(1)) = "" Then
            GoTo Exit_Function
        End If

        wwPathLen = Len(InStrFullName)
        wwflgEndFLG = False
        For wwI = wwPathLen To 1 Step -1
            wwStr = Mid(InStrFullName, wwI, 1)
            ' Mono のファイル選択ダイアログは / 区切りのパスを返すので、/ でも区切る
            If wwStr = "\" Or wwStr = "/" Or wwStr = ":" Then
                '終了処理
                wwflgEndFLG = True
            Else
                '次の文字位置設定
            End If

            If wwI <= 0 Then
                wwflgEndFLG = True
            End If
            If wwflgEndFLG = True Then
                Exit For
            End If
        Next
        ' Returns the directory with its trailing '\' (or '/'): 'C:\a\b.txt' → 'C:\a\', '/a/b.txt' → '/a/'. A
        ' bare file name gives an empty string.
        WW_Ret = Left(InStrFullName, wwI)

Exit_Function:
        P_GetFileDir = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　小数点以下を切り上げる
    '返り値　：　
    '機能説明：　
    '引数　　：　InStrNumeric    : 数字文字列 (String)を指定します。
    '    　　　：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_RoundUp(ByVal InStrNumeric As String) As Integer

        ' Rounds up to the next whole number when there is a fraction, so 2.1 gives 3 and -2.5
        ' gives -2. Whole values come back unchanged, and blank or non-numeric text gives 0.
        P_RoundUp = 0
        '-----------------------------------------------------------------------------------------------------------
        '文字列がなし
        '-----------------------------------------------------------------------------------------------------------
        If Trim(InStrNumeric + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        '-----------------------------------------------------------------------------------------------------------
        '文字列が数値でない
        '-----------------------------------------------------------------------------------------------------------
        If IsNumeric(InStrNumeric) = False Then
            GoTo Exit_Function
        End If
        '-----------------------------------------------------------------------------------------------------------
        '文字列が数値
        '-----------------------------------------------------------------------------------------------------------
        If P_Kirisute(CDbl(InStrNumeric)) <> CDbl(InStrNumeric) Then
            ' P_Kirisute returns the digits before the point as text, and the comparison turns
            ' that back into a number, so any fractional part makes the two sides differ. Int
            ' floors, so Int + 1 is the ceiling for negatives too: Int(-2.5) = -3, plus 1 is -2.
            P_RoundUp = Int(CDbl(InStrNumeric)) + 1
        Else
            P_RoundUp = Fix(P_Kirisute(InStrNumeric))
        End If


Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　年月日に日付を加算する
    '返り値　：　
    '機能説明：　
    '引数　　：　　InDayNumber:  加算日数
    '           ：　InStringDate:   年月日 (date)を指定します。
    '    　　　：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDateAddDay(ByVal InDayNumber As Integer, ByVal InStringDate As String) As String
        ' Adds InDayNumber days, with a negative count going back, and returns 'yyyy/MM/dd', or ""
        ' when P_IsDate rejects the text. 'R05/04/30' plus 1 gives '2023/05/01'.
        Dim wwDateString As String
        Dim wwDateOld As Date

        P_GetDateAddDay = ""
        '-----------------------------------------------------------------------------------------------------------
        '日付が日付型でない
        '-----------------------------------------------------------------------------------------------------------
        If P_IsDate(InStringDate) = False Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------------------
        '年月日が和暦形式の場合に西暦にする
        '-----------------------------------------------------------------------------------------------------------
        If StrConv(P_GetStringLeft(InStringDate, 1), vbUpperCase) = "R" _
        Or StrConv(P_GetStringLeft(InStringDate, 1), vbUpperCase) = "令和" _
        Or StrConv(P_GetStringLeft(InStringDate, 1), vbUpperCase) = "令" Then
            '和暦を西暦に変換
            wwDateString = P_DateFormat2(InStringDate, 0)
            ' Reiwa text is first turned into Western 'yyyy/MM/dd' through P_DateFormat2, so CDate
            ' receives plain Western text.
            wwDateOld = CDate(wwDateString)
            P_GetDateAddDay = wwDateOld.AddDays(InDayNumber).ToString("yyyy/MM/dd")
        Else
            wwDateOld = CDate(InStringDate)
            ' Other text that P_IsDate accepted goes to CDate as it is; any time part is dropped
            ' by the final format.
            P_GetDateAddDay = wwDateOld.AddDays(InDayNumber).ToString("yyyy/MM/dd")

        End If
Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　年月日に月数を加算する
    '返り値　：　
    '機能説明：　
    '引数　　：　　InMmNumber:  加算月数
    '           ：　InStringDate:   年月日 (date)を指定します。
    '    　　　：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDateAddMonth(ByVal InMmNumber As Integer, ByVal InStringDate As String) As String
        ' Adds months the way P_GetDateAddDay adds days. AddMonths keeps the day where it can and
        ' otherwise uses the last day of the target month, so '2023/01/31' plus 1 gives
        ' '2023/02/28'.
        Dim wwDateString As String
        Dim wwDateOld As Date


        P_GetDateAddMonth = ""
        '-----------------------------------------------------------------------------------------------------------
        '日付が日付型でない
        '-----------------------------------------------------------------------------------------------------------
        If P_IsDate(InStringDate) = False Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------------------
        '年月日が和暦形式の場合に西暦にする
        '-----------------------------------------------------------------------------------------------------------
        If StrConv(P_GetStringLeft(InStringDate, 1), vbUpperCase) = "R" _
        Or StrConv(P_GetStringLeft(InStringDate, 1), vbUpperCase) = "令和" _
        Or StrConv(P_GetStringLeft(InStringDate, 1), vbUpperCase) = "令" Then
            '和暦を西暦に変換
            wwDateString = P_DateFormat2(InStringDate, 0)
            wwDateOld = CDate(wwDateString)
            P_GetDateAddMonth = wwDateOld.AddMonths(InMmNumber).ToString("yyyy/MM/dd")
        Else
            wwDateOld = CDate(InStringDate)
            P_GetDateAddMonth = wwDateOld.AddMonths(InMmNumber).ToString("yyyy/MM/dd")

        End If

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　年月日の月の初日を検索する
    '返り値　：　
    '機能説明：　
    '引数　　：　　InStringDate:   年月日 (date)を指定する。(yy /MM の形式でも可)
    '           ：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDateFirstDay(ByVal InStringDate As String) As String
        ' Returns the first day of the date's month as 'yyyy/MM/01', or "" for text P_IsDate
        ' rejects. The 'yyyyMMdd' text from mode 201 supplies the year at 0-3 and the month at
        ' 4-5.
        Dim I_DateString As String
        Dim wwDateBuff As String


        P_GetDateFirstDay = ""
        '-----------------------------------------------------------------------------------------------------------
        '日付が日付型でない
        '-----------------------------------------------------------------------------------------------------------
        If P_IsDate(InStringDate) = False Then
            GoTo Exit_Function
        End If

        'DB登録形式に変換
        I_DateString = P_DateFormat2(InStringDate, 201)
        wwDateBuff = I_DateString.Substring(0, 4) & "/" & I_DateString.Substring(4, 2) & "/01"
        P_GetDateFirstDay = wwDateBuff
Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　年月日の月の月末日を検索する
    '返り値　：　
    '機能説明：　
    '引数　　：　　InStringDate:   年月日 (date)を指定する。(yy /MM の形式でも可)
    '           ：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDateFinishDay(ByVal InStringDate As String) As String
        Dim wwDateFinish As String

        P_GetDateFinishDay = ""
        '-----------------------------------------------------------------------------------------------------------
        '日付が日付型でない
        '-----------------------------------------------------------------------------------------------------------
        If P_IsDate(InStringDate) = False Then
            GoTo Exit_Function
        End If

        '指定月の初日を求める
        wwDateFinish = P_GetDateFirstDay(InStringDate)
        ' '2024/02/15' becomes '2024/02/01', then '2024/03/01', then one day earlier '2024/02/29',
        ' so month lengths and leap years come from the calendar rather than from a table.
        wwDateFinish = P_GetDateAddMonth(1, wwDateFinish)
        '指定月の月末は、翌月の月の初日-１日なので
        P_GetDateFinishDay = P_GetDateAddDay(-1, wwDateFinish)

Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　年月日の月の初日の前日（前月末日）を検索する
    '返り値　：　
    '機能説明：　
    '引数　　：　　InStringDate:   年月日 (date)を指定する。(yy /MM の形式でも可)
    '           ：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDateLastDay(ByVal InStringDate As String) As String
        ' Returns the day before the first of the month, which is the last day of the previous
        ' month: '2023/03/15' gives '2023/02/28'. Text that P_IsDate rejects gives "".
        Dim webDateFirstday As String

        P_GetDateLastDay = ""
        '-----------------------------------------------------------------------------------------------------------
        '日付が日付型でない
        '-----------------------------------------------------------------------------------------------------------
        If P_IsDate(InStringDate) = False Then
            GoTo Exit_Function
        End If


        'まず、その月の初日を求める
        webDateFirstday = P_GetDateFirstDay(InStringDate)
        'その月の初日の１日前
        P_GetDateLastDay = P_GetDateAddDay(-1, webDateFirstday)

Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　年月の月末日付(DD)を返却する
    '返り値　：　
    '機能説明：　
    '引数　　：　　InStrYYYY:   年
    '           ：　InStrMM:   月
    '           ：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDateYYYYMMLastDD(ByVal InStrYYYY As String, ByVal InStrMM As String) As String
        ' Builds the first day from the year and month text and returns only the two-character day
        ' of the month's last day. '2024' and '2' give '2024/2/01', then '2024/02/29', then '29'.
        ' A year or month that does not form a valid date gives "".
        Dim wwDateFinishDay As String
        Dim wwDateStr As String

        P_GetDateYYYYMMLastDD = ""
        'まず、その月の初日を求める
        wwDateStr = InStrYYYY & "/" & InStrMM & "/01"
        If P_IsDate(wwDateStr) = False Then
            GoTo Exit_Function
        End If

        '当月の月末を求める
        wwDateFinishDay = P_GetDateFinishDay(wwDateStr)
        'DDの部分
        P_GetDateYYYYMMLastDD = P_GetStringRight(wwDateFinishDay, 2)

Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　２つの日付の差を取得する（和暦入力も可）
    'IN:InStrInterval : Y:年 M:月 D:日
    'IN:InStrDateBig1 : Yyyy/MM/DD or yy/MM/dd & 和暦
    'IN:InStrDateSmall2 : Yyyy/MM/DD or yy/MM/dd & 和暦
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDateDiff(ByVal InStrInterval As String, ByVal InStrDateBig1 As String, ByVal InStrDateSmall2 As String) As String
        ' Returns the difference from InStrDateSmall2 to InStrDateBig1 as text: positive when the
        ' first argument is later, negative otherwise, and "" when either is not a date. Both
        ' sides go through P_DateFormat2 mode 0, so Reiwa input is accepted and any time is
        ' dropped.
        Dim wwDateString1 As String

        P_GetDateDiff = ""
        '-----------------------------------------------------------------------------------------------------------
        '日付が日付型でない
        '-----------------------------------------------------------------------------------------------------------
        If P_IsDate(Trim(InStrDateBig1 + Space(1))) = False Then
            GoTo Exit_Function
        End If

        If P_IsDate(Trim(InStrDateSmall2 + Space(1))) = False Then
            GoTo Exit_Function
        End If

        ' The interval letter is matched after upper-casing, and anything other than Y or M is
        ' counted in days.
        wwDateString1 = StrConv(InStrInterval, vbUpperCase)
        If wwDateString1 = "Y" Then '年
            ' DateDiff with years or months counts calendar boundaries crossed, not completed
            ' periods: 2022/12/31 to 2023/01/01 is 1 year, and 2023/01/31 to 2023/02/01 is 1
            ' month. The week arguments only matter for week intervals.
            P_GetDateDiff = DateDiff(DateInterval.Year, DateValue(P_DateFormat2(InStrDateSmall2, 0)), DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        ElseIf wwDateString1 = "M" Then '月
            P_GetDateDiff = DateDiff(DateInterval.Month, DateValue(P_DateFormat2(InStrDateSmall2, 0)), DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        ElseIf wwDateString1 = "D" Then '日
            P_GetDateDiff = DateDiff(DateInterval.Day, DateValue(P_DateFormat2(InStrDateSmall2, 0)), DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        Else
            P_GetDateDiff = DateDiff(DateInterval.Day, DateValue(P_DateFormat2(InStrDateSmall2, 0)), DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        End If

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　年齢計算
    '返り値　：　
    '機能説明：　
    '     ：　InStrDateBD:   誕生日 (date)を指定します。
    '    　　　：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetAges(ByVal InStrDateNow As String, ByVal InStrDateBD As String) As String
        ' Returns the number of full years between the birthday and InStrDateNow as text. An
        ' invalid InStrDateNow means today, and an invalid birthday gives '0'. The 'yyyy/MM/dd'
        ' strings from P_DateFormat2 and P_GetDayOfNow are converted implicitly to DateTime when
        ' assigned.
        Dim WW_DateNow As System.DateTime
        Dim WW_DateBD As System.DateTime
        Dim WW_Age As Integer
        P_GetAges = "0"

        If P_IsDate(Trim(InStrDateNow & "")) = False Then
            WW_DateNow = P_GetDayOfNow(0)
        Else
            WW_DateNow = P_DateFormat2(InStrDateNow, 0)
        End If

        If P_IsDate(Trim(InStrDateBD + Space(1))) = False Then
            GoTo Exit_Function
        End If

        WW_DateBD = P_DateFormat2(InStrDateBD, 0)
        ' The year difference is one too many until the birthday is reached: for now 2024/03/10
        ' and birthday 2000/03/11 it is 24, and the day test below lowers it to 23.
        WW_Age = WW_DateNow.Year - WW_DateBD.Year
        ' AndAlso binds tighter than OrElse, so the test reads as an earlier month, or the same
        ' month with an earlier day. A 29 February birthday therefore counts as reached on 1 March
        ' in a non-leap year.
        If (WW_DateNow.Month < WW_DateBD.Month) OrElse
           (WW_DateNow.Month = WW_DateBD.Month) AndAlso (WW_DateNow.Day < WW_DateBD.Day) Then
            WW_Age = WW_Age - 1
        End If
        P_GetAges = WW_Age.ToString

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　指定月数前日数を取得（半年間 -6）
    '返り値　：　
    '機能説明：　
    '引数　　：　InIntMonths count Of months
    '            InStringDate:   年月日 (date)を指定します。
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDateMonthBeforeDay(ByVal InIntMonths As Integer, ByVal InStringDate As String) As String
        ' Moves InIntMonths months and then back one day, which gives the last day of a period
        ' that many months long. 6 with '2023/04/01' gives '2023/10/01' and then '2023/09/30'; -6
        ' with '2023/07/15' gives '2023/01/14'. Text that P_IsDate rejects gives "".
        Dim WW_Date As String

        P_GetDateMonthBeforeDay = ""
        '-----------------------------------------------------------------------------------------------------------
        '日付が日付型でない
        '-----------------------------------------------------------------------------------------------------------
        If P_IsDate(InStringDate) = False Then
            GoTo Exit_Function
        End If

        WW_Date = P_GetDateAddMonth(InIntMonths, InStringDate)
        WW_Date = P_GetDateAddDay(-1, WW_Date)
        P_GetDateMonthBeforeDay = P_DateFormat2(WW_Date, 0)
Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　郵便番号の整形
    '返り値　：　なし
    '機能説明：　数字のみに整形する
    '引数　　：　InObjPostNo     : 9999999 の形式で数字のみ取得する。
    '　　　　：　　　　          : 文字列 (String)を指定します。
    '　　　　：　　　　          : オブジェクトまたはそのプロパティを指定します。
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetPostNoFormat(ByVal InStrPostNo As String) As String
        ' Keeps digits, puts one hyphen after the third digit, and cuts the result to eight
        ' characters, so '1234567' gives '123-4567'. Other non-digits are dropped, but in
        ' eight-character input a non-digit in the fourth place becomes the hyphen. '123-4567'
        ' therefore stays as it is, and '12345678' becomes '123-4567'.
        Dim WW_Str As String
        Dim WW_RetData As String
        Dim WW_I As Integer
        Dim WW_MojiSuu2 As Integer

        WW_RetData = ""
        'データをセット、設定されていない場合はオープン文字列をセット
        For WW_I = 1 To Len(InStrPostNo)
            WW_Str = P_GetStringMid(InStrPostNo, WW_I, 1)
            ' The branch depends on the length of the whole input, not on how many digits it
            ' contains.
            If Len(InStrPostNo) = 8 Then
                If WW_I = 4 And IsNumeric(WW_Str) = False Then
                    WW_RetData = WW_RetData + "-"
                Else
                    WW_MojiSuu2 = Len(WW_RetData)

                    If WW_MojiSuu2 = 3 Then
                        WW_RetData = WW_RetData + "-"
                    End If
                    If IsNumeric(WW_Str) Then
                        WW_RetData = WW_RetData + WW_Str
                    End If
                End If
                '-----------------------------------------------------------------------------------------------
                '郵便番号７桁の場合
                '-----------------------------------------------------------------------------------------------
            Else
                ' For other lengths the hyphen is added right after the third digit is appended.
                ' The text then has four characters, so the hyphen is added only once.
                If IsNumeric(WW_Str) Then
                    WW_RetData = WW_RetData + WW_Str
                End If
                WW_MojiSuu2 = Len(WW_RetData)
                If WW_MojiSuu2 = 3 Then
                    WW_RetData = WW_RetData + "-"
                End If
            End If
        Next
        WW_RetData = P_GetStringLeft(WW_RetData, 8)

        P_GetPostNoFormat = WW_RetData

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　キャリッジリターンコード及びフィードコードを削除する
    '返り値　：　
    '機能説明：　
    '           InReplaceString             : 置換文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDeleteCrCode(ByVal InString As String, ByVal InReplaceString As String) As String

        ' Replaces each CR and each LF separately, so a CRLF pair becomes two copies of
        ' InReplaceString: 'a' CRLF 'b' with a space gives 'a  b', and with "" gives 'ab'. Blank
        ' text, including text of only spaces, returns "".
        P_GetDeleteCrCode = ""
        '-----------------------------------------------------------------------------------------------------------
        '文字列が設定されていない
        '-----------------------------------------------------------------------------------------------------------
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If

        Dim WW_Ret As String
        WW_Ret = InString
        WW_Ret = WW_Ret.Replace(vbCr, InReplaceString)
        WW_Ret = WW_Ret.Replace(vbLf, InReplaceString)
        P_GetDeleteCrCode = WW_Ret

Exit_Function:

    End Function


    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　現在のシステム時間を返す
    '返り値　：　日付
    '機能説明：　
    '引数　　：　InOutFormatMode       : 0:標準日付(YYYY/MM/DD)
    '　　　　：　　　　　              : 1:YYYY/MM/DD HH:MI:SS
    '　　　　：　　　　　              :10:YYYY
    '　　　　：　　　　　              :100:YYYYMMDDHHMISS
    '　　　　：　　　　　              :110:YYYYMMDD
    '　　　　：　　　　　              :120:YYMMDD
    '　　　　：　　　　　              :200:HH
    '　　　　：　　　　　              :その他:YYYY/M/D H:M:S
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetDayOfNow(ByVal InOutFormatMode As Integer) As String
        ' Reads the local clock into separate parts and joins them without zero padding as
        ' 'yyyy/M/d H:m:s'. For the listed modes that text goes through P_DateFormat2, which pads
        ' it: 9:07:02 on 2024/03/05 is first '2024/3/5 9:7:2', and mode 0 makes it '2024/03/05'.
        ' Any other mode returns the unpadded text.
        Dim WW_Ret As String
        Dim WW_DateTimeOffset As DateTimeOffset
        Dim WW_DateNow As String
        Dim WW_YYYY As String
        Dim WW_MM As String
        Dim WW_DD As String
        Dim WW_HH As String
        Dim WW_MI As String
        Dim WW_SS As String
        Dim WW_flgGetDate As Boolean

        WW_Ret = ""
        WW_YYYY = ""
        WW_MM = ""
        WW_DD = ""
        WW_HH = ""
        WW_MI = ""
        WW_SS = ""
        WW_flgGetDate = False
        Try
            ' DateTime.Now is converted implicitly to a DateTimeOffset carrying the local offset,
            ' so Year through Second are local time. A failure here is swallowed, and the
            ' DateAndTime.Now read below is tried instead.
            WW_DateTimeOffset = DateTime.Now
            WW_YYYY = WW_DateTimeOffset.Year
            WW_MM = WW_DateTimeOffset.Month
            WW_DD = WW_DateTimeOffset.Day

            WW_HH = WW_DateTimeOffset.Hour
            WW_MI = WW_DateTimeOffset.Minute
            WW_SS = WW_DateTimeOffset.Second
            WW_flgGetDate = True
        Catch ex As Exception
        End Try
        If WW_flgGetDate = False Then
            Try
                WW_DateTimeOffset = DateAndTime.Now
                WW_YYYY = WW_DateTimeOffset.Year
                WW_MM = WW_DateTimeOffset.Month
                WW_DD = WW_DateTimeOffset.Day
                WW_HH = WW_DateTimeOffset.Hour
                WW_MI = WW_DateTimeOffset.Minute
                WW_SS = WW_DateTimeOffset.Second
                WW_flgGetDate = True
            Catch ex As Exception
            End Try

        End If
        If WW_flgGetDate = False Then
            WW_DateNow = "2017/06/08 00:00:00"
        End If
        ' The parts are numbers stored in String variables, so none of them has leading zeros.
        WW_DateNow = WW_YYYY & "/" & WW_MM & "/" & WW_DD & " " & WW_HH & ":" & WW_MI & ":" & WW_SS
        Select Case InOutFormatMode
            Case 0 : WW_Ret = P_DateFormat2(WW_DateNow, 0)
            Case 1 : WW_Ret = P_DateFormat2(WW_DateNow, 120)
            Case 10 : WW_Ret = P_GetStringLeft(P_DateFormat2(WW_DateNow, 201), 4)
            Case 100 : WW_Ret = P_DateFormat2(WW_DateNow, 202)
            Case 110 : WW_Ret = P_DateFormat2(WW_DateNow, 201)
            Case 120 : WW_Ret = P_DateFormat2(WW_DateNow, 205)
            ' Characters 9 and 10 of 'yyyyMMddHHmmss' are the hour, so mode 200 returns 'HH'.
            Case 200 : WW_Ret = P_GetStringMid(P_DateFormat2(WW_DateNow, 202), 9, 2)
            Case Else : WW_Ret = WW_DateNow
        End Select

        P_GetDayOfNow = WW_Ret

    End Function

    ''' <summary>
    ''' Guesses the encoding of a byte array in stages. Control bytes are checked first; if any are
    ''' present the answer is UTF-16 or Nothing. Next, an escape sequence decides between code page
    ''' 50220 and ASCII. Otherwise three counting passes score how many bytes fit the Shift-JIS,
    ''' EUC-JP and UTF-8 multi-byte patterns, and a strictly highest score wins. A tie, including
    ''' all three at zero for an empty array or plain ASCII text, returns Nothing.
    ''' </summary>
    Function GetCode(ByVal byts As Byte()) As System.Text.Encoding
        Dim byt1 As Byte
        Dim byt2 As Byte
        Dim bytLen As Integer
        Dim i As Integer
        Dim ctrlcode As Integer '制御コード
        Dim unicode As Integer 'Unicode文字
        Dim sevenBit As Integer 'EUC-JP
        Dim sJis As Integer 'SJIS
        Dim uTF8 As Integer 'UTF-8

        'バイト数
        bytLen = byts.Length

        '----------------------------------------------------
        '判定処理
        '----------------------------------------------------
        'Unicodeの判定
        ctrlcode = 0
        unicode = 0
        ' A byte counts as control when it is 0x06 or below, 0x7F or 0xFF. A zero byte that is
        ' neither first nor last and follows a byte of 0x7F or below is taken as a hint of UTF-16
        ' text.
        For i = 0 To bytLen - 1
            '制御コードであった場合
            If byts(i) <= &H6 OrElse byts(i) = &H7F OrElse byts(i) = &HFF Then
                ctrlcode = ctrlcode + 1
                'UCS2BEの可能性があるか調べる
                If bytLen - 1 > i _
                    AndAlso byts(i) = 0 AndAlso i > 0 _
                        AndAlso byts(i - 1) <= &H7F Then
                    '次のBYTEが0、前のBYTEが1～7FならASCII
                    'なのでUnicodeの可能性がある
                    unicode = unicode + 1
                End If
            End If
        Next
        '制御コードがひとつでもあった場合
        If 0 < ctrlcode Then
            ' Any control byte ends detection: at least one UTF-16 hint gives Encoding.Unicode,
            ' otherwise Nothing, so such data is never scored as a multi-byte encoding.
            If 0 < unicode Then
                GetCode = System.Text.Encoding.Unicode
            Else
                'Unicodeではない
                GetCode = Nothing
            End If
            Exit Function
        End If

        '7bitの判定
        For i = 0 To bytLen - 2
            ' Only escape bytes are acted on. An escape followed by a byte of 0x80 or more returns
            ' Encoding.ASCII, and each recognised sequence returns code page 50220. The bytLen
            ' tests keep every look-ahead inside the array.
            byt1 = byts(i)
            byt2 = byts(i + 1)
            If byt1 = &H1B Then
                If &H80 <= byt2 Then
                    '7ビットでない文字です
                    GetCode = System.Text.Encoding.ASCII
                    Exit Function
                ElseIf bytLen - 2 > i AndAlso byt2 = &H24 AndAlso byts(i + 2) = &H40 Then
                    'JIS X 0208-1978です ESC $ @
                    '可能性
                    GetCode = System.Text.Encoding.GetEncoding(50220)
                    Exit Function

                ElseIf bytLen - 2 > i AndAlso byt2 = &H24 AndAlso byts(i + 2) = &H42 Then
                    'JIS X 0208-1983です ESC $ B
                    '可能性
                    GetCode = System.Text.Encoding.GetEncoding(50220)
                    Exit Function
                ElseIf bytLen - 5 > i _
                    AndAlso byt2 = &H26 AndAlso byts(i + 2) = &H40 _
                    AndAlso byts(i + 3) = &H1B AndAlso byts(i + 4) = &H24 _
                    AndAlso byts(i + 5) = &H42 Then
                    'JIS X 0208-1990です ESC & @, ESC $ B
                    '可能性
                    GetCode = System.Text.Encoding.GetEncoding(50220)
                    Exit Function

                ElseIf bytLen - 3 > i AndAlso byt2 = &H24 AndAlso byts(i + 2) = &H28 AndAlso
                    byts(i + 3) = &H44 Then
                    'JIS X 0212-1990です ESC $ ( D
                    '可能性
                    GetCode = System.Text.Encoding.GetEncoding(50220)
                    Exit Function

                ElseIf bytLen - 2 > i AndAlso byt2 = &H28 Then
                    If byts(i + 2) = &H42 OrElse byts(i + 2) = &H4A Then
                        'JISX0201-ローマ字です ESC ( B,ESC ( J
                        '可能性
                        GetCode = System.Text.Encoding.GetEncoding(50220)
                        Exit Function

                    End If
                End If
                If bytLen - 2 > i AndAlso byt2 = &H28 AndAlso byts(i + 2) = &H49 Then
                    'JISX0201カナです ESC ( I
                    '可能性
                    GetCode = System.Text.Encoding.GetEncoding(50220)
                    Exit Function
                End If

            End If
        Next

        'S-JISまたはEUC-JPもしくはShift_Jis-2004/EUC-JIS2004
        'Shift_JIS-2004とEUC-JIS2004は未サポート

        '文字数のカウント
        sJis = 0 'SJIS
        For i = 0 To bytLen - 2
            byt1 = byts(i)
            byt2 = byts(i + 1)
            If (&H81 <= byt1 AndAlso byt1 <= &H9F _
                OrElse &HE0 <= byt1 AndAlso byt1 <= &HFC) _
                AndAlso (&H40 <= byt2 AndAlso byt2 <= &H7E _
                OrElse &H80 <= byt2 AndAlso byt2 <= &HFC) Then
                '1バイト目が81～9F 又は E0～FC　かつ
                '2バイト目が40～7E 又は 80～FCなら、SJIS漢字
                '漢字コードの決定は出来ないが、漢字なのでカウントするだけ
                sJis = sJis + 2
                ' Scores count bytes, not characters, so longer matches weigh more. Changing the
                ' loop variable inside a VB For loop is allowed; here it makes Next continue after
                ' the consumed trail byte, so that byte is not read again as the lead of another
                ' pair.
                i = i + 1
            End If
        Next

        sevenBit = 0 'EUC-JP
        ' Two-byte pairs add 2 and three-byte sequences add 3, matching the bytes consumed. Lead
        ' bytes from 0xE0 upward fit both this pass and the Shift-JIS pass, so the same bytes can
        ' score in both.
        For i = 0 To bytLen - 2
            byt1 = byts(i)
            byt2 = byts(i + 1)
            If (&HA1 <= byt1 AndAlso byt1 <= &HFE) AndAlso (&HA1 <= byt2 AndAlso byt2 <= &HFE) OrElse
                byt1 = &H8E AndAlso (&HA1 <= byt2 AndAlso byt2 <= &HDF) Then
                '1バイト目がA1～FE　かつ　2バイト目がA1～FE
                'または1バイト目が8Eかつ2バイト目がA1～DFなら、EUC-JP
                'S-JISでも同じコードの場合があるので、condidate2とする
                sevenBit = sevenBit + 2
                i = i + 1
            ElseIf bytLen - 2 > i AndAlso byt1 = &H8F AndAlso (&HA1 <= byt2 AndAlso byt2 <= &HFE) AndAlso (&HA1 <= byts(i + 2) AndAlso byts(i + 2) <= &HFE) Then
                '1バイト目が8F 2・3バイト目がA1～FEなら、EUC-JPの補助漢字
                sevenBit = sevenBit + 3
                i = i + 2
            End If
        Next

        'UTF-8
        uTF8 = 0
        ' Scores two- and three-byte sequences by their lead and continuation ranges; four-byte
        ' sequences are not scored.
        For i = 0 To bytLen - 2
            byt1 = byts(i)
            byt2 = byts(i + 1)
            If &HC0 <= byt1 AndAlso byt1 <= &HDF _
                    AndAlso &H80 <= byt2 AndAlso byt2 <= &HBF Then
                '2バイトのUTF8
                uTF8 = uTF8 + 2
                i = i + 1
            ElseIf bytLen - 2 > i _
                AndAlso &HE0 <= byt1 AndAlso byt1 <= &HEF _
                    AndAlso &H80 <= byt2 AndAlso byt2 <= &HBF _
                                AndAlso &H80 <= byts(i + 2) AndAlso byts(i + 2) <= &HBF Then
                '3バイトのUTF8
                uTF8 = uTF8 + 3
                i = i + 2
            End If
        Next

        '多い文字コードを返す
        If sevenBit > sJis AndAlso sevenBit > uTF8 Then
            'EUC-JP
            GetCode = System.Text.Encoding.GetEncoding(51932)
        ElseIf sJis > sevenBit AndAlso sJis > uTF8 Then
            'SJIS
            GetCode = System.Text.Encoding.GetEncoding(932)
        ElseIf uTF8 > sevenBit AndAlso uTF8 > sJis Then
            'UTF-8
            GetCode = System.Text.Encoding.UTF8
        Else
            ' A tie for the top score, including all three at 0, gives Nothing, so callers have to
            ' handle an unknown encoding.
            GetCode = Nothing
        End If
    End Function

    '****************************************************************************
    '機能：文字コード判定(簡便版)
    '         Shift-JIS(Windows-932) or Unicode  ※UTF-8は未対応。
    '引数：対象文字列
    '戻値：１バイト文字(半角) or ２バイト文字(全角)
    '****************************************************************************
    Public Function GetCodeSimple(ByVal InString) As Integer
        '変換する文字がStringでもByteでも対応できるように
        Select Case CStr(Asc(InString))
            ' Classifies a character by the Asc value of its first character, read in the system
            ' ANSI code page: 1 for a one-byte character, 2 otherwise. The argument is untyped,
            ' and the Case ranges compare the text form of the Asc value as a number.
            Case "63"
                '元の文字がマルチバイト文字だった場合エラーになった時デフォルトで?に置き換えられる
                'Asc("テスト")→63に見えてしまうため、回避
                If InString = "?" Then
                    GetCodeSimple = 1
                Else
                    GetCodeSimple = 2
                End If
            ' Any value above 127 counts as 2, so a half-width katakana character, which is one
            ' byte in P_LenB, counts 2 here when the ANSI code page is Shift-JIS.
            Case 0 To 127
                '半角
                GetCodeSimple = 1
            Case Else
                '全角
                GetCodeSimple = 2
        End Select
    End Function


    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　byteCount(半角)を返す(文字数ではない)
    '返り値　：　
    '機能説明：　
    '引数　　：　InString        :取得したい文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_LenbNew(ByVal InString As String) As Integer
        ' Adds 1 or 2 per character from GetCodeSimple, so 'Aあ' gives 3. Unlike P_LenB, spaces
        ' count here and no Encoding object is used.
        Dim WW_Cnt As Integer = 0

        Dim I As Integer
        For I = 1 To InString.Length
            WW_Cnt = WW_Cnt + GetCodeSimple(InString.Substring(I - 1, 1))
        Next I
        P_LenbNew = WW_Cnt

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　外部からの文字を取得する
    '返り値　：　
    '機能説明：　外部プログラムCommand関数
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetCommandLine() As String
        ' Returns the command line after the program name, or "" when it is blank. On failure the
        ' message goes to S_MsgBox and "" is returned. P_GetCommandLineSplit later splits this
        ' text on tabs.
        Dim WW_Ret As String

        WW_Ret = ""
        Try
            Dim WW_CommandLine As String
            WW_CommandLine = Command()
            ' Mono: the caller (S_OtherExeStartWait) passes the tab-separated line as one argument, and
            ' Command() would add quotes around it; the argument itself is the line as it was sent.
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Environment.GetCommandLineArgs().Length = 2 Then
                WW_CommandLine = Environment.GetCommandLineArgs()(1)
            End If
            If Trim(WW_CommandLine + Space(1)) <> "" Then
                WW_Ret = WW_CommandLine
            End If
        Catch ex As Exception
            Dim WW_ErrMsg As String
            WW_ErrMsg = ex.Message.ToString + vbCrLf + "引数取得エラー P_GetCommandLine "
            Dim WW_DisplayType As String = "S"
            Dim WW_DisplayMode As Integer = 1
            S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
        End Try
        P_GetCommandLine = WW_Ret

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　配列を分割し、グローバル領域に格納
    'P_GetCommandLineの形式に合わせる
    ' 区分セパレータ  分類 文字列１ 文字列2…
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetCommandLineSplit(ByVal InString As String) As Integer
        ' Splits the tab-separated command line and assigns fields by position to the public
        ' globals, from PubStr_ProductID at field 0 to PubStrCtrl010 at field 18, then returns the
        ' number of fields. Fields beyond 18 are ignored, and globals for missing fields keep
        ' their old values. Blank input returns 0 without touching any of them.
        Dim I As Integer
        Dim WW_Ret As Integer

        P_GetCommandLineSplit = 0
        '-----------------------------------------------------------------------------
        '引数がある
        '-----------------------------------------------------------------------------
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        '-----------------------------------------------------------------------------
        '分類分のデータがある
        '-----------------------------------------------------------------------------
        Dim WW_SplitCommand() As String
        ' ChrW(&H9) is the tab character, so 'A' tab 'B' tab 'C' gives three fields and a return
        ' value of 3.
        WW_SplitCommand = InString.Split(ChrW(&H9))                           'セパレータ

        WW_Ret = UBound(WW_SplitCommand)
        For I = 0 To UBound(WW_SplitCommand)
            Select Case I
                Case 0 : PubStr_ProductID = WW_SplitCommand(I)
                Case 1 : PubStr_UserName1 = WW_SplitCommand(I)
                Case 2 : PubStr_UserName2 = WW_SplitCommand(I)
                Case 3 : PubStr_PostNo = WW_SplitCommand(I)
                Case 4 : PubStr_Pref = WW_SplitCommand(I)
                Case 5 : PubStr_City = WW_SplitCommand(I)
                ' Field 6 goes through CBool, so it has to be text CBool accepts, such as 'True',
                ' 'False' or a number; any other text raises an exception that this method does
                ' not catch.
                Case 6 : PubBlnDemo = CBool(WW_SplitCommand(I))
                Case 7 : PubStrUserId = WW_SplitCommand(I)
                Case 8 : PubStrDataPath = WW_SplitCommand(I)
                Case 9 : PubStrCtrl001 = WW_SplitCommand(I)
                Case 10 : PubStrCtrl002 = WW_SplitCommand(I)
                Case 11 : PubStrCtrl003 = WW_SplitCommand(I)
                Case 12 : PubStrCtrl004 = WW_SplitCommand(I)
                Case 13 : PubStrCtrl005 = WW_SplitCommand(I)
                Case 14 : PubStrCtrl006 = WW_SplitCommand(I)
                Case 15 : PubStrCtrl007 = WW_SplitCommand(I)
                Case 16 : PubStrCtrl008 = WW_SplitCommand(I)
                Case 17 : PubStrCtrl009 = WW_SplitCommand(I)
                Case 18 : PubStrCtrl010 = WW_SplitCommand(I)
            End Select
        Next
        ' UBound is the last index, so adding 1 gives the number of fields.
        P_GetCommandLineSplit = UBound(WW_SplitCommand) + 1

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　データベースに設定するための文字列（文字列中の'を''へ変換）
    '返り値　：　なし
    '機能説明：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_GetForDbSetString(ByVal InString As String) As String
        ' Doubles each single quote so that the text can sit inside a quoted SQL literal: it's
        ' becomes it''s. Blank text, including text of only spaces, returns "".
        Dim WW_DataBk As String
        Dim WW_Counter As Long

        WW_DataBk = ""

        P_GetForDbSetString = ""
        '-----------------------------------------------------------------------------
        'データがない場合
        '-----------------------------------------------------------------------------
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If

        WW_DataBk = ""
        For WW_Counter = 1 To Len(InString)

            If P_GetStringMid(InString, WW_Counter, 1) = "'" Then
                WW_DataBk = WW_DataBk + "''"
            Else
                WW_DataBk = WW_DataBk + P_GetStringMid(InString, WW_Counter, 1)
            End If
        Next
        InString = InString.Replace("'", "''")
        '戻り値セット
        P_GetForDbSetString = InString

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　CSV出力した時に欠落しない項目にする
    '           カンマ欠落対策
    '返り値　：　なし
    '機能説明：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_GetForCsvSetString(ByVal InString As String) As String
        ' Prepares a value for one comma-separated field: double quotes become single quotes, tabs
        ' and line breaks become spaces, and commas become points, so '1,234' becomes '1.234'.
        ' Blank text returns "".
        P_GetForCsvSetString = ""
        '-----------------------------------------------------------------------------
        'データがない場合
        '-----------------------------------------------------------------------------
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        '引用句「"」はシングルコーテーションに置き換える
        InString = InString.Replace(ControlChars.Quote, "'")
        InString = InString.Replace(ControlChars.Tab, Space(1))
        ' CRLF is replaced before lone CR and LF, so each CRLF pair turns into one space rather
        ' than two.
        InString = InString.Replace(vbCrLf, Space(1))
        InString = InString.Replace(vbCr, Space(1))
        InString = InString.Replace(vbLf, Space(1))
        InString = InString.Replace(",", ".")

        '戻り値セット
        P_GetForCsvSetString = InString

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　ファイルスロットの項目欠落しない項目にする
    '　　　　　タブ区切り欠落対策
    '返り値　：　なし
    '機能説明：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_GetForCsvSetStringTabSeparate(ByVal InString As String) As String
        '-----------------------------------------------------------------------------
        'データがない場合
        '-----------------------------------------------------------------------------
        P_GetForCsvSetStringTabSeparate = ""

        ' Applies the clean-up of P_GetForCsvSetString to a tab-separated field: tabs and line
        ' breaks become spaces, while quotes and commas are kept.
        If Trim(InString + Space(1)) = "" Then
            GoTo Exit_Function
        End If
        'タブ・改行はスペースに置き換える
        InString = InString.Replace(ControlChars.Tab, Space(1))
        ' Replacing CRLF first again leaves one space per CRLF pair.
        InString = InString.Replace(vbCrLf, Space(1))
        InString = InString.Replace(vbCr, Space(1))
        InString = InString.Replace(vbLf, Space(1))

        '戻り値セット
        P_GetForCsvSetStringTabSeparate = InString

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　NULL削除関数（文字列中のNULL文字削除）
    '返り値　：　なし
    '機能説明：　
    'IN:InString : 変換文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_NullDelete(ByRef InString As String) As String
        ' Removes every Chr(0) character and keeps the rest in order: 'a' NUL 'b' NUL gives 'ab'.
        ' Empty text or Nothing returns "".
        Dim WW_LenData As Integer
        Dim WW_I As Integer

        P_NullDelete = ""
        ' On Error Resume Next makes any runtime error carry on with the next statement instead of
        ' being raised to the caller.
        On Error Resume Next
        WW_LenData = Len(InString)
        If WW_LenData <= 0 Then
            GoTo Exit_Function
        End If

        Dim WW_RetString As String
        WW_RetString = "" '戻り値
        ' Walks from the end and puts each kept character in front, which keeps the original
        ' order.
        For WW_I = WW_LenData To 1 Step -1
            If Mid(InString, WW_I, 1) <> Chr(0) Then
                WW_RetString = Mid(InString, WW_I, 1) & WW_RetString
            End If
        Next

        P_NullDelete = WW_RetString

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　チェック処理共通　文字列長
    '返り値　：　True : 正常
    '　　　　：　False: エラー
    '機能説明：　チェックサブルーチン
    '　　　　：　
    '　      ：　
    '　　　　　：　
    'IN     :InCheckData        :文字列       　　　　　　　　　　　　　　　　　　必須
    'IN     :InAlarmMode        :0-処理実行　1:Alarm表示  　　　　　　　　　　　　　必須
    'IN     :InStrKomokuNm      :項目名称　　　　　　　　　　　　　　　　　　　　　　必須
    'IN     :InMaxLength        :最大文字数　　　　　　　　　　　　　　　　　　　　　必須
    'IN     :InBlnHissu         :必須:TRUE,省略可:FALSE                              可
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CheckString(ByVal InCheckData As String,
                           ByVal InAlarmMode As Integer,
                           ByVal InStrKomokuNm As String,
                           ByVal InMaxLength As Decimal,
                           ByVal InBlnHissu As Boolean) As Boolean
        ' Tests the trimmed text for presence and for a maximum length in characters, returning
        ' True when both hold. Empty text passes when InBlnHissu is False and fails when it is
        ' True. With InAlarmMode 1, each failure also shows its message through S_MsgBox.
        Dim WW_CheckData As String
        Dim WW_Len As Integer

        P_CheckString = False

        WW_CheckData = Trim(InCheckData + Space(1))
        WW_Len = Len(WW_CheckData)
        If WW_Len = 0 Then
            If InBlnHissu = False Then
                P_CheckString = True
                GoTo Exit_Function
            End If
            If InAlarmMode = 1 Then
                Dim WW_ErrMsg As String
                WW_ErrMsg = InStrKomokuNm & " は必須入力です。"
                Dim WW_DisplayType As String = "S"
                Dim WW_DisplayMode As Integer = 1
                S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
            End If
            GoTo Exit_Function
        End If

        If WW_Len > InMaxLength Then
            If InAlarmMode = 1 Then
                Dim WW_ErrMsg As String
                WW_ErrMsg = InStrKomokuNm & " は " & InMaxLength & " 文字までしか入力できません。"
                WW_ErrMsg = WW_ErrMsg & vbCrLf & "※設定されている文字数は " & WW_Len & " 文字です。"
                WW_ErrMsg = WW_ErrMsg & vbCrLf & "※改行できる項目では改行コードも２文字消費します。"
                Dim WW_DisplayType As String = "S"
                Dim WW_DisplayMode As Integer = 1
                S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
            End If
            GoTo Exit_Function
        End If

        P_CheckString = True

Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　チェック処理共通　文字列長（バイト数）
    '返り値　：　True : 正常
    '　　　　：　False: エラー
    '機能説明：　チェックサブルーチン
    '　　　　：　
    '　      ：　
    '　　　　　：　
    'IN     :InCheckData        :文字列       　　　　　　　　　　　　　　　　　必須
    'IN     :InAlarmMode        :0-処理実行　1:Alarm表示  　　　　　　　　　　　　　必須
    'IN     :InStrKomokuNm      :項目名称　　　　　　　　　　　　　　　　　　　　　　必須
    'IN     :InMaxLengthBytes   :最大バイト数　　　　　　　　　　　　　　　　　　　　必須
    'IN     :InBlnHissu         :必須:TRUE,省略可:FALSE                              可
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CheckStringLenB(ByVal InCheckData As String,
                           ByVal InAlarmMode As Integer,
                           ByVal InStrKomokuNm As String,
                           ByVal InMaxLengthBytes As Decimal,
                           ByVal InBlnHissu As Boolean) As Boolean
        ' Runs the same checks as P_CheckString but measures the length in Shift-JIS bytes, so
        ' full-width characters count 2. P_LenB returns 0 for all-blank text, which is therefore
        ' treated as empty.
        Dim WW_Len As Integer

        P_CheckStringLenB = False

        WW_Len = P_LenB(Trim(InCheckData + Space(1)))
        If WW_Len = 0 Then
            If InBlnHissu = False Then
                P_CheckStringLenB = True
                GoTo Exit_Function
            End If
            If InAlarmMode = 1 Then
                Dim WW_ErrMsg As String
                WW_ErrMsg = InStrKomokuNm & " は必須入力です。"
                Dim WW_DisplayType As String = "S"
                Dim WW_DisplayMode As Integer = 1
                S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
            End If
            GoTo Exit_Function
        End If

        If WW_Len > InMaxLengthBytes Then
            If InAlarmMode = 1 Then
                Dim WW_ErrMsg As String
                ' The message shows half the byte limit as the number of full-width characters,
                ' rounded by Convert.ToInt32, which rounds halves to the even neighbour: 40 bytes
                ' shows 20 characters, and 21 bytes shows 10.
                WW_ErrMsg = InStrKomokuNm & " は " & InMaxLengthBytes & " バイト" & "(全角文字で " & System.Convert.ToInt32(InMaxLengthBytes / 2) & " 文字)までしか入力できません。"
                Dim WW_DisplayType As String = "S"
                Dim WW_DisplayMode As Integer = 1
                S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
            End If
            GoTo Exit_Function
        End If

        P_CheckStringLenB = True

Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　チェック処理共通　文字列長　電話番号用(数字以外は'-','(',')'のみ可、必須チェック)
    '返り値　：　True : 正常
    '　　　　：　False: エラー
    '機能説明：　チェックサブルーチン
    '　　　　：　
    '　      ：　
    '　　　　　：　
    'IN     :InCheckData        :文字列       　　　　　　　　　　　　　　　　　必須
    'IN     :InAlarmMode        :0-処理実行　1:Alarm表示  　　　　　　　　　　　　　必須
    'IN     :InStrKomokuNm      :項目名称　　　　　　　　　　　　　　　　　　　　　　必須
    'IN     :InMaxLength        :最大文字数　　　　　　　　　　　　　　　　　　　　　必須
    'IN     :InBlnHissu         :必須:TRUE,省略可:FALSE                              可
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CheckTelephoneString(ByVal InCheckData As String,
                           ByVal InAlarmMode As Integer,
                           ByVal InStrKomokuNm As String,
                           ByVal InMaxLength As Decimal,
                           ByVal InBlnHissu As Boolean) As Boolean
        ' Accepts digits plus '-', '(' and ')' after the same presence and length checks as
        ' P_CheckString. '(012)345-6789' passes, while a space or a letter between the digits
        ' fails.
        Dim WW_Len As Integer
        Dim WW_Cnt As Integer
        Dim WW_flgCheck As Boolean
        Dim WW_ErrMsg As String
        Dim WW_chars() As String
        Dim WW_str As String
        Dim WW_cnt2 As Integer
        Dim WW_flgFind As Boolean

        '使用出来る文字の設定
        WW_str = "-,(,)"
        ' Splitting '-,(,)' on commas gives the three allowed symbols as separate one-character
        ' strings.
        WW_chars = WW_str.Split(","c)
        P_CheckTelephoneString = False

        WW_Len = Len(Trim(InCheckData + Space(1)))
        If WW_Len = 0 Then
            If InBlnHissu = False Then
                P_CheckTelephoneString = True
                GoTo Exit_Function
            End If
            If InAlarmMode = 1 Then
                WW_ErrMsg = InStrKomokuNm & " は必須入力です。"
                Dim WW_DisplayType As String = "S"
                Dim WW_DisplayMode As Integer = 1
                S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
            End If
            GoTo Exit_Function
        End If

        If WW_Len > InMaxLength Then
            If InAlarmMode = 1 Then
                WW_ErrMsg = InStrKomokuNm & " は " & InMaxLength & " 文字までしか入力できません。"
                Dim WW_DisplayType As String = "S"
                Dim WW_DisplayMode As Integer = 1
                S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
            End If
            GoTo Exit_Function
        End If

        WW_flgCheck = False
        ' Every character is checked rather than stopping at the first bad one; WW_flgCheck only
        ' records that one was found.
        For WW_Cnt = 1 To WW_Len
            WW_str = P_GetStringMid(Trim(InCheckData + Space(1)), WW_Cnt, 1)
            If IsNumeric(WW_str) = False Then
                WW_flgFind = False
                For WW_cnt2 = 0 To WW_chars.Length - 1
                    If WW_str = WW_chars(WW_cnt2) Then
                        WW_flgFind = True
                        ' Setting the index past the end stops the inner search as soon as a match
                        ' is found.
                        WW_cnt2 = WW_chars.Length
                    End If
                Next
                If WW_flgFind = False Then
                    WW_flgCheck = True
                End If
            End If
        Next
        If WW_flgCheck Then
            If InAlarmMode = 1 Then
                WW_ErrMsg = InStrKomokuNm & " に認められない文字列が存在します。 " & vbCrLf & "入力値：" & InCheckData
                Dim WW_DisplayType As String = "S"
                Dim WW_DisplayMode As Integer = 1
                S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
            End If
            GoTo Exit_Function
        End If

        P_CheckTelephoneString = True

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　チェック処理共通　文字種
    '返り値　：　True : 正常
    '　　　　：　False: エラー
    '機能説明：　ASCIIコード
    '　　　　：　
    '　      ：　
    '　　　　　：　
    'IN     :InCheckString        :チェック文字列       　　　　　　　　　　　　　　　　　必須
    'IN     :InOkStringType       :0-なし
    '                               :1-数字    0~9のみのチェック
    '                               :2-英字(大文字) A~Zのみのチェック
    '                               :3-英字(小文字) a~zのみのチェック
    '                               :4-英字        A~Z、a~zのみのチェック
    '                               :5-英数字      0~9、A~Z、a~zのみのチェック
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CheckStringAsciiCodeRange(ByVal InCheckString As String, ByVal InOkStringType As Integer) As Boolean
        ' Returns True when every Shift-JIS byte of the text lies in the ASCII ranges chosen by
        ' InOkStringType, and also for blank text. A full-width character encodes to a lead byte
        ' of 0x81 or more, outside every range, so any full-width character fails. A type value
        ' not listed checks nothing and returns True.
        Dim WW_bytStr() As Byte
        Dim WW_FindCnt As Integer
        Dim WW_Cnt As Integer

        P_CheckStringAsciiCodeRange = False

        If Trim(InCheckString + Space(1)) = "" Then
            P_CheckStringAsciiCodeRange = True
            GoTo Exit_Function
        End If

        WW_bytStr = System.Text.Encoding.GetEncoding("shift_jis").GetBytes(InCheckString)
        WW_FindCnt = 0
        For WW_Cnt = 0 To WW_bytStr.Length - 1
            ' With type 5, 'Ab1' passes and 'A-1' fails on the hyphen; a space inside the text
            ' fails every type.
            Select Case InOkStringType
                Case 1  '1-数字    0~9のみのチェック
                    If WW_bytStr(WW_Cnt) >= &H30 And WW_bytStr(WW_Cnt) <= &H39 Then
                    Else
                        WW_FindCnt = WW_FindCnt + 1
                    End If
                Case 2  '2-英字(大文字) A~Zのみのチェック
                    If WW_bytStr(WW_Cnt) >= &H41 And WW_bytStr(WW_Cnt) <= &H5A Then
                    Else
                        WW_FindCnt = WW_FindCnt + 1
                    End If
                Case 3  '3-英字(小文字) a~zのみのチェック
                    If WW_bytStr(WW_Cnt) >= &H61 And WW_bytStr(WW_Cnt) <= &H7A Then
                    Else
                        WW_FindCnt = WW_FindCnt + 1
                    End If
                Case 4  '4-英字        A~Z、a~zのみのチェック
                    If WW_bytStr(WW_Cnt) >= &H41 And WW_bytStr(WW_Cnt) <= &H5A Then
                    ElseIf WW_bytStr(WW_Cnt) >= &H61 And WW_bytStr(WW_Cnt) <= &H7A Then
                    Else
                        WW_FindCnt = WW_FindCnt + 1
                    End If
                Case 5  '5-英数字      0~9、A~Z、a~zのみのチェック
                    If WW_bytStr(WW_Cnt) >= &H30 And WW_bytStr(WW_Cnt) <= &H39 Then
                    ElseIf WW_bytStr(WW_Cnt) >= &H41 And WW_bytStr(WW_Cnt) <= &H5A Then
                    ElseIf WW_bytStr(WW_Cnt) >= &H61 And WW_bytStr(WW_Cnt) <= &H7A Then
                    Else
                        WW_FindCnt = WW_FindCnt + 1
                    End If
            End Select
        Next
        If WW_FindCnt > 0 Then
        Else
            P_CheckStringAsciiCodeRange = True
        End If

Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　郵便番号の整合性をチェック
    '返り値　：　True : 正常
    '　　　　：　False: エラー
    '機能説明：　郵便番号(999-9999 または 9999999)をチェックする
    'IN     :InStrPostNo         :郵便番号
    'IN     :InIntAlarm          :1:メッセージ表示
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CheckPostNo(ByVal InStrPostNo As String,
                           ByVal InIntAlarm As Integer,
                           ByRef OutStrErrMsg As String) As Boolean
        ' Accepts seven digits, or eight characters with a hyphen in the fourth place and digits
        ' elsewhere. The length is measured in Shift-JIS bytes, so a full-width character, at two
        ' bytes, moves the input off the allowed lengths or off the positions checked.
        Dim WW_Len As Long
        Dim WW_Str As String
        Dim WW_I As Integer
        Dim WW_flgErr As Boolean

        P_CheckPostNo = False
        ' The error text is set before any check, so on success OutStrErrMsg still holds it;
        ' callers must go by the return value.
        OutStrErrMsg = "郵便番号に誤りがあります。郵便番号は 999-9999の形式 または 9999999 の数値列を設定して下さい。"

        WW_Len = P_LenB(InStrPostNo & "")
        If (WW_Len <> 8) And (WW_Len <> 7) Then
            GoTo Err_Exit
        End If

        WW_flgErr = False
        ' The loop indexes characters by the byte count, which equals the character count only
        ' when every character is one byte. '123-4567' passes; '1234-567' fails because a digit
        ' sits in the fourth place and the hyphen is fifth.
        For WW_I = 1 To WW_Len
            WW_Str = P_GetStringMid(InStrPostNo, WW_I, 1)
            If IsNumeric(WW_Str) Then
                If WW_Len <> 7 Then
                    If WW_I = 4 Then
                        WW_flgErr = True
                    End If
                End If
            Else
                If WW_Len = 7 Then
                    WW_flgErr = True
                ElseIf WW_Str = "-" Then
                    If WW_I <> 4 Then
                        WW_flgErr = True
                    End If
                Else
                    WW_flgErr = True
                End If
            End If
        Next
        If WW_flgErr Then
            GoTo Err_Exit
        End If

        P_CheckPostNo = True
        GoTo Exit_Function

' Every failure path arrives here, and the message is shown only when InIntAlarm is 1.
Err_Exit:
        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If
Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　数値の整合性をチェック
    '返り値　：　True : 正常
    '　　　　：　False: エラー
    '機能説明：　数値チェック
    'IN     :InString            :数値文字列
    'IN     :InDblMax            :最大値
    'IN     :InDblMin            :最小値
    'IN     :InIntShosuKeta      :許容小数桁数
    'IN     :InIntAlarm          :1:メッセージ表示
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_CheckNumeric(ByVal InString As String,
                                   ByVal InDblMax As Double,
                                   ByVal InDblMin As Double,
                                   ByVal InIntShosuKeta As Integer,
                                   ByVal InIntAlarm As Integer,
                                   ByRef OutStrErrMsg As String) As Boolean
        ' Checks that the text is numeric, lies between InDblMin and InDblMax inclusive, and has
        ' no more than InIntShosuKeta decimal places. OutStrErrMsg receives the general message
        ' plus the reason for the first check that failed, and with InIntAlarm 1 that message is
        ' also shown through S_MsgBox.
        Dim WW_I As Integer
        Dim WW_Str As String
        Dim WW_flgPoint As Boolean
        Dim WW_ShosuCount As Integer

        P_CheckNumeric = False
        ' The base message is set first, so on success OutStrErrMsg still holds it.
        OutStrErrMsg = "数値に誤りがあります。"
        '数値チェック 
        If IsNumeric(InString & "") = False Then
            OutStrErrMsg = OutStrErrMsg & "数値以外設定エラー"
            GoTo Err_Exit
        End If
        '最大値オーバー
        If CDbl(InString) > CDbl(InDblMax) Then
            OutStrErrMsg = OutStrErrMsg & "数値が大きすぎます。　許容最大値は " & InDblMax & " 以下です。"
            GoTo Err_Exit
        End If
        '最小値アンダー
        If CDbl(InString) < CDbl(InDblMin) Then
            OutStrErrMsg = OutStrErrMsg & "数値が小さすぎます。　許容最小値は " & InDblMin & " 以上です。"
            GoTo Err_Exit
        End If

        '小数桁数チェック
        If CDbl(InString) = P_Kirisute(InString) Then
        Else
            ' Decimal places are counted only when the value differs from its part before the
            ' point, so '12.000' counts as whole and passes even with 0 places allowed. '12.50'
            ' counts both characters after the point, trailing zero included, so it fails with 1
            ' place allowed.
            WW_ShosuCount = 0
            WW_flgPoint = False
            For WW_I = 1 To InString.Length
                WW_Str = P_GetStringMid(InString, WW_I, 1)
                If WW_flgPoint = False Then
                    If WW_Str = "." Then
                        WW_flgPoint = True
                    End If
                Else
                    WW_ShosuCount = WW_ShosuCount + 1
                End If
            Next
            If WW_ShosuCount > InIntShosuKeta Then
                OutStrErrMsg = OutStrErrMsg & "小数桁数が多すぎます。　許容小数桁数は " & InIntShosuKeta & " 以内です。"
                GoTo Err_Exit
            End If
        End If
        P_CheckNumeric = True
        GoTo Exit_Function

Err_Exit:
        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If
Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　数値の整合性をチェック（項目名付き）
    '返り値　：　True : 正常
    '　　　　：　False: エラー
    '機能説明：　数値チェック
    'IN     :InStrName           :項目名称
    'IN     :InString            :数値文字列
    'IN     :InDblMax            :最大値
    'IN     :InDblMin            :最小値
    'IN     :InIntShosuKeta      :許容小数桁数
    'IN     :InIntAlarm          :1:メッセージ表示
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_CheckNumericWithName(ByVal InStrName As String,
                                           ByVal InString As String,
                                           ByVal InDblMax As Double,
                                           ByVal InDblMin As Double,
                                           ByVal InIntShosuKeta As Integer,
                                           ByVal InIntAlarm As Integer,
                                           ByRef OutStrErrMsg As String) As Boolean
        ' Runs the same checks as P_CheckNumeric; only the message starts with InStrName.
        Dim WW_I As Integer
        Dim WW_Str As String
        Dim WW_flgPoint As Boolean
        Dim WW_ShosuCount As Integer

        P_CheckNumericWithName = False
        OutStrErrMsg = InStrName & " の数値に誤りがあります。"
        '数値チェック 
        If IsNumeric(InString & "") = False Then
            OutStrErrMsg = OutStrErrMsg & "数値以外設定エラー"
            GoTo Err_Exit
        End If
        '最大値オーバー
        If CDbl(InString) > CDbl(InDblMax) Then
            OutStrErrMsg = OutStrErrMsg & "数値が大きすぎます。　許容最大値は " & InDblMax & " 以下です。"
            GoTo Err_Exit
        End If
        '最小値アンダー
        If CDbl(InString) < CDbl(InDblMin) Then
            OutStrErrMsg = OutStrErrMsg & "数値が小さすぎます。　許容最小値は " & InDblMin & " 以上です。"
            GoTo Err_Exit
        End If

        '小数桁数チェック
        If CDbl(InString) = P_Kirisute(InString) Then
        Else
            WW_ShosuCount = 0
            WW_flgPoint = False
            For WW_I = 1 To InString.Length
                WW_Str = P_GetStringMid(InString, WW_I, 1)
                If WW_flgPoint = False Then
                    If WW_Str = "." Then
                        WW_flgPoint = True
                    End If
                Else
                    WW_ShosuCount = WW_ShosuCount + 1
                End If
            Next
            If WW_ShosuCount > InIntShosuKeta Then
                OutStrErrMsg = OutStrErrMsg & "小数桁数が多すぎます。　許容小数桁数は " & InIntShosuKeta & " 以内です。"
                GoTo Err_Exit
            End If
        End If
        P_CheckNumericWithName = True
        GoTo Exit_Function

Err_Exit:
        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If
Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　半角英数字の整合性をチェック
    '返り値　：　True : 正常
    '　　　　：　False: エラー
    '機能説明：　半角英数字チェック
    '　　　　：　
    'IN     :InString            :文字列
    'IN     :InIntMaxBytes       :最大桁数
    'IN     :InAlarm             :外部で表示するか？(1:表示 1以外:非表示)
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_CheckStringHalfStirngOnly(ByVal InString As String,
                                                ByVal InIntMaxBytes As Integer,
                                                ByVal InIntAlarm As Integer,
                                                ByRef OutStrErrMsg As String) As Boolean
        ' Accepts only half-width letters and digits within InIntMaxBytes. The tests run in order,
        ' byte limit, then width, then character set, and the message names the first failure.
        ' Empty text passes every test.
        Dim WW_I As Integer
        Dim WW_Str As String
        Dim WW_flgErr As Boolean
        Dim WW_CurrentByteLength As Integer

        P_CheckStringHalfStirngOnly = False
        OutStrErrMsg = InIntMaxBytes & " バイト以下の半角英数字を設定して下さい。"

        WW_CurrentByteLength = P_LenB(InString & "")
        If WW_CurrentByteLength > InIntMaxBytes Then
            OutStrErrMsg = OutStrErrMsg & "文字数が多すぎます。"
            GoTo Err_Exit
        End If

        ' A Shift-JIS size equal to the character count means there are no two-byte characters.
        ' P_LenB gives 0 for all-blank text, so a value made only of spaces fails here.
        If WW_CurrentByteLength <> InString.Length Then
            OutStrErrMsg = OutStrErrMsg & "全角文字が混在しています。"
            GoTo Err_Exit
        End If

        WW_flgErr = False
        For WW_I = 1 To InString.Length
            WW_Str = P_GetStringMid(InString, WW_I, 1)
            ' Half-width katakana passes the width test at one byte each, but its Asc value lies
            ' outside these ranges, so it is rejected here along with symbols and spaces.
            If Asc(WW_Str) >= 48 And Asc(WW_Str) <= 57 _
            Or Asc(WW_Str) >= 65 And Asc(WW_Str) <= 90 _
            Or Asc(WW_Str) >= 97 And Asc(WW_Str) <= 122 Then
                Continue For
            End If
            WW_flgErr = True
            OutStrErrMsg = OutStrErrMsg & "使用出来ない文字が混在しています。"
            GoTo Err_Exit
        Next
        If WW_flgErr Then
            GoTo Err_Exit
        End If

        P_CheckStringHalfStirngOnly = True
        GoTo Exit_Function

Err_Exit:
        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If
Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　データー文字列の長さのチェックを行う
    '返り値　：　True  チェック完了
    '　　　　：　False 例外
    '機能説明：　データが文字数以内に入っているか？
    '             文字数しか分からない項目を見るので文字数とする。
    'IN     :InString         :文字列
    'IN     :InIntLength      :最大桁数(String長)
    'IN     :InAlarm          :0：なし１：あり
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CheckLengthOnly(ByRef InString As String, ByRef InIntLength As Integer, ByRef InAlarm As Integer) As Boolean
        ' Compares only the character count of the text with InIntLength. Blank text, a negative
        ' limit and text that fits all return True, and with InAlarm 1 an over-long value shows a
        ' message with the limit in full-width digits. All three arguments are ByRef, but none is
        ' changed.
        Dim WW_Len As Long


        P_CheckLengthOnly = False

        If Trim(InString + Space(1)) = "" Then
            P_CheckLengthOnly = True
            'データがない場合
            GoTo Exit_Function
        End If

        '長さの許容値(1~)がない場合
        If InIntLength < 0 Then
            '殆どの場合SELECTに対する定義エラーなので次へ
            P_CheckLengthOnly = True
            GoTo Exit_Function
        End If

        WW_Len = P_LenB(InString)
        ' Length is counted in characters, so full-width and half-width characters weigh the same.
        If InString.Length <= InIntLength Then
            P_CheckLengthOnly = True
            GoTo Exit_Function
        End If

        '共通メッセージを出す
        If InAlarm = 1 Then
            Dim WW_ErrMsg As String
            WW_ErrMsg = "入力文字数が多すぎます。" & vbCr
            ' StrConv with vbWide turns the digits of the number into full-width digits, so 20
            ' becomes '２０'.
            WW_ErrMsg = WW_ErrMsg & "全半角文字ともに " & StrConv(InIntLength, vbWide) & " 文字までです。"
            Dim WW_DisplayType As String = "S"
            Dim WW_DisplayMode As Integer = 1
            S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
        End If

Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　データー文字列の長さのチェックを行う
    '返り値　：　0  チェック完了
    '　　　　：　1  最大長オーバー
    '　　　　：　2  例外
    '機能説明：　データがバイト数以内に入っているか？
    'IN     :InString         :文字列
    'IN     :InBytes          :最大長(バイト数)
    'IN     :InAlarm          :0：なし１：あり
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CheckLength(ByRef InString As String, ByRef InBytes As Integer, ByRef InAlarm As Integer) As Integer

        ' Blank text counts as fitting. The limit is compared with the Shift-JIS size from P_LenB,
        ' so full-width characters count two bytes. With InAlarm 1 an over-long value also shows
        ' the byte limit and how many full-width characters fit.
        P_CheckLength = 0
        If Trim(InString + Space(1)) = "" Then
            'データがない場合
            GoTo Exit_Function
        End If

        '長さの許容値(1~)がない場合
        If InBytes < 0 Then
            '殆どの場合SELECTに対する定義エラーなので次へ
            P_CheckLength = 2
            GoTo Exit_Function
        End If

        Dim WW_Len As Long
        WW_Len = P_LenB(InString)
        If WW_Len <= InBytes Then
            GoTo Exit_Function
        End If

        If InAlarm = 1 Then
            ' Int(InBytes / 2) drops the half, so 21 bytes is shown as 10 full-width characters.
            Dim WW_ByteCount As Integer
            '2バイトと数えるなら　半分捨てる
            WW_ByteCount = Int(InBytes / 2)
            '共通メッセージを出す
            Dim WW_ErrMsg As String
            WW_ErrMsg = "入力文字数が多すぎます。" & vbCr
            WW_ErrMsg = WW_ErrMsg & "入力可能文字数は " & StrConv(InBytes, vbWide) & " バイト" & vbCr
            WW_ErrMsg = WW_ErrMsg & "全角文字で " & StrConv(WW_ByteCount, vbWide) & " 文字までです。"
            Dim WW_DisplayType As String = "S"
            Dim WW_DisplayMode As Integer = 1
            S_MsgBox(WW_ErrMsg, WW_DisplayType, WW_DisplayMode)
        End If

        P_CheckLength = 1


Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　データー文字列として必要な日付の範囲にあるか
    '返り値　：　0  範囲内
    '　　　　：　1  日付でない
    '　　　　：　2  上限範囲外
    '　　　　：　3  下限範囲外
    '機能説明：　
    'IN     :InString         :文字列
    'IN     :InUpperMonth     :上限月　システム日付に対して上限側
    'IN     :InUnderMonth     :下限月　システム日付に対して下限側
    'IN     :InAlarm          :0：なし１：あり
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CheckDateRange(ByVal InString As String, ByVal InUpperMonth As Integer, ByVal InUnderMonth As Integer, ByVal InAlarm As Integer) As Integer
        ' The bounds are today moved InUpperMonth months forward and InUnderMonth months back.
        ' Both ends count as inside because the tests are strictly greater and strictly less. With
        ' InAlarm 1 the failure message goes to S_MsgBox.
        Dim WW_DateTo As String
        Dim WW_DateFrom As String
        Dim WW_Flg As Integer
        Dim WW_DateString As String

        '正常の場合
        WW_Flg = 0
        '-----------------------------------------------------------------------------
        '日付の整合性チェック
        '-----------------------------------------------------------------------------
        If P_DateCheck(InString) Then
            WW_DateString = "日付に誤りがあります。1"
            WW_Flg = 1
            GoTo Err_Exit
        End If
        ' DateAdd keeps the day or moves to the end of the target month, so on 2024/03/31 one
        ' month ahead is 2024/04/30. The Date results are stored as text and normalised again
        ' below.
        WW_DateTo = DateAdd(DateInterval.Month, InUpperMonth, Today)
        WW_DateFrom = DateAdd(DateInterval.Month, InUnderMonth * -1, Today)
        ' Both sides are 'yyyy/MM/dd' from mode 0, so comparing the text gives date order.
        If P_DateFormat2(InString, 0) > P_DateFormat2(WW_DateTo, 0) Then
            WW_DateString = "今日の日付と" & StrConv(InUpperMonth, vbWide) & "ケ月以上差があります。2"
            WW_Flg = 2
            GoTo Err_Exit
        End If
        If P_DateFormat2(InString, 0) < P_DateFormat2(WW_DateFrom, 0) Then
            WW_DateString = "今日の日付と" & StrConv(InUnderMonth, vbWide) & "ケ月以上差があります。3"
            WW_Flg = 3
            GoTo Err_Exit
        End If
        GoTo Exit_Function

Err_Exit:
        '共通メッセージを出す
        If InAlarm = 1 Then
            S_MsgBox(WW_DateString, "S", 1)
        End If

Exit_Function:
        P_CheckDateRange = WW_Flg

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　データー文字列として必要な日付の範囲にあるか
    'IN     :InString         :文字列
    'IN     :InUpperMonth     :上限月　システム日付に対して上限側
    'IN     :InUnderMonth     :下限月　システム日付に対して下限側
    'IN     :InFiledName      :項目名
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_CheckDateRangeExt(ByVal InString As String, ByVal InUpperMonth As Integer,
                                        ByVal InUnderMonth As Integer, ByVal InFiledName As String) As Boolean
        ' Returns True when the date falls between today minus InUnderMonth months and today plus
        ' InUpperMonth months, both ends included. Otherwise it always shows a message naming
        ' InFiledName and returns False. An upper value of 0 makes today the last allowed day, and
        ' an under value of 0 makes today the first allowed day.
        Dim WW_Str As String
        Dim WW_DateTo As String
        Dim WW_DateFrom As String
        Dim WW_MsgString As String

        P_CheckDateRangeExt = False
        '-----------------------------------------------------------------------------
        '日付の整合性チェック
        '-----------------------------------------------------------------------------
        If P_DateCheck(InString) Then
            WW_MsgString = InFiledName & " に誤りがあります。1"
            S_MsgBox(WW_MsgString, "S", 1)
            GoTo Exit_Function
        End If
        'DB登録形式に変換
        WW_Str = P_DateFormat2(InString, 201)

        '日付上下限チェック(例：システム日付より１ケ月先まで設定可/1ケ月以内のみ遡り可能）
        '-----------------------------------------------------------------------------
        '日付上限設定
        If InUpperMonth <> 0 Then
            WW_DateTo = DateAdd(DateInterval.Month, InUpperMonth, Today)
        Else
            WW_DateTo = Today
        End If
        'DB登録形式に変換
        WW_DateTo = P_DateFormat2(WW_DateTo, 201)
        '-----------------------------------------------------------------------------
        '日付下限設定
        WW_DateFrom = P_DateFormat2(DateAdd(DateInterval.Month, InUnderMonth * -1, Today), 201)
        ' All three values are 'yyyyMMdd' from mode 201, so text comparison orders them as dates,
        ' and P_DateFormatFrmYYYYMMDD only has to add slashes for the message.
        If WW_Str <= WW_DateTo And WW_Str >= WW_DateFrom Then

        Else
            WW_MsgString = InFiledName & " に認められる日付は " & P_DateFormatFrmYYYYMMDD(WW_DateFrom) & " ～ " & P_DateFormatFrmYYYYMMDD(WW_DateTo) & " の範囲です。" + vbCrLf + "入力された日付 " & P_DateFormatFrmYYYYMMDD(WW_Str)
            S_MsgBox(WW_MsgString, "S", 1)
            GoTo Exit_Function
        End If

        P_CheckDateRangeExt = True

Exit_Function:

    End Function


    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　現在の日付より前の日付になっていないか？
    '返り値　：　False: エラー
    '　　　　：　True : 範囲内
    '機能説明：　
    'IN     :InString         :文字列
    'IN     :InAlarm          :0：なし１：あり
    '特記　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_CheckDateKako(ByVal InString As String, ByVal InAlarm As Integer) As Boolean
        ' Returns True when the date is today or later, and False for an earlier date or for text
        ' that is not a date. Both sides are 'yyyy/MM/dd', so comparing the text follows date
        ' order.
        Dim WW_DateToday As String
        Dim WW_DateUpper As String
        Dim WW_DateString As String = ""

        P_CheckDateKako = False
        '-----------------------------------------------------------------------------
        '日付の整合性チェック
        '-----------------------------------------------------------------------------
        If P_DateCheck(InString) Then
            WW_DateString = "日付に誤りがあります。1"
            GoTo Err_Exit
        End If
        WW_DateToday = P_GetDayOfNow(0)
        '入力された日付を形式を持って日付に再設定
        WW_DateUpper = P_DateFormat2(InString, 0)
        If WW_DateUpper >= WW_DateToday Then
            P_CheckDateKako = True
            GoTo Exit_Function
        End If

        WW_DateString = "過去の日付になっています。"

Err_Exit:
        If InAlarm = 1 Then
            S_MsgBox(WW_DateString, "S", 1)
        End If

Exit_Function:

    End Function


    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　２つの日付の関係のチェックを行う
    '返り値　：　True  チェック完了
    '　　　　：　False 例外
    '機能説明：　左辺(比較対象)　と　右辺の日付比較を行う
    'IN     :InString1         :左辺文字列  (比較対象)
    'IN     :InStrHikakuZenzanshi         : < <= = >= > <>
    'IN     :InString2         :右辺文字列
    'IN     :InAlarm          :0：なし１：あり
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_CheckDateHikaku(ByVal InString1 As String, ByVal InStrHikakuZenzanshi As String, ByVal InString2 As String, ByVal InAlarm As Integer) As Boolean
        ' Compares two dates using an operator given as text and returns True when the relation
        ' holds. Each failure carries a number in its message: 0 for an unknown operator, 1 and 2
        ' for an invalid first or second date, and 4 to 9 for the operator's test failing. With
        ' InAlarm 1 that message goes to S_MsgBox.
        Dim WW_Date1 As String
        Dim WW_Date2 As String
        Dim WW_DateString As String

        P_CheckDateHikaku = False
        WW_DateString = ""

        '-----------------------------------------------------------------------------
        '比較演算子
        '-----------------------------------------------------------------------------
        Select Case InStrHikakuZenzanshi
            ' The operator is checked before the dates, so an unknown operator is the failure
            ' reported even when the dates are also invalid.
            Case "<", ">", "<>", ">=", "<=", "="
            Case Else
                WW_DateString = "比較演算子に誤りがあります。0"
                GoTo Exit_Do
        End Select

        '-----------------------------------------------------------------------------
        '日付の整合性チェック
        '-----------------------------------------------------------------------------
        If P_DateCheck(InString1) Then
            WW_DateString = "日付に誤りがあります。1"
            GoTo Exit_Do
        End If
        If P_DateCheck(InString2) Then
            WW_DateString = "日付に誤りがあります。2"
            GoTo Exit_Do
        End If

        ' Both dates become 'yyyy/MM/dd', so Reiwa text can be compared with Western text and any
        ' time part is ignored. '2024/01/01' < 'R06/02/01' holds because the second becomes
        ' '2024/02/01'.
        WW_Date1 = P_DateFormat2(InString1, 0)
        WW_Date2 = P_DateFormat2(InString2, 0)

        Select Case InStrHikakuZenzanshi
            Case "<"
                If WW_Date1 < WW_Date2 Then
                    P_CheckDateHikaku = True
                    GoTo Exit_Function
                Else
                    WW_DateString = "日付に誤りがあります。4"
                End If
            Case ">"
                If WW_Date1 > WW_Date2 Then
                    P_CheckDateHikaku = True
                    GoTo Exit_Function
                Else
                    WW_DateString = "日付に誤りがあります。5"
                End If
            Case "<="
                If WW_Date1 <= WW_Date2 Then
                    P_CheckDateHikaku = True
                    GoTo Exit_Function
                Else
                    WW_DateString = "日付に誤りがあります。6"
                End If
            Case ">="
                If WW_Date1 >= WW_Date2 Then
                    P_CheckDateHikaku = True
                    GoTo Exit_Function
                Else
                    WW_DateString = "日付に誤りがあります。7"
                End If
            Case "<>"
                If WW_Date1 <> WW_Date2 Then
                    P_CheckDateHikaku = True
                    GoTo Exit_Function
                Else
                    WW_DateString = "日付に誤りがあります。8"
                End If
            Case "="
                If WW_Date1 = WW_Date2 Then
                    P_CheckDateHikaku = True
                    GoTo Exit_Function
                Else
                    WW_DateString = "日付に誤りがあります。9"
                End If
            Case Else
                WW_DateString = "比較演算子に誤りがあります。0"
        End Select

' Only failures reach this label; a passing test jumps past it to Exit_Function.
Exit_Do:
        '共通メッセージを出す
        If InAlarm = 1 Then
            S_MsgBox(WW_DateString, "S", 1)
        End If
Exit_Function:
    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列内の「･」「・」を削除して全角へ変換する
    'IN     :InString        :文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetFuriganaString(ByVal InString As String) As String
        ' Removes the half-width and full-width middle dots, then converts the rest to full width,
        ' so 'ｱｲ･ｳ' becomes 'アイウ' and 'ab' becomes 'ａｂ'. Blank text returns "".
        Dim WW_I As Integer

        P_GetFuriganaString = ""

        If Trim(InString + Space(1)) = "" Then
            Exit Function
        End If

        '-----------------------------------------------------------------------------
        '消す文字一覧
        '-----------------------------------------------------------------------------
        Dim WW_chars() As String
        Dim WW_wwChars As String = "･,・"
        WW_chars = WW_wwChars.Split(","c)
        For WW_I = 0 To WW_chars.Length - 1
            InString = InString.Replace(WW_chars(WW_I), "")
        Next

        P_GetFuriganaString = StrConv(InString, vbWide)

    End Function


    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　型式と類別をひとまとめにして区分詳細で格納する
    'IN     :InStrKatashikiNo        :型式番号
    'IN     :InStrRuibetsuNo         :類別番号
    '返り値   :型式(5桁)-類別(4桁)
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_GetKatashikiRuibetsuFormat(ByVal InStrKatashikiNo As String, ByVal InStrRuibetsuNo As String) As String
        ' Pads the first number to five digits and the second to four with leading zeros and joins
        ' them with a hyphen: '123' and '45' give '00123-0045'. Longer values keep only their
        ' rightmost digits, and a blank side becomes all zeros. The result is "" only when both
        ' are blank.
        P_GetKatashikiRuibetsuFormat = ""
        If Trim(InStrKatashikiNo & "") = "" And Trim(InStrRuibetsuNo & "") = "" Then
            GoTo Exit_Function
        End If
        P_GetKatashikiRuibetsuFormat = P_GetStringRight("00000" & InStrKatashikiNo, 5) & "-" &
        P_GetStringRight("00000" & InStrRuibetsuNo, 4)

Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　郵便番号文字列から数字のみの郵便番号を返す
    'IN      :InString        :文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetPostNoString(ByVal InString As String) As String
        ' Keeps only the characters IsNumeric accepts one at a time and returns at most the first
        ' seven, so '123-4567' gives '1234567'. Empty text returns "".
        Dim WW_InStr As String
        Dim WW_I As Integer

        P_GetPostNoString = ""

        '-----------------------------------------------------------------------------
        'データがない場合
        '-----------------------------------------------------------------------------
        If Len(InString) = 0 Then
            Exit Function
        End If

        '-----------------------------------------------------------------------------
        '数字の取得
        '-----------------------------------------------------------------------------
        WW_InStr = ""
        For WW_I = 1 To Len(InString)
            If IsNumeric(InString.Substring(WW_I - 1, 1)) = False Then
                ' A GoTo to the label just before Next skips a non-digit, acting as Continue For.
                GoTo NextI
            End If
            WW_InStr = WW_InStr + InString.Substring(WW_I - 1, 1)
NextI:
        Next

Exit_Function:
        P_GetPostNoString = P_GetStringLeft(WW_InStr, 7)

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　住所文字列から　県　市を除去する
    'IN     :InString        :文字列
    '       :InStrPfefNm 削除したい文字列
    '       :InStrCityNm 削除したい文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_GetAdressChoikiNm(ByVal InString As String, ByVal InStrPfefNm As String, ByVal InStrCityNm As String) As String
        ' Removes InStrPfefNm and then InStrCityNm wherever each stands at the start, ignoring
        ' case. With 'AB' and 'CD', 'ABCDxy' and 'CDxy' both give 'xy', while 'xyAB' comes back
        ' unchanged. Blank text returns "".
        Dim WW_Str As String

        P_GetAdressChoikiNm = ""
        '-----------------------------------------------------------------------------
        'データがない場合
        '-----------------------------------------------------------------------------
        If Trim(InString & "") = "" Then
            GoTo Exit_Function
        End If
        '-----------------------------------------------------------------------------
        '住所の地域名の削除（ex: 大阪府大阪市）
        '-----------------------------------------------------------------------------
        WW_Str = InString
        If InStr(WW_Str, InStrPfefNm, CompareMethod.Text) = 1 Then
            WW_Str = P_GetStringRight(InString, WW_Str.Length - InStrPfefNm.Length)
        End If

        If InStr(WW_Str, InStrCityNm, CompareMethod.Text) = 1 Then
            ' The tail is cut from the original text; that gives the same characters as cutting
            ' the shortened text, because both end the same way.
            WW_Str = P_GetStringRight(InString, WW_Str.Length - InStrCityNm.Length)
        End If
        P_GetAdressChoikiNm = WW_Str
Exit_Function:

    End Function

    ''' <summary>
    ''' Removes one leading prefix, compared case-insensitively, and returns the rest; blank text
    ''' returns "".
    ''' </summary>
    Function P_GetAdressChoikiNmDel(ByVal InString As String, ByVal InStrChoikiNm As String) As String
        Dim WW_Str As String

        P_GetAdressChoikiNmDel = ""
        '-----------------------------------------------------------------------------
        'データがない場合
        '-----------------------------------------------------------------------------
        If Trim(InString & "") = "" Then
            GoTo Exit_Function
        End If
        '-----------------------------------------------------------------------------
        '住所の地域名の削除（ex: 大阪府大阪市）
        '-----------------------------------------------------------------------------
        WW_Str = InString
        If InStr(WW_Str, InStrChoikiNm, CompareMethod.Text) = 1 Then
            WW_Str = P_GetStringRight(WW_Str, WW_Str.Length - InStrChoikiNm.Length)
        End If
        P_GetAdressChoikiNmDel = WW_Str
Exit_Function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　メールアドレスを　＠マーク前後に分離
    'IN     :InString        :文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_GetMailAdrsSeparte(ByVal InString As String) As String
        ' Splits at the first '@' and returns the two parts joined by a tab, so 'ab@cd' gives 'ab'
        ' tab 'cd'. Without '@' both parts are empty and the result is a single tab; blank text
        ' returns "".
        Dim WW_Str As String
        Dim WW_Str1 As String
        Dim WW_Str2 As String
        Dim WW_Point As Integer

        P_GetMailAdrsSeparte = ""
        '-----------------------------------------------------------------------------
        'データがない場合
        '-----------------------------------------------------------------------------
        If Trim(InString & "") = "" Then
            GoTo Exit_Function
        End If
        WW_Str = InString
        WW_Point = InStr(WW_Str, "@", CompareMethod.Text)
        WW_Str1 = ""
        WW_Str2 = ""
        If WW_Point > 0 Then
            WW_Str1 = P_GetStringLeft(WW_Str, WW_Point - 1)
            WW_Str2 = P_GetStringRight(WW_Str, WW_Str.Length - WW_Point)
        End If
        P_GetMailAdrsSeparte = WW_Str1 & vbTab & WW_Str2
Exit_Function:

    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　日付をDB登録可能な形に変換する
    'IN     :InStrData        :日付文字列(変換対象)
    'RET：YYYY/MM/DD形式
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_ConvertDateType(ByVal InStrData As String) As String

        ' Gives 'yyyy/MM/dd' through P_DateFormat2 mode 0 for anything P_IsDate accepts, Reiwa
        ' forms included, and "" otherwise.
        P_ConvertDateType = ""
        '項目が日付でない
        If P_IsDate(Trim(InStrData + Space(1))) = False Then
            P_ConvertDateType = ""
        Else
            P_ConvertDateType = P_DateFormat2(InStrData, 0)
        End If

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列の全角化
    'IN     :InString        :変換対象文字列
    'RET：     :全角文字列(String)
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_StrConvWide(ByVal InString) As String
        ' Converts one-byte characters to full width one at a time and keeps the others, so 'A1あ'
        ' becomes 'Ａ１あ'. The argument is untyped, so Length and ToString are resolved late-bound.
        Dim WW_RetStr As String
        Dim WW_Str1 As String
        Dim WW_Cnt As Integer

        WW_RetStr = ""
        WW_Str1 = ""

        For WW_Cnt = 0 To InString.length - 1
            WW_Str1 = InString.ToString.Substring(WW_Cnt, 1)
            ' GetCodeSimple returns 1 for Asc values 0 to 127 and for '?' itself, and those are
            ' the characters passed to StrConv.
            If GetCodeSimple(WW_Str1) = 1 Then
                WW_RetStr = WW_RetStr + StrConv(WW_Str1, vbWide)
            Else
                WW_RetStr = WW_RetStr + WW_Str1
            End If
        Next

        P_StrConvWide = WW_RetStr

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列を数値に編集
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_ConverNumricType(ByVal inStrData As String) As String

        ' Gives the same result as P_GetNumericData: the trimmed numeric text, or '0'.
        If IsNumeric(Trim(inStrData + Space(1))) = False Then
            P_ConverNumricType = "0"
        Else
            P_ConverNumricType = Trim(inStrData + Space(1))
        End If

    End Function

    ''' <summary>
    ''' Validates first and then removes commas, so '1,234' becomes '1234'; non-numeric text gives
    ''' '0'.
    ''' </summary>
    Function P_ConverNumricTypeDelComma(ByVal inStrData As String) As String

        If IsNumeric(Trim(inStrData + Space(1))) = False Then
            P_ConverNumricTypeDelComma = "0"
        Else
            P_ConverNumricTypeDelComma = Trim(inStrData + Space(1)).Replace(",", "")
        End If

    End Function

    ''' <summary>
    ''' Appends the current time from P_GetDayOfNow mode 1. Debug.Print output appears only in
    ''' builds where DEBUG is defined.
    ''' </summary>
    Sub S_DebugPrintCommon(ByVal InStrDebugPrintString As String)

        Debug.Print(InStrDebugPrintString & " " & P_GetDayOfNow(1))
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　横書き文字列を縦書き用に変換する機能　記号等注意(ISO-2022-JPは対象外)
    '返り値　：
    '機能説明：　
    '引数　　：　
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetTategakiString(ByVal InString As String) As String
        ' Puts each character on its own line, joined by CRLF, and swaps hyphens, long-vowel
        ' marks, brackets and stops for marks suited to vertical layout. 'A-B' becomes 'A', '｜'
        ' and 'B' on three lines. Empty text returns "".
        Dim wwStr1 As String
        Dim WW_MojiSuu As Integer
        Dim WW_Cnt As Integer
        Dim WW_Moji As String

        P_GetTategakiString = ""
        '-----------------------------------------------------------------------------------------------
        '入力文字がなし
        '-----------------------------------------------------------------------------------------------
        WW_MojiSuu = Len(InString)
        If WW_MojiSuu = 0 Then
            GoTo Exit_function
        End If
        '-----------------------------------------------------------------------------------------------
        '縦文字列の作成
        '-----------------------------------------------------------------------------------------------
        wwStr1 = ""
        For WW_Cnt = 1 To InString.Length
            WW_Moji = P_GetStringMid(InString, WW_Cnt, 1)
            Select Case WW_Moji
                Case "－", "-"
                    WW_Moji = "｜"
                Case "ー", "ｰ"
                    WW_Moji = "丨"
                Case "(", "（", "<", "＜", "{", "｛", "【", "〔", "["
                    WW_Moji = "︵"
                Case ")", "）", ">", "＞", "}", "｝", "】", "〕", "]"
                    WW_Moji = "︶"
                Case ".", "．", "。", "｡", ",", "，"
                    WW_Moji = "・"
            End Select
            ' The separator goes only between characters, so the result has no trailing CRLF.
            If wwStr1 <> "" Then
                wwStr1 = wwStr1 & vbCrLf & WW_Moji

            Else
                wwStr1 = WW_Moji

            End If
        Next
        P_GetTategakiString = wwStr1
Exit_function:

    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列を指定長さの中央に合わせる
    '返り値　：　文字列
    '機能説明：　引数の文字列の前に全角スペースを加えて中央寄せにして返す
    'IN：InString                               :対象の文字列
    'IN：InIntKetasu                            :戻したい桁数
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetCenterStringWide(ByVal InString As String, ByVal InIntKetasu As Integer) As String
        ' Prefixes full-width spaces to centre the text within InIntKetasu characters, counting
        ' characters rather than bytes; nothing is added after the text. Empty text, or text whose
        ' length already equals the width, comes back unchanged.
        Dim wwIntNokori As Integer
        Dim WW_Cnt As Integer
        Dim WW_Str As String
        Dim WW_StrBuff As String
        Dim WW_Len As Integer

        '戻り値設定
        WW_StrBuff = InString
        WW_Len = InString.Length
        If WW_Len = 0 Then
            GoTo Exit_function
        End If
        wwIntNokori = InIntKetasu - WW_Len
        If wwIntNokori = 0 Then
            GoTo Exit_function
        End If
        '最小単位が２のためセンタリングも最小２になる
        wwIntNokori = CInt(wwIntNokori / 2)
        ' CInt rounds halves to even: with a width of 10, four characters get 3 spaces and five
        ' characters get CInt(2.5) = 2. A remainder that rounds to 0 still gets one space.
        If wwIntNokori = 0 Then
            wwIntNokori = 1
        End If
        WW_Str = ""
        For WW_Cnt = 1 To wwIntNokori
            WW_Str = WW_Str & StrConv(Microsoft.VisualBasic.Space(1), vbWide)

        Next
        WW_StrBuff = WW_Str & InString

Exit_function:
        P_GetCenterStringWide = WW_StrBuff
    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列を指定長さに合わせる
    '返り値　：　文字列
    '機能説明：　引数の文字列の前に全角スペースを加えて右寄せにして返す
    'IN：InString                               :対象の文字列
    'IN：InIntKetasu                            :戻したい桁数
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_GetRightStringWide(ByVal InString As String, ByVal InIntKetasu As Integer) As String
        ' Prefixes full-width spaces until the character count reaches InIntKetasu, so 'AB' with 5
        ' gets three. Text already that long or longer, and empty text, comes back unchanged.
        Dim wwIntNokori As Integer
        Dim WW_Cnt As Integer
        Dim WW_Str As String
        Dim WW_StrBuff As String
        Dim WW_Len As Integer

        '戻り値設定
        WW_StrBuff = InString
        WW_Len = InString.Length
        If WW_Len = 0 Then
            GoTo Exit_function
        End If
        wwIntNokori = InIntKetasu - WW_Len
        If wwIntNokori = 0 Then
            GoTo Exit_function
        End If
        WW_Str = ""
        For WW_Cnt = 1 To wwIntNokori
            WW_Str = WW_Str & StrConv(Microsoft.VisualBasic.Space(1), vbWide)
        Next
        WW_StrBuff = WW_Str & InString

Exit_function:
        P_GetRightStringWide = WW_StrBuff
    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列の前にSPACEを付けて指定バイト長に合わせる
    '返り値　：　文字列
    '機能説明：　
    'IN:InIntMaxLentgh       :最大文字数or文字列長
    'in:InIntStringType      :1:半角スペース
    '                        :1以外:全角スペース
    'in：InIntLengthMode     :1:文字数上限
    '                        :1以外:バイト数上限
    'in: InIntMode           :1 右寄せ
    '　　                     :1以外 中央寄せ
    'IN：InString            :通常の文字列
    '備考　　：　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_GetStringAddHeadSpace(ByVal InIntMaxLentgh As Integer, ByVal InIntStringType As Integer, ByVal InIntLengthMode As Integer, ByVal InIntMode As Integer, ByVal InString As String) As String
        ' Pads the front of the text to InIntMaxLentgh, counted in characters or in Shift-JIS
        ' bytes depending on InIntLengthMode. Text already longer than the limit comes back
        ' unchanged, and blank text returns "".
        Dim WW_lenb As Long
        Dim WW_RetString As String

        P_GetStringAddHeadSpace = ""

        '-----------------------------------------------------------------------------
        'パラメタがない場合
        '-----------------------------------------------------------------------------
        If Trim(InString & "") = "" Then
            GoTo Exit_function
        End If
        If InIntLengthMode = 1 Then
            If InIntMaxLentgh < InString.Length Then
                P_GetStringAddHeadSpace = InString
                GoTo Exit_function
            End If
        Else
            If InIntMaxLentgh < P_LenB(InString) Then
                P_GetStringAddHeadSpace = InString
                GoTo Exit_function
            End If
        End If

        '-----------------------------------------------------------------------------
        '文字列の先頭にスペース挿入
        '-----------------------------------------------------------------------------
        WW_RetString = ""
        ' Right alignment in character mode pads with half-width or full-width spaces and keeps
        ' the rightmost InIntMaxLentgh characters, so 'AB' with 5 and half-width spaces gives '
        ' AB'.
        If InIntMode = 1 Then
            If InIntLengthMode = 1 Then
                If InIntStringType = 1 Then
                    WW_RetString = P_GetStringRight(Space(InIntMaxLentgh) + InString, InIntMaxLentgh)
                Else
                    WW_RetString = P_GetStringRight(StrConv(Space(InIntMaxLentgh), vbWide) + InString, InIntMaxLentgh)
                End If
            Else
                ' Byte mode always pads with half-width spaces and trims by bytes, so 'あA' (3
                ' bytes) in 6 gives three spaces followed by 'あA'.
                WW_RetString = P_GetStringRightB(Space(InIntMaxLentgh) + InString, InIntMaxLentgh)
            End If
        Else
            ' Centring is byte-based and uses half-width spaces whatever InIntStringType and
            ' InIntLengthMode say. Half the spare bytes, rounded down by Int, go in front, so 'あい'
            ' (4 bytes) in 10 gets 3 spaces.
            WW_lenb = InIntMaxLentgh - P_LenB(InString)
            WW_lenb = Int(WW_lenb / 2)

            If WW_lenb > 0 Then
                WW_RetString = Space(WW_lenb) + InString
            Else
                WW_RetString = InString

            End If
        End If
        '戻り値設定
        P_GetStringAddHeadSpace = WW_RetString

Exit_function:
    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列への改行コード（vbcrlf）を挿入する
    '返り値　：　文字列
    '機能説明：　文字列の編集
    'IN：InStrData          :改行コードを含めたい文字列　
    'IN：intBytes           :いれたい位置までのバイト数　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_InsertCrLf(ByVal InStrData As String, ByVal intBytes As Integer) As String
        ' Breaks the text into lines of intBytes Shift-JIS bytes and joins them with CRLF. A
        ' full-width character that would cross the limit starts the next line, so 'ABあい' with 3
        ' gives 'AB', 'あ' and 'い'.
        Dim W_intPos As String
        Dim strTbl() As String
        Dim strOneLine As String    '1行分
        Dim strResult As String     '戻り値
        Dim W_intLoopCnt As Integer
        Dim strMoji As String

        W_intPos = 0
        ReDim strTbl(W_intPos)
        strOneLine = ""

        ' Characters are added one at a time, and the line is measured after each addition.
        For W_intLoopCnt = 1 To Len(InStrData)
            strMoji = Mid(InStrData, W_intLoopCnt, 1)
            strOneLine = strOneLine & strMoji

            '文字列を追加してバイト数に達していれば

            If intBytes <= P_LenB(strOneLine) Then
                W_intPos = W_intPos + 1
                ReDim Preserve strTbl(W_intPos)
                '適度な大きさの文字列になっていれば
                If intBytes = P_LenB(strOneLine) Then
                    strTbl(W_intPos) = strOneLine
                Else
                    ' On overflow the last character is taken back off the line and the loop
                    ' counter is stepped back, so Next reads that character again as the start of
                    ' the next line.
                    strTbl(W_intPos) = P_GetStringLeft(strOneLine, Len(strOneLine) - 1)
                    W_intLoopCnt = W_intLoopCnt - 1
                End If
                strOneLine = ""
            Else
                ' A line that never reached the limit is stored only when the text ends.
                If W_intLoopCnt = Len(InStrData) Then
                    W_intPos = W_intPos + 1
                    ReDim Preserve strTbl(W_intPos)
                    strTbl(W_intPos) = strOneLine

                End If

            End If

        Next
        strResult = ""
        ' strTbl(0) is unused; lines run from index 1, and only the second and later lines get a
        ' CRLF in front.
        For W_intLoopCnt = 1 To UBound(strTbl)
            If W_intLoopCnt = 1 Then
                strResult = strTbl(W_intLoopCnt)
            Else
                strResult = strResult & vbCrLf & strTbl(W_intLoopCnt)

            End If
        Next

        P_InsertCrLf = strResult
    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　文字列中にＩＮ指定文字列が何件あるか確認
    '返り値　：　件数
    '機能説明：　文字列中に指定キーの数をカウント
    'IN：InStrData          :対象文字列　
    'IN：InStrSearchString  :検索文字列　
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Function P_CountString(ByVal InStrData As String, ByVal InStrSearchString As String) As Integer
        ' Counts non-overlapping, case-sensitive occurrences. After each hit the text up to the
        ' end of the match is removed, so 'aaaa' with 'aa' gives 2 and 'aaa' with 'aa' gives 1.
        Dim WW_blnEndFlg As Boolean
        Dim WW_InStr As Integer
        Dim WW_DataWork As String
        Dim WW_Cnt As Integer

        P_CountString = 0
        WW_blnEndFlg = False
        WW_DataWork = InStrData

        Do Until WW_blnEndFlg
            WW_InStr = InStr(WW_DataWork, InStrSearchString, CompareMethod.Binary)
            If WW_InStr = 0 Then
                WW_blnEndFlg = True
            Else
                WW_Cnt = WW_Cnt + 1

                ' Dropping WW_InStr + length - 1 characters removes the match and everything
                ' before it: in 'xaay' with 'aa' the hit is at 2, three characters are dropped,
                ' and 'y' is left.
                WW_DataWork = P_GetStringRight(WW_DataWork, Len(WW_DataWork) - (WW_InStr + Len(InStrSearchString) - 1))
                '残り文字があるか確認
                If Len(WW_DataWork) < Len(InStrSearchString) Then
                    WW_blnEndFlg = True
                End If
            End If
        Loop

        Return WW_Cnt
    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　：　戻り値 True:日付　False:日付でない
    'in        :InStrData : 該当文字列
    '機能　　：
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function P_IsDate(ByVal InStrData As String) As Boolean
        ' Returns True for text IsDate accepts and for Reiwa text with an 'R', '令' or '令和' prefix
        ' whose year, month and day are digit runs. Other era letters such as 'H' get no special
        ' handling here and are left to IsDate. P_DateFormat2 and most of the date routines here
        ' call this first.
        Dim WW_IntI As Integer
        Dim WW_IntJ As Integer
        Dim WW_Flag As Boolean
        Dim WW_IntStart As Integer
        Dim WW_Moji As String

        P_IsDate = False
        '-----------------------------------------------------------------------------------------------
        '入力日付がなし
        '-----------------------------------------------------------------------------------------------
        If Trim(InStrData & "") = "" Then
            GoTo Exit_Function
        End If

        '-----------------------------------------------------------------------------------------------
        '整形作業
        '-----------------------------------------------------------------------------------------------
        InStrData = Trim(InStrData & "")

        '-----------------------------------------------------------------------------------------------
        '入力日付が和暦
        '-----------------------------------------------------------------------------------------------
        Dim WW_TmpStr As String
        ' The text has already been trimmed, so leading spaces do not hide the prefix.
        WW_TmpStr = P_GetStringLeft(InStrData, 1)
        WW_Flag = False
        '-----------------------------------------------------------------------------------------------
        '年が２文字目か３文字目から始まるか確認
        '-----------------------------------------------------------------------------------------------
        If StrConv(WW_TmpStr, vbUpperCase) = "R" Then
            WW_Flag = True
            WW_IntStart = 2
        ElseIf WW_TmpStr = "令" Then
            '２バイト文字の場合はもうひと文字取得
            If P_GetStringLeft(InStrData, 2) = "令和" Then
                WW_Flag = True
                WW_IntStart = 3
            Else
                WW_Flag = True
                WW_IntStart = 2
            End If
        End If
        If WW_Flag Then
            Dim WW_Nen As String
            Dim WW_Tuki As String
            Dim WW_Hi As String
            Dim WW_Zikan As String

            WW_Nen = ""
            WW_Tuki = ""
            WW_Hi = ""
            WW_Zikan = ""
            WW_IntJ = 0
            '-----------------------------------------------------------------------------------------------
            '年月日の抽出（年月日 時間に分解）
            '-----------------------------------------------------------------------------------------------
            For WW_IntI = WW_IntStart To InStrData.Length
                ' Non-digits advance the field. Once a digit appears after the day, the rest of
                ' the text from that digit on is kept whole as the time part: 'R05/04/01 10:20'
                ' gives year 05, month 04, day 01 and time '10:20'.
                WW_Moji = P_GetStringMid(InStrData, WW_IntI, 1)
                If IsNumeric(WW_Moji) Then
                    Select Case WW_IntJ
                        Case 0
                            WW_Nen = WW_Nen & WW_Moji
                        Case 1
                            WW_Tuki = WW_Tuki & WW_Moji
                        Case 2
                            WW_Hi = WW_Hi & WW_Moji
                        Case 3
                            WW_Zikan = P_GetStringRight(InStrData, InStrData.Length - WW_IntI + 1)
                            Exit For
                        Case Else
                    End Select
                Else
                    WW_IntJ = WW_IntJ + 1
                End If
            Next
            '-----------------------------------------------------------------------------------------------
            '年の変換
            '-----------------------------------------------------------------------------------------------
            If IsNumeric(WW_Nen) = False Or IsNumeric(WW_Tuki) = False Or IsNumeric(WW_Hi) = False Then
                GoTo Exit_Function
            End If

            ' Year, month and day must each hold digits. The date is then checked as 'yyyy/M/d'
            ' with year + 2018, so '令和5年4月1日' becomes '2023/4/1', and when a time part exists the
            ' date with that time must pass IsDate as well.
            WW_Nen = CStr(CInt(WW_Nen) + 2018)
            WW_Moji = WW_Nen & "/" & WW_Tuki & "/" & WW_Hi
            If IsDate(WW_Moji) Then
                If WW_Zikan <> "" Then
                    WW_Moji = WW_Moji & Space(1) & WW_Zikan
                    If IsDate(WW_Moji) Then
                        P_IsDate = True
                    End If
                Else
                    P_IsDate = True
                End If
            End If
        Else
            ' Everything else is left to IsDate, which reads the text according to the current
            ' culture.
            If IsDate(InStrData) Then
                P_IsDate = True
            End If
        End If

Exit_Function:

    End Function


End Module
