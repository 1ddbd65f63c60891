' Shared helpers for date conversion, numeric formatting and rounding, character and Shift-JIS
' byte slicing, file path splitting, text cleanup and input validation, kept in one module whose
' only shared state is the Pub-prefixed variables that P_GetCommandLineSplit assigns. Dates flow
' through P_IsDate, which also accepts Reiwa-prefixed text, and P_DateFormat2, which turns such
' text into a DateTime and renders it by a numeric mode. Most other date helpers, the range checks
' and P_GetDayOfNow call P_DateFormat2, and P_DateFormat2 can fall back to P_DateExtFormat, which
' reads the current year through P_GetDayOfNow. Slicing builds on P_GetStringLeft,
' P_GetStringRight and P_GetStringMid, which clamp out-of-range counts instead of throwing, and
' validators report a failure through S_MsgBox only when their alarm argument is 1. Option Compare
' Text makes every plain string =, < and Select Case in this module compare by text order, so for
' example "r" equals "R".
Option Compare Text

Imports System.Text

Module MjComStringProc

    '--------------------------------------------------------------------------------
    '   機能：和暦日付/その他の日付を指定の形式に変換して返す
    '
    '      書式：.P_DateFormat2(InString, InMode)
    '   　　引数：InString:Date型変換可能な文字列を指定(YYYY/MM/DDまたはYY/MM/DD または 令和2年3月22日)
    '                        (例  "R02/03/22" → "2020/03/22")
    '   　　　　　InMode:西暦、和暦の表示形式を指定
    '                    0 = "yyyy/MM/dd"
    '                    1 = "yy/MM/dd"
    '                    2 = "R02/MM/DD"の場合,元号は頭文字１桁
    '                    3 = "令和02/MM/DD"の場合,元号は文字
    '                    その他はSelect Caseを参照
    '--------------------------------------------------------------------------------
    Public Function P_DateFormat2(ByVal InString As String, ByVal InMode As Integer) As String
        ' The input is first made into a Gregorian string that CDate can parse, then into a fixed
        ' 14-digit yyyyMMddHHmmss string that every mode slices. For example, "R02/03/22" becomes
        ' "2020/03/22 00:00:00" and then "20200322000000", and mode 2 gives "R02/03/22". Blank
        ' input, input that still cannot be parsed, and any mode not listed in the Select Case all
        ' return "".
        Dim strIndata As String
        Dim flgWareki As Boolean
        Dim strGengou As String
        Dim strGengouC As String
        Dim P As Integer
        Dim C As Integer
        Dim strYMDHNS As String
        Dim intWareki As Integer
        Dim val1 As Integer
        Dim strWareki As String
        Dim strjigetu As String
        Dim strjikoku As String
        Dim strfunbyou As String
        Dim strbyou As String


        P_DateFormat2 = ""
        ' Appending a space before Trim lets a Nothing argument behave like "" instead of raising.
        ' The same idiom appears throughout the module.
        If Trim(InString & Space(1)) = "" Then Exit Function

        ' P_IsDate already accepts the Reiwa prefixes handled next. That means a string rejected
        ' here would also fail after conversion, so exiting early costs nothing.
        If P_IsDate(InString) = False Then Exit Function

        '----令和の入力か判定し、数字の開始位置を設定
        flgWareki = False
        ' P is set to the first character after the era prefix: 2 after a single "R" or "令", and 3
        ' after "令和". The Uppercase conversion lets a lower-case "r" match as well.
        If StrConv(P_GetStringLeft(InString, 1), VbStrConv.Uppercase) = "R" Then
            P = 2
            flgWareki = True
        ElseIf P_GetStringLeft(InString, 2) = "令和" Then
            P = 3
            flgWareki = True
        ElseIf P_GetStringLeft(InString, 1) = "令" Then
            P = 2
            flgWareki = True
        End If

        If flgWareki = True Then
            strGengouC = ""
            strWareki = ""
            strjigetu = ""
            strjikoku = ""
            strfunbyou = ""
            strbyou = ""
            C = 0

            ' Each non-digit character advances C, so digit runs fill year, month, day, hour,
            ' minute and second in turn. For example, "R02/03/22 10:05:00" yields "02", "03",
            ' "22", "10", "05" and "00". "令和2年3月22日" yields "2", "3" and "22", and its trailing
            ' "日" only advances C. Digits that come after the sixth group match no Case and are
            ' dropped.
            For P = P To InString.Length
                If IsNumeric(P_GetStringMid(InString, P, 1)) = True Then
                    If CInt(P_GetStringMid(InString, P, 1)) >= 0 And CInt(P_GetStringMid(InString, P, 1)) <= 9 Then
                        Select Case C
                            Case 0
                                strGengouC = strGengouC & P_GetStringMid(InString, P, 1)
                            Case 1
                                strWareki = strWareki & P_GetStringMid(InString, P, 1)
                            Case 2
                                strjigetu = strjigetu & P_GetStringMid(InString, P, 1)
                            Case 3
                                strjikoku = strjikoku & P_GetStringMid(InString, P, 1)
                            Case 4
                                strfunbyou = strfunbyou & P_GetStringMid(InString, P, 1)
                            Case 5
                                strbyou = strbyou & P_GetStringMid(InString, P, 1)
                        End Select
                    Else
                        C = C + 1
                    End If
                Else
                    C = C + 1
                End If
            Next

            '----令和年を西暦年に変換
            If IsNumeric(strGengouC) = True Then
                ' A Reiwa year n maps to Gregorian year 2018 + n, so "02" becomes 2020. strGengouC
                ' is reused here to hold the Gregorian year as text.
                val1 = CInt(strGengouC) + 2018
                strGengouC = val1
            End If

            InString = strGengouC & "/" & strWareki & "/" & strjigetu
            ' Missing time parts default to "00". A date-only Reiwa input such as "R02/03/22"
            ' therefore becomes "2020/03/22 00:00:00".
            If strjikoku = "" Then strjikoku = "00"
            If strfunbyou = "" Then strfunbyou = "00"
            If strbyou = "" Then strbyou = "00"
            InString = InString & Space(1) & strjikoku & ":" & strfunbyou & ":" & strbyou
        End If

        ' Strings that P_IsDate still rejects, such as compact "20200322" or the era-letter form
        ' "H020315", go to P_DateExtFormat. It returns a yyyy/MM/dd string or "", and "" ends the
        ' conversion.
        If P_IsDate(InString) = False Then
            InString = P_DateExtFormat(InString)
            If InString = "" Then Exit Function
        End If
        ' This second check means CDate below only ever runs on text that P_IsDate accepted.
        If P_IsDate(InString) = False Then Exit Function

        Dim dtDayOp As DateTime
        dtDayOp = CDate(InString)
        ' The fixed width makes every Substring offset below safe. Positions 0-3 hold the year,
        ' 4-5 the month, 6-7 the day, 8-9 the hour, 10-11 the minute and 12-13 the second.
        strYMDHNS = dtDayOp.ToString("yyyyMMddHHmmss")
        '----元号と和暦年を判定
        If strYMDHNS.Substring(0, 8) > "20190430" Then
            strGengouC = "R"
            strGengou = "令和"
            intWareki = Fix(strYMDHNS.Substring(0, 4)) - 2018  '令和 2019/05/01～
        ElseIf strYMDHNS.Substring(0, 8) > "19890107" Then
            strGengouC = "H"
            strGengou = "平成"
            intWareki = Fix(strYMDHNS.Substring(0, 4)) - 1988  '平成 1989/01/08～2019/04/30
        ElseIf strYMDHNS.Substring(0, 8) > "19261224" Then
            strGengouC = "S"
            strGengou = "昭和"
            intWareki = Fix(strYMDHNS.Substring(0, 4)) - 1925  '昭和 1926/12/25～1989/01/07
        ElseIf strYMDHNS.Substring(0, 8) > "19120729" Then
            strGengouC = "T"
            strGengou = "大正"
            intWareki = Fix(strYMDHNS.Substring(0, 4)) - 1911  '大正 1912/07/30～1926/12/24
        ElseIf strYMDHNS.Substring(0, 8) > "18681022" Then
            strGengouC = "M"
            strGengou = "明治"
            intWareki = Fix(strYMDHNS.Substring(0, 4)) - 1867  '明治 1868/10/23～1912/07/29
        Else
            strGengouC = ""
            strGengou = ""
            intWareki = 0
        End If

        ' Mode families: 0-3 use slashes, 10-15 use 年月日, 22 is compact, 110-123 add the time, and
        ' 201-215 are compact or partial fields. In every era mode, the era form is used only when
        ' intWareki > 0.
        Select Case InMode
            Case 0 '--　"yyyy/MM/dd
                P_DateFormat2 = strYMDHNS.Substring(0, 4) & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2)
            Case 1 '--　"yy/MM/dd
                P_DateFormat2 = strYMDHNS.Substring(2, 2) & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2)
            Case 2 '--　和暦-元号頭文字yy/MM/dd、それ以外は西暦yyyy/MM/dd
                If intWareki > 0 Then
                    P_DateFormat2 = strGengouC & intWareki.ToString("00") & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2)
                Else
                    ' At this point InString holds the normalized Gregorian text, so re-parsing it
                    ' gives the same date as strYMDHNS.
                    dtDayOp = CDate(InString)
                    P_DateFormat2 = dtDayOp.ToString("yyyy/MM/dd")
                End If
            Case 3 '--　和暦-元号文字yy/MM/dd、それ以外は西暦yyyy/MM/dd
                If intWareki > 0 Then
                    P_DateFormat2 = strGengou & intWareki.ToString("00") & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2)
                Else
                    P_DateFormat2 = strYMDHNS.Substring(0, 4) & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2)
                End If
            Case 10 '--　"yyyy年MM月dd日
                P_DateFormat2 = strYMDHNS.Substring(0, 4) & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日"
            Case 11 '--　"yy年MM月dd日
                P_DateFormat2 = strYMDHNS.Substring(2, 2) & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日"
            Case 12 '--　和暦-元号頭文字yy年MM月dd日
                If intWareki > 0 Then
                    P_DateFormat2 = strGengouC & intWareki.ToString("00") & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日"
                Else
                    P_DateFormat2 = strYMDHNS.Substring(2, 2) & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日"
                End If
            Case 13 '--　和暦-元号文字yy年MM月dd日
                If intWareki > 0 Then
                    P_DateFormat2 = strGengou & intWareki.ToString("00") & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日"
                Else
                    P_DateFormat2 = strYMDHNS.Substring(2, 2) & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日"
                End If
            Case 14 '--　和暦-元号文字y年M月d日(前ゼロをスペースにして２桁)
                If intWareki > 0 Then
                    ' Mode 14 pads to width 2 with half-width spaces instead of zeros.
                    ' P_NumFormatVB("03", "0") gives "3", two spaces are put in front, and the
                    ' right two characters are kept, giving " 3". A value such as "12" stays "12".
                    P_DateFormat2 = strGengou & P_GetStringRight(Space(2) & P_NumFormatVB(intWareki.ToString("00"), "0"), 2) & "年" & P_GetStringRight(Space(2) & P_NumFormatVB(strYMDHNS.Substring(4, 2), "0"), 2) & "月" & P_GetStringRight(Space(2) & P_NumFormatVB(strYMDHNS.Substring(6, 2), "0"), 2) & "日"
                Else
                    P_DateFormat2 = strYMDHNS.Substring(2, 2) & "年" & P_GetStringRight(Space(2) & P_NumFormatVB(strYMDHNS.Substring(4, 2), "0"), 2) & "月" & P_GetStringRight(Space(2) & P_NumFormatVB(strYMDHNS.Substring(6, 2), "0"), 2) & "日"
                End If
            Case 15 '--　"yyyy年M月d日(月日は前ゼロをスペースにして２桁)
                P_DateFormat2 = strYMDHNS.Substring(0, 4) & "年" & P_GetStringRight(Space(2) & P_NumFormatVB(strYMDHNS.Substring(4, 2), "0"), 2) & "月" & P_GetStringRight(Space(2) & P_NumFormatVB(strYMDHNS.Substring(6, 2), "0"), 2) & "日"

            Case 22 '--　和暦=元号頭文字yy+MM+dd、西暦=yyMMdd日
                If intWareki > 0 Then
                    P_DateFormat2 = strGengouC & intWareki.ToString("00") & strYMDHNS.Substring(4, 2) & strYMDHNS.Substring(6, 2)
                Else
                    P_DateFormat2 = strYMDHNS.Substring(2, 2) & strYMDHNS.Substring(4, 2) & strYMDHNS.Substring(6, 2) & "日"
                End If
            Case 110 '--　"yyyy年MM月dd日 HH:mm:ss
                P_DateFormat2 = strYMDHNS.Substring(0, 4) & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日 " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
            Case 111 '--　"yy年MM月dd日 HH:mm:ss
                P_DateFormat2 = strYMDHNS.Substring(2, 2) & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日 " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
            Case 112 '--　和暦-元号頭文字yy年MM月dd日 HH:mm:ss
                If intWareki > 0 Then
                    P_DateFormat2 = strGengouC & intWareki.ToString("00") & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日 " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
                Else
                    P_DateFormat2 = strYMDHNS.Substring(0, 4) & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日 " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
                End If
            Case 113 '--　和暦-元号文字yy年MM月dd日 HH:mm:ss
                If intWareki > 0 Then
                    P_DateFormat2 = strGengou & intWareki.ToString("00") & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日 " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
                Else
                    P_DateFormat2 = strYMDHNS.Substring(0, 4) & "年" & strYMDHNS.Substring(4, 2) & "月" & strYMDHNS.Substring(6, 2) & "日 " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
                End If

            Case 120 '--　"yyyy/MM/dd HH:mm:ss
                P_DateFormat2 = strYMDHNS.Substring(0, 4) & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2) & " " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
            Case 121 '--　"yy/MM/dd HH:mm:ss
                P_DateFormat2 = strYMDHNS.Substring(2, 2) & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2) & " " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
            Case 122 '--　和暦-元号頭文字yy/MM/dd HH:mm:ss
                If intWareki > 0 Then
                    P_DateFormat2 = strGengouC & intWareki.ToString("00") & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2) & " " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
                Else
                    P_DateFormat2 = strYMDHNS.Substring(0, 4) & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2) & " " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
                End If
            Case 123 '--　和暦-元号文字yy/MM/dd HH:mm:ss
                If intWareki > 0 Then
                    P_DateFormat2 = strGengou & intWareki.ToString("00") & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2) & " " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
                Else
                    P_DateFormat2 = strYMDHNS.Substring(0, 4) & "/" & strYMDHNS.Substring(4, 2) & "/" & strYMDHNS.Substring(6, 2) & " " & strYMDHNS.Substring(8, 2) & ":" & strYMDHNS.Substring(10, 2) & ":" & strYMDHNS.Substring(12, 2)
                End If
            Case 201 '--　"yyyyMMdd
                P_DateFormat2 = strYMDHNS.Substring(0, 8)
            Case 202 '--　"yyyyMMddHHmmss
                P_DateFormat2 = strYMDHNS
            Case 203 '--　元号文字+和暦yy、西暦はyy
                If intWareki > 0 Then
                    P_DateFormat2 = strGengou & intWareki.ToString("00")
                Else
                    P_DateFormat2 = strYMDHNS.Substring(2, 2)
                End If
            Case 204 '--　"yyyy
                P_DateFormat2 = strYMDHNS.Substring(0, 4)
            Case 205 '--　"yyMMdd
                P_DateFormat2 = strYMDHNS.Substring(2, 6)
            Case 206 '--　"MMdd
                P_DateFormat2 = strYMDHNS.Substring(4, 4)
            Case 207 '--　"yyyyMM
                P_DateFormat2 = strYMDHNS.Substring(0, 6)
            Case 212 '--　和暦=元号頭文字yy年MM月、西暦=yy年MM月
                If intWareki > 0 Then
                    P_DateFormat2 = strGengouC & intWareki.ToString("00") & "年" & strYMDHNS.Substring(4, 2) & "月"
                Else
                    P_DateFormat2 = strYMDHNS.Substring(2, 2) & "年" & strYMDHNS.Substring(4, 2) & "月"
                End If
            Case 213 '--　和暦=yy、西暦=yy
                If intWareki > 0 Then
                    P_DateFormat2 = intWareki.ToString("00")
                Else
                    P_DateFormat2 = strYMDHNS.Substring(2, 2)
                End If
            Case 214 '--　和暦=元号頭文字yy/MM、西暦=yyyy/MM
                If intWareki > 0 Then
                    P_DateFormat2 = strGengouC & intWareki.ToString("00") & "/" & strYMDHNS.Substring(4, 2)
                Else
                    dtDayOp = CDate(InString)
                    P_DateFormat2 = dtDayOp.ToString("yyyy/MM")
                End If
            Case 215 '--　yyMMddHHmm
                ' P_GetStringMid is 1-based, so start 3 with length 10 drops the century and the
                ' seconds: "20200322100509" becomes "2003221005".
                P_DateFormat2 = P_GetStringMid(strYMDHNS, 3, 10)
            Case Else
                Exit Function
        End Select
    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列の小数点以下の桁数を返す
    '
    '      書式：.P_NumGetShosuKeta(InString)
    '   　　引数：InString:設定値
    '      戻値：小数点以下の桁数
    '--------------------------------------------------------------------------------
    Public Function P_NumGetShosuKeta(ByRef InString As String) As Integer
        ' Every numeric character after the first "." in the trimmed text is counted, trailing
        ' zeros included. "1.2300" gives 4, "12" gives 0, and non-numeric input gives 0.
        ' P_GetShosuKetasu, by contrast, stops counting at the last nonzero digit.
        Dim P As Integer
        Dim strData As String
        Dim blnFlg As Boolean
        Dim IntCnt As Integer

        P_NumGetShosuKeta = 0
        If IsNumeric(Trim(InString & Space(1))) = False Then Exit Function

        blnFlg = False
        IntCnt = 0
        For P = 1 To Trim(InString & Space(1)).Length
            strData = P_GetStringMid(Trim(InString & Space(1)), P, 1)
            If strData = "." Then
                blnFlg = True
            ElseIf IsNumeric(strData) = True And blnFlg = True Then
                IntCnt = IntCnt + 1
            End If
        Next

        P_NumGetShosuKeta = IntCnt
    End Function

    '--------------------------------------------------------------------------------
    '   機能：整数の小数点以下をフォーマットする為の文字列を設定して返す
    '   
    '      書式：.P_GetNumFormatShosu(InIntShosuKeta)
    '   　　引数：InIntShosuKeta:設定値
    '      戻値：フォーマット用文字列（例 ".0000")
    '--------------------------------------------------------------------------------
    Public Function P_GetNumFormatShosu(ByVal InIntShosuKeta As Integer) As String
        ' Builds a Format pattern with a fixed number of decimal places: 3 gives ".000" and 1
        ' gives ".0". Zero or a negative count returns "". P_GetGusuKisu passes this pattern to
        ' P_NumFormatVB.
        Dim strData As String
        Dim intCnt As Integer

        P_GetNumFormatShosu = ""
        If InIntShosuKeta <= 0 Then Exit Function

        strData = "."
        For intCnt = 1 To InIntShosuKeta
            strData = strData & "0"
        Next

        P_GetNumFormatShosu = strData
    End Function

    '--------------------------------------------------------------------------------
    '   機能：割切り後、余りがある場合は繰り上げて返す
    '   
    '      引数：InStrNumber:被除数
    '            InStrDevideNumber：除数
    '      戻値：繰り上げ値
    '--------------------------------------------------------------------------------
    Public Function P_GetNumRoundUp(ByVal InStrNumber As String, ByVal InStrDevideNumber As String) As Integer
        ' Computes the ceiling of a division. For 10 / 3, Int(3.33) is 3, and 3 * 3 = 9 differs
        ' from 10, so the result is 4. For 9 / 3 the result stays 3. Int floors toward negative
        ' infinity, so -10 / 3 gives Int(-3.33) = -4, -4 * 3 = -12 differs from -10, and the
        ' result is -3. A non-numeric argument on either side returns 0.
        Dim DblNumber As Double
        Dim DblDevideNumber As Double
        Dim DblRet As Double
        Dim IntRet As Integer

        P_GetNumRoundUp = 0
        If IsNumeric(Trim(InStrNumber & Space(1))) = False Or IsNumeric(Trim(InStrDevideNumber & Space(1))) = False Then Exit Function

        DblNumber = CDbl(InStrNumber)
        DblDevideNumber = CDbl(InStrDevideNumber)

        DblRet = DblNumber / DblDevideNumber
        IntRet = Int(DblRet)
        ' Multiplying back and comparing detects a remainder without using Mod, which also works
        ' for fractional inputs.
        If DblDevideNumber * IntRet <> DblNumber Then
            IntRet = IntRet + 1
        End If

        P_GetNumRoundUp = IntRet
    End Function

    '--------------------------------------------------------------------------------
    '   機能：数値の単位を万単位で整形して返す（例：12500 -> 1.2)
    '   
    '      書式：.P_GetNumManKeta(InString)
    '   　　引数：InString:対象データ
    '      戻値：単位を変換した文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetNumManKeta(ByVal InString As String) As String
        ' Expresses a value in units of ten thousand with at most one decimal digit, truncated
        ' rather than rounded. 12500 gives 1.25 and then "1.2". 30000 gives "3". 10500 gives 1.05,
        ' whose first decimal digit is "0", so the result is "1". Values below 1000 return "", so
        ' the smallest output is "0.1".
        Dim DblNumber As Double
        Dim StrNumber As String
        Dim strXseisu As String
        Dim strXshosu As String
        Dim blnKomaFlg As Boolean
        Dim P As Integer


        P_GetNumManKeta = ""
        If IsNumeric(Trim(InString & Space(1))) = False Then Exit Function
        If CDbl(Trim(InString & Space(1))) < 1000 Then Exit Function

        DblNumber = CDbl(Trim(InString & Space(1))) / 10000
        ' Whole results skip the digit scan and only get thousands separators, so 120000000 gives
        ' "12,000".
        If Int(DblNumber) = DblNumber Then
            P_GetNumManKeta = P_NumFormatVB(DblNumber.ToString, "#,##0")
        Else
            strXseisu = ""
            strXshosu = ""
            blnKomaFlg = False
            ' The text of DblNumber.ToString is scanned: characters before the first "." go to
            ' strXseisu, and everything after it goes to strXshosu.
            For P = 1 To DblNumber.ToString.Length
                StrNumber = P_GetStringMid(DblNumber.ToString, P, 1)
                If blnKomaFlg = True Then
                    strXshosu = strXshosu & StrNumber
                Else
                    If StrNumber = "." Then
                        blnKomaFlg = True
                    Else
                        strXseisu = strXseisu & StrNumber
                    End If
                End If
            Next

            ' Only the first fraction digit is kept. When that digit is "0", the fraction is
            ' dropped entirely, so the output never ends in ".0".
            StrNumber = P_GetStringLeft(strXshosu, 1)
            If StrNumber <> "0" Then
                P_GetNumManKeta = P_NumFormatVB(strXseisu, "#,##0") & "." & StrNumber
            Else
                P_GetNumManKeta = P_NumFormatVB(strXseisu, "#,##0")
            End If
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：数値用文字列の前後の空白を除いて返す。数値でない場合は"0"を返す。
    '   
    '      書式：.P_GetNumericData(InStrData)
    '   　　引数：InStrData:対象データ
    '      戻値：数値用文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetNumericData(ByVal InStrData As String) As String
        ' Numeric input is returned trimmed but otherwise exactly as typed, not reformatted.
        ' Anything else, including Nothing, gives "0".
        Dim strRet As String

        strRet = "0"
        If IsNumeric(Trim(InStrData & Space(1))) = True Then
            strRet = Trim(InStrData & Space(1))
        End If
        P_GetNumericData = strRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：偶数奇数判定 "2"偶数 "1"奇数を返す
    '   
    '      書式：.P_GetNumJudgeGusuKisu(InIntNumber)
    '   　　引数：InIntNumber:対象データ
    '      戻値：偶数=2 奇数=1
    '--------------------------------------------------------------------------------
    Public Function P_GetNumJudgeGusuKisu(ByVal InIntNumber As Integer) As Integer

        ' Parity is tested by comparing Int(n / 2) with n / 2 under floating-point division. 7 / 2
        ' = 3.5 against Int 3 gives odd (1), and -4 / 2 = -2 gives even (2). Both branches
        ' overwrite the initial 0, so 0 is never returned.
        P_GetNumJudgeGusuKisu = 0
        If Int(InIntNumber / 2) = InIntNumber / 2 Then
            P_GetNumJudgeGusuKisu = 2
        Else
            P_GetNumJudgeGusuKisu = 1
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：数値が偶数・奇数か判定する
    '   
    '      書式：P_GetGusuKisu(InString)
    '   　　引数：InString　数値
    '   　　戻値：True = 偶数 False = 奇数
    '--------------------------------------------------------------------------------
    Public Function P_GetGusuKisu(ByVal InString As String) As Boolean
        ' Returns the parity of the last significant digit; fractions are judged by their final
        ' nonzero decimal digit. "2.35" ends in 5 and gives False, "1.4" gives True, and whole
        ' numbers use Mod 2. Non-numeric input keeps the initial True.
        Dim i As Integer
        Dim retlng As Long

        P_GetGusuKisu = True

        If Not IsNumeric(Trim(InString & "")) Then Exit Function

        If P_UmuShosu(CDbl(Trim(InString & ""))) Then
            ' P_GetShosuKetasu ignores trailing zeros. "2.50" therefore counts one decimal, is
            ' formatted with ".0" to "2.5", and its last character "5" makes it odd.
            i = P_GetShosuKetasu(Trim(InString & ""))
            If i > 0 Then
                Dim str1 As String
                Dim str2 As String
                str1 = P_NumFormatVB(Trim(InString & ""), P_GetNumFormatShosu(i))

                str2 = P_GetStringRight(str1, 1)

                ' When the last character matches neither Case, the initial True is what the
                ' function returns.
                Select Case True
                    Case str2 = "1" Or str2 = "3" Or str2 = "5" Or str2 = "7" Or str2 = "9"
                        '奇数
                        P_GetGusuKisu = False
                        Exit Function
                    Case str2 = "2" Or str2 = "4" Or str2 = "6" Or str2 = "8"
                        P_GetGusuKisu = True
                        Exit Function
                End Select
            Else
                ' Text such as "4.0" reaches this point because P_UmuShosu sees no fraction and
                ' P_GetShosuKetasu returns 0. Converting it to Long gives 4. Negative odd values
                ' give a Mod of -1, which is nonzero, so they also count as odd.
                retlng = Trim(InString & "")
                If retlng Mod 2 <> 0 Then
                    P_GetGusuKisu = False
                Else
                    P_GetGusuKisu = True
                End If
            End If
        Else
            retlng = Trim(InString & "")
            If retlng Mod 2 <> 0 Then
                P_GetGusuKisu = False
            Else
                P_GetGusuKisu = True
            End If
        End If

        Exit Function

    End Function

    '--------------------------------------------------------------------------------
    '   機能：小数の有無を返す
    '
    '      書式：P_UmuShosu(dValue)
    '   　　引数：dValue 数値変数
    '   　　戻値：True 小数点数字有り：False 小数点数字無し
    '--------------------------------------------------------------------------------
    Public Function P_UmuShosu(ByVal dValue As Double) As Boolean

        '小数点以下の確認 True=小数点数字有り、False=小数無し
        If (dValue - Math.Floor(dValue)) <> 0 Then
            ' The fraction test also holds for negative values: -2.5 minus Floor(-2.5), which is
            ' -3, gives 0.5. When there is no fraction, Exit Function returns the Boolean default
            ' False.
            Return True
        End If
        Exit Function
    End Function

    '--------------------------------------------------------------------------------
    '   機能：小数点以下の桁数を数えて返す
    '
    '      書式：P_GetShosuKetasu(InString)
    '   　　引数：InString 対象文字列
    '   　　戻値：小数桁数
    '--------------------------------------------------------------------------------
    Public Function P_GetShosuKetasu(ByVal InString As String) As Integer
        ' Counts decimal places up to the last nonzero digit. strLastShosu counts every character
        ' after the point, and strCntShosu catches up to it at each nonzero digit. "1.2300" gives
        ' 2 and "3.050" gives 2. Non-numeric input and values with no fractional part, such as
        ' "4.000", return 0.
        Dim i As Integer
        Dim sVal As String
        Dim bDeci As Boolean
        Dim strCntShosu As String
        Dim strLastShosu As String

        P_GetShosuKetasu = 0
        If Not IsNumeric(Trim(InString & "")) Then Exit Function
        If Not P_UmuShosu(CDbl(Trim(InString & ""))) Then Exit Function

        '前後の空白削除
        InString = Trim(InString & "")

        ' The counters are typed String but are used numerically through implicit conversion. They
        ' start at 0 so that the first increment yields 1.
        bDeci = False
        strCntShosu = 0
        strLastShosu = 0
        For i = 1 To Len(InString)
            sVal = P_GetStringMid(InString, i, 1)
            If bDeci = False Then
                If sVal = "." Then
                    bDeci = True
                End If
            Else
                'カウント桁
                strLastShosu = strLastShosu + 1
                '末尾の０は桁数に含めない
                If sVal <> "0" Then
                    strCntShosu = strLastShosu
                End If
            End If
        Next i
        P_GetShosuKetasu = strCntShosu
    End Function

    '--------------------------------------------------------------------------------
    '   機能：数値を表示形式に変換して返す
    '
    '      書式：.P_NumFormatVB(ref InString, ref InStrFormat)
    '   　　引数：InString:対象文字列
    '      　　　　　InStrFormat:フォーマット形式
    '   　　戻値：フォーマット数字列
    '--------------------------------------------------------------------------------
    Public Function P_NumFormatVB(ByRef InString As String, ByRef InStrFormat As String) As String
        ' Wraps VB Format on the Double value, for example ("1234", "#,##0") gives "1,234" and
        ' ("3", "00") gives "03". Blank or non-numeric text returns "" instead of raising, which
        ' callers such as mode 14 of P_DateFormat2 depend on. The ByRef arguments are only read,
        ' never changed.
        P_NumFormatVB = ""
        If Trim(InString & Space(1)) = "" Then Exit Function
        If IsNumeric(InString) = False Then Exit Function

        P_NumFormatVB = Format(CDbl(InString), InStrFormat)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定の桁で四捨五入して返す
    '
    '      書式：.P_Round(ByVal InStrNumeric As String, ByVal InIntFigure As Integer) As Double
    '   　　引数：InStrNumeric...元数値
    '            　　　InIntFigure...端数タイプ
    '                                -4 → 万単位
    '                                -3 →千単位
    '                                -2 →百単位
    '                                -1 →10単位
    '                                 0 →1単位
    '                                 1 →0.1単位
    '                                 2 →0.01単位
    '                                 3 →0.001単位
    '                                 4 →0.0001単位
    '   　　戻値：端数処理後数値
    ' 　　注意：10進数の計算で2進数での誤差が発生する不具合は未対応。
    '--------------------------------------------------------------------------------
    Public Function P_Round(ByVal InStrNumeric As String, ByVal InIntFigure As Integer) As Double
        Dim dblRet As Double

        P_Round = 0
        If IsNumeric(Trim(InStrNumeric & Space(1))) = False Then Exit Function

        If InIntFigure = 0 Then
            ' Zero adds 0.5 before Int floors, which rounds half up: 2.7 gives 3 and -2.7 gives -3.
            dblRet = Int(CDbl(InStrNumeric) + 0.5)
        ElseIf InIntFigure > 0 Then
            '小数点設定
            dblRet = CDbl(InStrNumeric) * 10 ^ (InIntFigure)
            ' For a positive figure, the value is scaled by 10^n and truncated, and the last digit
            ' of what remains decides the rounding. With figure 2, 2.456 becomes 245.6, Int gives
            ' 245, the last digit 5 is above 4 so 5 is added to reach 250, and dividing by 100
            ' gives 2.5.
            dblRet = Int(dblRet)
            If CDbl(Right(dblRet, 1)) > 4 Then
                dblRet = dblRet + (10 - Val(Right(dblRet, 1)))
            Else
                dblRet = dblRet - Val(Right(dblRet, 1))
            End If
            dblRet = dblRet / (10 ^ (InIntFigure))
        Else
            dblRet = CDbl(InStrNumeric) * 10 ^ (InIntFigure + 1)
            ' For a negative figure, the scale is 10^(n+1). With figure -2, 1234 becomes 123.4 and
            ' then 123; the last digit 3 is at most 4, so it is subtracted to give 120, and
            ' dividing by 0.1 gives 1200. Digits below the deciding digit are discarded by Int
            ' before the decision is made.
            dblRet = Int(dblRet)
            If CDbl(Right(dblRet, 1)) > 4 Then
                dblRet = dblRet + (10 - Val(Right(dblRet, 1)))
            Else
                dblRet = dblRet - Val(Right(dblRet, 1))
            End If
            dblRet = dblRet / (10 ^ (InIntFigure + 1))
        End If
        P_Round = dblRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：小数点以下を切り捨てた数値を返す
    '
    '      書式：.P_Kirisute(InStrNumeric)
    '   　　引数：InStrNumeric:数値用文字列
    '   　　戻値：切り捨てた数値文字列
    '--------------------------------------------------------------------------------
    Public Function P_Kirisute(ByVal InStrNumeric As String) As String
        ' Truncates by text, keeping the characters before the first ".", so "12.9" gives "12" and
        ' "-12.9" gives "-12", which is toward zero unlike Int. Setting p past the end stops the
        ' loop. Input such as ".5" collects nothing and keeps the default "0", and non-numeric
        ' input also gives "0".
        Dim sInString As String
        Dim p As Integer

        P_Kirisute = "0"
        If IsNumeric(Trim(InStrNumeric & Space(1))) = False Then Exit Function

        sInString = ""
        For p = 1 To InStrNumeric.Length
            If P_GetStringMid(InStrNumeric, p, 1) = "." Then
                p = InStrNumeric.Length + 1
            Else
                sInString = sInString & P_GetStringMid(InStrNumeric, p, 1)
            End If
        Next

        If sInString <> "" Then
            P_Kirisute = sInString
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定文字列のバイト数を返す
    '
    '      書式：.P_LenB(ref InString)
    '   　　引数：InString:対象文字列
    '      戻値：バイト数(Shift-JIS)
    '
    '--------------------------------------------------------------------------------
    Public Function P_LenB(ByRef InString As String) As Long

        ' Counts bytes under Shift-JIS, so "AB" gives 2 and "あい" gives 4. Because of the Trim
        ' test, a string made only of spaces returns 0 even though spaces take bytes. P_LeftB,
        ' P_GetStringLengthTbl, P_InsertCrLf and the byte-limit checks all measure with this
        ' function.
        P_LenB = 0

        If Trim(InString & Space(1)) = "" Then Exit Function

        P_LenB = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(InString)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定文字列のバイト数を返す　Unicode用
    '
    '      書式：.P_LenB_Unicode(ref InString) As Long
    '   　　引数：InString:対象文字列
    '      戻値：バイト数(Unicode)
    '
    '--------------------------------------------------------------------------------
    Public Function P_LenB_Unicode(ByRef InString As String) As Long

        ' UTF-16 counting takes two bytes per character, so "AB" gives 4. As in P_LenB, a string
        ' made only of spaces returns 0.
        P_LenB_Unicode = 0

        If Trim(InString & Space(1)) = "" Then Exit Function

        P_LenB_Unicode = System.Text.Encoding.GetEncoding("unicode").GetByteCount(InString)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：バイト数を求める（スペース付）
    '
    '      書式：.P_LenB_SPC(InString) As Integer
    '   　　引数：InString:対象文字列
    '      戻値：バイト数(Shift-JIS)
    '
    '--------------------------------------------------------------------------------
    Public Function P_LenB_SPC(ByVal InString As String) As Integer

        ' Unlike P_LenB, spaces are counted ("  " gives 2) and Nothing is treated as "". An
        ' exception from the encoding is swallowed and leaves 0. The byte-slicing helpers below
        ' use this function, so blanks count toward their limits.
        P_LenB_SPC = 0

        Try
            Return System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(InString & "")
        Catch ex As Exception

        End Try

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定文字列の左第Ｎバイト目まで抽出した文字列を返す
    '
    '      書式：.P_LeftB(ref InString, ref InDemandBytes)
    '   　　引数：InString:対象文字列
    '      　　　　　InDemandBytes:必要バイト数
    '      戻値：バイト処理後文字列
    '
    '--------------------------------------------------------------------------------
    Public Function P_LeftB(ByRef InString As String, ByRef InDemandBytes As Long) As String
        ' Removes one character at a time from the right until the Shift-JIS size fits. A
        ' double-byte character that straddles the limit is therefore dropped whole: "AあB" with a
        ' limit of 2 gives "Aあ" (3 bytes) and then "A". A limit of 0 reduces the string to "".
        Dim Ln_getLength As Long
        Dim Ln_totalBytes As Long
        Dim strTmp As String

        Ln_getLength = P_LenB(InString)

        If Ln_getLength > InDemandBytes Then

            Ln_totalBytes = Len(InString)

            strTmp = InString
            Do Until Ln_getLength <= InDemandBytes
                Ln_totalBytes = Ln_totalBytes - 1
                strTmp = Left(strTmp, Ln_totalBytes)

                Ln_getLength = P_LenB(strTmp)

            Loop
            P_LeftB = strTmp
        Else
            P_LeftB = InString
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付型変換可能かチェックする。
    '   　　　可能な場合は０を返す。
    '
    '      書式：.P_DateCheck(ref InData)
    '   　　引数：InDate:日付文字列YYYY/MM/DD
    '   　　戻値：０:問題なし　１:ヌルまたは日付型でない場合
    '
    '--------------------------------------------------------------------------------
    Public Function P_DateCheck(ByRef InData As String) As Integer

        ' A 0/1 code wrapper around P_IsDate, so Reiwa-prefixed text also returns 0. The range and
        ' comparison checks call it and test for a nonzero result.
        P_DateCheck = 0

        If Trim(InData & Space(1)) = "" Then
            P_DateCheck = 1
            Exit Function
        End If

        If P_IsDate(InData) = False Then
            P_DateCheck = 1
            Exit Function
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付の書式を変換（和暦⇔西暦間）
    '
    '      書式：.P_DateFormat(ByVal InIntOutMode As Integer, ByRef InData As String)
    '   　　引数：InIntOutMode:出力モード
    '                            0 = "yyyy/MM/dd" 
    '                            1 = "yy/MM/dd" 
    '                            2 = "平成YY/MM/DD"の場合,元号は文字 
    '                            3 = "平YY/MM/DD"の場合,元号は文字の先頭１文字
    '                            4 = "H.YY/MM/DD"の場合,元号は頭文字１桁 
    '            　　　InData:対象データ
    '   　　戻り値：変換された文字列
    '
    '--------------------------------------------------------------------------------
    Public Function P_DateFormat(ByVal InIntOutMode As Integer, ByRef InData As String) As String
        ' The date is normalized to yyyy/MM/dd through P_DateFormat2 and then formatted. Era text
        ' for dates before Reiwa comes from JapaneseCalendar formatting, and Reiwa years are
        ' computed by hand as year - 2018. Because InData is ByRef, the caller's variable is
        ' replaced with the normalized yyyy/MM/dd text, or with "" when conversion fails.
        Dim objCultureInfo As System.Globalization.CultureInfo
        Dim flgWareki As Boolean
        Dim strGengou As String
        Dim strGengouYYMMDD As String
        Dim strGengouC As String
        Dim strWarekiYY As String
        Dim strWarekiMM As String
        Dim strOutData As String
        Dim strjigetu As String

        objCultureInfo = New System.Globalization.CultureInfo("ja-JP")
        ' With JapaneseCalendar set on this culture, "gg" gives the era name and "yy" gives the
        ' year within the era.
        objCultureInfo.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()

        P_DateFormat = ""

        InData = P_DateFormat2(InData, 0)

        If P_IsDate(InData) = False Then
            InData = P_DateExtFormat(InData)
            If InData = "" Then Exit Function
        End If

        If P_DateCheck(InData) <> 0 Then Exit Function

        Dim dtDayOp As DateTime
        dtDayOp = CDate(InData)
        strGengouYYMMDD = dtDayOp.ToString("yyyyMMdd")
        strGengou = ""
        strWarekiMM = ""
        strWarekiYY = ""
        strGengouC = ""

        ' The yyyyMMdd strings compare in date order because they are all eight digits wide. Dates
        ' before the first boundary leave flgWareki False and the era strings "", so the era modes
        ' that test flgWareki fall back to Gregorian text.
        If strGengouYYMMDD >= "18680908" Then
            If strGengouYYMMDD < "20190501" Then
                strWarekiYY = dtDayOp.ToString("yyMMdd", objCultureInfo)
                strGengou = dtDayOp.ToString("gg", objCultureInfo)
                flgWareki = True
            Else
                '令和の場合は西暦から2018を減じて和暦年とする
                strjigetu = Left(strGengouYYMMDD, 4)
                If IsNumeric(strjigetu) = True Then
                    strjigetu = P_NumFormatVB(CStr(CInt(strjigetu) - 2018), "00")
                End If
                strWarekiYY = dtDayOp.ToString("yyMMdd", objCultureInfo)
                strWarekiYY = strjigetu & P_GetStringMid(strWarekiYY, 3, 4)
                strGengou = "令和"
                flgWareki = True
            End If
        Else
            flgWareki = False
        End If

        If flgWareki = True Then
            ' The era name is mapped to the single letter used by modes 4, 14 and 24.
            Select Case strGengou
                Case "明治"
                    strGengouC = "M"
                Case "大正"
                    strGengouC = "T"
                Case "昭和"
                    strGengouC = "S"
                Case "平成"
                    strGengouC = "H"
                Case "令和"
                    strGengouC = "R"
            End Select
        End If

        strOutData = ""
        Select Case InIntOutMode
            Case 0 '--　"yyyy/MM/dd
                strOutData = dtDayOp.ToString("yyyy/MM/dd")
            Case 1 '--　"yy/MM/dd
                strOutData = dtDayOp.ToString("yy/MM/dd")
            Case 2 '--　和暦-元号文字yy/MM/dd
                If flgWareki = True Then
                    strOutData = strGengou & strWarekiYY.Substring(0, 2) & "/" & strWarekiYY.Substring(2, 2) & "/" & strWarekiYY.Substring(4, 2)
                Else
                    strOutData = dtDayOp.ToString("yy/MM/dd")
                End If
            Case 3 '--　和暦-元号先頭１文字yy/MM/dd、それ以外は西暦yy/MM/dd
                If flgWareki = True Then
                    ' Mode 3 takes the first character of the era name, for example "令" from "令和".
                    strOutData = strGengou.Substring(0, 1) & strWarekiYY.Substring(0, 2) & "/" & strWarekiYY.Substring(2, 2) & "/" & strWarekiYY.Substring(4, 2)
                Else
                    strOutData = dtDayOp.ToString("yy/MM/dd")
                End If
            Case 4 '--　和暦-yy/MM/dd,元号だけ英字1文字表示
                strOutData = strGengouC & strWarekiYY.Substring(0, 2) & "/" & strWarekiYY.Substring(2, 2) & "/" & strWarekiYY.Substring(4, 2)
            Case 10 '--　"yyyy年MM月dd日
                strOutData = strGengouYYMMDD.Substring(0, 4) & "年" & strGengouYYMMDD.Substring(4, 2) & "月" & strGengouYYMMDD.Substring(6, 2) & "日"
            Case 11 '--　"yy年MM月dd日
                strOutData = strGengouYYMMDD.Substring(2, 2) & "年" & strGengouYYMMDD.Substring(4, 2) & "月" & strGengouYYMMDD.Substring(6, 2) & "日"
            Case 12 '--　和暦-元号文字yy年MM月dd日
                If flgWareki = True Then
                    strOutData = strGengou & strWarekiYY.Substring(0, 2) & "年" & strWarekiYY.Substring(2, 2) & "月" & strWarekiYY.Substring(4, 2) & "日"
                Else
                    strOutData = strGengouYYMMDD.Substring(2, 2) & "年" & strGengouYYMMDD.Substring(4, 2) & "月" & strGengouYYMMDD.Substring(6, 2) & "日"
                End If
            Case 13 '--　和暦-元号先頭１文字yy年MM月dd日
                If flgWareki = True Then
                    strOutData = strGengou.Substring(0, 1) & strWarekiYY.Substring(0, 2) & "年" & strWarekiYY.Substring(2, 2) & "月" & strWarekiYY.Substring(4, 2) & "日"
                Else
                    strOutData = strGengouYYMMDD.Substring(2, 2) & "年" & strGengouYYMMDD.Substring(4, 2) & "月" & strGengouYYMMDD.Substring(6, 2) & "日"
                End If
            Case 14 '--　和暦-元号英字1文字yy年MM月dd日
                If flgWareki = True Then
                    strOutData = strGengouC & strWarekiYY.Substring(0, 2) & "年" & strWarekiYY.Substring(2, 2) & "月" & strWarekiYY.Substring(4, 2) & "日"
                Else
                    strOutData = strGengouYYMMDD.Substring(2, 2) & "年" & strGengouYYMMDD.Substring(4, 2) & "月" & strGengouYYMMDD.Substring(6, 2) & "日"
                End If
            Case 15 '--　"yyyyMMdd
                strOutData = dtDayOp.ToString("yyyyMMdd")
            Case 24 '--　和暦-元号英字1文字yy/MM
                strOutData = strGengouC & strWarekiYY.Substring(0, 2) & "/" & strWarekiYY.Substring(2, 2)
            Case 25 '--　和暦yy/MM/dd
                strOutData = strWarekiYY.Substring(0, 2) & "/" & strWarekiYY.Substring(2, 2) & "/" & strWarekiYY.Substring(4, 2)
            Case Else
                Exit Function
        End Select

        P_DateFormat = strOutData

    End Function

    '--------------------------------------------------------------------------------
    '   機能：４桁・６桁・８桁の数字または元号付き７桁を日付データにして返す。"YYYY/MM/DD"
    '   　　　不可の場合はヌルを返す。
    '
    '      書式：.P_DateExtFormat(ByVal InString As String)
    '   　　引数：InString:文字列YYMMDD,YYYYMMDD,MMDD,GYYMMDD
    '   　　戻り値：文字列YYYY/MM/DD
    '
    '--------------------------------------------------------------------------------
    Public Function P_DateExtFormat(ByVal InString As String) As String
        ' Expands compact input into yyyy/MM/dd. Eight digits "20200322" give "2020/03/22". Six
        ' digits "200322" become "20/03/22", whose century CDate chooses. Four digits "0322" use
        ' the current year. Seven characters starting with an era letter, such as "R020322", give
        ' "2020/03/22". Other lengths and impossible dates return "".
        Dim strDataYYYY As String
        Dim strData As String
        Dim strGengou As String

        ' The current year is read on every call, even when the input is not four digits long. The
        ' nested P_GetDayOfNow call hands P_DateFormat2 a complete date string, which P_IsDate
        ' accepts, so this function is not reached again from there.
        strDataYYYY = P_GetStringLeft(P_GetDayOfNow(110), 4)
        P_DateExtFormat = ""
        ' IsNumeric separates the all-digit forms from the era-letter form, so "R020322" falls to
        ' the Else branch.
        If IsNumeric(InString) = True Then
            Select Case InString.Length
                Case 8
                    strData = P_GetStringLeft(InString, 4) & "/" & P_GetStringMid(InString, 5, 2) & "/" & P_GetStringRight(InString, 2)
                    If P_IsDate(strData) = False Then Exit Function
                    P_DateExtFormat = CDate(strData).ToString("yyyy/MM/dd")
                Case 6
                    ' The six-digit form keeps only a two-digit year, so the century comes from
                    ' the two-year interpretation applied when CDate parses the string.
                    strData = P_GetStringLeft(InString, 2) & "/" & P_GetStringMid(InString, 3, 2) & "/" & P_GetStringRight(InString, 2)
                    If P_IsDate(strData) = False Then Exit Function
                    P_DateExtFormat = CDate(strData).ToString("yyyy/MM/dd")
                Case 4
                    strData = strDataYYYY & "/" & P_GetStringLeft(InString, 2) & "/" & P_GetStringRight(InString, 2)
                    If P_IsDate(strData) = False Then Exit Function
                    P_DateExtFormat = CDate(strData).ToString("yyyy/MM/dd")

                Case Else
            End Select
        Else
            ' Only seven-character input is considered in the non-numeric case: one era letter and
            ' six digits for year, month and day.
            If InString.Length = 7 Then
                strData = P_GetStringLeft(InString, 1)
                If StrConv(strData, VbStrConv.Uppercase) = "R" _
                                Or StrConv(strData, VbStrConv.Uppercase) = "H" _
                                Or StrConv(strData, VbStrConv.Uppercase) = "S" _
                                Or StrConv(strData, VbStrConv.Uppercase) = "T" _
                                Or StrConv(strData, VbStrConv.Uppercase) = "M" Then
                    If IsNumeric(P_GetStringRight(InString, 6)) = True Then
                        If StrConv(strData, VbStrConv.Uppercase) = "R" Then
                            strGengou = P_GetStringMid(InString, 2, 2)
                            ' For example, "R050102" takes "05" from the year positions, adds 2018
                            ' to get 2023, and gives "2023/01/02".
                            strGengou = CInt(strGengou) + 2018
                            P_DateExtFormat = strGengou & "/" & P_GetStringMid(InString, 4, 2) & "/" & P_GetStringRight(InString, 2)
                        Else
                            ' Other era letters are converted with their own offsets, as in
                            ' "H020315" to "1990/03/15", and "" is returned unless P_IsDate
                            ' accepts it.
                            strGengou = P_GetStringMid(InString, 2, 2)
                            Select Case StrConv(strData, VbStrConv.Uppercase)
                                Case "H"
                                    strGengou = CInt(strGengou) + 1988
                                Case "S"
                                    strGengou = CInt(strGengou) + 1925
                                Case "T"
                                    strGengou = CInt(strGengou) + 1911
                                Case Else
                                    strGengou = CInt(strGengou) + 1867
                            End Select
                            strData = strGengou & "/" & P_GetStringMid(InString, 4, 2) & "/" & P_GetStringRight(InString, 2)
                            If P_IsDate(strData) = True Then
                                P_DateExtFormat = CDate(strData).ToString("yyyy/MM/dd")
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付データのYYYYMMDDをYYYY/MM/DD区切りに変換して返す。
    '   　　　変換可能文字列でない場合はヌルを返す
    '
    '      書式：.P_DateFormatFrmYYYYMMDD(ByRef InString As String)
    '   　　引数：InString:文字列YYYYMMDD
    '   　　戻値：文字列YYYY/MM/DD
    '
    '--------------------------------------------------------------------------------
    Public Function P_DateFormatFrmYYYYMMDD(ByRef InString As String) As String

        ' Works purely by position, with no date check: any eight-character string is split 4/2/2
        ' with slashes, so "20200322" gives "2020/03/22". Other lengths return "".
        ' P_CheckDateRangeExt uses it to display yyyyMMdd values.
        P_DateFormatFrmYYYYMMDD = ""

        If Trim(InString & Space(1)) = "" Then Exit Function

        '８桁のとき
        If Len(InString) = 8 Then
            Dim strY As String
            Dim strM As String
            Dim strD As String

            strY = P_GetStringLeft(InString, 4)
            strM = P_GetStringMid(InString, 5, 2)
            strD = P_GetStringRight(InString, 2)
            P_DateFormatFrmYYYYMMDD = strY & "/" & strM & "/" & strD

        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：左から指定個数の文字列を返す
    '
    '      書式：.P_GetStringLeft(ByVal InString As String, ByVal InGetSu As Integer) As String
    '   　　引数：InString:対象文字列
    '            　　　InGetSu:個数
    '   　　戻値：左からの文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetStringLeft(ByVal InString As String, ByVal InGetSu As Integer) As String
        ' Clamps instead of throwing: ("abc", 5) gives "abc", while a count of 0 or less, an empty
        ' string or Nothing gives "".
        Dim strRet As String = ""

        P_GetStringLeft = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function

        If InGetSu > Len(InString) Then
            InGetSu = Len(InString)
        End If

        strRet = InString
        strRet = strRet.Substring(0, InGetSu)

        P_GetStringLeft = strRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：左からの文字列をバイト数だけ返す
    '
    '      書式：.P_GetStringLeftB(ByVal InString As String, ByVal InGetSu As Integer) As String
    '   　　引数：InString:対象文字列
    '            　　　InGetSu:バイト数
    '   　　戻値：左からの文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetStringLeftB(ByVal InString As String, ByVal InGetSu As Integer) As String
        ' Grows a prefix one character at a time while its Shift-JIS size, spaces included, stays
        ' within the limit. It stops at the first character that would overflow, so a double-byte
        ' character is never split: "ABあ" with 3 gives "AB".
        Dim i As Integer
        Dim strTO As String
        Dim strGT As String
        P_GetStringLeftB = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function

        strGT = ""
        For i = 1 To InString.Length
            strTO = P_GetStringMid(InString, i, 1)
            If P_LenB_SPC(strTO & strGT) > InGetSu Then Exit For
            strGT = strGT & strTO
        Next i
        P_GetStringLeftB = strGT

    End Function

    '--------------------------------------------------------------------------------
    '   機能：左からの文字列をバイト数だけ返す
    '   　　　あまりも返す
    '      書式：.P_GetStringLeftBandAmari(ByVal InString As String, ByVal InGetSu As Integer, ByRef OutStrAmari As String) As String
    '   　　引数：InString:対象文字列
    '   　　　　　InGetSu:バイト数
    '   　　　　　OutStrAmari:残りの文字列
    '   　　戻値：左からの文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetStringLeftBandAmari(ByVal InString As String, ByVal InGetSu As Integer, ByRef OutStrAmari As String) As String
        ' Uses the same prefix rule as P_GetStringLeftB and also returns the rest through
        ' OutStrAmari. For empty input or a count of 0 or less, OutStrAmari is left as it was.
        ' P_GetStringLengthTbl clears it before every call for this reason.
        Dim i As Integer
        Dim strTO As String
        Dim strGT As String
        P_GetStringLeftBandAmari = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function

        strGT = ""
        For i = 1 To InString.Length
            strTO = P_GetStringMid(InString, i, 1)
            If P_LenB_SPC(strTO & strGT) > InGetSu Then Exit For
            strGT = strGT & strTO
        Next i
        ' The remainder is the last (total length - prefix length) characters, so "ABあC" with 3
        ' gives "AB" and a remainder of "あC".
        If strGT.Length >= InString.Length Then
            OutStrAmari = ""
        Else
            OutStrAmari = P_GetStringRight(InString, InString.Length - strGT.Length)
        End If

        P_GetStringLeftBandAmari = strGT

    End Function

    '--------------------------------------------------------------------------------
    '   機能：右から指定個数の文字列を返す
    '
    '      書式：.P_GetStringRight(ByVal InString As String, ByVal InGetSu As Integer) As String
    '   　　引数：InString:対象文字列
    '            　　　InGetSu:個数
    '   　　戻値：右からの文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetStringRight(ByVal InString As String, ByVal InGetSu As Integer) As String
        ' Clamps like P_GetStringLeft: ("abc", 2) gives "bc", ("abc", 9) gives "abc", and a count
        ' of 0 or less gives "".
        Dim strRet As String = ""

        P_GetStringRight = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function

        If InGetSu > Len(InString) Then
            InGetSu = Len(InString)
        End If

        strRet = InString
        strRet = strRet.Substring(strRet.Length - InGetSu, InGetSu)

        P_GetStringRight = strRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：右から数えてバイト数だけの文字列を返す
    '
    '      書式：.P_GetStringRightB(ByVal InString As String, ByVal InGetSu As Integer) As String
    '   　　引数：InString:対象文字列
    '            　　　InGetSu:バイト数
    '   　　戻値：右からの文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetStringRightB(ByVal InString As String, ByVal InGetSu As Integer) As String
        ' Mirrors P_GetStringLeftB from the end, putting each character in front of the result:
        ' "あAB" with 3 keeps "B" and "AB" but stops at "あAB" (4 bytes), giving "AB".
        ' P_GetStringAddHeadSpace uses it for byte-based right alignment.
        Dim i As Integer
        Dim strTO As String
        Dim strGT As String
        P_GetStringRightB = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function

        strGT = ""
        For i = InString.Length To 1 Step -1
            strTO = P_GetStringMid(InString, i, 1)
            If P_LenB_SPC(strTO & strGT) > InGetSu Then Exit For
            strGT = strTO & strGT
        Next i
        P_GetStringRightB = strGT

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定位置から指定個数の文字列を返す
    '
    '      書式：.P_GetStringMid(ByVal InString As String, ByVal InStartPosition As Integer, ByVal InGetSu As Integer) As String
    '   　　引数：InString:対象文字列
    '            　　　InStartpositon:開始位置
    '                  InGetsu:個数
    '   　　戻値：文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetStringMid(ByVal InString As String, ByVal InStartPosition As Integer, ByVal InGetSu As Integer) As String
        ' InStartPosition is 1-based, as with VB Mid. The count is clipped to the characters that
        ' remain, so ("abcdef", 5, 10) gives "ef", and a start beyond the end gives "".
        Dim strRet As String = ""

        P_GetStringMid = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function
        If InStartPosition > Len(InString) Then Exit Function
        If InGetSu > (Len(InString) - InStartPosition) + 1 Then
            InGetSu = (Len(InString) - InStartPosition) + 1
        End If

        strRet = InString
        strRet = strRet.Substring(InStartPosition - 1, InGetSu)

        P_GetStringMid = strRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：ワードラッピング（指定バイト以内に収まる文字をテーブルで戻す）
    '
    '      書式：.P_GetStringLengthTbl(ByVal InIntMaxBytes As Integer, ByVal InString As String,ByRef OutStrTbl() As String) As Integer
    '   　　引数：InIntMaxBytes:対象バイト数
    '            　　　InString:対象文字列
    '            　　　OutStrTbl():指定のバイト数に収まった文字テーブル
    '      戻り値：テーブル数
    '--------------------------------------------------------------------------------
    Public Function P_GetStringLengthTbl(ByVal InIntMaxBytes As Integer, ByVal InString As String, ByRef OutStrTbl() As String) As Integer
        ' Returns the pieces of InString in OutStrTbl starting at index 1; index 0 is left
        ' unfilled, and the return value is the number of pieces. The original text is tried
        ' first, then a narrow-converted copy, and only then is the narrowed text split into
        ' pieces that fit.
        Dim flgBrk As Boolean
        Dim IntCnt As Integer
        Dim strTmp As String
        Dim strZan As String

        P_GetStringLengthTbl = 0
        ' ReDim without Preserve discards whatever the caller's array held.
        ReDim OutStrTbl(P_GetStringLengthTbl)

        IntCnt = 0

        strTmp = InString
        If InIntMaxBytes >= P_LenB(strTmp) Then
            P_GetStringLengthTbl = P_GetStringLengthTbl + 1
            ReDim Preserve OutStrTbl(P_GetStringLengthTbl)
            OutStrTbl(P_GetStringLengthTbl) = strTmp
            IntCnt = P_GetStringLengthTbl
        Else
            ' StrConv Narrow turns full-width characters into half-width ones, halving their byte
            ' size. "ＡＢＣ" (6 bytes) with a limit of 4 becomes "ABC" (3 bytes) and is stored as a
            ' single entry.
            strTmp = StrConv(InString, VbStrConv.Narrow)
            If InIntMaxBytes >= P_LenB(strTmp) Then
                P_GetStringLengthTbl = P_GetStringLengthTbl + 1
                ReDim Preserve OutStrTbl(P_GetStringLengthTbl)
                OutStrTbl(P_GetStringLengthTbl) = strTmp
                IntCnt = P_GetStringLengthTbl
            Else
                flgBrk = False
                ' Each pass stores the longest prefix that fits and continues with the remainder,
                ' until P_GetStringLeftBandAmari reports an empty remainder.
                Do Until flgBrk = True
                    strZan = ""
                    strTmp = P_GetStringLeftBandAmari(strTmp, InIntMaxBytes, strZan)

                    P_GetStringLengthTbl = P_GetStringLengthTbl + 1
                    ReDim Preserve OutStrTbl(P_GetStringLengthTbl)
                    OutStrTbl(P_GetStringLengthTbl) = strTmp
                    If strZan = "" Then
                        flgBrk = True
                    Else
                        strTmp = strZan
                    End If
                Loop
                IntCnt = P_GetStringLengthTbl
            End If
        End If

        Return IntCnt

    End Function

    '--------------------------------------------------------------------------------
    '   機能：現在のシステム日付を返す
    '
    '      書式：.P_GetSystemDate() As String
    '   　　引数：なし
    '      戻値：システム日付
    '--------------------------------------------------------------------------------
    Public Function P_GetSystemDate() As String
        ' Today is converted to String implicitly, so the text follows the current culture's short
        ' date format, unlike the fixed formats of P_GetDayOfNow.
        P_GetSystemDate = Today
    End Function


    '--------------------------------------------------------------------------------
    '   機能：フルパスからファイル名（拡張子付き）を返す
    '          
    '      書式：.P_GetFileName(ByVal InStrFullName As String) As String
    '            InStrFullName：フルパス
    '   　　戻り値：ファイル名（拡張子付き）
    '--------------------------------------------------------------------------------
    Public Function P_GetFileName(ByVal InStrFullName As String) As String
        ' Scans back from the last character to the last "\" or ":" and returns what follows it.
        ' "C:\dir\a.txt" and "C:a.txt" both give "a.txt". Input with no separator is returned
        ' whole, because intCnt reaches 0. A trailing "\" gives "".
        Dim strRet As String = ""
        Dim flgBrk As Boolean
        Dim intCnt As Integer
        Dim intCntbase As Integer

        P_GetFileName = ""

        If Trim(InStrFullName & Space(1)) = "" Then
            Exit Function
        End If


        flgBrk = False
        intCntbase = Len(InStrFullName)
        intCnt = intCntbase
        Do Until flgBrk = True
            ' Mid is 1-based. The loop stops at a separator or when intCnt reaches 0.
            Select Case Mid(InStrFullName, intCnt, 1)
                Case "\", ":"
                    flgBrk = True
                Case Else
                    intCnt = intCnt - 1
            End Select
            If intCnt <= 0 Then flgBrk = True
        Loop
        ' intCntbase - intCnt is the number of characters after the separator.
        strRet = Right(InStrFullName, intCntbase - intCnt)

        P_GetFileName = strRet
    End Function

    '--------------------------------------------------------------------------------
    '   機能：フルパスからファイル名（拡張子付き）とパスを返す
    '          
    '      書式：P_GetFileAndPathName(InStrFullName As String, ByRef OutStrPathName As String) As String
    '            InStrFullName：フルパス
    '            OutStrPathName：パス
    '   　　戻り値：ファイル名（拡張子付き）
    '--------------------------------------------------------------------------------
    Public Function P_GetFileAndPathName(ByVal InStrFullName As String, ByRef OutStrPathName As String) As String
        ' Uses the same backward scan as P_GetFileName, and the path keeps its trailing separator:
        ' "C:\dir\a.txt" gives a path of "C:\dir\" and returns "a.txt". With no separator the path
        ' is Left(s, 0), which is "". OutStrPathName is cleared first, so blank input leaves it as
        ' "".
        Dim strRet As String
        Dim flgBrk As Boolean
        Dim intCntbase As Integer
        Dim intCnt As Integer

        P_GetFileAndPathName = ""
        strRet = ""
        OutStrPathName = ""
        If Trim(InStrFullName & Space(1)) = "" Then
            Exit Function
        End If


        flgBrk = False
        intCntbase = Len(InStrFullName)
        intCnt = intCntbase
        Do Until flgBrk = True
            Select Case Mid(InStrFullName, intCnt, 1)
                Case "\", ":"
                    flgBrk = True
                Case Else
                    intCnt = intCnt - 1
            End Select
            If intCnt <= 0 Then flgBrk = True
        Loop
        OutStrPathName = Left(InStrFullName, intCnt)
        strRet = Right(InStrFullName, intCntbase - intCnt)

        P_GetFileAndPathName = strRet
    End Function

    '--------------------------------------------------------------------------------
    '   機能：フルパスをファイル名とパスに分割する。
    '          
    '      書式：.P_GetPathFileName(byval InStrFullName As String,byref OutStrPathName As String,byref OutStrFileName As String ) as boolean
    '            InStrFullName：フルパス
    '            OutStrPathName：パス
    '            OutStrFileName：ファイル名
    '   　　戻り値：True成功　Falseエラー
    '--------------------------------------------------------------------------------
    Public Function P_GetPathFileName(ByVal InStrFullName As String, ByRef OutStrPathName As String, ByRef OutStrFileName As String) As Boolean
        ' Splits like P_GetFileAndPathName, through two ByRef outputs. Any non-blank input returns
        ' True, even without a separator (path "" and file name equal to the whole input). Blank
        ' input returns False and leaves both outputs untouched.
        Dim flgBrk As Boolean
        Dim intCntbase As Integer
        Dim intCnt As Integer

        P_GetPathFileName = False

        If Trim(InStrFullName & Space(1)) = "" Then
            Exit Function
        End If


        flgBrk = False
        intCntbase = Len(InStrFullName)
        intCnt = intCntbase
        Do Until flgBrk = True
            Select Case Mid(InStrFullName, intCnt, 1)
                Case "\", ":"
                    flgBrk = True
                Case Else
                    intCnt = intCnt - 1
            End Select
            If intCnt <= 0 Then flgBrk = True
        Loop
        OutStrPathName = Left(InStrFullName, intCnt)
        OutStrFileName = Right(InStrFullName, intCntbase - intCnt)

        P_GetPathFileName = True
    End Function

    '--------------------------------------------------------------------------------
    '   機能：パス名の語尾に\を付加または削除して返す
    '          
    '      書式：.P_GetPathNameChange(InStrPathName, InIntMode) As String
    '            InStrPathName：パス名（変更対象）
    '            InIntMode：0 = 語尾に"\"を含む場合"\"を除去して返す
    '                       1 = 語尾に"\"を含まない場合"\"を付加して返す
    '   　　戻り値：処理の施されたパス名
    '--------------------------------------------------------------------------------
    Public Function P_GetPathNameChange(ByVal InStrPathName As String, ByVal InIntMode As Integer) As String
        ' Only a single trailing "\" is examined: "C:\dir\\" in mode 0 gives "C:\dir\". Any mode
        ' other than 0 or 1 returns the path unchanged, and a blank path gives "".
        Dim flgBrk As Boolean

        P_GetPathNameChange = ""

        If Trim(InStrPathName & Space(1)) = "" Then
            Exit Function
        End If

        flgBrk = False
        If InStrPathName.Substring(InStrPathName.Length - 1, 1) = "\" Then
            '"\"あり
            If InIntMode = 0 Then
                P_GetPathNameChange = InStrPathName.Substring(0, InStrPathName.Length - 1)
            Else
                P_GetPathNameChange = InStrPathName
            End If
        Else
            If InIntMode = 1 Then
                P_GetPathNameChange = InStrPathName & "\"
            Else
                P_GetPathNameChange = InStrPathName
            End If
        End If


    End Function

    '--------------------------------------------------------------------------------
    '   機能：ファイル名の拡張子を返す
    '          
    '      書式：.P_GetFileExtMark(ByRef InFileName As String) As String
    '            InfileName：ファイル名(byref)
    '   　　戻り値：指定文字列の拡張子（「.」なし）
    '--------------------------------------------------------------------------------
    Public Function P_GetFileExtMark(ByRef InFileName As String) As String
        ' Collects characters backward into strArray until a "." is found, then reverses them, so
        ' "a.tar.gz" gives "gz" and ".profile" gives "profile". A name with no dot, or one that
        ' ends in ".", gives "". strArray index 0 is never filled; characters start at index 1.
        Dim flgBrk As Boolean
        Dim flgExt As Boolean
        Dim intCnt As Integer
        Dim intName As Integer
        Dim intRet As Integer
        Dim strRet As String

        P_GetFileExtMark = ""

        If Trim(InFileName & Space(1)) = "" Then
            Exit Function
        End If

        intName = InFileName.Length
        flgBrk = False
        flgExt = False
        intCnt = intName
        intRet = 0
        Dim strArray(intRet) As String
        Do Until flgBrk = True
            If P_GetStringMid(InFileName, intCnt, 1) = "." Then
                flgExt = True
                flgBrk = True
            Else
                intRet = intRet + 1
                ReDim Preserve strArray(intRet)
                strArray(intRet) = P_GetStringMid(InFileName, intCnt, 1)
            End If
            intCnt = intCnt - 1
            If intCnt <= 0 Then flgBrk = True
        Loop

        strRet = ""
        If flgExt = True Then
            If intRet > 0 Then
                ' strArray holds the extension in reverse order, so reading it from the top index
                ' down restores the original order.
                For intCnt = intRet To 1 Step -1
                    strRet = strRet & strArray(intCnt)
                Next intCnt
            End If
        End If

        P_GetFileExtMark = strRet
    End Function

    '--------------------------------------------------------------------------------
    '   機能：フルパスからファイルのありかを返す(末尾に\を含む)
    '          
    '      書式：.P_GetFileDir(ByVal InStrFullName As String) As String
    '            InStrFullName：フルパス
    '   　　戻り値：ファイルの名称が排されたフルパス
    '--------------------------------------------------------------------------------
    Public Function P_GetFileDir(ByVal InStrFullName As String) As String
        ' Returns everything up to and including the last "\" or ":", so "C:\dir\a.txt" gives
        ' "C:\dir\". A name with no separator gives "".
        Dim strRet As String = ""
        Dim flgBrk As Boolean
        Dim intCntbase As Integer
        Dim intCnt As Integer

        P_GetFileDir = ""

        If Trim(InStrFullName & Space(1)) = "" Then
            Exit Function
        End If


        flgBrk = False
        intCntbase = Len(InStrFullName)
        intCnt = intCntbase
        Do Until flgBrk = True
            Select Case Mid(InStrFullName, intCnt, 1)
                Case "\", ":"
                    flgBrk = True
                Case Else
                    intCnt = intCnt - 1
            End Select
            If intCnt <= 0 Then flgBrk = True
        Loop

        P_GetFileDir = Left(InStrFullName, intCnt)
    End Function

    '--------------------------------------------------------------------------------
    '   機能：小数部がある場合は繰り上げた値を返す
    '   　　　数値以外の時は０を返す
    '          
    '      書式：.P_RoundUp(ByVal InStrNumeric As String) As Integer
    '            InStrNumeric：数値用文字列
    '   　　戻り値：繰り上げた整数
    '--------------------------------------------------------------------------------
    Public Function P_RoundUp(ByVal InStrNumeric As String) As Integer

        ' Ceiling for numeric text: "2.1" gives Int(2.1) + 1 = 3, "-2.1" gives -3 + 1 = -2, and
        ' both "5" and "5.0" give 5. Blank or non-numeric input gives 0.
        P_RoundUp = 0
        If Trim(InStrNumeric & Space(1)) = "" Then Exit Function

        If IsNumeric(InStrNumeric) = False Then Exit Function

        ' Truncating the canonical CStr(CDbl(...)) text and comparing it with the value detects a
        ' fractional part.
        If CDbl(P_Kirisute(CStr(CDbl(InStrNumeric)))) <> CDbl(InStrNumeric) Then
            P_RoundUp = Int(CDbl(InStrNumeric)) + 1
        Else
            P_RoundUp = Fix(P_Kirisute(InStrNumeric))
        End If


    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定された日付に指定の日数を加算して返す
    '
    '      書式：.P_GetDateAddDay(ByVal InDayNumber As Integer,ByVal InStringDate As String) As String
    '   　　引数：InDayNumber:数値
    '            　　　InStringDate:日付文字列
    '   　　戻値：YYYY/MM/DD
    '--------------------------------------------------------------------------------
    Public Function P_GetDateAddDay(ByVal InDayNumber As Integer, ByVal InStringDate As String) As String
        ' Reiwa-prefixed text is normalized through P_DateFormat2 mode 0 first, because CDate
        ' cannot parse it; other text goes straight to CDate. Input starting with "令和" is caught
        ' by the "令" comparison, since only one character is compared. ("R02/03/31", 1) gives
        ' "2020/04/01".
        Dim strTmpDate As String

        P_GetDateAddDay = ""

        If P_IsDate(InStringDate) = False Then
            Exit Function
        End If

        If StrConv(P_GetStringLeft(InStringDate, 1), VbStrConv.Uppercase) = "R" _
            Or StrConv(P_GetStringLeft(InStringDate, 1), VbStrConv.Uppercase) = "令和" _
            Or StrConv(P_GetStringLeft(InStringDate, 1), VbStrConv.Uppercase) = "令" _
            Then
            strTmpDate = P_DateFormat2(InStringDate, 0)
            P_GetDateAddDay = CDate(strTmpDate).AddDays(InDayNumber).ToString("yyyy/MM/dd")
        Else
            P_GetDateAddDay = CDate(InStringDate).AddDays(InDayNumber).ToString("yyyy/MM/dd")
        End If


    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定された日付に指定の月数を加算して返す
    '
    '      書式：.P_GetDateAddMonth(ByVal InMmNumber As Integer, ByVal InStringDate As String) As String
    '   　　引数：InMmNumber:月数
    '            　　　InStringDate:日付文字列
    '   　　戻値：YYYY/MM/DD
    '--------------------------------------------------------------------------------
    Public Function P_GetDateAddMonth(ByVal InMmNumber As Integer, ByVal InStringDate As String) As String
        ' AddMonths clamps the day to the length of the target month, so ("2020/01/31", 1) gives
        ' "2020/02/29". Reiwa text is normalized first, as in P_GetDateAddDay.
        Dim strTmpDate As String

        P_GetDateAddMonth = ""

        If P_IsDate(InStringDate) = False Then
            Exit Function
        End If

        If StrConv(P_GetStringLeft(InStringDate, 1), VbStrConv.Uppercase) = "R" _
            Or StrConv(P_GetStringLeft(InStringDate, 1), VbStrConv.Uppercase) = "令和" _
            Or StrConv(P_GetStringLeft(InStringDate, 1), VbStrConv.Uppercase) = "令" _
            Then
            strTmpDate = P_DateFormat2(InStringDate, 0)
            P_GetDateAddMonth = CDate(strTmpDate).AddMonths(InMmNumber).ToString("yyyy/MM/dd")
        Else
            P_GetDateAddMonth = CDate(InStringDate).AddMonths(InMmNumber).ToString("yyyy/MM/dd")
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付文字列から月初日を取り出し、YYYY/MM/01の形式で返す
    '
    '      書式：.P_GetDateFirstDay(ByVal InStringDate As String) As String
    '   　　引数：InStringDate:日付文字列
    '   　　戻値：YYYY/MM/01
    '--------------------------------------------------------------------------------
    Public Function P_GetDateFirstDay(ByVal InStringDate As String) As String
        ' Mode 201 gives yyyyMMdd, and slicing it gives yyyy/MM/01. Because P_DateFormat2 converts
        ' the input, Reiwa text works here as well.
        Dim strTmpDate As String

        P_GetDateFirstDay = ""
        If P_IsDate(InStringDate) = False Then
            Exit Function
        End If

        strTmpDate = P_DateFormat2(InStringDate, 201)

        P_GetDateFirstDay = strTmpDate.Substring(0, 4) & "/" & strTmpDate.Substring(4, 2) & "/01"

    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付文字列の月の最終日を返す
    '
    '      書式：.P_GetDateFinishDay(ByVal InStringDate As String) As String
    '   　　引数：InStringDate:日付文字列
    '   　　戻値：その月の最終日をYYYY/MM/DDで返す
    '--------------------------------------------------------------------------------
    Public Function P_GetDateFinishDay(ByVal InStringDate As String) As String
        ' First day of the month, plus one month, minus one day: "2020/02/10" gives "2020/02/01",
        ' then "2020/03/01", then "2020/02/29". Starting from day 01 means AddMonths never has to
        ' clamp.
        Dim strTmpDate As String

        P_GetDateFinishDay = ""
        If P_IsDate(InStringDate) = False Then
            Exit Function
        End If

        P_GetDateFinishDay = P_GetDateAddDay(-1, P_GetDateAddMonth(1, P_GetDateFirstDay(InStringDate)))


    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付文字列の月初日から１を減じて前月の最終日を返す
    '
    '      書式：.P_GetDateLastDay(ByVal InStringDate As String) As String
    '   　　引数：InStringDate:日付文字列
    '   　　戻値：前月の最終日を YYYY/MM/DD で返す
    '--------------------------------------------------------------------------------
    Public Function P_GetDateLastDay(ByVal InStringDate As String) As String
        ' The day before the first of the month is the last day of the previous month:
        ' "2020/03/15" gives "2020/03/01" and then "2020/02/29".
        Dim strTmpDate As String

        P_GetDateLastDay = ""
        If P_IsDate(InStringDate) = False Then
            Exit Function
        End If

        Dim strWork As String
        strWork = P_GetDateFirstDay(InStringDate)
        P_GetDateLastDay = P_GetDateAddDay(-1, strWork)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定された年月の末日を返す。
    '
    '      書式：.P_GetDateYYYYMMLastDD(ByVal InStrYYYY As String ,ByVal InStrMM As String) As String
    '   　　引数：InStrYYYY:YYYY形式西暦 InStrMM:MM形式月
    '   　　戻値：その月の最終日(day of month)
    '--------------------------------------------------------------------------------
    Public Function P_GetDateYYYYMMLastDD(ByVal InStrYYYY As String, ByVal InStrMM As String) As String
        ' Builds yyyy/MM/01, checks it, and keeps only the last two characters of the month end.
        ' ("2020", "2") becomes "2020/2/01", then "2020/02/29", and returns "29". A month such as
        ' "13" fails P_IsDate and gives "".
        Dim strWork As String

        P_GetDateYYYYMMLastDD = ""

        strWork = InStrYYYY & "/" & InStrMM & "/" & "01"
        If P_IsDate(strWork) = False Then
            Exit Function
        End If

        strWork = P_GetDateFinishDay(strWork)
        P_GetDateYYYYMMLastDD = P_GetStringRight(strWork, 2)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定された２つの日付の大・小の期間を返す
    '
    '      書式：.P_GetDateDiff(ByVal InStrInterval As String,ByVal InStrDateBig1 As String, ByVal InStrDateSmall2 As String) As String
    '   　　引数：InStrInterval:年月日を判断するYMD
    '            　　　InStrDateBig1:大きい一方の日付
    '            　　　InStrDateSmall2:小さい他方の日付
    '   　　戻値：指定された年月日の期間を返す
    '--------------------------------------------------------------------------------
    Public Function P_GetDateDiff(ByVal InStrInterval As String, ByVal InStrDateBig1 As String, ByVal InStrDateSmall2 As String) As String
        ' Both dates are checked and then normalized through P_DateFormat2 mode 0, so Reiwa text
        ' works. DateDiff counts the boundaries crossed from the small date to the big one: "Y"
        ' from 2019/12/31 to 2020/01/01 gives "1", not a count of full years. The result is
        ' negative when the big date is earlier.
        Dim strTmpY As String
        Dim strTmpM As String
        Dim strTmpD As String

        P_GetDateDiff = ""

        If P_IsDate(Trim(InStrDateBig1 & Space(1))) = False Then
            Exit Function
        End If

        If P_IsDate(Trim(InStrDateSmall2 & Space(1))) = False Then
            Exit Function
        End If

        ' Uppercasing lets "y", "m" and "d" work too; any other interval is counted in days.
        Select Case StrConv(InStrInterval, VbStrConv.Uppercase)
            Case "Y"
                P_GetDateDiff = DateDiff(Microsoft.VisualBasic.DateInterval.Year, DateValue(P_DateFormat2(InStrDateSmall2, 0)), DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Case "M"
                P_GetDateDiff = DateDiff(Microsoft.VisualBasic.DateInterval.Month, DateValue(P_DateFormat2(InStrDateSmall2, 0)), DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Case "D"
                P_GetDateDiff = DateDiff(Microsoft.VisualBasic.DateInterval.Day, DateValue(P_DateFormat2(InStrDateSmall2, 0)), DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Case Else
                P_GetDateDiff = DateDiff(Microsoft.VisualBasic.DateInterval.Day, DateValue(P_DateFormat2(InStrDateSmall2, 0)), DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        End Select

    End Function

    '--------------------------------------------------------------------------------
    '   機能：年齢を求める
    '
    '      書式：.P_GetAges(String InStrDateNow, InStrDateBD) as String
    '   　　引数：InStrDateNow:YYYY/MM/DD 西暦
    '               InStrDateBD:YYYY/MM/DD 西暦 生年月日
    '   　　戻値：年数
    '--------------------------------------------------------------------------------
    Public Function P_GetAges(ByVal InStrDateNow As String, ByVal InStrDateBD As String) As String
        ' An unusable reference date falls back to today through P_GetDayOfNow(0), and an unusable
        ' birth date returns "0". The age is the year difference, minus 1 if the birthday has not
        ' yet come: now 2020/03/21 with birth 2000/03/22 gives 20 - 1 = 19. A 2/29 birthday counts
        ' as reached on 3/1 in non-leap years.
        Dim dateNow As DateTime
        Dim dateBD As DateTime
        Dim intRet As Integer

        P_GetAges = "0"

        '基準日 日付確認
        If P_IsDate(Trim(InStrDateNow & "")) = False Then
            dateNow = CDate(P_GetDayOfNow(0))
        Else
            dateNow = CDate(P_DateFormat2(InStrDateNow, 0))
        End If


        '生年月日 日付確認
        If P_IsDate(Trim(InStrDateBD & Space(1))) = False Then
            Exit Function
        End If
        '生年月日
        dateBD = CDate(P_DateFormat2(InStrDateBD, 0))

        intRet = dateNow.Year - dateBD.Year

        '誕生日前ならマイナス１
        If dateNow.Month < dateBD.Month OrElse (dateNow.Month = dateBD.Month AndAlso dateNow.Day < dateBD.Day) Then
            intRet = intRet - 1
        End If

        P_GetAges = intRet.ToString

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定日付に指定月数を加算した日の前日を返す
    '
    '      書式：.P_GetDateMonthBeforeDay(ByVal InIntMonths As Integer, ByVal InStringDate As String) As String
    '   　　引数：InIntMonths:数値
    '            　　　InStringDate:日付文字列
    '   　　戻値：YYYY/MM/DD
    '--------------------------------------------------------------------------------
    Public Function P_GetDateMonthBeforeDay(ByVal InIntMonths As Integer, ByVal InStringDate As String) As String
        ' Adds months, then subtracts one day, so (1, "2020/01/15") gives "2020/02/15" and then
        ' "2020/02/14". Month-end clamping applies first: (1, "2020/01/31") gives "2020/02/29" and
        ' then "2020/02/28".
        Dim strAdd As String

        P_GetDateMonthBeforeDay = ""

        If P_IsDate(InStringDate) = False Then
            Exit Function
        End If

        strAdd = P_GetDateAddMonth(InIntMonths, InStringDate)
        strAdd = P_GetDateAddDay(-1, strAdd)
        P_GetDateMonthBeforeDay = P_DateFormat2(strAdd, 0)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：郵便番号を"999-9999"の形式に整形して返す
    '
    '      書式：.P_GetPostNoFormat() As string
    '   　　引数：InStrPostNo:郵便番号
    '   　　戻り値：数字以外を除き、3桁目の後に"-"を入れた最大8文字の文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetPostNoFormat(ByVal InStrPostNo As String) As String
        ' Keeps only digits and puts "-" after the third one, then caps the result at 8
        ' characters. For input of other lengths, "1234567" gives "123-4567" and "123" gives
        ' "123-". For 8-character input, a non-digit at position 4 becomes the hyphen, so "123
        ' 4567" gives "123-4567", while "12345678" gives "123-45678", which is cut to "123-4567".
        Dim P As Integer
        Dim intSeq As Integer
        Dim strRec As String
        Dim strNewPostNo As String

        P_GetPostNoFormat = ""

        strNewPostNo = ""
        intSeq = Len(InStrPostNo)
        For P = 1 To intSeq
            strRec = P_GetStringMid(InStrPostNo, P, 1)
            If Len(InStrPostNo) = 8 Then
                If P = 4 And IsNumeric(strRec) = False Then
                    strNewPostNo = strNewPostNo & "-"
                Else
                    ' In the 8-character path, the length is checked before the digit is appended,
                    ' so the hyphen goes in front of the fourth digit.
                    If Len(strNewPostNo) = 3 Then
                        strNewPostNo = strNewPostNo & "-"
                    End If
                    If IsNumeric(strRec) = True Then strNewPostNo = strNewPostNo & strRec
                End If
            Else
                If IsNumeric(strRec) = True Then
                    strNewPostNo = strNewPostNo & strRec
                End If
                If Len(strNewPostNo) = 3 Then
                    strNewPostNo = strNewPostNo & "-"
                End If
            End If
        Next P

        strNewPostNo = P_GetStringLeft(strNewPostNo, 8)
        P_GetPostNoFormat = strNewPostNo
    End Function

    '--------------------------------------------------------------------------------
    '   機能：対象文字列のCr Lfを置き換える
    '
    '      書式：.P_GetDeleteCrCode(ByVal InString As String, ByVal InReplaceString As String) As String
    '   　　引数：InString:対象文字列
    '            　　　InReplaceString:置き換え文字列
    '   　　戻値：対象文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetDeleteCrCode(ByVal InString As String, ByVal InReplaceString As String) As String
        ' CR and LF are replaced separately, so a CRLF pair becomes two copies of the replacement:
        ' "a" CRLF "b" with " " gives "a  b". Input made only of spaces returns "".
        Dim strData As String

        strData = ""
        P_GetDeleteCrCode = ""

        If Trim(InString & Space(1)) = "" Then Exit Function

        strData = InString
        strData = strData.Replace(Chr(13), InReplaceString)
        strData = strData.Replace(Chr(10), InReplaceString)
        P_GetDeleteCrCode = strData

    End Function

    '--------------------------------------------------------------------------------
    '   機能：現在日時を指定の形式で返す
    '
    '      書式：.P_GetDayOfNow(InOutFormatMode As Integer) As String
    '   　　引数：InOutFormatMode:出力データ形式
    '   　　戻値：日付
    '--------------------------------------------------------------------------------
    Public Function P_GetDayOfNow(ByVal InOutFormatMode As Integer) As String
        ' The clock is read into separate parts, and a string without zero padding such as
        ' "2020/3/5 9:7:3" is built. P_DateFormat2 then normalizes and pads it to the requested
        ' mode. If the DateTime.Now read throws, a second Try reads Now.
        Dim nnn As DateTimeOffset
        Dim strRet As String
        Dim strY As String
        Dim strM As String
        Dim strD As String
        Dim strH As String
        Dim strMin As String
        Dim strS As String
        Dim strTmpDate As String
        Dim flgCommanError As Boolean

        strY = ""
        strM = ""
        strD = ""
        strH = ""
        strMin = ""
        strS = ""
        flgCommanError = False

        Try
            nnn = DateTime.Now
            strY = nnn.Year
            strM = nnn.Month
            strD = nnn.Day
            strH = nnn.Hour
            strMin = nnn.Minute
            strS = nnn.Second
            flgCommanError = True
        Catch ex As Exception
        End Try

        If flgCommanError = False Then
            Try
                nnn = Now
                strY = nnn.Year
                strM = nnn.Month
                strD = nnn.Day
                strH = nnn.Hour
                strMin = nnn.Minute
                strS = nnn.Second
                flgCommanError = True
            Catch ex As Exception
            End Try
        End If

        If flgCommanError = False Then
            strTmpDate = "2017/06/08 00:00:00"
        End If
        strTmpDate = strY & "/" _
                        & strM & "/" _
                        & strD & " " _
                        & strH & ":" _
                        & strMin & ":" _
                        & strS

        ' Mode map: 0 gives yyyy/MM/dd, 1 adds HH:mm:ss, 10 the year, 100 fourteen digits, 110
        ' yyyyMMdd, 120 yyMMdd and 200 the hour. Any other mode returns the unpadded string built
        ' above.
        Select Case InOutFormatMode
            Case 0   ''' 日付 "yyyy/MM/dd"
                strRet = P_DateFormat2(strTmpDate, 0)
            Case 1 ''' 日時 "yyyy/MM/dd HH:mm:ss"
                strRet = P_DateFormat2(strTmpDate, 120)

            Case 10 ''' 年 "yyyy"
                strRet = P_GetStringLeft(P_DateFormat2(strTmpDate, 201), 4)
            Case 100 ''' 日時 "yyyyMMddHHmmss"
                strRet = P_DateFormat2(strTmpDate, 202)
            Case 110 ''' 日付 "yyyyMMdd"
                strRet = P_DateFormat2(strTmpDate, 201)
            Case 120 ''' 日付 "yyMMdd"
                strRet = P_DateFormat2(strTmpDate, 205)
            Case 200 ''' 時 "HH"
                ' Characters 9-10 of the 14-digit form are the hour.
                strRet = P_GetStringMid(P_DateFormat2(strTmpDate, 202), 9, 2)
            Case Else
                strRet = strTmpDate
        End Select

        P_GetDayOfNow = strRet

    End Function

    ''' <summary>
    ''' 指定されたバイト列の文字コードを判別する
    ''' </summary>
    ''' <param name="byts">文字コードの判別をするバイト列</param>
    ''' <returns>適切ならEncodingオブジェクト。
    ''' 判断できなかった時はnull。</returns>
    Public Function GetCode(ByVal byts As Byte()) As System.Text.Encoding
        ' Guesses the encoding in stages. First a control-byte count decides between UTF-16 and
        ' Nothing. Then an escape-sequence scan can return an encoding at once. Finally three
        ' scoring passes count the bytes that fit the two- and three-byte patterns of the
        ' encodings named in their comments. An empty array has no matches, so every score stays 0
        ' and the result is Nothing.
        Dim length As Integer = byts.Length()
        Dim i As Integer
        Dim b1 As Byte, b2 As Byte

        Dim countCtrlChar As Integer = 0
        Dim countNonNullCtrlChar As Integer = 0
        Dim countSjis As Integer = 0
        Dim countEuc As Integer = 0
        Dim countUtf8 As Integer = 0
        '制御コードを数える
        For i = 0 To length - 1
            ' Any byte in the tested set counts as a control byte. countNonNullCtrlChar counts
            ' only zero bytes that are neither first nor last and follow a byte at or below &H7F.
            If byts(i) <= &H6 OrElse byts(i) = &H7F OrElse byts(i) = &HFF Then
                countCtrlChar += 1
                If length - 1 > i AndAlso byts(i) = &H0 AndAlso 0 < i AndAlso byts(i - 1) <= &H7F Then
                    countNonNullCtrlChar += 1
                End If
            End If
        Next i

        ' When any control byte is present, the result is settled here and the later passes do not
        ' run.
        If 0 < countCtrlChar Then
            If 0 < countNonNullCtrlChar Then
                'UTF-16
                Return System.Text.Encoding.Unicode
            Else
                'バイナリファイル
                Return Nothing
            End If
        End If

        ' The first escape byte that matches one of the listed sequences returns at once, so the
        ' scoring passes never see such input.
        For i = 0 To length - 2
            b1 = byts(i)
            b2 = byts(i + 1)
            If b1 = &H1B Then
                If &H80 <= b2 Then
                    Return System.Text.Encoding.ASCII
                End If
                'ISO-2022-JP
                If length - 2 > i AndAlso b2 = &H24 AndAlso byts(i + 2) = &H40 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If length - 2 > i AndAlso b2 = &H24 AndAlso byts(i + 2) = &H42 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If length - 5 > i AndAlso b2 = &H26 AndAlso byts(i + 2) = &H40 AndAlso byts(i + 3) = &H1B AndAlso byts(i + 4) = &H24 AndAlso byts(i + 5) = &H42 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If length - 3 > i AndAlso b2 = &H24 AndAlso byts(i + 2) = &H28 AndAlso byts(i + 3) = &H44 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If length - 2 > i AndAlso b2 = &H28 Then
                    If byts(i + 2) = &H42 OrElse byts(i + 2) = &H4A Then
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                End If
                If length - 2 > i AndAlso b2 = &H28 AndAlso byts(i + 2) = &H49 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
            End If
        Next i

        ' A matching pair adds 2 and advances i past the second byte, so that byte is not scored
        ' again as the first of a pair. Changing a For counter in VB takes effect on the next
        ' step.
        For i = 0 To length - 2
            b1 = byts(i)
            b2 = byts(i + 1)
            If b1 >= &H81 AndAlso b1 <= &H9F OrElse b1 >= &HE0 AndAlso b1 <= &HFC Then
                'ShiftJISとして
                If b2 >= &H40 AndAlso b2 <= &H7E OrElse b2 >= &H80 AndAlso b2 <= &HFC Then
                    countSjis += 2
                    i = i + 1
                End If
            End If
        Next i

        ' Two-byte matches add 2 and skip one byte. Three-byte matches led by &H8F add 3 and skip
        ' two bytes.
        For i = 0 To length - 2
            b1 = byts(i)
            b2 = byts(i + 1)
            If (&HA1 <= b1 AndAlso b1 <= &HFE AndAlso &HA1 <= b2 AndAlso b2 <= &HFE) OrElse _
                (b1 = &H8E AndAlso &HA1 <= b2 AndAlso b2 <= &HDF) Then
                'EUC-JPとして
                countEuc += 2
                i = i + 1
            ElseIf (length - 2 > i AndAlso b1 = &H8F AndAlso &HA1 <= b2 AndAlso b2 <= &HFE AndAlso &HA1 <= byts(i + 2) AndAlso byts(i + 2) <= &HFE) Then  'JIS補助漢字
                countEuc += 3
                i = i + 2
            End If
        Next i

        ' Two-byte sequences score 2 and three-byte sequences score 3; longer sequences are not
        ' scored.
        For i = 0 To length - 2
            b1 = byts(i)
            b2 = byts(i + 1)
            If (&HC0 <= b1 AndAlso b1 <= &HDF) AndAlso (&H80 <= b2 AndAlso b2 <= &HBF) Then
                'UTF-8として
                countUtf8 += 2
                i = i + 1
            ElseIf (length - 2 > i AndAlso &HE0 <= b1 AndAlso b1 <= &HEF AndAlso &H80 <= b2 AndAlso b2 <= &HBF) AndAlso (&H80 <= byts(i + 2) AndAlso byts(i + 2) <= &HBF) Then '３バイト
                countUtf8 += 3
                i = i + 2
            End If
        Next i

        ' The comparisons are strict, so a tie for the highest score returns Nothing. Pure ASCII
        ' text scores 0 in every pass and ends there too.
        If (countEuc > countSjis) AndAlso (countEuc > countUtf8) Then
            Return System.Text.Encoding.GetEncoding(51932)
        ElseIf (countSjis > countEuc) AndAlso (countSjis > countUtf8) Then
            Return System.Text.Encoding.GetEncoding(932)
        ElseIf (countUtf8 > countEuc) AndAlso (countUtf8 > countSjis) Then
            Return System.Text.Encoding.UTF8
        Else
            '判断できなかった
            Return Nothing
        End If
    End Function

    '-------------------------------------------------------------------------------
    '   機能:文字のバイト数取得
    '      書式：GetCodeSimple
    '   　　戻り値：1=半角 2=全角
    Public Function GetCodeSimple(ByVal InString) As Integer
        ' Asc gives the code of the first character in the system ANSI code page; codes 0-127
        ' count as 1 and everything else counts as 2. The existing Case 63 branch tells a real "?"
        ' apart from characters that convert to "?".
        Select Case Asc(InString)
            Case 63 ''SJISに変換できない文字も"?"(63)になる為、以下で処理
                If InString = "?" Then
                    GetCodeSimple = 1
                    Exit Function
                Else
                    GetCodeSimple = 2
                    Exit Function
                End If
            Case 0 To 127
                GetCodeSimple = 1
            Case Else
                GetCodeSimple = 2
        End Select
    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定文字列のバイト数を返す
    '
    '      書式：.P_LenbNew(InString)
    '   　　引数：InString:対象文字列
    '      戻値：バイト数
    '
    '--------------------------------------------------------------------------------
    Public Function P_LenbNew(ByVal InString As String) As Integer
        ' Sums GetCodeSimple over the characters, so "Aあ" gives 1 + 2 = 3. Spaces count, and an
        ' empty string gives 0.
        Dim P As Integer
        Dim R As Integer
        R = 0
        For P = 1 To InString.Length
            R = R + GetCodeSimple(InString.Substring(P - 1, 1))
        Next
        P_LenbNew = R

    End Function

    '--------------------------------------------------------------------------------
    '   機能：入力引数を取得する
    '
    '      書式：.P_GetCommandLine()  As string
    '   　　引数：なし
    '   　　戻り値：パラメータ文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetCommandLine() As String
        ' Command() returns the process arguments as one string; blank arguments give "". Errors
        ' are reported through S_MsgBox and leave "".
        P_GetCommandLine = ""
        Dim strRet As String

        Try
            strRet = Command()
            If Trim(strRet & Space(1)) <> "" Then
                P_GetCommandLine = strRet
            End If
        Catch ex As Exception
            S_MsgBox(ex.Message.ToString & vbCrLf & "引数取得エラー P_GetCommandLine ", "S", 1)
        End Try

    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列をタブで分割し共通変数に設定する。
    '
    '      書式：.P_GetCommandLineSplit(ByVal InString As String)　as integer
    '   　　引数：InString 分解対象文字列
    '   　　戻り値：分解された文字列の数
    '--------------------------------------------------------------------------------
    Public Function P_GetCommandLineSplit(ByVal InString As String) As Integer
        ' Splits on tabs and assigns fields by position to the Pub-prefixed variables, from index
        ' 0 (product id) to index 18 (Ctrl010). Missing fields leave their variables as they were,
        ' so values from an earlier call remain. Extra fields are ignored but still counted, so
        ' the result is the number of fields: "a" tab "b" gives 2.
        Dim strArray() As String
        Dim P As Integer

        P_GetCommandLineSplit = 0
        If Trim(InString & Space(1)) = "" Then Exit Function
        strArray = InString.Split(vbTab)
        P = UBound(strArray)
        For P = 0 To UBound(strArray)
            Select Case P
                Case 0
                    PubStr_ProductID = strArray(P)
                Case 1
                    PubStr_UserName1 = strArray(P)
                Case 2
                    PubStr_UserName2 = strArray(P)
                Case 3
                    PubStr_PostNo = strArray(P)
                Case 4
                    PubStr_Pref = strArray(P)
                Case 5
                    PubStr_City = strArray(P)
                Case 6
                    ' CBool accepts True/False text or numeric text; other text raises
                    ' InvalidCastException, which this function does not catch.
                    PubBlnDemo = CBool(strArray(P))
                Case 7
                    PubStrUserId = strArray(P)
                Case 8
                    PubStrDataPath = strArray(P)
                Case 9
                    PubStrCtrl001 = strArray(P)
                Case 10
                    PubStrCtrl002 = strArray(P)
                Case 11
                    PubStrCtrl003 = strArray(P)
                Case 12
                    PubStrCtrl004 = strArray(P)
                Case 13
                    PubStrCtrl005 = strArray(P)
                Case 14
                    PubStrCtrl006 = strArray(P)
                Case 15
                    PubStrCtrl007 = strArray(P)
                Case 16
                    PubStrCtrl008 = strArray(P)
                Case 17
                    PubStrCtrl009 = strArray(P)
                Case 18
                    PubStrCtrl010 = strArray(P)
            End Select
        Next P
        P_GetCommandLineSplit = UBound(strArray) + 1
    End Function

    '--------------------------------------------------------------------------------
    '   機能：Set文生成用データを返す
    '
    '      書式：.P_GetForDbSetString(ByVal InString As String) As String
    '   　　引数：InString:対象文字列
    '
    '   　　戻り値：Set用文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetForDbSetString(ByVal InString As String) As String
        Dim P As Long
        P_GetForDbSetString = ""
        If Trim(InString & Space(1)) = "" Then Exit Function

        Dim strRet As String = ""
        For P = 1 To Len(InString)
            If P_GetStringMid(InString, P, 1) = "'" Then
                strRet = strRet & "''"
            Else
                strRet = strRet & P_GetStringMid(InString, P, 1)
            End If
        Next P

        ' Every single quote is doubled and this Replace result is what is returned: "O'Neil"
        ' gives "O''Neil". Text made only of spaces gives "".
        InString = InString.Replace("'", "''")
        P_GetForDbSetString = InString

    End Function

    '--------------------------------------------------------------------------------
    '   機能：CSV出力用データを返す。
    '         改行、TAB等が排除される
    '
    '      書式：.P_GetForCsvSetString(ByVal InString As String) As String
    '   　　引数：InString:対象文字列
    '   　　戻り値：CSV出力用文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetForCsvSetString(ByVal InString As String) As String

        ' Double quotes become single quotes, tabs and line breaks become spaces, and commas
        ' become periods, so "a,b" CRLF "c" gives "a.b c". Text made only of spaces returns "".
        P_GetForCsvSetString = ""
        If Trim(InString & Space(1)) = "" Then Exit Function

        InString = InString.Replace(ChrW(34).ToString, ChrW(39))
        InString = InString.Replace(Chr(9), Chr(32))
        ' CRLF is replaced before lone CR and LF, so a Windows line break becomes one space rather
        ' than two.
        InString = InString.Replace(vbCrLf, Chr(32))
        InString = InString.Replace(Chr(13), Chr(32))
        InString = InString.Replace(Chr(10), Chr(32))
        'CSVの区切りがカンマのため
        InString = InString.Replace(",", ".")
        P_GetForCsvSetString = InString

    End Function

    '--------------------------------------------------------------------------------
    '   機能：CSV出力用データを返す。（タブ区切り用）。
    '         改行、TABが排除されるが、カンマは排除しない
    '
    '      書式：.P_GetForCsvSetStringTabSeparate(ByVal InString As String) As String
    '   　　引数：InString:対象文字列
    '   　　戻り値：CSV出力用文字列（タブ区切り用）
    '--------------------------------------------------------------------------------
    Public Function P_GetForCsvSetStringTabSeparate(ByVal InString As String) As String

        P_GetForCsvSetStringTabSeparate = ""
        If Trim(InString & Space(1)) = "" Then Exit Function

        ' Same cleanup as P_GetForCsvSetString, but quotes and commas are kept, since tab is the
        ' separator here.
        InString = InString.Replace(Chr(9), Chr(32))
        InString = InString.Replace(vbCrLf, Chr(32))
        InString = InString.Replace(Chr(13), Chr(32))
        InString = InString.Replace(Chr(10), Chr(32))
        P_GetForCsvSetStringTabSeparate = InString

    End Function

    '--------------------------------------------------------------------------------
    '   機能：ヌル(0)削除
    '
    '      書式：.P_NullDelete(ByRef InString As String) As String
    '           InString:対象文字列
    '   　　戻値：0(ヌル)排除された文字列
    '--------------------------------------------------------------------------------
    Public Function P_NullDelete(ByRef InString As String) As String
        ' Every Chr(0) is removed by walking backward and putting each kept character in front:
        ' "a" Chr(0) "b" gives "ab". On Error Resume Next makes a failing statement skip to the
        ' next one instead of raising. An empty string returns "".
        Dim intL As Integer
        Dim intI As Integer
        Dim strSave As String

        P_NullDelete = ""

        On Error Resume Next
        intL = Len(InString)
        If intL <= 0 Then Exit Function

        strSave = ""
        For intI = intL To 1 Step -1
            If Mid(InString, intI, 1) <> Chr(0) Then
                strSave = Mid(InString, intI, 1) & strSave
            End If
        Next intI

        P_NullDelete = strSave

    End Function

    '--------------------------------------------------------------------------------
    '   機能：テキストボックス最大長チェック
    '   　　　Trimされた文字の長さが超えている場合は
    '         メッセージボックスをだす。
    '
    '      書式：.P_CheckString(ByVal InCheckData As String,ByVal InAlarmMode As Integer,ByVal InStrKomokuNm As String,ByVal InMaxLength As Decimal,ByVal InBlnHissu As Boolean) As Boolean
    '   　　引数：InCheckData:チェック対象データ
    '         　　　InAlarmMode:0:アラームなし 1:アラームあり
    '            　　　InStrKomokuNm:項目名称
    '            　　　InMaxLength:チェック長
    '            　　　InBlnHissu:必須入力
    '   　　戻り値：True  OK
    '              False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckString(ByVal InCheckData As String, ByVal InAlarmMode As Integer, ByVal InStrKomokuNm As String, ByVal InMaxLength As Decimal, ByVal InBlnHissu As Boolean) As Boolean
        ' Length is measured in characters after trimming, so full-width and half-width characters
        ' both count 1. Blank and not required gives True. Blank and required gives False. Too
        ' long gives False, and its message shows both the limit and the actual count.
        Dim IntChkLength As Integer

        P_CheckString = False

        Dim strTmp1 As String
        strTmp1 = Trim(InCheckData & Space(1))
        IntChkLength = Len(strTmp1)

        If IntChkLength = 0 Then
            ' The empty Then branch lets a blank optional value fall through to the True at the
            ' end.
            If InBlnHissu = False Then
            Else
                If InAlarmMode = 1 Then
                    Dim strTmp As String = InStrKomokuNm + " は必須入力です。"
                    S_MsgBox(strTmp, "S", 1)
                End If
                Exit Function
            End If
        ElseIf IntChkLength > InMaxLength Then
            If InAlarmMode = 1 Then
                Dim strTmp As String
                strTmp = InStrKomokuNm + " は " + CStr(InMaxLength) + " 文字までしか入力できません。"
                strTmp = strTmp + vbCrLf + "※設定されている文字数は " + CStr(IntChkLength) + " 文字です。"
                strTmp = strTmp + vbCrLf + "※改行できる項目では改行コードも２文字消費します。"
                S_MsgBox(strTmp, "S", 1)
            End If
            Exit Function
        End If

        P_CheckString = True

    End Function

    '--------------------------------------------------------------------------------
    '   機能：テキストボックス最大バイト数チェック
    '   　　　Trimされた文字のバイト数が超えている場合は
    '         メッセージボックスをだす。
    '
    '      書式：.P_CheckStringLenB(ByVal InCheckData As String,ByVal InAlarmMode As Integer,ByVal InStrKomokuNm As String,ByVal InMaxLengthBytes As Decimal,ByVal InBlnHissu As Boolean) As Boolean
    '   　　引数：InCheckData:チェック対象データ
    '         　　　InAlarmMode:0:アラームなし 1:アラームあり
    '            　　　InStrKomokuNm:項目名称
    '            　　　InMaxLengthBytes:チェックバイト数
    '            　　　InBlnHissu:必須入力
    '   　　戻り値：True  OK
    '              False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckStringLenB(ByVal InCheckData As String, ByVal InAlarmMode As Integer, ByVal InStrKomokuNm As String, ByVal InMaxLengthBytes As Decimal, ByVal InBlnHissu As Boolean) As Boolean
        ' Same flow as P_CheckString, but the trimmed text is measured in Shift-JIS bytes through
        ' P_LenB, so "あいうえおか" (12 bytes) fails a limit of 10. Convert.ToInt32 rounds halves to
        ' even, so a limit of 13 bytes is reported as 6 full-width characters.
        Dim IntChkLength As Integer
        Dim strMsg As String

        P_CheckStringLenB = False

        IntChkLength = P_LenB(Trim(InCheckData & Space(1)))

        If IntChkLength = 0 Then
            If InBlnHissu = False Then
            Else
                If InAlarmMode = 1 Then
                    strMsg = InStrKomokuNm + " は必須入力です。"
                    S_MsgBox(strMsg, "S", 1)
                End If
                Exit Function
            End If
        ElseIf IntChkLength > InMaxLengthBytes Then
            If InAlarmMode = 1 Then
                strMsg = InStrKomokuNm + " は " + CStr(InMaxLengthBytes) + " バイト(全角文字で " + CStr(Convert.ToInt32(InMaxLengthBytes / 2)) + " 文字)までしか入力できません。"
                S_MsgBox(strMsg, "S", 1)
            End If
            Exit Function
        End If

        P_CheckStringLenB = True

    End Function

    '--------------------------------------------------------------------------------
    '   機能：電話番号の最大長と使用文字のチェック
    '         Trimされた文字の長さが超えている場合は
    '         メッセージボックスをだす。
    '
    '      書式：.P_CheckTelephoneString(ByVal InCheckData As String,ByVal InAlarmMode As Integer,ByVal InStrKomokuNm As String,ByVal InMaxLength As Decimal,ByVal InBlnHissu As Boolean) As Boolean
    '   　　引数：InCheckData:チェック対象データ
    '         　　　InAlarmMode:0:アラームなし 1:アラームあり
    '            　　　InStrKomokuNm:項目名称
    '            　　　InMaxLength:チェック長
    '            　　　InBlnHissu:必須入力
    '   　　戻り値：True  OK
    '              False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckTelephoneString(ByVal InCheckData As String, ByVal InAlarmMode As Integer, ByVal InStrKomokuNm As String, ByVal InMaxLength As Decimal, ByVal InBlnHissu As Boolean) As Boolean
        ' After the same blank and length checks as P_CheckString, every trimmed character must
        ' pass IsNumeric or be "-", "(" or ")". Any other character, such as an inner space or
        ' "+", sets KigouChk, and the function returns False.
        Dim IntChkLength As Integer
        Dim strSign As String = "-,(,)"
        Dim strToSpil() As Object
        Dim KigouChk As Boolean
        Dim P As Integer
        Dim intCnt As Integer
        Dim flgBrk As Boolean
        Dim strErrMsg As String
        Dim strOneWord As String
        ' Splitting the sign list on commas gives the three allowed symbols "-", "(" and ")".
        strToSpil = strSign.Split(CChar(","))

        P_CheckTelephoneString = False

        IntChkLength = Len(Trim(InCheckData & Space(1)))

        If IntChkLength = 0 Then
            If InBlnHissu = False Then
            Else
                If InAlarmMode = 1 Then
                    strErrMsg = InStrKomokuNm + " は必須入力です。"
                    S_MsgBox(strErrMsg, "S", 1)
                End If
                Exit Function
            End If
        ElseIf IntChkLength > InMaxLength Then
            If InAlarmMode = 1 Then
                strErrMsg = InStrKomokuNm + " は " + CStr(InMaxLength) + " 文字までしか入力できません。"
                S_MsgBox(strErrMsg, "S", 1)
            End If
            Exit Function
        End If

        KigouChk = False
        For P = 1 To IntChkLength
            strOneWord = P_GetStringMid(Trim(InCheckData & Space(1)), P, 1)
            If IsNumeric(strOneWord) Then
            Else
                flgBrk = False
                For intCnt = 0 To strToSpil.Length - 1
                    If strOneWord = strToSpil(intCnt) Then
                        flgBrk = True
                        ' Setting intCnt past the end stops the inner loop at the first match.
                        intCnt = strToSpil.Length
                    End If
                Next intCnt
                If flgBrk Then
                Else
                    KigouChk = True
                End If
            End If
        Next

        If KigouChk = True Then
            If InAlarmMode = 1 Then
                strErrMsg = InStrKomokuNm + " に認められない文字列が存在します。 " + Chr(13) + Chr(10) + "入力値：" + InCheckData
                S_MsgBox(strErrMsg, "S", 1)
            End If
            Exit Function
        End If

        P_CheckTelephoneString = True

    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列のASCIIコードが指定の範囲内にあるか確認
    '   　　　範囲外の文字が混入した場合は
    '         ブール値Falseを返す
    '
    '      書式：.P_CheckStringAsciiCodeRange(ByVal InCheckString As String, _
    '                                        ByVal InOkStringType As Integer) As Boolean
    '   　　引数：InCheckString:チェック対象文字列
    '            　　　InOkStringType 1:半角数字
    '                                 2:半角英大文字
    '                                 3:半角英小文字
    '                                 4:半角英字大小
    '                                 5:半角英字＋半角数字
    '   　　戻り値：True  OK
    '               False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckStringAsciiCodeRange(ByVal InCheckString As String, _
                                                ByVal InOkStringType As Integer) As Boolean
        ' The text is converted to Shift-JIS bytes and every byte is checked. A double-byte
        ' character has a lead byte above 127 and so fails every type. Blank input returns True,
        ' and an unknown type checks nothing and also returns True.
        Dim i As Integer
        Dim cnt As Integer
        Dim sjis() As Byte

        P_CheckStringAsciiCodeRange = False

        If Trim(InCheckString & Space(1)) = "" Then
            P_CheckStringAsciiCodeRange = True
            Exit Function
        End If

        'sjisBYTEの配列を作成
        sjis = Encoding.GetEncoding("shift_jis").GetBytes(InCheckString)

        cnt = 0

        'チェック
        For i = 0 To sjis.Length - 1

            Select Case InOkStringType

                Case 1
                    If sjis(i) >= 48 And sjis(i) <= 57 Then
                        '半角数字！=OK
                    Else
                        cnt = cnt + 1
                    End If

                Case 2
                    If sjis(i) >= 65 And sjis(i) <= 90 Then
                        '英大文字！=OK
                    Else
                        cnt = cnt + 1
                    End If

                Case 3
                    If sjis(i) >= 97 And sjis(i) <= 122 Then
                        '英小文字！=OK
                    Else
                        cnt = cnt + 1
                    End If

                Case 4
                    If sjis(i) >= 65 And sjis(i) <= 90 Then
                        '英大文字！=OK
                    ElseIf sjis(i) >= 97 And sjis(i) <= 122 Then
                        '英小文字！=OK
                    Else
                        cnt = cnt + 1
                    End If

                Case 5
                    If sjis(i) >= 48 And sjis(i) <= 57 Then
                        '半角数字！=OK
                    ElseIf sjis(i) >= 65 And sjis(i) <= 90 Then
                        '英大文字！=OK
                    ElseIf sjis(i) >= 97 And sjis(i) <= 122 Then
                        '英小文字！=OK
                    Else
                        cnt = cnt + 1
                    End If

            End Select

        Next


        If cnt > 0 Then
            '範囲外の文字が混入
            P_CheckStringAsciiCodeRange = False
        Else
            'OK
            P_CheckStringAsciiCodeRange = True
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：郵便番号チェック
    '
    '      書式：.P_CheckPostNo(ByVal InStrPostNo As String, ByVal InIntAlarm As Integer, _
    '          :byref OutStrErrMsg as String) As Boolean
    '   　　引数：InStrPostNo:郵便番号
    ' 　　　　　InIntAlarm:0:アラームなし 1:アラームあり
    '           OutStrErrMsg:エラー時の返信文字列byref
    '   　　戻り値：True  OK
    '               False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckPostNo(ByVal InStrPostNo As String, ByVal InIntAlarm As Integer, _
                                  ByRef OutStrErrMsg As String) As Boolean
        ' The Shift-JIS byte length must be 7 or 8. Seven means all digits; eight means "-" at
        ' position 4 and digits everywhere else. "1234567" and "123-4567" pass, "1234-567" fails,
        ' and full-width digits double the byte count and fail the length test. The message is
        ' stored in OutStrErrMsg even when the check passes.
        Dim p As Integer
        Dim strData As String
        Dim lngKeta As Long
        Dim flgBrk As Boolean

        P_CheckPostNo = False

        OutStrErrMsg = "郵便番号に誤りがあります。郵便番号は 999-9999の形式 または 9999999 の数値列を設定して下さい。"

        lngKeta = P_LenB(InStrPostNo & "")

        Select Case lngKeta
            Case 8, 7
            Case Else
                If InIntAlarm = 1 Then
                    S_MsgBox(OutStrErrMsg, "S", 1)
                End If
                Exit Function
        End Select

        flgBrk = False

        For p = 1 To lngKeta

            strData = P_GetStringMid(InStrPostNo, p, 1)

            If IsNumeric(strData) = True Then
                '数値のとき
                If lngKeta = 7 Then
                    '7ケタの時はそのまま
                Else
                    ' In an 8-character value, a digit at position 4 means the hyphen is missing.
                    If p = 4 Then
                        'ハイフンが入る位置
                        flgBrk = True
                    End If
                End If
            Else
                '数値以外のとき
                If lngKeta = 7 Then
                    'ケタ数が7のときはエラー
                    flgBrk = True
                Else
                    If strData = "-" Then
                        If p <> 4 Then
                            flgBrk = True
                        End If
                    Else
                        flgBrk = True
                    End If
                End If
            End If

        Next p

        If flgBrk = True Then
            If InIntAlarm = 1 Then
                S_MsgBox(OutStrErrMsg, "S", 1)
            End If
            Exit Function
        End If
        P_CheckPostNo = True

    End Function

    '--------------------------------------------------------------------------------
    '   機能：数値の範囲と小数点の桁数をチェックする
    '
    '      書式：.P_CheckNumeric(ByVal InString As String, ByVal InDblMax As Double, _
    '            ByVal InDblMin As Double, ByVal InIntShosuKeta As Integer, _
    '            ByVal InIntAlarm As Integer, ByRef OutStrErrMsg As String) As Boolean
    '   　　引数：InString:対象文字列
    '            　　　InDblMax:最大数
    '            　　　InDblMin:最小数
    '            　　　InIntShosuKeta:小数点以下桁数
    '            　　　InIntAlarm アラーム表示有1 無0
    '            　　　OutStrErrMsg:戻り値エラーメッセージ
    '                                              
    '   　　    戻り値：True  OK
    '               False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckNumeric(ByVal InString As String, ByVal InDblMax As Double, _
                      ByVal InDblMin As Double, ByVal InIntShosuKeta As Integer, _
                      ByVal InIntAlarm As Integer, ByRef OutStrErrMsg As String) As Boolean
        ' Checks run in order: not numeric, above the maximum, below the minimum, then the decimal
        ' count. The first failure adds its reason to OutStrErrMsg and is shown when the alarm is
        ' 1. Both bounds are inclusive. Decimals are counted only when the value has a fraction,
        ' and trailing zeros count: "1.50" fails a limit of 1, while "2.00" passes because it
        ' equals its truncation.
        Dim p As Integer
        Dim strData As String
        Dim intCntShosu As Integer
        Dim flgShosu As Boolean

        P_CheckNumeric = False

        OutStrErrMsg = "数値に誤りがあります。"

        If IsNumeric(InString & "") = False Then
            OutStrErrMsg = OutStrErrMsg & "数値以外設定エラー"
        ElseIf CDbl(InString) > InDblMax Then
            OutStrErrMsg = OutStrErrMsg & "数値が大きすぎます。　許容最大値は " & CStr(InDblMax) & " 以下です。"
        ElseIf CDbl(InString) < InDblMin Then
            OutStrErrMsg = OutStrErrMsg & "数値が小さすぎます。　許容最小値は " & CStr(InDblMin) & " 以上です。"
        Else
            If CDbl(InString) <> CDbl(P_Kirisute(InString)) Then
                intCntShosu = 0
                flgShosu = False
                For p = 1 To InString.Length
                    strData = P_GetStringMid(InString, p, 1)
                    If flgShosu = False Then
                        If strData = "." Then
                            flgShosu = True
                        End If
                    Else
                        intCntShosu = intCntShosu + 1
                    End If
                Next
                If intCntShosu > InIntShosuKeta Then
                    OutStrErrMsg = OutStrErrMsg & "小数桁数が多すぎます。　許容小数桁数は " & CStr(InIntShosuKeta) & " 以内です。"
                    GoTo JumpErrorPost
                End If
            End If
            P_CheckNumeric = True
            Exit Function
        End If
' Reached by falling through from the first three branches, or by the GoTo on too many decimals.
JumpErrorPost:
        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：数値の範囲と小数点の桁数をチェックする
    '
    '      書式：.P_CheckNumericWithName(ByVal InStrName as String, ByVal InString As String, ByVal InDblMax As Double, _
    '          :ByVal InDblMin As Double, ByVal InIntShosuKeta As Integer, _
    '          :ByVal InIntAlarm As Integer, ByRef OutStrErrMsg As String) As Boolean
    '   　　引数：InStrName 項目名称
    '            　　　InString:対象文字列
    '            　　　InDblMax:最大数
    '            　　　InDblMin:最小数
    '            　　　InIntShosuKeta:小数点以下桁数
    '            　　　InIntAlarm アラーム表示有1 無0
    '   　　戻り値：True  OK
    '               False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckNumericWithName(ByVal InStrName As String, ByVal InString As String, ByVal InDblMax As Double, _
                      ByVal InDblMin As Double, ByVal InIntShosuKeta As Integer, _
                      ByVal InIntAlarm As Integer, ByRef OutStrErrMsg As String) As Boolean
        ' Same checks as P_CheckNumeric, with InStrName at the start of the message. With a limit
        ' of 2, "3.125" gives the name followed by the decimal-count reason.
        Dim p As Integer
        Dim strData As String
        Dim intCntShosu As Integer
        Dim flgShosu As Boolean

        P_CheckNumericWithName = False

        OutStrErrMsg = InStrName & " の数値に誤りがあります。"

        If IsNumeric(InString & "") = False Then
            OutStrErrMsg = OutStrErrMsg & "数値以外設定エラー"
        ElseIf CDbl(InString) > InDblMax Then
            OutStrErrMsg = OutStrErrMsg & "数値が大きすぎます。　許容最大値は " & CStr(InDblMax) & " 以下です。"
        ElseIf CDbl(InString) < InDblMin Then
            OutStrErrMsg = OutStrErrMsg & "数値が小さすぎます。　許容最小値は " & CStr(InDblMin) & " 以上です。"
        Else
            If CDbl(InString) <> CDbl(P_Kirisute(InString)) Then
                intCntShosu = 0
                flgShosu = False
                For p = 1 To InString.Length
                    strData = P_GetStringMid(InString, p, 1)
                    If flgShosu = False Then
                        If strData = "." Then
                            flgShosu = True
                        End If
                    Else
                        intCntShosu = intCntShosu + 1
                    End If
                Next
                If intCntShosu > InIntShosuKeta Then
                    OutStrErrMsg = OutStrErrMsg & "小数桁数が多すぎます。　許容小数桁数は " & CStr(InIntShosuKeta) & " 以内です。"
                    GoTo JumpErrorPost
                End If
            End If
            P_CheckNumericWithName = True
            Exit Function
        End If
JumpErrorPost:
        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：半角文字列バイト数と文字列ケタ数チェックと半角チェック
    '
    '      書式：.P_CheckStringHalfStirngOnly(ByVal InString As String, ByVal InIntMaxBytes As Integer, _
    '          :ByVal InIntAlarm As Integer,ByRef OutStrErrMsg As String) As Boolean
    '   　　引数：InString:対象文字列
    '            　　　InIntMaxBytes:最大バイト数
    '            　　　InIntAlarm:0:アラームなし 1:アラームあり
    '            　　　OutStrErrMsg:戻り値エラーメッセージ
    '   　　戻り値：True  OK
    '               False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckStringHalfStirngOnly(ByVal InString As String, ByVal InIntMaxBytes As Integer, _
                                                ByVal InIntAlarm As Integer, ByRef OutStrErrMsg As String) As Boolean
        ' Three checks in turn: the Shift-JIS byte length is within the maximum, the byte length
        ' equals the character count (any double-byte character breaks this), and every character
        ' is 0-9, A-Z or a-z by Asc. "ab_1" fails at "_", and an empty string passes all three.
        Dim p As Integer
        Dim strData As String
        Dim lngKeta As Integer
        Dim flgBrk As Boolean

        P_CheckStringHalfStirngOnly = False

        OutStrErrMsg = InIntMaxBytes & " バイト以下の半角英数字を設定して下さい。"

        lngKeta = P_LenB(InString & "")
        If lngKeta > InIntMaxBytes Then
            OutStrErrMsg = OutStrErrMsg & "文字数が多すぎます。"
            GoTo JumpErrorPost
        End If

        If lngKeta <> InString.Length Then
            OutStrErrMsg = OutStrErrMsg & "全角文字が混在しています。"
            GoTo JumpErrorPost
        End If


        flgBrk = False

        For p = 1 To InString.Length

            strData = P_GetStringMid(InString, p, 1)

            Select Case True
                Case Asc(strData) >= 48 And Asc(strData) <= 57
                    '半角数字！=OK
                Case Asc(strData) >= 65 And Asc(strData) <= 90
                    '英大文字！=OK
                Case Asc(strData) >= 97 And Asc(strData) <= 122
                    '英小文字！=OK
                Case Else
                    '問題文字
                    flgBrk = True
                    OutStrErrMsg = OutStrErrMsg & "使用出来ない文字が混在しています。"
                    GoTo JumpErrorPost
            End Select
        Next p

        If flgBrk = True Then
            GoTo JumpErrorPost
        End If

        P_CheckStringHalfStirngOnly = True
        Exit Function

JumpErrorPost:
        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列を文字数単位で長さをチェック
    '   　　　文字数が超えている場合は
    '         メッセージボックスをだす。
    '
    '      書式：P_CheckLengthOnly(ByRef InString As String, ByRef InIntLength As Integer, ByRef InAlarm As Integer) As Boolean
    '   　　引数：InString:チェック対象データ byref
    '            　　　InIntLength:文字数
    '            　　　InAlarm:0:アラームなし 1:アラームあり byref
    '   　　戻値：True  OK
    '              False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckLengthOnly(ByRef InString As String, ByRef InIntLength As Integer, ByRef InAlarm As Integer) As Boolean
        ' Counts characters without trimming; blank input or a negative limit passes. "あいうえおか"
        ' against a limit of 5 fails. The message shows the limit in full-width digits through
        ' StrConv Wide.
        Dim lngKetasu As Long
        P_CheckLengthOnly = False

        If Trim(InString & Space(1)) = "" Then
            P_CheckLengthOnly = True
            Exit Function
        End If

        If InIntLength < 0 Then
            P_CheckLengthOnly = True
            Exit Function
        End If

        lngKetasu = P_LenB(InString)
        If InString.Length <= InIntLength Then
            P_CheckLengthOnly = True
            Exit Function
        End If

        If InAlarm = 1 Then
            Dim strMsg As String = "入力文字数が多すぎます。" & vbCr
            strMsg = strMsg & "全半角文字ともに " & StrConv(CStr(InIntLength), VbStrConv.Wide) & " 文字までです。"
            S_MsgBox(strMsg, "S", 1)
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列をバイト数単位で長さをチェックする。
    '   　　　バイト数が超えている場合は
    '         メッセージボックスをだす。
    '
    '      書式：.P_CheckLength(ByRef InString As String, ByRef InBytes As Integer, ByRef InAlarm As Integer) As Integer
    '   　　引数：InString:チェック対象データ
    '            　　　InBytes:バイト数
    '            　　　InAlarm:0:アラームなし 1:アラームあり
    '   　　戻り値：0:エラーなし,1:入力不可,2:エラー
    '--------------------------------------------------------------------------------
    Public Function P_CheckLength(ByRef InString As String, ByRef InBytes As Integer, ByRef InAlarm As Integer) As Integer
        ' Returns 0 when the text fits or is blank, 2 for a negative limit, and 1 when the
        ' Shift-JIS bytes exceed the limit. The message halves the limit with Int, so 11 bytes is
        ' reported as 5 full-width characters.
        Dim lngByte As Long
        Dim iMsg As Integer

        P_CheckLength = 0

        If Trim(InString & Space(1)) = "" Then Exit Function

        If InBytes < 0 Then
            '外的要因エラー
            P_CheckLength = 2
            Exit Function
        End If

        lngByte = P_LenB(InString)
        If lngByte > InBytes Then
            If InAlarm = 1 Then
                iMsg = Int(InBytes / 2)
                Dim strMsg As String = "入力文字数が多すぎます。" & vbCr
                strMsg = strMsg & "入力可能文字数は " & StrConv(CStr(InBytes), VbStrConv.Wide) & " バイト" & vbCr
                strMsg = strMsg & "全角文字で " & StrConv(CStr(iMsg), VbStrConv.Wide) & " 文字までです。"
                S_MsgBox(strMsg, "S", 1)
            End If
            '入力不可
            P_CheckLength = 1
            Exit Function
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定された日付がチェック範囲内に存在するかチェック
    '   　　　範囲外の場合メッセージボックスを表示する。
    '         　　　
    '      書式：.P_CheckDateRange(ByVal InString As String, _
    '                              ByVal InUpperMonth As Integer, ByVal InUnderMonth As Integer, _
    '                              ByVal InAlarm As Integer) As Integer
    '   　　引数：InString:日付文字列 デート型変換可能な文字列を指定(YYYY/MM/DD形式等)
    '            　　　InUpperMonth:指定された月数以上後の日付をエラーとする
    '            　　　InUnderMonth:指定された月数以上前の日付をエラーとする
    '            　　　InAlarm:0:アラームなし 1:アラームあり
    '   　　戻り値：0=ＯＫ 1=InStringの値に異常がある文字列を指定しようとしている。
    '               2=指定日付がシステム日付からInUpperMonth以上未来にある。
    '               3=指定日付がシステム日付からInUnderMonth以上過去にある。
    '--------------------------------------------------------------------------------
    Public Function P_CheckDateRange(ByVal InString As String, _
                                     ByVal InUpperMonth As Integer, ByVal InUnderMonth As Integer, _
                                     ByVal InAlarm As Integer) As Integer
        ' Returns 2 when the date is later than today plus InUpperMonth months, and 3 when it is
        ' earlier than today minus InUnderMonth months. Dates that fall exactly on either bound
        ' pass. The comparisons use yyyy/MM/dd strings, which order like dates because of their
        ' fixed width.
        Dim strUpperMonth As String
        Dim strUnderMonth As String
        Dim strAlarm As String

        P_CheckDateRange = 0

        If P_DateCheck(InString) <> 0 Then
            strAlarm = "日付に誤りがあります。1"
            P_CheckDateRange = 1
            GoTo JumpErrorPost
        End If

        'システム日付から指定月数前後の日付
        strUpperMonth = DateAdd(Microsoft.VisualBasic.DateInterval.Month, InUpperMonth, DateAndTime.Today)
        strUnderMonth = DateAdd(Microsoft.VisualBasic.DateInterval.Month, InUnderMonth * -1, DateAndTime.Today)

        If P_DateFormat2(InString, 0) > P_DateFormat2(strUpperMonth, 0) Then
            strAlarm = "今日の日付と" + StrConv(CStr(InUpperMonth), VbStrConv.Wide) + "ケ月以上差があります。2"
            P_CheckDateRange = 2
            GoTo JumpErrorPost
        End If

        If P_DateFormat2(InString, 0) < P_DateFormat2(strUnderMonth, 0) Then
            strAlarm = "今日の日付と" + StrConv(CStr(InUnderMonth), VbStrConv.Wide) + "ケ月以上差があります。3"
            P_CheckDateRange = 3
            GoTo JumpErrorPost
        End If

        Exit Function
JumpErrorPost:
        If InAlarm = 1 Then
            S_MsgBox(strAlarm, "S", 1)
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定された日付がチェック範囲内に存在するかチェック
    '   　　　年月日(yyyyMMdd)で比較する
    '   　　　範囲外の場合メッセージボックスを表示する。
    '         　　　
    '      書式：.P_CheckDateRangeExt(ByVal InString As String, ByVal InUpperMonth As Integer, _
    '                              ByVal InUnderMonth As Integer, ByVal InFiledName as string) As Boolean
    '   　　引数：InString:日付文字列 デート型変換可能な文字列を指定(YYYY/MM/DD形式等)
    '            　　　InUpperMonth:指定された月数より後の日付をエラーとする
    '            　　　InUnderMonth:指定された月数より前の日付をエラーとする
    '            　　　InFiledName:項目名称
    '   　　戻り値：True  OK
    '               False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckDateRangeExt(ByVal InString As String, _
                                        ByVal InUpperMonth As Integer, ByVal InUnderMonth As Integer, _
                                        ByVal InFiledName As String) As Boolean
        ' Builds the same window as yyyyMMdd strings, with both ends inclusive, and always shows
        ' the message on failure, since there is no alarm argument. An upper value of 0 makes
        ' today the latest allowed date. The message shows the bounds and the input through
        ' P_DateFormatFrmYYYYMMDD.
        Dim strUpperMonth As String
        Dim strUnderMonth As String
        Dim strAlarm As String
        Dim strData As String

        P_CheckDateRangeExt = False

        If P_DateCheck(InString) <> 0 Then
            strAlarm = InFiledName & " に誤りがあります。1"
            S_MsgBox(strAlarm, "S", 1)
            Exit Function
        End If
        strData = P_DateFormat2(InString, 201)
        '指定月数後の日付
        If InUpperMonth <> 0 Then
            strUpperMonth = DateAdd(Microsoft.VisualBasic.DateInterval.Month, InUpperMonth, DateAndTime.Today)
        Else
            strUpperMonth = Today
        End If
        strUpperMonth = P_DateFormat2(strUpperMonth, 201)
        strUnderMonth = P_DateFormat2(DateAdd(Microsoft.VisualBasic.DateInterval.Month, InUnderMonth * -1, DateAndTime.Today), 201)

        If strData <= strUpperMonth And strData >= strUnderMonth Then
        Else
            strAlarm = InFiledName & " に認められる日付は " & P_DateFormatFrmYYYYMMDD(strUnderMonth) & " ～ " & P_DateFormatFrmYYYYMMDD(strUpperMonth) & " の範囲です。" & vbCrLf & "入力された日付 " & P_DateFormatFrmYYYYMMDD(strData)
            S_MsgBox(strAlarm, "S", 1)
            Exit Function
        End If
        P_CheckDateRangeExt = True
    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付型変換可能かつシステム日付より過去の日付でないかのチェック
    '   　
    '      書式：.P_CheckDateKako(ByVal InString As String, ByVal InAlarm As Integer) As Boolean
    '   　　引数：InString:日付文字列 デート型変換可能な文字列を指定(YYYY/MM/DD形式等)
    '            　　　InAlarm:0:アラームなし 1:アラームあり
    '   　　戻り値：True  OK
    '              False NG
    '
    '--------------------------------------------------------------------------------
    Public Function P_CheckDateKako(ByVal InString As String, ByVal InAlarm As Integer) As Boolean
        ' A date equal to today or later passes. Both sides are yyyy/MM/dd strings from
        ' P_GetDayOfNow(0) and P_DateFormat2, and Reiwa text is accepted.
        Dim strDateToday As String
        Dim strStringDate As String
        Dim strAlarm As String

        P_CheckDateKako = False
        strAlarm = ""

        If P_DateCheck(InString) <> 0 Then
            strAlarm = "日付に誤りがあります。1"
            GoTo JumpErrorPost
        End If

        strDateToday = P_GetDayOfNow(0)

        strStringDate = P_DateFormat2(InString, 0)

        If strStringDate >= strDateToday Then
            P_CheckDateKako = True
            Exit Function
        Else
            strAlarm = "過去の日付になっています。"
            GoTo JumpErrorPost
        End If

        Exit Function
JumpErrorPost:
        If InAlarm = 1 Then
            S_MsgBox(strAlarm, "S", 1)
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付型変換可能かつ日付同士を比較し、条件に合うものかのチェック
    '
    '      書式：.P_CheckDateHikaku(ByVal InString1 As String, ByVal InStrHikakuZenzanshi As String, _
    '                               ByVal InString2 As String, ByVal InAlarm As Integer) As Boolean
    '   　　引数：InString1:日付文字列 デート型変換可能な文字列を指定(YYYY/MM/DD形式等)
    '            　　　InStrHikakuZenzanshi:比較演算子 <,>,<>,>=,<=,=
    '            　　　InString2:日付文字列 デート型変換可能な文字列を指定(YYYY/MM/DD形式等)
    '            　　　InAlarm:0:アラームなし 1:アラームあり
    '   　　戻り値：True  OK
    '              False NG
    '--------------------------------------------------------------------------------
    Public Function P_CheckDateHikaku(ByVal InString1 As String, ByVal InStrHikakuZenzanshi As String, _
                                      ByVal InString2 As String, ByVal InAlarm As Integer) As Boolean
        ' The operator is checked first (message 0), then each date (messages 1 and 2). Both dates
        ' are then normalized to yyyy/MM/dd and compared as text, and each operator has its own
        ' failure message from 4 to 9. ("2020/01/05", "<", "R02/01/10") compares "2020/01/05" with
        ' "2020/01/10" and returns True.
        Dim strDate1 As String
        Dim strDate2 As String
        Dim strAlarm As String

        P_CheckDateHikaku = False
        strAlarm = ""

        If InStrHikakuZenzanshi = "<" Or InStrHikakuZenzanshi = ">" Or InStrHikakuZenzanshi = "<>" _
        Or InStrHikakuZenzanshi = ">=" Or InStrHikakuZenzanshi = "<=" Or InStrHikakuZenzanshi = "=" Then
            'OK
        Else
            strAlarm = "比較演算子に誤りがあります。0"
            GoTo JumpErrorPost
        End If

        If P_DateCheck(InString1) <> 0 Then
            strAlarm = "日付に誤りがあります。1"
            GoTo JumpErrorPost
        ElseIf P_DateCheck(InString2) <> 0 Then
            strAlarm = "日付に誤りがあります。2"
            GoTo JumpErrorPost
        End If

        strDate1 = P_DateFormat2(InString1, 0)
        strDate2 = P_DateFormat2(InString2, 0)

        Select Case InStrHikakuZenzanshi
            Case "<"
                If strDate1 < strDate2 Then
                    P_CheckDateHikaku = True
                    Exit Function
                Else
                    strAlarm = "日付に誤りがあります。4"
                    GoTo JumpErrorPost
                End If
            Case ">"
                If strDate1 > strDate2 Then
                    P_CheckDateHikaku = True
                    Exit Function
                Else
                    strAlarm = "日付に誤りがあります。5"
                    GoTo JumpErrorPost
                End If
            Case "<="
                If strDate1 <= strDate2 Then
                    P_CheckDateHikaku = True
                    Exit Function
                Else
                    strAlarm = "日付に誤りがあります。6"
                    GoTo JumpErrorPost
                End If
            Case ">="
                If strDate1 >= strDate2 Then
                    P_CheckDateHikaku = True
                    Exit Function
                Else
                    strAlarm = "日付に誤りがあります。7"
                    GoTo JumpErrorPost
                End If
            Case "<>"
                If strDate1 <> strDate2 Then
                    P_CheckDateHikaku = True
                    Exit Function
                Else
                    strAlarm = "日付に誤りがあります。8"
                    GoTo JumpErrorPost
                End If
            Case "="
                If strDate1 = strDate2 Then
                    P_CheckDateHikaku = True
                    Exit Function
                Else
                    strAlarm = "日付に誤りがあります。9"
                    GoTo JumpErrorPost
                End If
            Case Else
                strAlarm = "比較演算子に誤りがあります。0"
                GoTo JumpErrorPost
        End Select

' This point is reached only by GoTo, since every success path exits earlier.
JumpErrorPost:
        If InAlarm = 1 Then
            S_MsgBox(strAlarm, "S", 1)
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：ふりがな文字列作成
    '
    '      書式：.P_GetFuriganaString(ByVal InString As String) As String
    '   　　引数：InString: カタカナ文字列を編集するための文字列
    '   　　戻り値：中点を除き全角に変換した文字列を返す。
    '
    '--------------------------------------------------------------------------------
    Public Function P_GetFuriganaString(ByVal InString As String) As String
        ' Half-width and full-width middle dots are removed before widening, so "ｱｲ･ｳｴ" gives
        ' "アイウエ". Input made only of spaces returns "".
        Dim i As Integer
        Dim strDate As String

        P_GetFuriganaString = ""
        If Trim(InString & Space(1)) = "" Then Exit Function

        strDate = ""
        Dim strHankana() As String
        strHankana = "･,・".Split(","c)
        For i = 0 To strHankana.Length - 1
            InString = InString.Replace(strHankana(i), "")
        Next

        InString = StrConv(InString, VbStrConv.Wide)
        P_GetFuriganaString = InString

    End Function

    '--------------------------------------------------------------------------------
    '   機能：型式（５桁）、類別番号（４桁）を指定し、
    '         まとめて「型式５桁」＋「‐」＋「類別番号４桁」の書式にする
    '
    '      書式：.P_GetKatashikiRuibetsuFormat(InStrKatashikiNo as string, _
    '                                          InStrRuibetsuNo as string) as string
    '   引数：InStrKatashikiNo  :型式 右詰数値文字列
    '         InStrRuibetsuNo　 : 類別番号 右詰数値文字列
    '   　　戻り値：書式化された型式・類別番号
    '--------------------------------------------------------------------------------
    Public Function P_GetKatashikiRuibetsuFormat(ByVal InStrKatashikiNo As String, _
                                                 ByVal InStrRuibetsuNo As String) As String
        ' Each part is zero-padded on the left and cut from the right: ("123", "45") gives
        ' "00123-0045", and "1234567" keeps "34567". Only when both parts are blank is ""
        ' returned; one blank part gives zeros, so ("", "7") gives "00000-0007".
        P_GetKatashikiRuibetsuFormat = ""

        If Trim(InStrKatashikiNo & "") = "" And Trim(InStrRuibetsuNo & "") = "" Then
            Exit Function
        End If
        P_GetKatashikiRuibetsuFormat = P_GetStringRight("00000" & InStrKatashikiNo, 5) & "-" & P_GetStringRight("00000" & InStrRuibetsuNo, 4)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列から数字のみ抽出し、その先頭７文字を返す。
    '
    '      書式：.P_GetPostNoString(ByVal InString As String) As String
    '   　　引数：InString:文字列
    '   　　戻り値：文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetPostNoString(ByVal InString As String) As String
        ' Keeps every character IsNumeric accepts and returns the first seven, so "〒123-4567"
        ' gives "1234567".
        Dim p As Integer
        Dim strDate As String

        P_GetPostNoString = ""
        If Len(InString) = 0 Then Exit Function

        strDate = ""
        For p = 1 To Len(InString)
            If IsNumeric(InString.Substring(p - 1, 1)) = True Then
                strDate = strDate & InString.Substring(p - 1, 1)
            End If
        Next p

        P_GetPostNoString = P_GetStringLeft(strDate, 7)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列から都道府県市町村を排除した地名抽出文字列を設定する
    '
    '      書式：.P_GetAdressChoikiNm(ByVal InString As String, ByVal InStrPfefNm As String, ByVal InStrCityNm As String) As String
    '   　　引数：InString:文字列
    '            　　　InStrPfefNm: 都道府県
    '            　　　InStrCityNm: 市区郡町村
    '   　　戻り値：地名抽出文字列
    '
    '--------------------------------------------------------------------------------
    Public Function P_GetAdressChoikiNm(ByVal InString As String, ByVal InStrPfefNm As String, ByVal InStrCityNm As String) As String
        ' A leading prefecture name is removed, then a leading city name, using case-insensitive
        ' InStr. ("AABBrest", "AA", "BB") gives "BBrest" and then "rest". strData is always the
        ' tail of InString, so taking the right-hand characters of InString gives the same text.
        Dim strData As String

        P_GetAdressChoikiNm = ""
        If Trim(InString & "") = "" Then Exit Function

        strData = InString
        If InStr(strData, InStrPfefNm, CompareMethod.Text) = 1 Then
            strData = P_GetStringRight(InString, strData.Length - InStrPfefNm.Length)
        End If
        If InStr(strData, InStrCityNm, CompareMethod.Text) = 1 Then
            strData = P_GetStringRight(InString, strData.Length - InStrCityNm.Length)
        End If

        P_GetAdressChoikiNm = strData

    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列の先頭に InStrChoikiNm と同じ文字列がある場合は削除して返す。
    '
    '      書式：.P_GetAdressChoikiNmDel(ByVal InString As String, ByVal InStrChoikiNm As String) As String
    '   　　引数：InString:文字列
    '            　　　InStrChoikiNm: 削除する地名
    '   　　戻り値：文字列
    '
    '--------------------------------------------------------------------------------
    Public Function P_GetAdressChoikiNmDel(ByVal InString As String, ByVal InStrChoikiNm As String) As String
        ' A single leading match is removed, case-insensitively: ("ABrest", "ab") gives "rest".
        Dim strData As String

        P_GetAdressChoikiNmDel = ""
        If Trim(InString & "") = "" Then Exit Function

        strData = InString
        If InStr(strData, InStrChoikiNm, CompareMethod.Text) = 1 Then
            strData = P_GetStringRight(strData, strData.Length - InStrChoikiNm.Length)
        End If
        P_GetAdressChoikiNmDel = strData

    End Function

    '--------------------------------------------------------------------------------
    '   機能：メールアドレス@より左と@より右を分け、タブで区切る
    '
    '      書式：.P_GetMailAdrsSeparte(ByVal InString As String) As String
    '   　　引数：InString:メールアドレス
    '   　　戻り値：@より左 & tab & @より右
    '
    '--------------------------------------------------------------------------------
    Public Function P_GetMailAdrsSeparte(ByVal InString As String) As String
        ' Splits at the first "@", so "name@domain" gives "name", a tab and "domain". Without "@"
        ' the result is just a tab.
        Dim intPos As Integer
        Dim strData As String
        Dim strRight As String
        Dim strLeft As String

        P_GetMailAdrsSeparte = ""
        If Trim(InString & "") = "" Then Exit Function

        strData = InString
        intPos = InStr(strData, "@", CompareMethod.Text)
        strLeft = ""
        strRight = ""
        If intPos > 0 Then
            strLeft = P_GetStringLeft(strData, intPos - 1)
            strRight = P_GetStringRight(strData, strData.Length - intPos)
        End If
        P_GetMailAdrsSeparte = strLeft & Chr(9) & strRight

    End Function

    '--------------------------------------------------------------------------------
    '   機能：日付データを"yyyy/MM/dd"形式に変換する
    '
    '      書式：.P_ConvertDateType(ByVal InStrData As String) As String
    '   　　引数：InStrData 対象日付
    '   　　戻り値：変換結果
    '               入力日付が変換不可の場合は""(NULL)を返す
    '--------------------------------------------------------------------------------
    Public Function P_ConvertDateType(ByVal InStrData As String) As String

        P_ConvertDateType = ""
        If P_IsDate(Trim(InStrData & Space(1))) = False Then
            '入力日付が変換不可
            P_ConvertDateType = ""
            Exit Function
        End If

        ' A thin wrapper over P_DateFormat2 mode 0, so Reiwa text also converts to yyyy/MM/dd.
        P_ConvertDateType = P_DateFormat2(InStrData, 0)


    End Function

    '--------------------------------------------------------------------------------
    '   機能：半角文字を全角に変換
    '
    '      書式：.P_StrConvWide(ByVal InString)
    '   　　引数：InString:対象文字列
    '   　　戻り値：変換された文字列
    '--------------------------------------------------------------------------------
    Public Function P_StrConvWide(ByVal InString) As String
        ' Only characters that GetCodeSimple rates as 1 are widened; the others are copied
        ' unchanged, so "A1あ" gives "Ａ１あ". The parameter has no type, so Length and Substring are
        ' resolved at run time.
        Dim strBeforetmp As String
        Dim strTmp As String
        Dim intCnt As Integer

        strBeforetmp = ""
        strTmp = ""
        P_StrConvWide = ""

        For intCnt = 0 To InString.length - 1
            strTmp = InString.ToString.Substring(intCnt, 1)

            If GetCodeSimple(strTmp) = 1 Then        '文字バイト数
                strBeforetmp = strBeforetmp & StrConv(strTmp, VbStrConv.Wide)
            Else
                strBeforetmp = strBeforetmp & strTmp
            End If
        Next

        P_StrConvWide = strBeforetmp

    End Function

    '--------------------------------------------------------------------------------
    '   機能：数値文字列が数値の場合はそのまま返し、非数値の場合は０を返す。
    '
    '      書式：.P_ConverNumricType(ByVal InStrData As String) As String
    '   　　引数：InStrData 対象数値文字列
    '   　　戻り値：変換結果（非数値の場合は"0"）
    '--------------------------------------------------------------------------------
    Public Function P_ConverNumricType(ByVal inStrData As String) As String

        ' Same result as P_GetNumericData: trimmed numeric text as typed, otherwise "0".
        P_ConverNumricType = ""
        If IsNumeric(Trim(inStrData & Space(1))) = False Then
            '入力数値が非数値
            P_ConverNumricType = "0"
        Else
            P_ConverNumricType = Trim(inStrData & Space(1))
        End If


    End Function

    '--------------------------------------------------------------------------------
    '   機能：数値文字列が数値の場合カンマを排除して返し、非数値の場合は０を返す。
    '
    '      書式：.P_ConverNumricTypeDelComma(ByVal InStrData As String) As String
    '   　　引数：InStrData 対象数値文字列
    '   　　戻り値：変換結果（非数値の場合は"0"）
    '--------------------------------------------------------------------------------

    Public Function P_ConverNumricTypeDelComma(ByVal inStrData As String) As String

        ' Commas are removed only after the numeric test, so "1,234" returns "1234" whenever
        ' IsNumeric accepts it. Non-numeric input returns "0".
        P_ConverNumricTypeDelComma = ""
        If IsNumeric(Trim(inStrData & Space(1))) = False Then
            '入力数値が非数値
            P_ConverNumricTypeDelComma = "0"
        Else
            P_ConverNumricTypeDelComma = Trim(inStrData & Space(1)).Replace(",", "")
        End If

    End Function

    '--------------------------------------------------------------------------------
    '   機能：デバッグ用に文字列と現在日時を出力する。
    '
    '      書式：S_DebugPrintCommon(InStrDebugPrintString)
    '   　　引数：InStrDebugPrintString 出力する文字列
    '--------------------------------------------------------------------------------
    Public Sub S_DebugPrintCommon(ByVal InStrDebugPrintString As String)
        ' The current time is appended as yyyy/MM/dd HH:mm:ss through P_GetDayOfNow(1).
        ' Debug.Print writes only in builds where DEBUG is defined.
        Debug.Print(InStrDebugPrintString & " " & P_GetDayOfNow(1))

    End Sub


    '--------------------------------------------------------------------------------
    '   機能：レポートの縦書き変換用文字列取得関数
    '         長音記号や大括弧、小括弧を適切な形に変換する
    '         そのままの文字を表示すると横向きに印刷されてしまいレポートが崩れます。
    '
    '      書式：.P_GetTategakiString(ByVal InString As String) As String
    '   　　引数：InString 対象文字
    '   　　戻り値：縦書き文字列（ActiveReports用）
    ' 　　　　　ひらがな、漢字に関してはそのまま返します。
    '--------------------------------------------------------------------------------
    Public Function P_GetTategakiString(ByVal InString As String) As String
        ' Each character is mapped and the results are joined with CRLF, giving one character per
        ' line: "A-B" gives "A", "｜" and "B" on three lines. Characters with no mapping are kept,
        ' and an empty input returns "".
        Dim p As Integer
        Dim strBefore As String
        Dim strAfter As String
        Dim strRet As String

        strBefore = ""
        strAfter = ""
        strRet = ""

        P_GetTategakiString = ""

        If Len(InString) = 0 Then Exit Function


        strRet = ""
        For p = 1 To InString.Length
            strBefore = P_GetStringMid(InString, p, 1)
            Select Case strBefore
                Case "－", "-"
                    strAfter = "｜"
                Case "ー", "ｰ"
                    strAfter = "丨"
                Case "(", "（", "<", "＜", "{", "｛", "【", "〔", "["
                    strAfter = "︵"
                Case ")", "）", ">", "＞", "}", "｝", "】", "〕", "]"
                    strAfter = "︶"
                Case ".", "．", "。", "｡", ",", "，"
                    strAfter = "・"
                Case Else
                    strAfter = strBefore
            End Select

            If strRet <> "" Then
                strRet = strRet & vbCrLf & strAfter
            Else
                strRet = strAfter
            End If
        Next p

        P_GetTategakiString = strRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定された文字列の前に全角スペースを付与し中央寄せで返す。
    '
    '      書式：P_GetCenterStringWide(ByVal InString As String, ByVal InIntKetasu As Integer) As String
    '   　　引数：InString... 対象文字列
    '             InIntKetasu ... 戻し長さ
    '   　　戻り値：中央寄せした文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetCenterStringWide(ByVal InString As String, ByVal InIntKetasu As Integer) As String
        ' Prefixes half the shortfall in full-width spaces, and the right side is not padded. CInt
        ' rounds halves to even: a length of 4 in width 7 gives 1.5, rounded to 2, while width 9
        ' gives 2.5, also rounded to 2. A shortfall of 1 rounds to 0 and is raised to 1. Input
        ' longer than the width yields a negative count, so it is returned unchanged.
        Dim i As Integer
        Dim intL As Integer
        Dim intSpc As Integer
        Dim strRet As String
        Dim strTmp1 As String

        strRet = InString
        P_GetCenterStringWide = strRet
        intL = InString.Length
        If intL = 0 Then Exit Function

        intSpc = InIntKetasu - intL
        If intSpc = 0 Then Exit Function

        intSpc = CInt(intSpc / 2)
        If intSpc = 0 Then intSpc = 1

        strTmp1 = ""
        For i = 1 To intSpc
            strTmp1 = strTmp1 & StrConv(Space(1), VbStrConv.Wide)
        Next i
        strRet = strTmp1 & InString

        P_GetCenterStringWide = strRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定された文字列を指定長さ迄、全角スペースを付与し右詰で返す。
    '         数値系データを取り扱う単票系帳票出力より呼ばれる。
    '
    '      書式：P_GetRightStringWide(ByVal InString As String, ByVal InIntKetasu As Integer) As String
    '   　　引数：InString... 対象文字列
    '             InIntKetasu ... 戻し長さ
    '   　　戻り値：指定文字列を右詰で返す。
    '--------------------------------------------------------------------------------
    Public Function P_GetRightStringWide(ByVal InString As String, ByVal InIntKetasu As Integer) As String
        ' Prefixes (width - length) full-width spaces, so "12" in width 5 gets three. Input at or
        ' above the width is returned unchanged.
        Dim i As Integer
        Dim intL As Integer
        Dim intSpc As Integer
        Dim strRet As String
        Dim strTmp1 As String

        strRet = InString
        P_GetRightStringWide = strRet
        intL = InString.Length
        If intL = 0 Then Exit Function

        intSpc = InIntKetasu - intL
        If intSpc = 0 Then Exit Function
        strTmp1 = ""
        For i = 1 To intSpc
            strTmp1 = strTmp1 & StrConv(Space(1), VbStrConv.Wide)
        Next i
        strRet = strTmp1 & InString

        P_GetRightStringWide = strRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定文字列の先頭にスペースを付与し、右詰めまたは中央寄せして返す
    '
    '      書式：.P_GetStringAddHeadSpace(ByVal InIntMaxLentgh as integer, _
    '                                     ByVal InIntStringType as integer, _
    '                                     ByVal InIntLengthMode As Integer, _
    '                                     ByVal InIntMode As Integer,_
    '                                     ByVal InString As String) As String
    '   　　引数：ByVal InIntMaxLentgh 文字列長さ
    '             ByVal InIntStringType　スペース設定 1=半角 それ以外=全角
    '             ByVal InIntLengthMode　長さの単位 1=文字数 それ以外=バイト数
    '             ByVal InIntMode　1 = 右詰め それ以外 = 中央寄せ
    '             InString 処理対象文字列
    '   　　戻り値：処理文字列
    '--------------------------------------------------------------------------------
    Public Function P_GetStringAddHeadSpace(ByVal InIntMaxLentgh As Integer, _
                                            ByVal InIntStringType As Integer, _
                                            ByVal InIntLengthMode As Integer, _
                                            ByVal InIntMode As Integer, _
                                            ByVal InString As String) As String
        ' Input longer than the limit, in characters or bytes as chosen, is returned unchanged,
        ' and blank input returns "". Right alignment pads with spaces and keeps the rightmost
        ' part. In byte mode, half-width spaces and P_GetStringRightB are always used, whatever
        ' the space type. Centering always measures bytes and pads with half-width spaces: a
        ' maximum of 10 with "あい" (4 bytes) gives 3 spaces.
        Dim strData As String
        Dim lngLen As Long

        P_GetStringAddHeadSpace = ""

        If Trim(InString & "") = "" Then
            Exit Function
        End If

        If InIntLengthMode = 1 Then
            If InIntMaxLentgh >= InString.Length Then
            Else
                P_GetStringAddHeadSpace = InString
                Exit Function
            End If
        Else
            If InIntMaxLentgh >= P_LenB(InString) Then
            Else
                P_GetStringAddHeadSpace = InString
                Exit Function
            End If
        End If

        strData = ""
        If InIntMode = 1 Then
            '右寄せ時
            If InIntLengthMode = 1 Then
                If InIntStringType = 1 Then
                    strData = P_GetStringRight(Space(InIntMaxLentgh) & InString, InIntMaxLentgh)
                Else
                    ' A full-width space counts as one character, so character mode still keeps
                    ' exactly InIntMaxLentgh characters.
                    strData = P_GetStringRight(StrConv(Space(InIntMaxLentgh), VbStrConv.Wide) & InString, InIntMaxLentgh)
                End If
            Else
                strData = P_GetStringRightB(Space(InIntMaxLentgh) & InString, InIntMaxLentgh)
            End If
        Else
            '中寄せ時
            lngLen = InIntMaxLentgh - P_LenB(InString)
            lngLen = Int(lngLen / 2)
            If lngLen > 0 Then
                strData = Space(lngLen) & InString
            Else
                strData = InString
            End If
        End If
        P_GetStringAddHeadSpace = strData

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定バイト数でデータをCrLfで区切って再結合する
    '
    '      書式：.P_InsertCrLf(ByVal InStrData As String,ByVal intBytes as integer) As String
    '   　　引数：InStrData 区切り対象文字列
    '             ByVal intBytes  区切る長さ
    '   　　戻り値：区切られた文字列
    '--------------------------------------------------------------------------------
    Public Function P_InsertCrLf(ByVal InStrData As String, ByVal intBytes As Integer) As String
        ' Splits the text into pieces of at most intBytes Shift-JIS bytes and joins them with
        ' CRLF. A piece closes when adding a character reaches the limit exactly. When a character
        ' overshoots, the piece closes without it and intCnt steps back so that character starts
        ' the next piece. "ABあ" with 3 gives "AB", CRLF, "あ". An empty input gives "".
        Dim strRet As String = Nothing
        Dim arrData() As String
        Dim intCnt As Integer
        Dim strTmp As String
        Dim strArr As String
        Dim intMaxSu As String

        intMaxSu = 0
        ReDim arrData(intMaxSu)
        strArr = ""
        For intCnt = 1 To Len(InStrData)
            strTmp = Mid(InStrData, intCnt, 1)
            strArr = strArr & strTmp
            If intBytes <= P_LenB(strArr) Then
                intMaxSu = intMaxSu + 1
                ReDim Preserve arrData(intMaxSu)
                If intBytes = P_LenB(strArr) Then
                    arrData(intMaxSu) = strArr
                Else
                    arrData(intMaxSu) = P_GetStringLeft(strArr, Len(strArr) - 1)
                    intCnt = intCnt - 1
                End If
                strArr = ""
            Else
                ' The last partial piece is stored when the loop reaches the final character; a
                ' piece that closed exactly at the end needs nothing more.
                If intCnt = Len(InStrData) Then
                    intMaxSu = intMaxSu + 1
                    ReDim Preserve arrData(intMaxSu)
                    arrData(intMaxSu) = strArr
                End If
            End If

        Next intCnt

        strRet = ""
        ' arrData is filled from index 1, so index 0 is skipped when joining.
        For intCnt = 1 To UBound(arrData)
            If intCnt = 1 Then
                strRet = arrData(intCnt)
            Else
                strRet = strRet & vbCrLf & arrData(intCnt)
            End If
        Next intCnt

        P_InsertCrLf = strRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：指定文字列に含まれる特定文字列の個数を返す
    '
    '      書式：.P_CountString(ByVal InStrData As String, ByVal InStrSearchString As String) As Integer
    '   　　引数：InStrData 対象文字列
    ' 　　　　　InStrSearchString 検索対象文字列
    '   　　戻り値：検索対象文字列の個数
    '--------------------------------------------------------------------------------
    Public Function P_CountString(ByVal InStrData As String, ByVal InStrSearchString As String) As Integer
        ' Counts non-overlapping, case-sensitive matches: ("aaaa", "aa") gives 2 and ("abcab",
        ' "ab") gives 2. After each match only the text after it is kept, and the loop stops once
        ' that remainder is shorter than the search string.
        Dim blnSt As Boolean
        Dim intCnt As Integer
        Dim intSr As Integer
        Dim strTmp As String

        P_CountString = 0
        blnSt = False
        intCnt = 0
        strTmp = InStrData
        Do Until blnSt = True
            intSr = InStr(strTmp, InStrSearchString, CompareMethod.Binary)
            If intSr = 0 Then
                blnSt = True
            Else
                intCnt = intCnt + 1
                ' The remainder starts after the match: "xxabyy" with a match of "ab" at 3 drops 3
                ' + 2 - 1 = 4 characters and keeps "yy".
                strTmp = P_GetStringRight(strTmp, Len(strTmp) - (intSr + Len(InStrSearchString) - 1))

                If Len(strTmp) < Len(InStrSearchString) Then
                    blnSt = True
                End If
            End If
        Loop

        P_CountString = intCnt

    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列が日付であるか判定する
    '
    '      書式：.P_IsDate(String InStrData) As Boolean
    '   　　引数：InStrData  日付文字列
    '   　　戻り値：True - データは日付型である（2010/11/25 or R02/11/25 or 令和2年11月25日)
    '               False- Else
    '--------------------------------------------------------------------------------
    Public Function P_IsDate(ByVal InStrData As String) As Boolean
        ' Reiwa text is accepted with an "R" or "r", "令" or "令和" prefix. Digit runs give year,
        ' month and day, each separator being a single non-digit. A fourth run takes the rest of
        ' the string as the time. The year is shifted by 2018 and the date checked with IsDate.
        ' "令和2年3月22日" gives 2020/3/22, because the trailing "日" starts no new digits. Any other
        ' text is checked by IsDate directly.
        Dim strDate As String
        Dim strTmp1 As String
        Dim intTmpNen As Integer
        Dim strTmpNen As String
        Dim strTmpGatsu As String
        Dim strTmpTsuitachi As String
        Dim strTmpJikan As String
        Dim strZen As String
        Dim p As Integer

        P_IsDate = False

        If Trim(InStrData & "") = "" Then Exit Function

        InStrData = Trim(InStrData & "")

        '令和年月日も対応
        strZen = P_GetStringLeft(InStrData, 1)

        Dim flgWareki As Boolean
        flgWareki = False
        Dim intStaPos As Integer

        If StrConv(strZen, VbStrConv.Uppercase) = "R" Then
            flgWareki = True
            intStaPos = 2
        ElseIf strZen = "令" Then
            If P_GetStringLeft(InStrData, 2) = "令和" Then
                flgWareki = True
                intStaPos = 3
            Else
                flgWareki = True
                intStaPos = 2
            End If
        End If

        If flgWareki Then
            strTmpNen = ""
            strTmpGatsu = ""
            strTmpTsuitachi = ""
            strTmpJikan = ""
            intTmpNen = 0
            For p = intStaPos To InStrData.Length

                strTmp1 = P_GetStringMid(InStrData, p, 1)

                If IsNumeric(strTmp1) = True Then
                    Select Case intTmpNen
                        Case 0
                            strTmpNen = strTmpNen & strTmp1
                        Case 1
                            strTmpGatsu = strTmpGatsu & strTmp1
                        Case 2
                            strTmpTsuitachi = strTmpTsuitachi & strTmp1
                        Case 3
                            ' The time is the rest of the original string from its first digit, so
                            ' "R02/03/22 10:05" gives "10:05".
                            strTmpJikan = P_GetStringRight(InStrData, InStrData.Length - p + 1)
                            Exit For
                    End Select
                Else
                    intTmpNen = intTmpNen + 1
                End If
            Next p

            ' A missing group leaves an empty string, which IsNumeric rejects. Two separators in a
            ' row skip a group, so "令和2年 3月22日" puts "3" in the day group and fails here.
            If IsNumeric(strTmpNen) = False _
            Or IsNumeric(strTmpGatsu) = False _
            Or IsNumeric(strTmpTsuitachi) = False Then
                GoTo JumpNonnou
            End If

            strTmpNen = CInt(strTmpNen) + 2018
            strDate = strTmpNen & "/" & strTmpGatsu & "/" & strTmpTsuitachi
            If IsDate(strDate) = True Then
                If strTmpJikan <> "" Then

                    strDate = strDate + Space(1) & strTmpJikan
                    If IsDate(strDate) = True Then
                        '令和年月日＋時刻
                        P_IsDate = True
                    End If
                Else
                    '令和年月日
                    P_IsDate = True
                End If
            End If
        Else
            '西暦年月日
            If IsDate(InStrData) = True Then
                P_IsDate = True
            End If
        End If
JumpNonnou:
    End Function

    '--------------------------------------------------------------------------------
    '   機能：文字列の各文字の間にスペースを挿入して返す。
    '
    '      書式：.P_SetSpaceString(ByVal InStrString As String, ByVal InIntSpaceMode As Integer) As String
    '   　　引数：InStrString:対象文字列
    ' 　　　　　InIntSpaceMode:0 半角スペース　それ以外 全角スペース
    '   　　戻り値：処理された文字列
    '--------------------------------------------------------------------------------
    Public Function P_SetSpaceString(ByVal InStrString As String, ByVal InIntSpaceMode As Integer) As String
        ' Inserts one space between each pair of characters: "ABC" with mode 0 gives "A B C", and
        ' any other mode uses full-width spaces. A string of length 0 or 1 is returned unchanged.
        Dim strTmp As String
        Dim intCnt As Integer
        Dim intL As Integer

        P_SetSpaceString = ""
        intL = Len(InStrString)
        P_SetSpaceString = InStrString

        If intL <= 1 Then Exit Function

        If InIntSpaceMode = 0 Then
            strTmp = Space(1)
        Else
            strTmp = StrConv(Space(1), VbStrConv.Wide)
        End If
        P_SetSpaceString = P_GetStringLeft(InStrString, 1)

        For intCnt = 2 To intL
            P_SetSpaceString = P_SetSpaceString & strTmp & P_GetStringMid(InStrString, intCnt, 1)
        Next intCnt

    End Function

End Module
