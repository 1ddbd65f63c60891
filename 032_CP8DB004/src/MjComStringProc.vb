Option Compare Text

Imports System.Text

Module MjComStringProc
    '**********************************************************************************
    '*
    '* 機能   : 和暦 全角文字 変換関数
    '*
    '**********************************************************************************
    Public Function P_DateFormat2( _
           ByVal InString As String, _
           ByVal InMode As Integer) _
            As String

        '** 戻り値の設定 **
        P_DateFormat2 = ""

        ' Converts a date string to one of many fixed layouts chosen by InMode, using Gregorian
        ' digits or a Japanese era worked out from its own boundary table. Empty, blank or
        ' unparsable input returns "". Appending a space before Trim turns Nothing into text, so a
        ' missing value is caught here rather than failing later.
        If Trim(InString & Space(1)) = "" Then Exit Function

        ' Compact forms such as 20240510, 240510, 0510 or an era letter plus six digits are not
        ' dates to IsDate. P_DateExtFormat rewrites them as yyyy/MM/dd, or returns "" to reject
        ' them.
        If Not IsDate(InString) Then
            InString = P_DateExtFormat(InString)
            If InString = "" Then Exit Function
        End If
        ' Repeats the check so that CDate below only ever sees text IsDate accepts, whichever
        ' branch ran above.
        If Not IsDate(InString) Then Exit Function

        Dim asJpHenkan(5, 1) As String
        Dim iEnt As Integer
        Dim stBuff As String
        Dim steki As String
        Dim stCalendar As String

        Dim stTaiouFugo As String
        Dim iGengou As Integer

        ' steki holds the fixed 14-digit form yyyyMMddHHmmss, and every layout below cuts it by
        ' position: 0-3 year, 4-5 month, 6-7 day, 8-9 hour, 10-11 minute, 12-13 second. For
        ' 2024/05/10 13:45:20 it is 20240510134520.
        steki = CDate(InString).ToString("yyyyMMddHHmmss")

        ' Only the eight date digits take part in the era boundary tests, so the time of day never
        ' changes the era.
        stBuff = steki.Substring(0, 8)

        ' The eight-digit yyyyMMdd strings compare as text in date order because every part is
        ' zero-padded. Each boundary is the last day of the previous era, so ">" puts an era's
        ' first day in the new era. The branches run newest first; reordering them would let an
        ' older era claim later dates.
        If stBuff > "20190430" Then

            stTaiouFugo = "R"
            stCalendar = "令和"
            ' Era years count from 1 in the era's first calendar year: 2019/05/01 gives 2019 -
            ' 2018 = 1, and 2024/05/10 gives 6. Fix turns the four-digit year text into a number.
            iGengou = Fix(steki.Substring(0, 4)) - 2018

        ElseIf stBuff > "19890107" Then

            stTaiouFugo = "H"
            stCalendar = "平成"
            ' 1989/01/08 is the first date past this boundary and gets 1989 - 1988 = 1. 1989/01/07
            ' falls through to the next branch and gets 1989 - 1925 = 64.
            iGengou = Fix(steki.Substring(0, 4)) - 1988

        ElseIf stBuff > "19261224" Then

            stTaiouFugo = "S"
            stCalendar = "昭和"
            iGengou = Fix(steki.Substring(0, 4)) - 1925

        ElseIf stBuff > "19120729" Then

            stTaiouFugo = "T"
            stCalendar = "大正"
            iGengou = Fix(steki.Substring(0, 4)) - 1911

        ElseIf stBuff > "18681022" Then

            stTaiouFugo = "M"
            stCalendar = "明治"
            iGengou = Fix(steki.Substring(0, 4)) - 1867

        Else

            ' Dates on or before 18681022 get no era here. iGengou stays 0, and each era layout
            ' below tests iGengou > 0 to fall back to a Gregorian form.
            stTaiouFugo = ""
            stCalendar = ""
            iGengou = 0

        End If

        ' InMode picks the layout, and a value with no Case leaves the result "". Letter modes use
        ' R, H, S, T or M, name modes use the full era name, and mode 213 gives only the era year
        ' digits.
        Select Case InMode

            ' Modes 0, 1, 10, 11, 110, 111, 120, 121, 201, 202 and 204 to 207 ignore the era
            ' result and only rearrange the Gregorian digits from steki.
            Case 0
                '*** YYYY/MM/DD 表記
                P_DateFormat2 = steki.Substring(0, 4) & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2)

            Case 1
                '*** YY/MM/DD 表記
                P_DateFormat2 = steki.Substring(2, 2) & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2)

            Case 2
                '*** 和暦 YY/MM/DD 表記
                If iGengou > 0 Then

                    ' For 2019/05/01 this gives R01/05/01: the era letter, the era year
                    ' zero-padded to two digits, then month and day.
                    P_DateFormat2 = stTaiouFugo & iGengou.ToString("00") & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2)

                Else

                    ' The pre-era fallback for this mode reformats the parsed date with four year
                    ' digits.
                    P_DateFormat2 = CDate(InString).ToString("yyyy/MM/dd")

                End If

            Case 3
                '*** 和暦 Y/MM/DD 表記
                If iGengou > 0 Then

                    ' Same layout as mode 2, but with the full era name in place of the letter
                    ' before the two-digit era year.
                    P_DateFormat2 = stCalendar & iGengou.ToString("00") & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2)

                Else

                    P_DateFormat2 = steki.Substring(0, 4) & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2)

                End If

            ' Modes 10, 11 and 15 write the date with the year, month and day characters. Mode 15
            ' also space-pads month and day in the same way as mode 14.
            Case 10
                '*** YYYY 年 MM 月 DD 日 表記
                P_DateFormat2 = steki.Substring(0, 4) & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日"

            Case 11
                '*** YY 年 MM 月 DD 日 表記
                P_DateFormat2 = steki.Substring(2, 2) & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日"

            Case 12
                '*** 和暦 YY 年 MM 月 DD 日 表記
                If iGengou > 0 Then

                    P_DateFormat2 = stTaiouFugo & iGengou.ToString("00") & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日"

                Else

                    P_DateFormat2 = steki.Substring(2, 2) & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日"

                End If

            Case 13
                '*** 和暦 Y 年 MM 月 DD 日 表記
                If iGengou > 0 Then

                    P_DateFormat2 = stCalendar & iGengou.ToString("00") & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日"

                Else

                    P_DateFormat2 = steki.Substring(2, 2) & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日"

                End If

            Case 14
                '*** 和暦 Y 年 MM 月 DD 日 表記 (先頭の 0 はスペース)
                If iGengou > 0 Then

                    ' Each part goes through P_NumFormatVB with format "0" to drop a leading zero,
                    ' and is then right-aligned to two characters with a space. Month 05 becomes 5
                    ' and then " 5", while month 12 stays 12.
                    P_DateFormat2 = stCalendar & P_GetStringRight(Space(2) & P_NumFormatVB(iGengou.ToString("00"), "0"), 2) & "年" & _
                                    P_GetStringRight(Space(2) & P_NumFormatVB(steki.Substring(4, 2), "0"), 2) & "月" & _
                                    P_GetStringRight(Space(2) & P_NumFormatVB(steki.Substring(6, 2), "0"), 2) & "日"

                Else

                    ' Without an era the year stays as two raw digits, while month and day are
                    ' still space-padded.
                    P_DateFormat2 = steki.Substring(2, 2) & "年" & _
                                    P_GetStringRight(Space(2) & P_NumFormatVB(steki.Substring(4, 2), "0"), 2) & "月" & _
                                    P_GetStringRight(Space(2) & P_NumFormatVB(steki.Substring(6, 2), "0"), 2) & "日"

                End If

            Case 15
                '*** YYYY 年 MM 月 DD 日 表記 (先頭の 0 はスペース)
                P_DateFormat2 = steki.Substring(0, 4) & "年" & _
                                P_GetStringRight(Space(2) & P_NumFormatVB(steki.Substring(4, 2), "0"), 2) & "月" & _
                                P_GetStringRight(Space(2) & P_NumFormatVB(steki.Substring(6, 2), "0"), 2) & "日"

            Case 22
                '*** 和暦 YYMMDD 表記
                If iGengou > 0 Then

                    ' Compact era form with no separators: 2019/05/01 gives R010501.
                    P_DateFormat2 = stTaiouFugo & iGengou.ToString("00") & steki.Substring(4, 2) & steki.Substring(6, 2)

                Else

                    P_DateFormat2 = steki.Substring(2, 2) & steki.Substring(4, 2) & steki.Substring(6, 2) & "日"

                End If

            ' Modes 110 to 123 append the time as HH:mm:ss from positions 8-13 of steki. HH is on
            ' a 24-hour clock because steki was built with HH.
            Case 110

                '*** YYYY 年 MM 月 DD 日 HH:MM:DD 表記

                P_DateFormat2 = steki.Substring(0, 4) & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日 " & _
                                 steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

            Case 111

                '*** YY 年 MM 月 DD 日 HH:MM:DD 表記

                P_DateFormat2 = steki.Substring(2, 2) & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日 " & _
                                 steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

            Case 112

                '*** 和暦 表記 YY 年 MM 月 DD 日 HH:MM:DD 表記

                If iGengou > 0 Then
                    P_DateFormat2 = stTaiouFugo & iGengou.ToString("00") & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日 " & _
                                     steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)
                Else

                    P_DateFormat2 = steki.Substring(0, 4) & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日 " & _
                                     steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

                End If


            Case 113

                '*** Y 年 MM 月 DD 日 HH:MM:DD 表記
                If iGengou > 0 Then

                    P_DateFormat2 = stCalendar & iGengou.ToString("00") & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日 " & _
                                     steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

                Else

                    P_DateFormat2 = steki.Substring(0, 4) & "年" & steki.Substring(4, 2) & "月" & steki.Substring(6, 2) & "日 " & _
                    steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

                End If

            ' Modes 120 and 121 are the slash forms with time. P_GetDayOfNow mode 1 is built on
            ' 120.
            Case 120
                '*** YYYY / MM / DD HH:MM:DD 表記

                P_DateFormat2 = steki.Substring(0, 4) & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2) & " " & _
                                 steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

            Case 121
                '*** YY / MM / DD HH:MM:DD 表記

                P_DateFormat2 = steki.Substring(2, 2) & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2) & " " & _
                                 steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

            Case 122
                '*** 和暦 YY / MM / DD HH:MM:DD 表記
                If iGengou > 0 Then

                    P_DateFormat2 = stTaiouFugo & iGengou.ToString("00") & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2) & " " & _
                                     steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

                Else

                    P_DateFormat2 = steki.Substring(0, 4) & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2) & " " & _
                                    steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

                End If

            Case 123

                '*** Y / MM / DD HH:MM:DD 表記

                If iGengou > 0 Then

                    P_DateFormat2 = stCalendar & iGengou.ToString("00") & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2) & " " & _
                                     steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

                Else

                    P_DateFormat2 = steki.Substring(0, 4) & "/" & steki.Substring(4, 2) & "/" & steki.Substring(6, 2) & " " & _
                    steki.Substring(8, 2) & ":" & steki.Substring(10, 2) & ":" & steki.Substring(12, 2)

                End If

            ' Modes 201 and 202 are the machine forms other routines read back. P_GetDateFirstDay
            ' and P_CheckDateRangeExt use 201, and P_GetDayOfNow builds its compact outputs from
            ' 201 and 202.
            Case 201
                '*** YYYYMMDD表記
                P_DateFormat2 = steki.Substring(0, 8)

            Case 202
                '*** YYYYMMDDhhnnss表記
                P_DateFormat2 = steki

            Case 203
                '*** 和暦 Y 表記
                If iGengou > 0 Then

                    ' Era name and two-digit era year only, for example the era name followed by
                    ' 06 for 2024. Without an era, this mode gives the last two Gregorian year
                    ' digits.
                    P_DateFormat2 = stCalendar & iGengou.ToString("00")

                Else

                    P_DateFormat2 = steki.Substring(2, 2)

                End If

            Case 204
                '*** YYYY 表記
                P_DateFormat2 = steki.Substring(0, 4)

            ' 205 gives yyMMdd, 206 gives MMdd and 207 gives yyyyMM, all cut straight from steki.
            Case 205
                '*** YY MM DD 表記
                P_DateFormat2 = steki.Substring(2, 6)

            Case 206
                '*** MM DD 表記
                P_DateFormat2 = steki.Substring(4, 4)

            Case 207
                '*** YYYY MM 表記
                P_DateFormat2 = steki.Substring(0, 6)

            Case 212
                '*** 和暦 YY 年 MM 月 表記

                If iGengou > 0 Then

                    P_DateFormat2 = stTaiouFugo & iGengou.ToString("00") & "年" & steki.Substring(4, 2) & "月"

                Else

                    P_DateFormat2 = steki.Substring(2, 2) & "年" & steki.Substring(4, 2) & "月"

                End If

            Case 213
                ' Without an era this returns two Gregorian digits, which a caller cannot tell
                ' apart from an era year.
                If iGengou > 0 Then

                    P_DateFormat2 = iGengou.ToString("00")

                Else

                    P_DateFormat2 = steki.Substring(2, 2)

                End If

            Case 214
                If iGengou > 0 Then

                    ' Era letter, year and month only: 2024/05/10 gives R06/05. The fallback keeps
                    ' four year digits.
                    P_DateFormat2 = stTaiouFugo & iGengou.ToString("00") & "/" & steki.Substring(4, 2)

                Else
                    P_DateFormat2 = CDate(InString).ToString("yyyy/MM")

                End If

            Case 215
                ' Takes 10 characters starting at the third character of steki, which is
                ' yyMMddHHmm with no separators: 2024/05/10 13:45:20 gives 2405101345.
                P_DateFormat2 = P_GetStringMid(steki, 3, 10) 'YY/MM//DD


        End Select

    End Function
    '**********************************************************************************
    '*
    '* 機能   : 少数桁数取得
    '*        : 小数点以下を 0 の有無にかかわらず全てを有効にした
    '*        : 小数点以下の桁数を取得する
    '*        : 0.1  1 を戻す
    '*        : 0.01 2 を戻す
    '* インプット : 検査対象数字項目(文字列)
    '* アウトプット : 少数点以下の桁数
    '*
    '**********************************************************************************
    Public Function P_NumGetShosuKeta(ByRef InString As String) As Integer
        ' Counts every digit after the decimal point, trailing zeros included: "1.250" gives 3 and
        ' "12" gives 0. Input IsNumeric rejects, including blank text, returns 0. P_GetShosuKetasu
        ' differs by stopping at the last non-zero digit.
        Dim sBuff As String    ' バッファ
        Dim i As Integer

        P_NumGetShosuKeta = 0

        '** 未入力の場合も戻す **
        If IsNumeric(Trim(InString & Space(1))) = False Then Exit Function

        Dim bndp As Boolean
        Dim k As Integer

        bndp = False
        k = 0

        ' The string is scanned one character at a time, and digits count only once the point has
        ' been seen. Sign characters and anything else before the point are ignored.
        For i = 1 To Len(Trim(InString & Space(1)))
            sBuff = P_GetStringMid(Trim(InString & Space(1)), i, 1)
            If sBuff = "." Then
                bndp = True
            ElseIf IsNumeric(sBuff) And bndp = True Then
                k = k + 1
            End If
        Next i

        P_NumGetShosuKeta = k

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 少数点以下の桁数で変わる数字フォーマットを戻す
    '*
    '*
    '* インプット : 少数点の桁数
    '* アウトプット : 数字フォーマットを戻す
    '*
    '**********************************************************************************
    Public Function P_GetNumFormatShosu(ByVal InIntShosuKeta As Integer) As String
        ' Builds a Format pattern with one 0 per requested decimal place, so 3 gives ".000", while
        ' 0 or a negative count gives "". P_GetGusuKisu pairs it with P_NumFormatVB to print a
        ' value at its own precision.
        Dim i As Integer
        Dim sBuff As String

        P_GetNumFormatShosu = ""

        If InIntShosuKeta > 0 Then
            sBuff = "."
            For i = 1 To InIntShosuKeta
                sBuff = sBuff & "0"
            Next i

            P_GetNumFormatShosu = sBuff

        End If

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 商の整数部取得
    '* インプット : 数字項目, 除数
    '* アウトプット : 0 ： 条件ミス
    '*              : それ以外 ： 商を戻す
    '*
    '*
    '**********************************************************************************
    Public Function P_GetNumRoundUp(ByVal InStrNumber As String, ByVal InStrDevideNumber As String) As Integer
        ' Returns the quotient rounded up to the next integer, or 0 when either argument is not
        ' numeric. With 7 and 2, 3.5 floors to 3; 2 * 3 = 6 differs from 7, so the result is 4.
        ' With 6 and 2 the product matches and 3 is returned.
        Dim dblBuff1 As Double
        Dim dblBuff2 As Double
        Dim dblBuff3 As Double
        Dim k As Integer
        P_GetNumRoundUp = 0

        '** 未入力の場合も戻す **
        If IsNumeric(Trim(InStrNumber & Space(1))) = False Or IsNumeric(Trim(InStrDevideNumber & Space(1))) = False Then Exit Function

        dblBuff1 = CDbl(InStrNumber)
        dblBuff2 = CDbl(InStrDevideNumber)

        '** 商を切り上げる **
        dblBuff3 = dblBuff1 / dblBuff2

        ' Int floors toward negative infinity. So -7 / 2 = -3.5 gives -4, the check against -7
        ' fails, and the result is -3: the rounding goes upward, not away from zero.
        k = Int(dblBuff3)

        If dblBuff2 * k <> dblBuff1 Then
            k += 1
        End If

        P_GetNumRoundUp = k

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 数字の万及び億を使っての表示
    '*         120000  12万
    '*         120001  1万2千1
    '*         120010  12万1十
    '*         100000  10万
    '*         100001  10万1
    '*      999999999  9億9999万9999
    '* インプット : 数字項目
    '* アウトプット : 数字フォーマットを戻す
    '*
    '*
    '**********************************************************************************
    Public Function P_GetNumManKeta(ByVal InString As String) As String
        ' Expresses an amount in units of ten thousand, keeping at most one decimal digit, which
        ' is cut off rather than rounded. Values below 1000 and non-numeric input return "".
        P_GetNumManKeta = ""

        '** 未入力の場合も戻す **
        If IsNumeric(Trim(InString & Space(1))) = False Then Exit Function
        If CDbl(Trim(InString & Space(1))) < 1000 Then Exit Function

        Dim dblBuff As Double
        ' Dividing by 10000 moves the value into ten-thousand units: 120000 becomes 12 and 125800
        ' becomes 12.58.
        dblBuff = CDbl(Trim(InString & Space(1))) / 10000

        Dim sBuff As String
        Dim sBuff2 As String
        Dim sBuff3 As String
        Dim sBuff4 As String
        Dim dImp As Boolean
        Dim k As Integer

        ' A whole result is only grouped by thousands: 123450000 becomes 12345 and then "12,345".
        If Int(dblBuff) = dblBuff Then
            P_GetNumManKeta = P_NumFormatVB(dblBuff.ToString, "#,##0")
        Else
            sBuff = ""
            sBuff2 = ""
            dImp = False
            ' The non-integer value is split around its decimal point as text: digits before the
            ' point go to sBuff, and digits after it go to sBuff2.
            For k = 1 To dblBuff.ToString.Length
                sBuff3 = P_GetStringMid(dblBuff.ToString, k, 1)
                If dImp = True Then
                    sBuff2 = sBuff2 & sBuff3
                Else
                    If sBuff3 = "." Then
                        dImp = True
                    Else
                        sBuff = sBuff & sBuff3
                    End If
                End If
            Next k
            ' Only the first fractional digit is kept, and a zero there drops the fraction: 12.58
            ' gives "12.5", while 12.05 gives "12".
            sBuff4 = P_GetStringLeft(sBuff2, 1)
            If sBuff4 <> "0" Then
                P_GetNumManKeta = P_NumFormatVB(sBuff, "#,##0") & "." & sBuff4
            Else
                P_GetNumManKeta = P_NumFormatVB(sBuff, "#,##0")
            End If
        End If

    End Function
    '**********************************************************************************
    '*
    '* 機能   : 数値取得
    '*
    '* インプット : 文字列
    '* アウトプット : 数値（型 Double)
    '*              : 未入力の場合あるいは数字以外の場合は 0 を戻す
    '*              : 
    '*
    '**********************************************************************************
    Public Function P_GetNumericData(ByVal InStrData As String) As String
        ' Returns the trimmed input when IsNumeric accepts it and "0" otherwise. The result stays
        ' a string, so the caller still has to convert it.
        P_GetNumericData = "0"

        '** 未入力の場合あるいは数字以外の場合は 0 を戻す
        If IsNumeric(Trim(InStrData & Space(1))) = True Then P_GetNumericData = Trim(InStrData & Space(1))

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 数値取得
    '*
    '* インプット : 処理対象数字
    '* アウトプット : 2 ： 偶数
    '*              : 1 ： 奇数
    '*              : 
    '*
    '**********************************************************************************
    Public Function P_GetNumJudgeGusuKisu(ByVal InIntNumber As Integer) As Integer

        ' Returns 2 for an even number and 1 for an odd one. The initial 0 is never returned,
        ' because both paths end in Return.
        P_GetNumJudgeGusuKisu = 0

        ' An even number halves exactly, so Int leaves the half unchanged: 8 / 2 = 4 matches, but
        ' 7 / 2 = 3.5 floors to 3. Negative values behave the same way: -3 / 2 = -1.5 floors to
        ' -2, so -3 is odd.
        If Int(InIntNumber / 2) = (InIntNumber / 2) Then Return 2

        Return 1

    End Function
    '**********************************************************************************
    '*
    '* 機能   : 数値取得   奇数？偶数？
    '*
    '* インプット : 文字列
    '* アウトプット : True ： 偶数
    '*              : False ： 奇数
    '*              : 
    '*
    '**********************************************************************************
    Public Function P_GetGusuKisu(ByVal InString As String) As Boolean

        ' Tells even (True) from odd (False) by the last significant digit, so for a decimal value
        ' the lowest non-zero decimal place decides. Blank or non-numeric input counts as even.
        Dim sBuff As String    ' バッファ
        Dim k As Integer
        Dim lBuff1 As Long    ' 数字チェック

        P_GetGusuKisu = True

        '** 未入力の場合は偶数を戻す **
        If IsNumeric(Trim(InString & "")) = False Then Exit Function

        ' P_UmuShosu is True only when the value has a fractional part. Whole values, including
        ' text such as "4.0", go to the integer Mod test at the end.
        If P_UmuShosu(CDbl(Trim(InString & ""))) Then
            k = P_GetShosuKetasu(Trim(InString & ""))
            If k > 0 Then
                ' The value is printed with exactly as many decimals as P_GetShosuKetasu found, so
                ' its last character is the last non-zero digit. "1.20" has k = 1, prints as "1.2"
                ' and is even; "2.35" has k = 2, ends in 5 and is odd.
                sBuff = P_NumFormatVB(Trim(InString & ""), P_GetNumFormatShosu(k))
                sBuff = P_GetStringRight(sBuff, 1)
                If sBuff = "1" Or sBuff = "3" Or sBuff = "5" Or sBuff = "7" Or sBuff = "9" Then
                    P_GetGusuKisu = False
                ElseIf sBuff = "2" Or sBuff = "4" Or sBuff = "6" Or sBuff = "8" Then
                    P_GetGusuKisu = True
                End If

            Else
                lBuff1 = CLng(Trim(InString & ""))
                If lBuff1 Mod 2 <> 0 Then
                    P_GetGusuKisu = False
                Else
                    P_GetGusuKisu = True
                End If

            End If
        Else
            ' CLng converts the whole value, and Mod 2 is non-zero for odd values of either sign,
            ' for example -3 Mod 2 = -1.
            lBuff1 = CLng(Trim(InString & ""))
            If lBuff1 Mod 2 <> 0 Then
                P_GetGusuKisu = False
            Else
                P_GetGusuKisu = True
            End If
        End If

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 小数点以下の有無の確認
    '* インプット : double 項目
    '*            : 数字 項目
    '* アウトプット : 
    '*        
    '*
    '**********************************************************************************
    Public Function P_UmuShosu(ByVal dValue As Double) As Boolean
        ' Subtracting the floor leaves only the fractional part, so 2.5 and -2.5 give True. For
        ' 2.0 and -3.0 the Return is skipped, and the function ends with the default False.
        If dValue - Math.Floor(dValue) <> 0 Then
            Return True
        End If
    End Function

    '**********************************************************************************
    '*
    '* 機能   : 小数桁数取得
    '* インプット : 数字項目
    '* アウトプット : 整数の場合  0
    '*              : それ以外の場合小数の桁数
    '*        
    '*
    '**********************************************************************************
    Public Function P_GetShosuKetasu(ByVal InString As String) As Integer
        ' Returns the position of the last non-zero decimal digit, so trailing zeros do not count:
        ' "1.250" gives 2. "3.000" gives 0 because P_UmuShosu sees no fraction. Non-numeric input
        ' also returns 0.
        Dim bShosu As Boolean
        Dim i As Integer
        Dim sBuff1 As String
        Dim sBuff2 As String
        Dim sBuff3 As String

        P_GetShosuKetasu = 0

        If IsNumeric(Trim(InString & "")) = False Then Exit Function

        If P_UmuShosu(CDbl(Trim(InString & ""))) Then
            InString = Trim(InString & "")
            bShosu = False
            ' sBuff1 and sBuff2 are declared as strings but work as counters through implicit
            ' conversion. sBuff2 counts every decimal digit seen, and sBuff1 records that count
            ' whenever the digit is not 0.
            sBuff1 = 0
            sBuff2 = 0
            For i = 1 To Len(InString)
                sBuff3 = P_GetStringMid(InString, i, 1)
                If bShosu = False Then
                    If sBuff3 = "." Then
                        bShosu = True
                    End If
                Else
                    ' For "1.250": after the point, 2 sets both counters to 1 and 5 sets both to
                    ' 2. The final 0 moves only sBuff2 to 3, leaving the result at 2.
                    sBuff2 = sBuff2 + 1
                    If sBuff3 <> "0" Then
                        sBuff1 = sBuff2
                    End If
                End If
            Next i
            P_GetShosuKetasu = CInt(sBuff1)
        Else
            P_GetShosuKetasu = 0
        End If

    End Function


    '**********************************************************************************
    '*
    '* 機能   : 数字書式
    '*
    '* インプット : 第一項目 処理対象文字列
    '*            : 第二項目レイアウト文字列
    '* アウトプット : Format した文字列
    '*              : 第一項目が未入力の場合,あるいは,数字以外の場合は''を戻す
    '*              :
    '**********************************************************************************
    Public Function P_NumFormatVB( _
           ByRef InString As String, _
           ByRef InStrFormat As String) _
           As String

        ' Applies a VB Format pattern to a numeric string and returns "" for blank or non-numeric
        ' input. Other helpers use it with "0" to strip leading zeros ("05" gives "5") and with
        ' "#,##0" to add thousands grouping.
        P_NumFormatVB = ""

        '** 未入力の場合も戻す **
        If Trim(InString & Space(1)) = "" Then Exit Function

        If IsNumeric(InString) = True Then
            P_NumFormatVB = Format(CDbl(InString), InStrFormat)
        End If

    End Function

    '*************************************************************************************
    '*
    '* 機能   : 渡された数字を丸めて戻す
    '* インプット : String 数値
    '*            : Int    丸める位 
    '*            :        0 以上 四捨五入
    '*            :        0 未満 Int(第一位四捨五入)
    '* アウトプット : 丸めた値を戻す
    '*              : 数字以外の場合は 0 を戻す
    '*        
    '*
    '*************************************************************************************
    Public Function P_Round( _
           ByVal InStrNumeric As String, _
           ByVal InIntFigure As Integer _
          ) _
          As Double

        ' Rounds by looking at the last digit of a scaled and floored value: that digit is
        ' replaced by 0, and 10 is added when the digit is 5 or more. Non-numeric input returns 0.
        Dim dblBuff As Double
        P_Round = 0

        If IsNumeric(Trim(InStrNumeric & Space(1))) = False Then Exit Function

        ' With a figure of 0 the value is only floored, so 2.7 gives 2 and -2.3 gives -3.
        If InIntFigure = 0 Then
            dblBuff = Int(CDbl(InStrNumeric))
        ElseIf InIntFigure > 0 Then
            ' A positive figure scales by 10 to that power and then settles the last digit of the
            ' whole part. 1.2345 with 2 becomes 123; the 3 is dropped to give 120, and dividing by
            ' 100 returns 1.2. 1.25 with 2 becomes 125, rounds up to 130 and returns 1.3.
            dblBuff = InStrNumeric * 10 ^ InIntFigure
            dblBuff = Int(dblBuff)
            ' Right on the Double converts it to text first and reads its last character as the
            ' digit to round on.
            If CDbl(Right(dblBuff, 1)) > 4 Then
                dblBuff += 10 - Val(Right(dblBuff, 1))
            Else
                dblBuff -= Val(Right(dblBuff, 1))
            End If
            dblBuff /= 10 ^ InIntFigure
        Else
            ' A negative figure scales by one power less. With -1 the whole number is kept, so
            ' 1234.5 gives 1234 and rounds to 1230. With -2 the value is divided by 10 first, so
            ' 1234.5 gives 123, then 120, returned as 1200.
            dblBuff = InStrNumeric * 10 ^ (InIntFigure + 1)
            dblBuff = Int(dblBuff)
            If CDbl(Right(dblBuff, 1)) > 4 Then
                dblBuff += 10 - Val(Right(dblBuff, 1))
            Else
                dblBuff -= Val(Right(dblBuff, 1))
            End If
            dblBuff /= 10 ^ (InIntFigure + 1)
        End If

        P_Round = dblBuff

    End Function


    '**********************************************************************************
    '*
    '* 機能   : 渡された数字を桁捨てで戻す
    '* インプット : String  数値
    '*            : Int    桁数
    '* アウトプット : 桁捨てした値を戻す
    '*              : 数字以外の場合は 0 を戻す
    '*        
    '*
    '**********************************************************************************
    Public Function P_Kirisute(ByVal InStrNumeric As String) As String
        ' Truncates by text, keeping everything before the first decimal point: "12.9" gives "12"
        ' and "-3.7" gives "-3". Non-numeric input returns "0", and so does a value such as ".5"
        ' whose whole part is empty.
        P_Kirisute = "0"

        If IsNumeric(Trim(InStrNumeric & Space(1))) = False Then Exit Function

        Dim sBuff As String
        Dim j As Integer
        sBuff = ""
        For j = 1 To InStrNumeric.Length
            If P_GetStringMid(InStrNumeric, j, 1) = "." Then
                ' Setting j past the end makes Next finish the loop, so no character after the
                ' point is copied.
                j = InStrNumeric.Length + 1
            Else
                sBuff = sBuff & P_GetStringMid(InStrNumeric, j, 1)
            End If
        Next j
        If sBuff <> "" Then
            P_Kirisute = sBuff
        End If
    End Function

    '**********************************************************************************
    '*
    '* 機能   : バイト数を戻す
    '* インプット : 文字列
    '* アウトプット : 文字列のバイト数
    '*              :
    '*
    '**********************************************************************************
    Public Function P_LenB( _
           ByRef InString As String _
           ) _
           As Long

        ' Counts bytes as Shift-JIS encodes the text, so half-width characters count 1 and
        ' full-width characters count 2. An empty or all-space string returns 0 even though spaces
        ' have bytes, and P_LeftB and the length checks inherit that.
        P_LenB = 0

        If Trim(InString & Space(1)) = "" Then Exit Function

        P_LenB = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(InString)

    End Function
    '**********************************************************************************
    '*
    '* 機能   : バイト数を戻す
    '* インプット : 文字列
    '* アウトプット : 文字列のバイト数
    '*              :
    '*
    '**********************************************************************************
    Public Function P_LenB_Unicode( _
           ByRef InString As String _
           ) _
           As Long

        ' Counts UTF-16 bytes, two for every code unit, so "abc" gives 6. Blank or empty input
        ' returns 0.
        P_LenB_Unicode = 0

        If Trim(InString & Space(1)) = "" Then Exit Function

        P_LenB_Unicode = System.Text.Encoding.GetEncoding("unicode").GetByteCount(InString)

    End Function
    '**********************************************************************************
    '*
    '* 機能   : バイト数を戻す(単純なもの)
    '* インプット : 文字列
    '* アウトプット : 文字列のバイト数
    '*              :
    '*
    '**********************************************************************************
    Public Function P_LenB_SPC( _
           ByVal InString As String _
           ) _
           As Integer

        ' Unlike P_LenB, this does not treat an all-space string as empty, so "  " gives 2.
        ' Appending "" turns Nothing into an empty string, and any exception from the encoding
        ' leaves the result at 0.
        P_LenB_SPC = 0

        Try
            P_LenB_SPC = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(InString & "")
        Catch ex As Exception
        End Try


    End Function

    '**********************************************************************************
    '*
    '* 機能   : 前部分から要求された部分まで切り出す
    '* インプット : 第一項目 文字列
    '*            : 第二項目 バイト数(Long)
    '* アウトプット : 要求されたバイト数に納まる分を戻す
    '*              :
    '*
    '**********************************************************************************
    Public Function P_LeftB(ByRef InString As String, _
           ByRef InDemandBytes As Long) _
           As String

        ' Cuts the string to fit a Shift-JIS byte budget by dropping one character at a time from
        ' the end and recounting, so a full-width character is never split. Three full-width
        ' characters take 6 bytes; with a limit of 5 the last one is dropped, leaving 4 bytes.
        Dim lBytes As Long
        Dim iBuffLen As Long
        Dim sOutBuff As String

        lBytes = P_LenB(InString)

        If lBytes > InDemandBytes Then
            '** 要求量より多い
            iBuffLen = Len(InString)
            sOutBuff = InString
            Do While lBytes > InDemandBytes
                '** 末尾から1文字づつ削って行く
                iBuffLen = iBuffLen - 1
                sOutBuff = Left(sOutBuff, iBuffLen)
                ' P_LenB returns 0 for blank text, so the loop also stops as soon as what remains
                ' is only spaces.
                lBytes = P_LenB(sOutBuff)
            Loop
            P_LeftB = sOutBuff
        Else
            P_LeftB = InString
        End If

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 日付の検査
    '*           0:OK 1:NG
    '* インプット : 日付
    '* アウトプット : 
    '* 備考   :
    '*
    '**********************************************************************************
    Public Function P_DateCheck( _
           ByRef InData As String _
           ) _
           As Integer

        ' Returns 0 when IsDate accepts the text and 1 for blank or unparsable input. Compact
        ' forms such as 20240510 are rejected here, because P_DateExtFormat is not consulted.
        If Trim(InData & Space(1)) = "" Then
            P_DateCheck = 1
        ElseIf IsDate(InData) = False Then
            P_DateCheck = 1
        Else
            P_DateCheck = 0
        End If

    End Function
    '*********************************************************************************
    '*
    '* インプット : InIntOutMode    出力モード
    '*            : InData          処理対象日付文字列
    '* アウトプット : 変換後文字列
    '*
    '*
    '*********************************************************************************
    Public Function P_DateFormat( _
           ByVal InIntOutMode As Integer, _
           ByRef InData As String _
           ) _
           As String
        ' Formats a date using the framework's JapaneseCalendar for the era name and era year,
        ' whereas P_DateFormat2 keeps its own era table. InData is ByRef, so the caller's variable
        ' receives P_DateExtFormat's result: the yyyy/MM/dd form, or "" when the input cannot be
        ' converted. Input still rejected by P_DateCheck returns "".
        Dim datData As DateTime
        Dim sData As String
        Dim sData2 As String
        Dim sGengo As String
        Dim sGengo2 As String
        Dim sYY As String
        Dim sGengo3 As String
        Dim bFukusu As Boolean

        P_DateFormat = ""

        If IsDate(InData) = False Then
            InData = P_DateExtFormat(InData)
            If InData = "" Then Exit Function
        End If

        ' A ja-JP culture with JapaneseCalendar makes the gg and yy patterns below produce the era
        ' name and era year instead of Gregorian values.
        Dim jpCalendar As New System.Globalization.CultureInfo("ja-JP")
        jpCalendar.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar

        If P_DateCheck(InData) = 0 Then

            Dim i As Integer

            datData = CDate(InData)

            sData2 = datData.ToString("yyyyMMdd")

            sData = ""
            sGengo = ""
            sYY = ""
            sGengo3 = ""
            ' sYY (the era yyMMdd) and sGengo (the era name) are filled only for dates from
            ' 1868/09/08 on. For earlier dates both stay "" and bFukusu is False.
            If sData2 >= "18680908" Then
                '** 明治 以降
                sYY = datData.ToString("yyMMdd", jpCalendar)
                sGengo = datData.ToString("gg", jpCalendar)
                bFukusu = True
            Else
                bFukusu = False
            End If

            If bFukusu = True Then
                ' Only these five names map to a letter. Any other era name the calendar returns
                ' leaves sGengo2 as Nothing, and the letter modes then show only digits.
                Select Case sGengo
                    Case "明治"
                        sGengo2 = "M"
                    Case "大正"
                        sGengo2 = "T"
                    Case "昭和"
                        sGengo2 = "S"
                    Case "平成"
                        sGengo2 = "H"
                    Case "令和"
                        sGengo2 = "R"
                End Select
            End If


            ' 2024/05/10 gives sYY = 060510. Mode 2 returns the era name followed by 06/05/10,
            ' mode 3 only the first character of the era name, and modes 4 and 14 use the letter R
            ' instead.
            Select Case InIntOutMode

                Case 0
                    '*** YYYY/MM/DD 表記
                    sData = datData.ToString("yyyy/MM/dd")

                Case 1
                    '*** YY/MM/DD 表記
                    sData = datData.ToString("yy/MM/dd")

                Case 2
                    '*** 和暦 YY/MM/DD 表記
                    If bFukusu = True Then

                        sData = sGengo & sYY.Substring(0, 2) & "/" & sYY.Substring(2, 2) & "/" & sYY.Substring(4, 2)

                    Else

                        sData = datData.ToString("yy/MM/dd")

                    End If

                Case 3
                    '*** 和暦 Y/MM/DD 表記

                    If bFukusu = True Then

                        sData = sGengo.Substring(0, 1) & sYY.Substring(0, 2) & "/" & sYY.Substring(2, 2) & "/" & sYY.Substring(4, 2)

                    Else
                        sData = datData.ToString("yy/MM/dd")

                    End If


                Case 4
                    '*** 和暦 YY/MM/DD 表記
                    sData = sGengo2 & sYY.Substring(0, 2) & "/" & sYY.Substring(2, 2) & "/" & sYY.Substring(4, 2)


                Case 10
                    '*** YYYY 年 MM 月 DD 日 表記
                    sData = sData2.Substring(0, 4) & "年" & sData2.Substring(4, 2) & "月" & sData2.Substring(6, 2) & "日"

                Case 11
                    '*** YY 年 MM 月 DD 日 表記
                    sData = sData2.Substring(2, 2) & "年" & sData2.Substring(4, 2) & "月" & sData2.Substring(6, 2) & "日"


                Case 12
                    '*** 和暦 YY 年 MM 月 DD 日 表記

                    If bFukusu = True Then

                        sData = sGengo & sYY.Substring(0, 2) & "年" & sYY.Substring(2, 2) & "月" & sYY.Substring(4, 2) & "日"

                    Else
                        sData = sData2.Substring(2, 2) & "年" & sData2.Substring(4, 2) & "月" & sData2.Substring(6, 2) & "日"

                    End If

                Case 13
                    '*** 和暦 Y 年 MM 月 DD 日 表記

                    If bFukusu = True Then

                        sData = sGengo.Substring(0, 1) & sYY.Substring(0, 2) & "年" & sYY.Substring(2, 2) & "月" & sYY.Substring(4, 2) & "日"

                    Else
                        sData = sData2.Substring(2, 2) & "年" & sData2.Substring(4, 2) & "月" & sData2.Substring(6, 2) & "日"
                    End If


                Case 14
                    '*** 和暦 YY 年 MM 月 DD 日 表記

                    If bFukusu = True Then

                        sData = sGengo2 & sYY.Substring(0, 2) & "年" & sYY.Substring(2, 2) & "月" & sYY.Substring(4, 2) & "日"

                    Else
                        sData = sData2.Substring(2, 2) & "年" & sData2.Substring(4, 2) & "月" & sData2.Substring(6, 2) & "日"
                    End If
                Case 15
                    '*** YYYYMMDD 表記
                    sData = datData.ToString("yyyyMMdd")

                Case 24
                    '*** 和暦 YY/MM 表記

                    sData = sGengo2 & sYY.Substring(0, 2) & "/" & sYY.Substring(2, 2)

                Case 25
                    ' Mode 25 gives only the era digits as yy/MM/dd with no era mark: 060510
                    ' becomes 06/05/10.
                    sData = sYY.Substring(0, 2) & "/" & sYY.Substring(2, 2) & "/" & sYY.Substring(4, 2)

            End Select

            ' An InIntOutMode with no Case leaves sData empty, so the function returns "".
            P_DateFormat = sData
        End If

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 年月日の変換
    '* インプット : 文字配列
    '* アウトプット : 文字配列にバックされた
    '*              :
    '*
    '*
    '*
    '**********************************************************************************
    Public Function P_DateExtFormat( _
          ByVal InString As String) As String

        ' Rewrites compact date text as yyyy/MM/dd, or returns "" when the form is unknown or the
        ' date does not exist. All-digit text is read by length: 8 digits as yyyyMMdd, 6 as
        ' yyMMdd, and 4 as MMdd in the current year. Seven non-numeric characters are read as an
        ' era letter H, S, T or M followed by yyMMdd.
        Dim stTagetYear As String

        ' The current year is the first four digits of P_GetDayOfNow(110). It is read on every
        ' call but used only for the four-digit case.
        stTagetYear = P_GetStringLeft(P_GetDayOfNow(110), 4)

        P_DateExtFormat = ""

        Dim sDateBuff As String


        If IsNumeric(InString) = True Then
            Select Case InString.Length
                Case 8
                    '*** yyyyMMdd --> yyyy/MM/dd
                    sDateBuff = P_GetStringLeft(InString, 4) & "/" & P_GetStringMid(InString, 5, 2) & "/" & P_GetStringRight(InString, 2)
                    ' IsDate rejects impossible dates once the slashes are added, so 20240230
                    ' returns "" while 20240229 becomes 2024/02/29.
                    If IsDate(sDateBuff) = True Then
                        P_DateExtFormat = CDate(sDateBuff).ToString("yyyy/MM/dd")
                    End If
                Case 6
                    '*** yyMMdd --> yyyy/MM/dd
                    sDateBuff = P_GetStringLeft(InString, 2) & "/" & P_GetStringMid(InString, 3, 2) & "/" & P_GetStringRight(InString, 2)
                    If IsDate(sDateBuff) = True Then
                        P_DateExtFormat = CDate(sDateBuff).ToString("yyyy/MM/dd")
                    End If
                Case 4
                    '*** MMdd --> yyyy/MM/dd
                    sDateBuff = stTagetYear & "/" & P_GetStringLeft(InString, 2) & "/" & P_GetStringRight(InString, 2)
                    If IsDate(sDateBuff) = True Then
                        P_DateExtFormat = CDate(sDateBuff).ToString("yyyy/MM/dd")
                    End If
                ' All-digit text of lengths 5 and 7, like any other unlisted length, returns "".
                ' The seven-character era form is reached only when IsNumeric rejects the text
                ' because of its letter.
                Case 5, 7
                Case Else

            End Select

        ElseIf InString.Length = 7 Then
            '*** G+yyMMdd
            sDateBuff = P_GetStringLeft(InString, 1)
            ' The letter R, which P_DateFormat2 uses for its newest era, is not in this list, so
            ' text starting with R returns "".
            If StrConv(sDateBuff, VbStrConv.Uppercase) = "H" Or _
                StrConv(sDateBuff, VbStrConv.Uppercase) = "S" Or _
                StrConv(sDateBuff, VbStrConv.Uppercase) = "T" Or _
                StrConv(sDateBuff, VbStrConv.Uppercase) = "M" Then

                If IsNumeric(P_GetStringRight(InString, 6)) = True Then
                    ' The era letter stays in front of yy/MM/dd, so H310430 becomes H31/04/30. The
                    ' result is kept only when IsDate accepts that era-prefixed text.
                    sDateBuff = sDateBuff & P_GetStringMid(InString, 2, 2) & "/" & _
                                P_GetStringMid(InString, 4, 2) & "/" & _
                                P_GetStringRight(InString, 2)
                    If IsDate(sDateBuff) = True Then
                        P_DateExtFormat = CDate(sDateBuff).ToString("yyyy/MM/dd")
                    End If
                End If
            End If
        End If

    End Function
    '*************************************************************************************
    '*
    '* 機能   : 年月日連結文字列の YYYY/MM/DD の書式に変換する
    '* インプット : YYYYMMDD 連結文字列
    '*            : YYYY/MM/DD の書式
    '*************************************************************************************
    Public Function P_DateFormatFrmYYYYMMDD( _
           ByRef InString As String _
           ) _
           As String

        ' Inserts slashes into an eight-character yyyyMMdd string by position only, without
        ' checking that it is a date: 20240510 gives 2024/05/10. Blank text or any other length
        ' returns "".
        P_DateFormatFrmYYYYMMDD = ""

        If Trim(InString & Space(1)) = "" Then Exit Function

        If Len(InString) = 8 Then
            '*** YYYYMMDD
            Dim sYYYY As String
            Dim sMM As String
            Dim sDD As String
            sYYYY = P_GetStringLeft(InString, 4)
            sMM = P_GetStringMid(InString, 5, 2)
            sDD = P_GetStringRight(InString, 2)
            P_DateFormatFrmYYYYMMDD = sYYYY & "/" & sMM & "/" & sDD

        End If


    End Function
    '*************************************************************************************
    '*
    '* 機能   : Left に変わる Function
    '* インプット : InString    処理対象文字列
    '*              InGetSu     左から抜き出す桁数
    '*            : 抜き出した文字列
    '*
    '*************************************************************************************
    Public Function P_GetStringLeft( _
           ByVal InString As String, _
           ByVal InGetSu As Integer _
           ) _
           As String

        ' Bounded replacement for Left. Empty input or a count of 0 or less gives "", and a count
        ' longer than the string is cut to its length, so ("AB", 5) returns "AB" instead of
        ' throwing from Substring.
        P_GetStringLeft = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function

        If InGetSu > Len(InString) Then InGetSu = Len(InString)

        Dim sBuff As String
        sBuff = InString
        sBuff = sBuff.Substring(0, InGetSu)


        P_GetStringLeft = sBuff

    End Function
    '*************************************************************************************
    '*
    '* 機能   : Right に変わる Function
    '* インプット : InString    処理対象文字列
    '*              InGetSu     右から抜き出す桁数
    '*            : 抜き出した文字列
    '*
    '*************************************************************************************
    Public Function P_GetStringRight( _
           ByVal InString As String, _
           ByVal InGetSu As Integer _
           ) _
           As String

        ' Bounded Right. The count is clamped to the string length, so ("ABCDE", 2) gives "DE" and
        ' ("AB", 5) gives "AB". Empty input or a non-positive count gives "".
        P_GetStringRight = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function

        If InGetSu > Len(InString) Then InGetSu = Len(InString)

        Dim sBuff As String
        sBuff = InString
        sBuff = sBuff.Substring(sBuff.Length - InGetSu, InGetSu)
        P_GetStringRight = sBuff

    End Function
    '*************************************************************************************
    '*
    '* 機能   : Mid に変わる Function
    '* インプット : InString    処理対象文字列
    '*              InGetSu     抜き出す桁数
    '*
    '*            : 抜き出した文字列
    '*
    '*************************************************************************************
    Public Function P_GetStringMid( _
           ByVal InString As String, _
           ByVal InStartPosition As Integer, _
           ByVal InGetSu As Integer _
           ) _
           As String
        ' Bounded Mid with a 1-based start. A start past the end or a non-positive count gives "",
        ' and a count running past the end is shortened, so ("ABCDE", 4, 5) returns "DE". The
        ' start itself must be at least 1, since Substring receives start - 1.
        P_GetStringMid = ""

        If Len(InString) = 0 Then Exit Function
        If InGetSu <= 0 Then Exit Function

        If InStartPosition > Len(InString) Then Exit Function

        If InGetSu > Len(InString) - InStartPosition + 1 Then InGetSu = Len(InString) - InStartPosition + 1

        Dim sBuff As String
        sBuff = InString
        sBuff = sBuff.Substring(InStartPosition - 1, InGetSu)

        P_GetStringMid = sBuff


    End Function
    '*************************************************************************************
    '*
    '* 機能   : 今日を戻す
    '*
    '*************************************************************************************
    Public Function P_GetSystemDate( _
            ) _
            As String

        ' 返り値を設定
        P_GetSystemDate = Date.Today

    End Function

    '*************************************************************************************
    '*
    '* 機能   : パス付ファイル名の分割
    '* インプット : InStrFullName   パス付ファイル名
    '*            :
    '*            : ファイル名
    '*************************************************************************************
    Public Function P_GetFileName( _
           ByVal InStrFullName As String _
           ) _
           As String

        ' Returns the part of a path after the last backslash or colon: C:\dir\a.txt gives a.txt,
        ' and C:a.txt also gives a.txt. Text with neither separator is returned whole, and blank
        ' input returns "".
        P_GetFileName = ""
        If Trim(InStrFullName & Space(1)) = "" Then Exit Function

        Dim bBreak As Boolean
        Dim i As Integer        ' \ 及び : の位置が求まれば　= i
        Dim j As Integer        ' ファイル名の長さ

        bBreak = False

        j = Len(InStrFullName)

        ' The loop runs from the end toward the start and stops at the first separator it meets,
        ' leaving i at that position. If no separator is found, i is 0 after the loop.
        For i = j To 1 Step -1
            Select Case Mid$(InStrFullName, i, 1)
                Case "\", ":"
                    bBreak = True
            End Select

            If i <= 0 Then
                bBreak = True
            End If

            If bBreak = True Then
                Exit For
            End If

        Next i

        ' j - i is the number of characters after the separator. For C:\dir\a.txt, j = 12 and i =
        ' 7, so Right takes 5 characters.
        P_GetFileName = Right$(InStrFullName, j - i)


    End Function


    '**********************************************************************************
    '*
    '* 機能   : パス付ファイル名の分割
    '* インプット : InStrFullName   パス付ファイル名
    '*            : OutStrFileName  パス
    '*            :
    '*            : ファイル名
    '**********************************************************************************
    Public Function P_GetFileAndPathName( _
           ByVal InStrFullName As String, _
           ByRef OutStrPathName As String) _
           As String

        ' Uses the same backward scan as P_GetFileName, but also returns the folder part,
        ' separator included, through OutStrPathName: C:\dir\a.txt gives C:\dir\ and a.txt. With
        ' no separator the path is "" and the whole text is the file name.
        P_GetFileAndPathName = ""
        OutStrPathName = ""
        If Trim(InStrFullName & Space(1)) = "" Then Exit Function

        Dim bBreak As Boolean
        Dim i As Integer        ' \ 及び : の位置が求まれば　= i
        Dim j As Integer        ' ファイル名の長さ

        bBreak = False

        j = Len(InStrFullName)

        For i = j To 1 Step -1
            Select Case Mid$(InStrFullName, i, 1)
                Case "\", ":"
                    bBreak = True
            End Select

            If i <= 0 Then
                bBreak = True
            End If

            If bBreak = True Then
                Exit For
            End If

        Next i

        ' Left with i keeps the separator, so joining the two outputs rebuilds the input exactly.
        OutStrPathName = Left$(InStrFullName, i)

        P_GetFileAndPathName = Right$(InStrFullName, j - i)


    End Function
    '**********************************************************************************
    '*
    '* 機能   : パス付ファイル名の分割
    '* インプット : InStrFullName   パス付ファイル名
    '*            : OutStrFileName  パス
    '*            :
    '*            : ファイル名
    '**********************************************************************************
    Public Function P_GetPathFileName( _
           ByVal InStrFullName As String, _
           ByRef OutStrPathName As String, _
           ByRef OutStrFileName As String _
           ) _
           As Boolean

        ' Returns both parts through ByRef arguments, together with True. Blank input returns
        ' False and leaves both outputs untouched, whereas P_GetFileAndPathName clears its output
        ' first.
        P_GetPathFileName = False
        If Trim(InStrFullName & Space(1)) = "" Then Exit Function

        Dim bBreak As Boolean
        Dim i As Integer        ' \ 及び : の位置が求まれば　= i
        Dim j As Integer        ' ファイル名の長さ

        bBreak = False

        j = Len(InStrFullName)

        For i = j To 1 Step -1
            Select Case Mid$(InStrFullName, i, 1)
                Case "\", ":"
                    bBreak = True
            End Select

            If i <= 0 Then
                bBreak = True
            End If

            If bBreak = True Then
                Exit For
            End If

        Next i

        OutStrPathName = Left$(InStrFullName, i)
        OutStrFileName = Right$(InStrFullName, j - i)
        P_GetPathFileName = True

    End Function

    '**********************************************************************************
    '*
    '* 機能   : パス名の変更
    '* インプット : InStrPathName  パス付ファイル名
    '*            : InIntMode       モード
    '*            :                 0 : 末尾の \ 削除
    '*            :                 1 : 末尾に \ 付加
    '*            
    '*            : ファイル名
    '**********************************************************************************
    Public Function P_GetPathNameChange( _
           ByVal InStrPathName As String, _
           ByVal InIntMode As Integer _
           ) _
           As String
        ' Mode 0 removes one trailing backslash and mode 1 makes sure there is one: C:\a with mode
        ' 1 gives C:\a\, and C:\a\ with mode 0 gives C:\a. Any other mode returns the path
        ' unchanged, and blank input returns "".
        Dim bBreak As Boolean

        P_GetPathNameChange = ""
        If Trim(InStrPathName & Space(1)) = "" Then Exit Function

        bBreak = False

        ' Only the last character is examined, so a path ending in two backslashes still ends in
        ' one after mode 0.
        If InStrPathName.Substring(InStrPathName.Length - 1, 1) = "\" Then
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

    '**********************************************************************************
    '*
    '* 機能   : 拡張子取得
    '* インプット : InFileName ファイル名
    '* アウトプット : 拡張子
    '*              : 
    '*              : 
    '**********************************************************************************
    Public Function P_GetFileExtMark( _
                ByRef InFileName As String _
          ) _
           As String

        ' Returns the text after the last dot of a name, without the dot: a.tar.gz gives gz. A
        ' name with no dot, or one ending in a dot, returns "".
        Dim bBreak As Boolean
        Dim bNext As Boolean

        P_GetFileExtMark = ""

        If Trim(InFileName & Space(1)) = "" Then Exit Function

        Dim iLen As Integer
        Dim i As Integer
        Dim sBuff() As String
        Dim j As Integer

        iLen = InFileName.Length
        bNext = False
        bBreak = False
        i = iLen
        j = 0
        ReDim sBuff(j)
        ' Characters are collected from the end into sBuff(1), sBuff(2) and so on until the dot is
        ' met or the start is passed, so sBuff holds the extension reversed. sBuff(0) is never
        ' filled.
        Do Until bNext = True
            If P_GetStringMid(InFileName, i, 1) = "." Then
                bBreak = True
                bNext = True
            Else
                j = j + 1
                ReDim Preserve sBuff(j)
                sBuff(j) = P_GetStringMid(InFileName, i, 1)
            End If
            i = i - 1

            If i <= 0 Then

                bNext = True
            End If
        Loop

        Dim sBuff2 As String
        sBuff2 = ""
        If bBreak = True Then
            If j > 0 Then
                ' Reading sBuff back from j down to 1 restores the original order: for gz the scan
                ' stores z first, then g.
                For i = j To 1 Step -1
                    sBuff2 = sBuff2 & sBuff(i)
                Next i
            End If
        End If

        P_GetFileExtMark = sBuff2

    End Function


    '**********************************************************************************
    '*
    '* 機能   : パス付ファイル名の分割
    '* インプット : InStrFullName   パス付ファイル名
    '*            : OutStrFileName  パス
    '*            :
    '*            : ファイル名
    '**********************************************************************************
    Public Function P_GetFileDir( _
           ByVal InStrFullName As String _
           ) _
           As String

        ' Returns the folder part of a path, including its final backslash or colon, by the same
        ' backward scan as P_GetFileName. Text with no separator gives "".
        P_GetFileDir = ""

        If Trim(InStrFullName & Space(1)) = "" Then Exit Function

        Dim bBreak As Boolean
        Dim i As Integer        ' \ 及び : の位置が求まれば　= i
        Dim j As Integer        ' ファイル名の長さ

        bBreak = False

        j = Len(InStrFullName)

        For i = j To 1 Step -1
            Select Case Mid$(InStrFullName, i, 1)
                Case "\", ":"
                    bBreak = True
            End Select

            If i <= 0 Then
                bBreak = True
            End If

            If bBreak = True Then
                Exit For
            End If

        Next i

        P_GetFileDir = Left$(InStrFullName, i)


    End Function


    '************************************************************************************
    '*
    '* 機能   : 数字だけのItemを整数にして戻す
    '* インプット : String Value
    '* アウトプット : 設定されているならば 数字項目の整数部のみを POSITIVE INTEGER に設定
    '*              : 数字項目以外の場合 0 に設定
    '*
    '*
    '************************************************************************************
    Public Function P_RoundUp( _
           ByVal InStrNumeric As String _
           ) _
           As Integer
        ' Rounds up to the next integer: 2.1 gives 3, -2.1 gives -2 and 5 gives 5. Blank or
        ' non-numeric input returns 0.
        P_RoundUp = 0
        '** 未入力の場合も戻す **
        If Trim(InStrNumeric & Space(1)) = "" Then Exit Function

        '** 未入力 OR 数字以外の場合は 0 を戻す **
        If IsNumeric(InStrNumeric) = False Then Exit Function

        ' P_Kirisute drops the fraction as text. When that differs from the value, Int floors it
        ' and 1 is added, which is the ceiling for either sign.
        If CDbl(P_Kirisute(CDbl(InStrNumeric))) <> CDbl(InStrNumeric) Then
            '*** 桁捨てした値がもとの値と等しくない
            P_RoundUp = Int(CDbl(InStrNumeric)) + 1
        Else
            ' A whole value is returned from its truncated text, so "5.0" gives 5.
            P_RoundUp = Fix(P_Kirisute(InStrNumeric))
        End If

    End Function

    '**********************************************************************************
    '*
    '* 機能       : 日を加算する
    '* インプット : 加算日数
    '*            : 加算したい日付
    '* アウトプット : 加算後の日付 YYYY/MM/DD
    '*              : 不正な日付の場合は''を戻す
    '*              : 
    '**********************************************************************************
    Public Function P_GetDateAddDay( _
           ByVal InDayNumber As Integer, _
           ByVal InStringDate As String _
           ) _
           As String

        ' Adds a signed number of days and returns yyyy/MM/dd, dropping any time of day. Text
        ' IsDate rejects gives "". The result is valid input for the other date helpers, which
        ' P_GetDateFinishDay and P_GetDateMonthBeforeDay rely on when they chain calls.
        P_GetDateAddDay = ""

        If Not IsDate(InStringDate) Then Exit Function

        Dim dtDate As Date

        dtDate = CDate(InStringDate)

        P_GetDateAddDay = dtDate.AddDays(InDayNumber).ToString("yyyy/MM/dd")

    End Function
    '**********************************************************************************
    '*
    '* 機能   : 月を加算する
    '* インプット : 加算月数
    '*            : 加算したい日付
    '* アウトプット : 加算後の日付 YYYY/MM/DD
    '*              : 不正な日付の場合は''を戻す
    '*              : 
    '**********************************************************************************
    Public Function P_GetDateAddMonth( _
           ByVal InMmNumber As Integer, _
           ByVal InStringDate As String _
           ) _
           As String

        ' AddMonths keeps the day of the month but clamps it to the length of the target month, so
        ' 2024/01/31 plus 1 gives 2024/02/29.
        P_GetDateAddMonth = ""

        If Not IsDate(InStringDate) Then Exit Function

        Dim dtDate As Date

        dtDate = CDate(InStringDate)

        P_GetDateAddMonth = dtDate.AddMonths(InMmNumber).ToString("yyyy/MM/dd")

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 指定された月の初日を求める
    '* インプット : 初日を求めたい日付
    '* アウトプット : 引数として指定された月の初日
    '*              : 不正な日付の場合は''を戻す
    '*              : 
    '*
    '*
    '**********************************************************************************
    Public Function P_GetDateFirstDay( _
          ByVal InStringDate As String _
           ) _
          As String

        ' Mode 201 gives yyyyMMdd; the year and month are kept and the day is replaced by 01, so
        ' 2024/05/10 gives 2024/05/01.
        P_GetDateFirstDay = ""

        If Not IsDate(InStringDate) Then Exit Function

        Dim stN As String

        stN = P_DateFormat2(InStringDate, 201)

        P_GetDateFirstDay = stN.Substring(0, 4) & "/" & stN.Substring(4, 2) & "/01"

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 指定された月の終了最終日を求める
    '* インプット : 終了最終日を求めたい日付
    '* アウトプット : 引数として指定された月の終了最終日
    '*              : 不正な日付の場合は''を戻す
    '*              : 
    '*
    '*
    '**********************************************************************************
    Public Function P_GetDateFinishDay( _
          ByVal InStringDate As String _
           ) _
          As String

        ' The last day of the input's month is found as the first of the month, plus one month,
        ' minus one day. 2024/02/10 goes to 2024/02/01, then 2024/03/01, then 2024/02/29.
        P_GetDateFinishDay = ""

        If Not IsDate(InStringDate) Then Exit Function

        P_GetDateFinishDay = P_GetDateAddDay(-1, P_GetDateAddMonth(1, P_GetDateFirstDay(InStringDate)))

    End Function


    '**********************************************************************************
    '*
    '* 機能   : 指定された月の前月の最終日を求める
    '* インプット : 基準となる日付
    '* アウトプット : 引数として指定された月の前月の最終日
    '*              : 不正な日付の場合は''を戻す
    '*              : 
    '*
    '*
    '**********************************************************************************
    Public Function P_GetDateLastDay( _
          ByVal InStringDate As String _
           ) _
          As String

        ' The last day of the month before the input is the day before the first of the input's
        ' month: 2024/03/15 gives 2024/02/29, and 2024/01/05 gives 2023/12/31.
        P_GetDateLastDay = ""

        If Not IsDate(InStringDate) Then Exit Function
        '*** 前月の最終日を求める
        Dim stMae As String

        stMae = P_GetDateFirstDay(InStringDate)

        P_GetDateLastDay = P_GetDateAddDay(-1, stMae)

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 二つの日付の差分を求める
    '* インプット : 第一項目  結果の精度を求める間隔 M : Month(月)
    '*            .                                  D : Day(日)
    '*            .                                  Y : Year(年)
    '*            .                                  それ以外の文字列  Day(日)
    '*            : 第二項目  より大きい-->比較元(より大きい時間値
    '*            : 第三項目  より小さい時間値
    '* アウトプット : 二つの日付の差分を指定された間隔で戻す
    '*              :
    '*
    '*
    '**********************************************************************************
    Public Function P_GetDateDiff( _
           ByVal InStrInterval As String, _
           ByVal InStrDateBig1 As String, _
           ByVal InStrDateSmall2 As String _
           ) _
           As String

        ' Returns, as text, how many year, month or day boundaries lie between the two dates; the
        ' count is positive when InStrDateBig1 is the later date. Any other interval letter counts
        ' days, and invalid dates return "".
        P_GetDateDiff = ""

        '** 未入力の場合モードによっては戻さない **
        If Not IsDate(Trim(InStrDateBig1 & Space(1))) Then Exit Function
        If Not IsDate(Trim(InStrDateSmall2 & Space(1))) Then Exit Function


        ' Both dates pass through P_DateFormat2 mode 0, which drops the time, so only calendar
        ' dates are counted. DateDiff counts boundaries crossed, not whole periods: 2023/12/31 to
        ' 2024/01/01 is 1 year, and 2024/01/31 to 2024/02/01 is 1 month.
        Select Case StrConv(InStrInterval, VbStrConv.Uppercase)

            Case "Y"
                '*** 間隔 年
                P_GetDateDiff = DateDiff(DateInterval.Year, _
                                         DateValue(P_DateFormat2(InStrDateSmall2, 0)), _
                                         DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            Case "M"
                '*** 間隔 月
                P_GetDateDiff = DateDiff(DateInterval.Month, _
                                         DateValue(P_DateFormat2(InStrDateSmall2, 0)), _
                                         DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Case "D"
                '*** 間隔 日
                P_GetDateDiff = DateDiff(DateInterval.Day, _
                                         DateValue(P_DateFormat2(InStrDateSmall2, 0)), _
                                         DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Case Else
                '*** 間隔 日
                P_GetDateDiff = DateDiff(DateInterval.Day, _
                                         DateValue(P_DateFormat2(InStrDateSmall2, 0)), _
                                         DateValue(P_DateFormat2(InStrDateBig1, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        End Select


    End Function


    '**********************************************************************************
    '*
    '* 機能   : 指定月前の最終日付を求める
    '* インプット : 第一項目 指定月
    '*            : 第二項目 基準となる日付 YYYY/MM/DD
    '* アウトプット : 整数部が　1 ならば 指定月前を戻す
    '*              :
    '*
    '*
    '**********************************************************************************
    Public Function P_GetDateMonthBeforeDay( _
           ByVal InIntMonths As Integer, _
           ByVal InStringDate As String _
           ) _
           As String
        ' Adds the month count and steps back one day, giving the day before the same date that
        ' many months on: 2024/01/15 with 1 gives 2024/02/14. A negative count moves backward.
        Dim sDayWork As String
        P_GetDateMonthBeforeDay = ""
        If Not IsDate(InStringDate) Then Exit Function

        sDayWork = P_GetDateAddMonth(InIntMonths, InStringDate)
        sDayWork = P_GetDateAddDay(-1, sDayWork)
        P_GetDateMonthBeforeDay = P_DateFormat2(sDayWork, 0)

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 渡された郵便番号の書式化
    '* インプット : 郵便番号(000-0000またのは7桁数字文字列)
    '* アウトプット : 非数字を除き,前の4ケタが数字でない場合は前4と後3の間に'-'を挿入
    '*              : 前の4ケタがすべて数字であれば前3と後4の間に'-'を挿入
    '*              :
    '*
    '*
    '**********************************************************************************
    Public Function P_GetPostNoFormat( _
           ByVal InStrPostNo As String _
           ) _
           As String
        ' Formats a postal code as three digits, a hyphen and four digits. Only numeric characters
        ' are kept, and the result is cut to 8 characters.
        Dim i As Integer
        Dim sBuff As String
        Dim sBuff2 As String

        sBuff = ""

        For i = 1 To Len(InStrPostNo)
            sBuff2 = P_GetStringMid(InStrPostNo, i, 1)
            ' An 8-character input whose fourth character is not a digit is treated as already
            ' hyphenated: that character is replaced by a hyphen, so 123-4567 stays 123-4567.
            If Len(InStrPostNo) = 8 Then
                If i = 4 And IsNumeric(sBuff2) = False Then
                    sBuff = sBuff & "-"

                Else
                    ' For other 8-character input, the hyphen is inserted once three digits are
                    ' collected, so 12345678 becomes 123-45678 and is then cut to 123-4567.
                    If Len(sBuff) = 3 Then
                        sBuff = sBuff & "-"
                    End If
                    If IsNumeric(sBuff2) Then
                        sBuff = sBuff & sBuff2
                    End If
                End If
            Else
                ' For any other length, the digits are gathered first and the hyphen follows the
                ' third one, so 1234567 gives 123-4567 and 123 gives 123-.
                If IsNumeric(sBuff2) Then
                    sBuff = sBuff & sBuff2
                End If
                If Len(sBuff) = 3 Then
                    sBuff = sBuff & "-"
                End If
            End If
        Next i

        sBuff = P_GetStringLeft(sBuff, 8)
        P_GetPostNoFormat = sBuff

    End Function

    '**********************************************************************************
    '*
    '* 機能   : 復帰コード削除
    '* インプット : 文字列
    '* アウトプット : 処理済み文字列
    '*              : 
    '**********************************************************************************
    Public Function P_GetDeleteCrCode( _
          ByVal InString As String, _
          ByVal InReplaceString As String _
           ) _
          As String
        ' Replaces every CR and every LF with InReplaceString separately, so a CRLF pair becomes
        ' two copies. With a space as the replacement, a line break between a and b leaves two
        ' spaces between them. Blank input returns "".
        P_GetDeleteCrCode = ""

        '* 未入力の場合も戻す **
        If Trim(InString & Space(1)) = "" Then Exit Function

        Dim sBuff As String

        sBuff = InString
        sBuff = sBuff.Replace(Chr(13), InReplaceString)
        sBuff = sBuff.Replace(Chr(10), InReplaceString)


        P_GetDeleteCrCode = sBuff

    End Function

    '**********************************************************************************
    '*
    '* 機能   : System 現在日時を指定された書式で戻す
    '* インプット : Int
    '*            :   0  : YYYY/MM/DD
    '*            :   1  : YYYY/MM/DD hh:nn:ss
    '*            :   10 : YYYY
    '*            :   100: YYYYMMDDhhnnss
    '*            :   110: YYYYMMDD
    '*            :   120: YYMMDD
    '*            :   200: hh
    '*            : 
    '*              : 
    '* アウトプット : 今日の年月日 又は 現在時刻
    '*
    '*
    '*
    '**********************************************************************************
    Public Function P_GetDayOfNow( _
           ByVal InOutFormatMode As Integer _
           ) _
           As String

        ' Returns the current date or time in the layout chosen by the mode; each mode maps onto a
        ' P_DateFormat2 layout. An unknown mode returns "".
        Dim sCurrent As String
        P_GetDayOfNow = ""
        ' The current moment is turned into text here and parsed again inside P_DateFormat2.
        sCurrent = Date.Now


        Select Case InOutFormatMode

            Case 0
                P_GetDayOfNow = P_DateFormat2(sCurrent, 0)

            Case 1
                P_GetDayOfNow = P_DateFormat2(sCurrent, 120)

            Case 10
                P_GetDayOfNow = P_GetStringLeft(P_DateFormat2(sCurrent, 201), 4)
            Case 100
                P_GetDayOfNow = P_DateFormat2(sCurrent, 202)
            Case 110
                P_GetDayOfNow = P_DateFormat2(sCurrent, 201)
            Case 120
                P_GetDayOfNow = P_DateFormat2(sCurrent, 205)
            Case 200
                ' Characters 9-10 of yyyyMMddHHmmss are the hour, so 20240510134520 gives 13.
                P_GetDayOfNow = P_GetStringMid(P_DateFormat2(sCurrent, 202), 9, 2)
            Case Else

        End Select

    End Function
    '**********************************************************************************
    '*
    '* 機能   : 文字コードを判定する
    '* インプット : バイト配列
    '* アウトプット : 文字コード
    '*
    '*
    '**********************************************************************************
    Public Function GetCode(ByVal byts() As Byte) As System.Text.Encoding


        '2バイト文字が使われているか調べる
        Dim i As Integer = 0
        ' Guesses the text encoding of a byte array in stages: first control bytes, then escape
        ' sequences, then competing scores for Shift-JIS, EUC-JP and UTF-8 byte patterns. Nothing
        ' is returned when no stage decides, which includes empty input, plain ASCII text and ties
        ' between the scores.
        Dim j As Integer = 0
        Dim jisRes As Integer = 0
        Dim sjisRes As Integer = 0
        Dim eucjpRes As Integer = 0
        Dim utf8Res As Integer = 0
        Dim n As Integer = byts.Length
        Dim nkc As Integer = 0
        For j = 0 To n - 1

            ' Any byte at or below 0x06, or equal to 0x7F or 0xFF, makes nkc non-zero, and that
            ' ends detection right after this pass.
            If byts(j) <= &H6S OrElse byts(j) = &H7FS OrElse byts(j) = &HFFS Then
                nkc += 1

                ' A 0x00 that follows a byte in 0x00-0x7F, and is neither the first nor the last
                ' byte, counts as a sign of UTF-16, where ASCII characters are stored beside a
                ' zero byte.
                If j < n - 1 AndAlso byts(j) = &H0S AndAlso _
                    j > 0 AndAlso byts(j - 1) <= &H7FS Then
                    'ASCII範囲のコードに0x00が使われることはない
                    'MIME Base64等でテキストにありえない文字コードが使われる
                    jisRes += 1
                End If
            End If
        Next j
        ' With control bytes present, the result is Unicode (UTF-16) if such a zero byte was seen
        ' and Nothing otherwise; the later passes never run.
        If nkc > 0 Then
            If 0 < jisRes Then
                Return System.Text.Encoding.Unicode
            End If
            Return Nothing
        End If

        For j = 0 To n - 2
            Dim c1 As Byte = byts(j)
            Dim c2 As Byte = byts(j + 1)
            ' An ESC byte starts the escape-sequence checks. Each recognised sequence returns code
            ' page 50220 at once, and an ESC followed by a byte of 0x80 or more returns ASCII.
            If c1 = &H1BS Then
                If c2 >= &H80S Then
                    Return System.Text.Encoding.ASCII
                ElseIf j < n - 2 AndAlso c2 = &H24S AndAlso byts(j + 2) = &H40S Then
                    'ESC,'$','@' '78年JIS
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf j < n - 2 AndAlso c2 = &H24S AndAlso byts(j + 2) = &H42S Then
                    'ESC,'$',B' '90年JIS
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf j < n - 5 AndAlso c2 = &H26S AndAlso byts(j + 2) = &H40S AndAlso _
                    byts(j + 3) = &H1BS AndAlso byts(j + 4) = &H24S AndAlso byts(j + 5) = &H42S Then
                    'ESC,'&','@',ESC,'$','B' '復帰
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf j < n - 3 AndAlso c2 = &H24S AndAlso byts(j + 2) = &H28S AndAlso _
                    byts(j + 3) = &H44S Then
                    ' IBMハンドル部外字
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                ' Each lookahead is guarded by j < n - 2 or a stricter bound, so byts(j + k) stays
                ' inside the array.
                If j < n - 2 AndAlso c2 = &H28S Then
                    If byts(j + 2) = &H42S OrElse byts(j + 2) = &H4AS Then
                        'ESC,'(','B' ASCII ESC,'(','J' JISローマ字
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                End If
                If j < n - 2 AndAlso c2 = &H28S AndAlso byts(j + 2) = &H49S Then
                    'ESC,'(','I' JIS X 0201 片仮名
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
            End If
        Next

        For j = 0 To n - 2
            Dim c1 As Byte = byts(j)
            Dim c2 As Byte = byts(j + 1)
            If (c1 >= &H81S AndAlso c1 <= &H9FS) OrElse (c1 >= &HE0S AndAlso c1 <= &HFCS) Then

                'SHIFT_JIS漢字範囲
                If (c2 >= &H40S AndAlso c2 <= &H7ES) OrElse (c2 >= &H80S AndAlso c2 <= &HFCS) Then
                    'SHIFT_JIS 第二バイト範囲
                    sjisRes += 2
                    ' A Shift-JIS lead byte followed by a valid trail byte adds 2 to the score,
                    ' and skipping the trail byte keeps it from being read again as the next lead
                    ' byte.
                    j += 1

                End If
            End If
        Next

        For j = 0 To n - 2
            Dim c1 As Byte = byts(j)
            Dim c2 As Byte = byts(j + 1)
            'eucJP漢字範囲
            If c1 >= &HA1S AndAlso c1 <= &HFES AndAlso c2 >= &HA1S AndAlso c2 <= &HFES OrElse _
            (c1 = &H8ES AndAlso (c2 >= &HA1S AndAlso c2 <= &HDFS)) Then

                ' Each scoring pass runs independently over the whole array, so the same bytes can
                ' add to both the Shift-JIS and the EUC-JP totals; the final comparison decides
                ' between them.
                eucjpRes += 2
                j += 1
            ElseIf j < n - 2 AndAlso c1 = &H8FS AndAlso (c2 >= &HA1S AndAlso c2 <= &HFES) AndAlso _
                (byts(j + 2) >= &HA1S AndAlso byts(j + 2) <= &HFES) Then

                'JIS X 0212-1990
                eucjpRes += 3
                j += 2
            End If
        Next

        For j = 0 To n - 2
            Dim c1 As Byte = byts(j)
            Dim c2 As Byte = byts(j + 1)
            ' UTF-8 scoring counts two-byte sequences (lead 0xC0-0xDF) and three-byte sequences
            ' (lead 0xE0-0xEF), each followed by continuation bytes in 0x80-0xBF. Four-byte
            ' sequences add nothing.
            If c1 >= &HC0S AndAlso c1 <= &HDFS AndAlso c2 >= &H80S AndAlso c2 <= &HBFS Then
                'UTF-8エンコーディング
                utf8Res += 2
                j += 1

            ElseIf j < n - 2 AndAlso c1 >= &HE0S AndAlso c1 <= &HEFS AndAlso _
                c2 >= &H80S AndAlso c2 <= &HBFS AndAlso byts(j + 2) >= &H80S AndAlso byts(j + 2) <= &HBFS Then
                'UTF-8エンコーディング
                utf8Res += 3
                j += 2
            End If
        Next


        ' The winner must beat both other scores strictly: EUC-JP returns code page 51932,
        ' Shift-JIS returns 932 and UTF-8 returns the UTF8 encoding. A tie for the top, including
        ' all zeros, returns Nothing.
        If eucjpRes > sjisRes AndAlso eucjpRes > utf8Res Then
            Return System.Text.Encoding.GetEncoding(51932)
        ElseIf sjisRes > eucjpRes AndAlso sjisRes > utf8Res Then
            Return System.Text.Encoding.GetEncoding(932)
        ElseIf utf8Res > eucjpRes AndAlso utf8Res > sjisRes Then
            Return System.Text.Encoding.UTF8
        End If
        Return Nothing
    End Function
    '**********************************************************************************
    '*
    '* 機能   : 文字コードが1バイトか2バイトか簡単に判定する
    '* インプット : 1文字
    '* アウトプット : 1:1バイト 2:2バイト
    '*
    '*
    '**********************************************************************************
    Public Function GetCodeSimple(ByVal InString) As Integer
        ' Classifies one character as 1 or 2 bytes by its Asc code: 0-127 count 1 and anything
        ' else counts 2. Code 63 counts 1 only when the character really is ?; any other character
        ' that Asc reports as 63 counts 2.
        Dim sCode As String
        sCode = Asc(InString)
        If sCode = "63" Then
            If InString = "?" Then
                Return 1
            Else
                Return 2
            End If
        ElseIf sCode >= 0 And sCode <= 127 Then
            Return 1
        Else
            Return 2
        End If
    End Function
    '**********************************************************************************
    '*
    '* 機能   : バイト数を戻す(単純なもの)(LenB)
    '* インプット : 文字列
    '* アウトプット : 文字列のバイト数
    '*              :
    '*
    '**********************************************************************************
    Public Function P_LenbNew(ByVal InString As String) As Integer
        ' Adds up GetCodeSimple over each character, giving a byte length without an encoding
        ' lookup: a half-width letter followed by a full-width kana gives 1 + 2 = 3.
        Dim i As Integer
        P_LenbNew = 0
        For i = 1 To InString.Length
            P_LenbNew = P_LenbNew + GetCodeSimple(InString.Substring(i - 1, 1))
        Next
    End Function
    '**********************************************************************************
    '*
    '* 機能   :コマンドラインの取得
    '* インプット :
    '* アウトプット : コマンドライン
    '**********************************************************************************
    Public Function P_GetCommandLine() As String
        ' Returns the program's command-line arguments as one string, or "" when there are none. A
        ' failure is reported through S_MsgBox and still yields "".
        Dim sBuff As String

        ' 戻り値
        P_GetCommandLine = ""
        Try
            sBuff = Command()

            If Trim(sBuff & Space(1)) <> "" Then
                P_GetCommandLine = sBuff

            End If
        Catch ex As Exception
            S_MsgBox(ex.Message.ToString & vbCrLf & "引数取得エラー P_GetCommandLine ", "S", 1)
        End Try

    End Function
    '**********************************************************************************
    '*
    '* 機能   :コマンドラインの分割
    '* インプット : Parameterがタブで繋がった文字列
    '* アウトプット : "タブで繋がった数
    '*
    '**********************************************************************************
    Public Function P_GetCommandLineSplit(ByVal InString As String) As Integer

        ' Splits a tab-separated argument string and stores each field, by position, in the
        ' Pub-prefixed variables. The return value is the number of fields, so A, tab, B returns
        ' 2. Fields beyond position 18 are counted but not stored, and blank input returns 0 with
        ' nothing assigned.
        Dim i As Integer

        Dim arrString As String()

        P_GetCommandLineSplit = 0
        If Trim(InString & Space(1)) = "" Then Exit Function


        arrString = InString.Split(vbTab)

        i = UBound(arrString)

        ' Fields are assigned in order from 0 to 18. With fewer fields, the variables for the
        ' missing positions keep whatever values they already had.
        For i = 0 To UBound(arrString)
            Select Case i
                Case 0
                    'シリアルNo.
                    PubStr_ProductID = arrString(i)
                Case 1
                    '顧客名
                    PubStr_UserName1 = arrString(i)
                Case 2
                    '支店名
                    PubStr_UserName2 = arrString(i)
                Case 3
                    '郵便番号
                    PubStr_PostNo = arrString(i)
                Case 4
                    '都道府県
                    PubStr_Pref = arrString(i)
                Case 5
                    '市区町村
                    PubStr_City = arrString(i)
                Case 6
                    'DEMOスイッチ
                    PubBlnDemo = arrString(i)
                Case 7
                    'ユーザーID
                    PubStrUserId = arrString(i)
                Case 8
                    '共有サーバーデータパス
                    PubStrDataPath = arrString(i)
                Case 9
                    PubStrCtrl001 = arrString(i)
                Case 10
                    PubStrCtrl002 = arrString(i)
                Case 11
                    PubStrCtrl003 = arrString(i)
                Case 12
                    PubStrCtrl004 = arrString(i)
                Case 13
                    PubStrCtrl005 = arrString(i)
                Case 14
                    PubStrCtrl006 = arrString(i)
                Case 15
                    PubStrCtrl007 = arrString(i)
                Case 16
                    PubStrCtrl008 = arrString(i)
                Case 17
                    PubStrCtrl009 = arrString(i)
                Case 18
                    PubStrCtrl010 = arrString(i)
            End Select
        Next

        P_GetCommandLineSplit = UBound(arrString) + 1

    End Function
    '************************************************************************************
    '*
    '* 機能   : DBSet 用文字列変換 (半角 ' が存在した場合は 連続する ’ に変換する
    '* インプット : String Value
    '* アウトプット : 設定されている文字列
    '*
    '*
    '************************************************************************************
    Public Function P_GetForDbSetString( _
           ByVal InString As String _
           ) _
           As String

        ' Doubles each single quote so the text can sit inside a quoted SQL literal: it's becomes
        ' it''s. Blank input returns "".
        P_GetForDbSetString = ""


        If Trim(InString & Space(1)) = "" Then Exit Function

        Dim lLen As Long
        Dim lTargetPos As Long

        Dim sBuff As String
        sBuff = ""

        For lTargetPos = 1 To Len(InString)

            If P_GetStringMid(InString, lTargetPos, 1) = "'" Then
                sBuff = sBuff & "''"
            Else
                sBuff = sBuff & P_GetStringMid(InString, lTargetPos, 1)
            End If
        Next

        InString = InString.Replace("'", "''")

        P_GetForDbSetString = InString

    End Function
    '************************************************************************************
    '*
    '* 機能   : Csv 出力用文字列変換
    '*          文字列中の 改行コード は スペースに
    '*          文字列中の " を ' に
    '*          文字列中の , を . に
    '*
    '* インプット : String Value
    '* アウトプット : 設定されている文字列
    '*
    '*
    '************************************************************************************
    Public Function P_GetForCsvSetString( _
           ByVal InString As String _
           ) _
           As String

        ' Keeps a value from breaking a comma-separated line without quoting it. Double quotes
        ' become single quotes, commas become periods, and tabs and line breaks become spaces, so
        ' a,b"c gives a.b'c.
        P_GetForCsvSetString = ""

        If Trim(InString & Space(1)) = "" Then Exit Function

        InString = InString.Replace(Chr(34), "'")
        InString = InString.Replace(vbTab, " ")
        ' CRLF is replaced before lone CR and LF, so a Windows line break turns into one space,
        ' not two.
        InString = InString.Replace(vbCrLf, " ")
        InString = InString.Replace(vbCr, " ")
        InString = InString.Replace(vbLf, " ")
        InString = InString.Replace(",", ".")

        P_GetForCsvSetString = InString

    End Function
    '************************************************************************************
    '*
    '* 機能   : Csv 出力用文字列変換
    '*          文字列中の 改行コード は スペースに
    '*          
    '*
    '* インプット : String Value
    '* アウトプット : 設定されている文字列
    '*
    '*
    '************************************************************************************
    Public Function P_GetForCsvSetStringTabSeparate( _
           ByVal InString As String _
           ) _
           As String

        ' The same cleanup for tab-separated output: only tabs and line breaks become spaces,
        ' while quotes and commas are kept.
        P_GetForCsvSetStringTabSeparate = ""

        If Trim(InString & Space(1)) = "" Then Exit Function

        InString = InString.Replace(vbTab, " ")
        InString = InString.Replace(vbCrLf, " ")
        InString = InString.Replace(vbCr, " ")
        InString = InString.Replace(vbLf, " ")

        P_GetForCsvSetStringTabSeparate = InString

    End Function
    ''' <summary>
    ''' Removes every null character from the text. The result is returned and also written back
    ''' through the ByRef argument. Empty input returns "" and leaves the argument as it was. The
    ''' string is rebuilt from the end by putting each kept character in front.
    ''' </summary>
    Public Function P_NullDelete(ByRef InString As String) As String

        Dim iLen As Integer
        Dim i As Integer


        P_NullDelete = ""

        On Error Resume Next

        iLen = Len(InString)

        If iLen > 0 Then

            Dim sBuff As String

            sBuff = ""
            For i = iLen To 1 Step -1
                If Mid(InString, i, 1) <> vbNullChar Then
                    sBuff = Mid(InString, i, 1) & sBuff
                End If
            Next i
            InString = sBuff
            P_NullDelete = InString
        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Checks the required flag and a maximum length in characters after trimming, and returns True
    ''' when the value passes or is blank and optional. With InAlarmMode 1, a failure also shows a
    ''' message naming the field.
    ''' </summary>
    Public Function P_CheckString( _
           ByVal InCheckData As String, _
           ByVal InAlarmMode As Integer, _
           ByVal InStrKomokuNm As String, _
           ByVal InMaxLength As Decimal, _
           ByVal InBlnHissu As Boolean _
           ) As Boolean

        Dim iLen As Integer

        P_CheckString = False

        iLen = Len(Trim(InCheckData & Space(1)))

        If iLen = 0 Then
            If InBlnHissu = False Then
                P_CheckString = True
                Exit Function
            End If
            If InAlarmMode = 1 Then
                S_MsgBox(InStrKomokuNm & " は必須入力です。", "S", 1)
            End If
            Exit Function

        End If

        ' Length is compared in characters, so full-width and half-width characters count the
        ' same. P_CheckStringLenB is the byte-based variant.
        If iLen > InMaxLength Then
            If InAlarmMode = 1 Then
                S_MsgBox(InStrKomokuNm & " は " & CStr(InMaxLength) & " 文字までしか入力できません。", "S", 1)
            End If
            Exit Function

        End If

        P_CheckString = True

    End Function
    ''' <summary>
    ''' Byte-based version of P_CheckString: the trimmed value is measured in Shift-JIS bytes, so a
    ''' limit of 20 allows 20 half-width or 10 full-width characters.
    ''' </summary>
    Public Function P_CheckStringLenB( _
           ByVal InCheckData As String, _
           ByVal InAlarmMode As Integer, _
           ByVal InStrKomokuNm As String, _
           ByVal InMaxLengthBytes As Decimal, _
           ByVal InBlnHissu As Boolean _
           ) As Boolean

        Dim iLen As Integer
        Dim sBuff As String

        P_CheckStringLenB = False

        sBuff = Trim(InCheckData & Space(1))
        iLen = P_LenB(sBuff)

        If iLen = 0 Then
            If InBlnHissu = False Then
                P_CheckStringLenB = True
                Exit Function
            End If
            If InAlarmMode = 1 Then
                S_MsgBox(InStrKomokuNm & " は必須入力です。", "S", 1)
            End If
            Exit Function

        End If

        If iLen > InMaxLengthBytes Then
            If InAlarmMode = 1 Then
                ' The message shows half the byte limit as a full-width character count. CInt
                ' rounds halves to even, so a limit of 21 shows 10.
                S_MsgBox(InStrKomokuNm & " は " & CStr(InMaxLengthBytes) & " バイト(全角文字で " & CStr(CInt(InMaxLengthBytes / 2)) & " 文字)までしか入力できません。", "S", 1)
            End If
            Exit Function

        End If

        P_CheckStringLenB = True

    End Function
    ''' <summary>
    ''' Checks the required flag, the maximum length in characters, and that every character is a
    ''' digit or one of - ( ). Spaces inside the value count as disallowed, so 012-345 passes and
    ''' 012 345 fails.
    ''' </summary>
    Public Function P_CheckTelephoneString( _
           ByVal InCheckData As String, _
           ByVal InAlarmMode As Integer, _
           ByVal InStrKomokuNm As String, _
           ByVal InMaxLength As Decimal, _
           ByVal InBlnHissu As Boolean _
           ) As Boolean

        Dim sOkString As String
        Dim iLen As Integer
        Dim bChk As Boolean
        Dim i As Integer
        Dim sBuff As String
        Dim j As Integer
        Dim bChkOk As Boolean
        Dim arrString As String()

        sOkString = "-,(,)"
        ' Splitting on a comma (character 44) turns the list into the three allowed symbols.
        arrString = sOkString.Split(Chr(44))

        P_CheckTelephoneString = False

        iLen = Len(Trim(InCheckData & Space(1)))

        If iLen = 0 Then
            If InBlnHissu = False Then
                P_CheckTelephoneString = True
                Exit Function
            End If
            If InAlarmMode = 1 Then
                S_MsgBox(InStrKomokuNm & " は必須入力です。", "S", 1)
            End If
            Exit Function

        End If

        If iLen > InMaxLength Then
            If InAlarmMode = 1 Then
                S_MsgBox(InStrKomokuNm & " は " & CStr(InMaxLength) & " 文字までしか入力できません。", "S", 1)
            End If
            Exit Function

        End If

        bChk = False
        For i = 1 To iLen
            sBuff = P_GetStringMid(Trim(InCheckData & Space(1)), i, 1)
            If IsNumeric(sBuff) = False Then
                bChkOk = False
                For j = 0 To arrString.Length - 1
                    If sBuff = arrString(j) Then
                        bChkOk = True
                        ' Setting j to the array length ends the inner loop once a match is found.
                        j = arrString.Length
                    End If
                Next j
                If bChkOk = False Then
                    bChk = True
                End If
            End If
        Next

        If bChk = True Then
            If InAlarmMode = 1 Then
                S_MsgBox(InStrKomokuNm & " に認められない文字列が存在します。 " & vbCrLf & "入力値：" & InCheckData, "S", 1)
            End If
        Else
            P_CheckTelephoneString = True
        End If

    End Function

    ''' <summary>
    ''' Checks every Shift-JIS byte of the string against the class chosen by InOkStringType, and
    ''' returns True only when no byte falls outside it. Blank input returns True. So does any type
    ''' other than 1 to 5, because nothing is ever counted for it.
    ''' </summary>
    Public Function P_CheckStringAsciiCodeRange( _
           ByVal InCheckString As String, _
           ByVal InOkStringType As Integer _
           ) As Boolean

        'InokStringType   1 数字
        '                 2 半角英大文字
        '                 3 半角英小文字
        '                 4 半角英字
        '                 5 半角英数字

        P_CheckStringAsciiCodeRange = False

        If Trim(InCheckString & Space(1)) = "" Then
            P_CheckStringAsciiCodeRange = True
            Exit Function
        End If

        Dim sBFs() As Byte
        Dim iBk As Integer
        Dim i As Integer

        ' Working on bytes rather than characters means a multi-byte character always fails,
        ' because its lead byte lies outside these ASCII ranges.
        sBFs = System.Text.Encoding.GetEncoding("shift_jis").GetBytes(InCheckString)
        iBk = 0
        For i = 0 To sBFs.Length - 1
            Select Case InOkStringType
                Case 1
                    If (sBFs(i) >= 48 And sBFs(i) <= 57) Then
                    Else
                        iBk = iBk + 1
                    End If
                Case 2
                    If (sBFs(i) >= 65 And sBFs(i) <= 90) Then
                    Else
                        iBk = iBk + 1
                    End If
                Case 3
                    If (sBFs(i) >= 97 And sBFs(i) <= 122) Then
                    Else
                        iBk = iBk + 1
                    End If
                Case 4
                    If (sBFs(i) >= 65 And sBFs(i) <= 90) Then
                    ElseIf (sBFs(i) >= 97 And sBFs(i) <= 122) Then
                    Else
                        iBk = iBk + 1
                    End If
                Case 5
                    If (sBFs(i) >= 48 And sBFs(i) <= 57) Then
                    ElseIf (sBFs(i) >= 65 And sBFs(i) <= 90) Then
                    ElseIf (sBFs(i) >= 97 And sBFs(i) <= 122) Then
                    Else
                        iBk = iBk + 1
                    End If
                Case Else
            End Select
        Next

        If iBk > 0 Then
            P_CheckStringAsciiCodeRange = False
        Else
            P_CheckStringAsciiCodeRange = True
        End If

    End Function

    ''' <summary>
    ''' Accepts a postal code as seven digits, or as three digits, a hyphen and four digits, with
    ''' the length measured in Shift-JIS bytes. OutStrErrMsg is filled before any test, so it holds
    ''' the message even when the result is True. InIntAlarm 1 also shows the message on failure.
    ''' </summary>
    Public Function P_CheckPostNo( _
           ByVal InStrPostNo As String, _
           ByVal InIntAlarm As Integer, _
           ByRef OutStrErrMsg As String _
           ) As Boolean

        Dim lLen As Long
        Dim bError As Boolean
        Dim i As Integer
        Dim sBuff As String

        P_CheckPostNo = False

        OutStrErrMsg = "郵便番号に誤りがあります。郵便番号は 999-9999の形式 または 9999999 の数値列を設定して下さい。"
        lLen = P_LenB(InStrPostNo & "")

        ' Any other byte length jumps straight to the failure label.
        If lLen <> 8 And lLen <> 7 Then GoTo Err_P_CheckPostNo

        bError = False
        For i = 1 To lLen
            sBuff = P_GetStringMid(InStrPostNo, i, 1)
            If IsNumeric(sBuff) = True Then
                ' In the 8-byte form, a digit at position 4 is an error and a hyphen anywhere else
                ' is an error, so 123-4567 passes and 1234-567 fails.
                If lLen <> 7 Then
                    If i = 4 Then
                        bError = True
                    End If
                End If
            Else
                ' In the 7-byte form every character must be numeric.
                If lLen = 7 Then
                    bError = True
                ElseIf sBuff = "-" Then
                    If i <> 4 Then
                        bError = True
                    End If
                Else
                    bError = True
                End If

            End If
        Next i

        If bError = True Then GoTo Err_P_CheckPostNo

        P_CheckPostNo = True

        Exit Function
Err_P_CheckPostNo:
        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If

    End Function
    ''' <summary>
    ''' Validates a numeric string in this order: it is numeric, not above InDblMax, not below
    ''' InDblMin, and has no more decimals than InIntShosuKeta. The first failure appends its reason
    ''' to OutStrErrMsg, which keeps its opening sentence even when the result is True.
    ''' </summary>
    Public Function P_CheckNumeric( _
           ByVal InString As String, _
           ByVal InDblMax As Double, _
           ByVal InDblMin As Double, _
           ByVal InIntShosuKeta As Integer, _
           ByVal InIntAlarm As Integer, _
           ByRef OutStrErrMsg As String _
           ) As Boolean

        Dim bShosu As Boolean
        Dim i As Integer
        Dim sBuff1 As String
        Dim sBuff2 As String
        Dim iKeta As Integer
        Dim iBuff As Integer

        P_CheckNumeric = False
        OutStrErrMsg = "数値に誤りがあります。"

        If IsNumeric(InString & "") = False Then
            OutStrErrMsg = OutStrErrMsg & "数値以外設定エラー"
            GoTo Err_P_CheckNumeric
        End If

        If CDbl(InString) > InDblMax Then
            OutStrErrMsg = OutStrErrMsg & "数値が大きすぎます。　許容最大値は " & InDblMax & " 以下です。"
            GoTo Err_P_CheckNumeric
        End If

        If CDbl(InString) < InDblMin Then
            OutStrErrMsg = OutStrErrMsg & "数値が小さすぎます。　許容最小値は " & InDblMin & " 以上です。"
            GoTo Err_P_CheckNumeric
        End If

        ' Decimals are counted only when the value has a real fraction. So 2.000 passes with a
        ' limit of 0, while 1.500 counts all three places, trailing zeros included, and fails a
        ' limit of 2.
        If CDbl(InString) <> CDbl(P_Kirisute(InString)) Then

            iKeta = 0
            bShosu = False
            For i = 1 To InString.Length
                sBuff1 = P_GetStringMid(InString, i, 1)
                If bShosu = False Then
                    If sBuff1 = "." Then
                        bShosu = True
                    End If
                Else
                    iKeta = iKeta + 1
                End If
            Next i

            If iKeta > InIntShosuKeta Then
                OutStrErrMsg = OutStrErrMsg & "小数桁数が多すぎます。　許容小数桁数は " & InIntShosuKeta & " 以内です。"
                GoTo Err_P_CheckNumeric
            End If

        End If

        P_CheckNumeric = True

        Exit Function

Err_P_CheckNumeric:

        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If


    End Function
    ''' <summary>
    ''' Runs the same checks in the same order as P_CheckNumeric, with InStrName at the start of
    ''' OutStrErrMsg so that the message names the field.
    ''' </summary>
    Public Function P_CheckNumericWithName( _
           ByVal InStrName As String, _
           ByVal InString As String, _
           ByVal InDblMax As Double, _
           ByVal InDblMin As Double, _
           ByVal InIntShosuKeta As Integer, _
           ByVal InIntAlarm As Integer, _
           ByRef OutStrErrMsg As String _
           ) As Boolean

        Dim bShosu As Boolean
        Dim i As Integer
        Dim sBuff1 As String
        Dim sBuff2 As String
        Dim iKeta As Integer
        Dim iBuff As Integer

        P_CheckNumericWithName = False
        OutStrErrMsg = InStrName & " の数値に誤りがあります。"

        If IsNumeric(InString & "") = False Then
            OutStrErrMsg = OutStrErrMsg & "数値以外設定エラー"
            GoTo Err_P_CheckNumericWithName
        End If

        If CDbl(InString) > InDblMax Then
            OutStrErrMsg = OutStrErrMsg & "数値が大きすぎます。　許容最大値は " & InDblMax & " 以下です。"
            GoTo Err_P_CheckNumericWithName
        End If

        If CDbl(InString) < InDblMin Then
            OutStrErrMsg = OutStrErrMsg & "数値が小さすぎます。　許容最小値は " & InDblMin & " 以上です。"
            GoTo Err_P_CheckNumericWithName
        End If

        If CDbl(InString) <> CDbl(P_Kirisute(InString)) Then

            iKeta = 0
            bShosu = False
            For i = 1 To InString.Length
                sBuff1 = P_GetStringMid(InString, i, 1)
                If bShosu = False Then
                    If sBuff1 = "." Then
                        bShosu = True
                    End If
                Else
                    iKeta = iKeta + 1
                End If
            Next i

            If iKeta > InIntShosuKeta Then
                OutStrErrMsg = OutStrErrMsg & "小数桁数が多すぎます。　許容小数桁数は " & InIntShosuKeta & " 以内です。"
                GoTo Err_P_CheckNumericWithName
            End If

        End If

        P_CheckNumericWithName = True

        Exit Function

Err_P_CheckNumericWithName:

        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If


    End Function
    ''' <summary>
    ''' Accepts only half-width letters and digits within a Shift-JIS byte limit; an empty string
    ''' passes. OutStrErrMsg starts with the requirement text and gains the reason for the first
    ''' failure.
    ''' </summary>
    Public Function P_CheckStringHalfStirngOnly( _
           ByVal InString As String, _
           ByVal InIntMaxBytes As Integer, _
           ByVal InIntAlarm As Integer, _
           ByRef OutStrErrMsg As String _
           ) As Boolean

        Dim lLen As Long
        Dim i As Integer
        Dim sBuff As String

        P_CheckStringHalfStirngOnly = False

        OutStrErrMsg = InIntMaxBytes & " バイト以下の半角英数字を設定して下さい。"

        lLen = P_LenB(InString & "")

        If lLen > InIntMaxBytes Then
            OutStrErrMsg = OutStrErrMsg & "文字数が多すぎます。"
            GoTo Err_P_CheckStringHalfStirngOnly

        End If

        ' Half-width text has one byte per character, so a byte count different from the character
        ' count means a full-width character is present. P_LenB gives 0 for an all-space string,
        ' so such a value also fails here.
        If lLen <> InString.Length Then
            OutStrErrMsg = OutStrErrMsg & "全角文字が混在しています。"
            GoTo Err_P_CheckStringHalfStirngOnly
        End If

        Dim bError As Boolean

        bError = False
        For i = 1 To InString.Length
            sBuff = P_GetStringMid(InString, i, 1)

            ' Asc ranges 48-57, 65-90 and 97-122 are the ASCII digits and letters. The first
            ' character outside them stops the scan.
            If (Asc(sBuff) >= 48 And Asc(sBuff) <= 57) Or _
                (Asc(sBuff) >= 65 And Asc(sBuff) <= 90) Or (Asc(sBuff) >= 97 And Asc(sBuff) <= 122) Then
            Else
                bError = True
                OutStrErrMsg = OutStrErrMsg & "使用出来ない文字が混在しています。"
                Exit For
            End If

        Next i

        If bError = True Then GoTo Err_P_CheckStringHalfStirngOnly
        P_CheckStringHalfStirngOnly = True

        Exit Function

Err_P_CheckStringHalfStirngOnly:

        If InIntAlarm = 1 Then
            S_MsgBox(OutStrErrMsg, "S", 1)
        End If

    End Function
    ''' <summary>
    ''' Checks the length in characters, counting full-width and half-width alike; blank input and a
    ''' negative limit both pass. On failure with InAlarm 1, the message shows the limit in
    ''' full-width digits.
    ''' </summary>
    Public Function P_CheckLengthOnly( _
           ByRef InString As String, _
           ByRef InIntLength As Integer, _
           ByRef InAlarm As Integer _
           ) As Boolean

        Dim lLen As Long

        P_CheckLengthOnly = False

        If Trim(InString & Space(1)) = "" Then
            '***************************************************************************
            '*
            '*  未入力は戻す
            '*
            '***************************************************************************
            P_CheckLengthOnly = True

            Exit Function

        End If

        If InIntLength < 0 Then
            '***************************************************************************
            '*
            '*  文字数指定なしは戻す
            '*
            '***************************************************************************
            P_CheckLengthOnly = True

            Exit Function

        End If

        lLen = P_LenB(InString)

        If InString.Length <= InIntLength Then
            P_CheckLengthOnly = True
        Else
            If InAlarm = 1 Then
                Dim sMsg As String
                sMsg = "入力文字数が多すぎます。" & vbCr
                sMsg = sMsg & "全半角文字ともに " & StrConv(CStr(InIntLength), VbStrConv.Wide) & " 文字までです。"
                S_MsgBox(sMsg, "S", 1)
            End If
        End If

    End Function

    ''' <summary>
    ''' Byte-based length check. It returns 0 when the value fits or is blank, 1 when its Shift-JIS
    ''' byte count exceeds InBytes, and 2 when InBytes is negative.
    ''' </summary>
    Public Function P_CheckLength( _
           ByRef InString As String, _
           ByRef InBytes As Integer, _
           ByRef InAlarm As Integer _
           ) As Integer

        Dim lLen As Long
        Dim iBuff As Integer

        P_CheckLength = 0

        If Trim(InString & Space(1)) = "" Then
            '***************************************************************************
            '*
            '*  未入力は戻す
            '*
            '***************************************************************************
            Exit Function

        End If

        If InBytes < 0 Then
            '***************************************************************************
            '*
            '*  バイト数指定誤りは 2 を戻す
            '*
            '***************************************************************************
            P_CheckLength = 2

            Exit Function

        End If

        lLen = P_LenB(InString)

        If lLen > InBytes Then
            If InAlarm = 1 Then
                ' The message gives half the byte limit, floored by Int, as the full-width
                ' character count: 23 bytes shows 11, where the CInt in P_CheckStringLenB would
                ' show 12.
                iBuff = Int(InBytes / 2)
                Dim sMsg As String
                sMsg = "入力文字数が多すぎます。" & vbCr
                sMsg = sMsg & "入力可能文字数は " & StrConv(CStr(InBytes), VbStrConv.Wide) & " バイト" & vbCr
                sMsg = sMsg & "全角文字で " & StrConv(CStr(iBuff), VbStrConv.Wide) & " 文字までです。"
                S_MsgBox(sMsg, "S", 1)
            End If
            P_CheckLength = 1

        End If

    End Function
    '***************************************************************************
    '*
    '* 機能   : 月日の範囲が基準内かを検査する
    '*          引数1    検査対象   YYYY/MM/DD
    '*          引数     上限       上限月
    '*          引数     下限       下限月
    '*          引数     音声モード 1　音声モード
    '* 戻り値
    '*          0 : 基準内
    '*          1 : 日付誤り 2 : 上限超過 3 : 下限超過
    '*
    '***************************************************************************
    Public Function P_CheckDateRange( _
           ByVal InString As String, _
           ByVal InUpperMonth As Integer, _
           ByVal InUnderMonth As Integer, _
           ByVal InAlarm As Integer _
           ) As Integer


        ' Checks that a date lies in a window around today: no later than today plus InUpperMonth
        ' months, and no earlier than today minus InUnderMonth months, both ends included. Codes 1
        ' to 3 fall through to the message block, where InAlarm decides whether the message is
        ' shown; code 0 jumps past it.
        Dim dteWork As String
        Dim sOut1 As String
        Dim sMsg As String

        P_CheckDateRange = 0

        '** 日付チェック **
        If P_DateCheck(InString) <> 0 Then
            sMsg = "日付に誤りがあります。1"
            P_CheckDateRange = 1
            GoTo Err_P_CheckDateRange
        End If
        '**************************************************

        '***** 範囲　上限値****（　今現在の日付に InUpperMonth(上限月）を足した日付が上限　）
        dteWork = DateAdd(DateInterval.Month, InUpperMonth, Today)
        '***** 範囲　下限値****（　今現在の日付から InUnderMonth(下限月）を引いた日付が下限　）
        sOut1 = DateAdd(DateInterval.Month, InUnderMonth * (-1), Today)

        ' Both sides are yyyy/MM/dd text, and zero padding makes text order match date order. With
        ' today at 2024/05/10, an upper of 1 and an under of 3, the window runs from 2024/02/10 to
        ' 2024/06/10.
        If P_DateFormat2(InString, 0) > P_DateFormat2(dteWork, 0) Then

            sMsg = "今日の日付と" & StrConv(CStr(InUpperMonth), VbStrConv.Wide) & "ケ月以上差があります。2"
            P_CheckDateRange = 2

        ElseIf P_DateFormat2(InString, 0) < P_DateFormat2(sOut1, 0) Then

            sMsg = "今日の日付と" & StrConv(CStr(InUnderMonth), VbStrConv.Wide) & "ケ月以上差があります。3"
            P_CheckDateRange = 3
        Else

            P_CheckDateRange = 0
            GoTo Last_P_CheckDateRange

        End If


Err_P_CheckDateRange:
        If InAlarm = 1 Then
            '* メッセージ表示
            S_MsgBox(sMsg, "S", 1)
        End If
Last_P_CheckDateRange:
    End Function

    '***************************************************************************
    '*
    '* 機能   : 教習納車日から登録日までの日付差が判定月数内かを判定する
    '*          引数1    検査対象       YYYYMMDD
    '*          引数     上限           上限月 0 の場合は 本日の日付
    '*          引数     下限           下限月
    '*          引数     項目名         メッセージに表示する項目名
    '* 戻り値
    '*          検査対象文字列が 基準を越えている場合は False が戻る
    '*          正常の場合は True が戻る
    '***************************************************************************
    Public Function P_CheckDateRangeExt(ByVal InString As String, _
                                        ByVal InUpperMonth As Integer, _
                                        ByVal InUnderMonth As Integer, _
                                        ByVal InFiledName As String _
                                        ) As Boolean
        ' Uses the same window idea as P_CheckDateRange, but compares yyyyMMdd text and always
        ' reports failures through S_MsgBox, naming the allowed range and the entered date. An
        ' InUpperMonth of 0 makes today the upper end.
        Dim sDateTarget As String
        Dim sDateFrom As String
        Dim sDateTo As String

        P_CheckDateRangeExt = False

        '** 日付チェック **
        If P_DateCheck(InString) <> 0 Then
            S_MsgBox(InFiledName & " に誤りがあります。1", "S", 1)
            Exit Function
        End If

        '** 入力された日付をセット
        sDateTarget = P_DateFormat2(InString, 201)

        '***** 範囲　上限値****（　本日に 上限月を足した日付が上限　）
        If InUpperMonth <> 0 Then
            sDateTo = DateAdd(DateInterval.Month, InUpperMonth, Today)
        Else
            sDateTo = Today
        End If
        sDateTo = P_DateFormat2(sDateTo, 201)
        '***** 範囲　下限値****（　本日から 下限月を引いた日付が下限　）
        sDateFrom = P_DateFormat2(DateAdd(DateInterval.Month, InUnderMonth * (-1), Today), 201)

        ' The range is inclusive at both ends, so a date equal to sDateFrom or sDateTo passes.
        If Not (sDateTarget <= sDateTo And sDateTarget >= sDateFrom) Then
            S_MsgBox(InFiledName & " に認められる日付は " & _
                        P_DateFormatFrmYYYYMMDD(sDateFrom) & " ～ " & _
                        P_DateFormatFrmYYYYMMDD(sDateTo) & " の範囲です。" & vbCrLf & _
                        "入力された日付 " & _
                        P_DateFormatFrmYYYYMMDD(sDateTarget), "S", 1)

            Exit Function
        End If

        P_CheckDateRangeExt = True

    End Function
    '***************************************************************************
    '*
    '* 機能   : 入力された日付が本日以降で有れば True を戻す
    '*
    '***************************************************************************
    Public Function P_CheckDateKako(ByVal InString As String, _
                                   ByVal InAlarm As Integer) As Boolean

        ' Returns True when the date is today or later. An invalid or past date returns False and,
        ' with InAlarm 1, shows the reason.
        Dim dteToday As String   ' 今日
        Dim sTarget As String   '検査対象

        Dim sMsg As String      '警告メッセージ

        P_CheckDateKako = False

        sMsg = ""

        '** 日付チェック **
        If P_DateCheck(InString) <> 0 Then
            sMsg = "日付に誤りがあります。1"
            GoTo Err_P_CheckDateKako
        End If

        dteToday = P_GetDayOfNow(0)

        sTarget = P_DateFormat2(InString, 0)

        ' Both values are yyyy/MM/dd text, so the comparison follows date order and ignores any
        ' time in the input.
        If sTarget >= dteToday Then
            P_CheckDateKako = True
            Exit Function
        Else
            sMsg = "過去の日付になっています。"
        End If

Err_P_CheckDateKako:
        If InAlarm = 1 Then
            S_MsgBox(sMsg, "S", 1)
        End If


    End Function
    '***************************************************************************
    '*
    '* 機能   : 基準日付と検査日付を比較検査を行う
    '*
    '* インプット : InString1    基準日付
    '*            : 比較演算子    >, < <=, >=, <>, =, で 比較演算を行う
    '*            : InString2    検査日付
    '*            : 1 音声モード 1　音声モード
    '* アウトプット : 判定結果
    '*
    '*
    '*
    '**********************************************************************************
    Public Function P_CheckDateHikaku(ByVal InString1 As String, _
                                      ByVal InStrHikakuZenzanshi As String, _
                                      ByVal InString2 As String, _
                                      ByVal InAlarm As Integer) As Boolean

        ' Compares InString1 against InString2, in that order, with the operator given as text, so
        ' (2024/01/01, <, 2024/02/01) returns True. The operator is checked before the dates, and
        ' each failure path sets its own numbered message.
        Dim dteHikaku1 As String   '検査対象１
        Dim dteHikaku2 As String   '検査対象２

        Dim sMsg As String      '警告メッセージ

        P_CheckDateHikaku = False

        sMsg = ""

        Select Case InStrHikakuZenzanshi
            Case "<", ">", "<>", ">=", "<=", "="

            Case Else
                sMsg = "比較演算子に誤りがあります。0"
                GoTo Err_P_CheckDateHikaku
        End Select

        '** 日付チェック **
        If P_DateCheck(InString1) <> 0 Then
            sMsg = "日付に誤りがあります。1"
        ElseIf P_DateCheck(InString2) <> 0 Then
            sMsg = "日付に誤りがあります。2"
        Else

            ' Both dates become yyyy/MM/dd text, so the string comparisons follow date order and
            ' times of day are ignored.
            dteHikaku1 = P_DateFormat2(InString1, 0)

            dteHikaku2 = P_DateFormat2(InString2, 0)

            Select Case InStrHikakuZenzanshi

                Case "<"
                    If dteHikaku1 < dteHikaku2 Then
                        P_CheckDateHikaku = True
                        Exit Function
                    Else
                        sMsg = "日付に誤りがあります。4"
                    End If

                Case ">"
                    If dteHikaku1 > dteHikaku2 Then
                        P_CheckDateHikaku = True
                        Exit Function
                    Else
                        sMsg = "日付に誤りがあります。5"
                    End If

                Case "<="
                    If dteHikaku1 <= dteHikaku2 Then
                        P_CheckDateHikaku = True
                        Exit Function
                    Else
                        sMsg = "日付に誤りがあります。6"
                    End If

                Case ">="
                    If dteHikaku1 >= dteHikaku2 Then
                        P_CheckDateHikaku = True
                        Exit Function
                    Else
                        sMsg = "日付に誤りがあります。7"
                    End If

                Case "<>"
                    If dteHikaku1 <> dteHikaku2 Then
                        P_CheckDateHikaku = True
                        Exit Function
                    Else
                        sMsg = "日付に誤りがあります。8"
                    End If

                Case "="
                    If dteHikaku1 = dteHikaku2 Then
                        P_CheckDateHikaku = True
                        Exit Function
                    Else
                        sMsg = "日付に誤りがあります。9"
                    End If

                Case Else
                    sMsg = "比較演算子に誤りがあります。0"
            End Select

        End If

' Every path that does not return True reaches this label, including an invalid operator or date,
' so InAlarm 1 shows the message that path set.
Err_P_CheckDateHikaku:
        If InAlarm = 1 Then
            S_MsgBox(sMsg, "S", 1)
        End If


    End Function
    '**********************************************************************************
    '*
    '* 機能   : ふりがな
    '*
    '* インプット : InString    処理対象文字列
    '* アウトプット : 変換後文字列 (未入力の場合は "")
    '*              : 
    '**********************************************************************************
    Public Function P_GetFuriganaString( _
           ByVal InString As String _
           ) As String


        ' Prepares a reading string by removing the half-width and full-width middle dots and
        ' converting the rest to full-width with StrConv. Blank input returns "".
        Dim i As Integer            ' 作業変数 Integer
        Dim arrString As String()   ' ふりがな用変換後配列
        P_GetFuriganaString = ""


        If Trim(InString & Space(1)) = "" Then Exit Function

        arrString = "･,・".Split(Chr(44))
        For i = 0 To arrString.Length - 1
            InString = InString.Replace(arrString(i), "")
        Next i

        InString = StrConv(InString, VbStrConv.Wide)

        P_GetFuriganaString = InString

    End Function
    '*************************************************************************************
    '*
    '* 機能   : 車型と類別番号をつなげてフォーマットする
    '* インプット : InStrKatashikiNo    処理対象文字列
    '*              InStrRuibetsuNo     処理対象文字列
    '*            : 抜き出した文字列
    '*
    '*************************************************************************************
    Public Function P_GetKatashikiRuibetsuFormat( _
           ByVal InStrKatashikiNo As String, _
           ByVal InStrRuibetsuNo As String _
           ) _
           As String


        ' Joins the two codes as five and four characters, zero-padded on the left: 123 and 45
        ' give 00123-0045. Longer values keep only their rightmost characters. A blank code is
        ' written as zeros unless both codes are blank, which returns "".
        P_GetKatashikiRuibetsuFormat = ""

        If Trim(InStrKatashikiNo & "") = "" And Trim(InStrRuibetsuNo & "") = "" Then Exit Function

        P_GetKatashikiRuibetsuFormat = P_GetStringRight("00000" & InStrKatashikiNo, 5) & "-" & _
                                       P_GetStringRight("00000" & InStrRuibetsuNo, 4)

    End Function
    '*************************************************************************************
    '*
    '* 機能   : 郵便番号をサーチ可能な数字 形式に変換する
    '* インプット : InString    処理対象文字列
    '*            : 数字のみの文字列(7桁まで)
    '*
    '*************************************************************************************
    Public Function P_GetPostNoString( _
           ByVal InString As String _
           ) _
           As String

        ' Keeps only the characters that IsNumeric accepts one at a time, and returns the first
        ' seven: 123-4567 gives 1234567, and any extra digits are dropped.
        Dim i As Integer
        Dim sBuff As String

        P_GetPostNoString = ""


        If Len(InString) <> 0 Then

            sBuff = ""
            For i = 1 To Len(InString)
                If IsNumeric(InString.Substring(i - 1, 1)) Then
                    sBuff = sBuff & InString.Substring(i - 1, 1)
                End If
            Next i

            P_GetPostNoString = P_GetStringLeft(sBuff, 7)

        End If

    End Function
    '*************************************************************************************
    '*
    '* 機能   : 郵便番号から取得した住所から　都道府県・地区名を取り除く
    '* インプット : InString       住所
    '*              InStrPfefNm    都道府県名
    '*              InStrCityNm    市区町村名
    '*            : 取り除いた後の文字列
    '*
    '*************************************************************************************
    Public Function P_GetAdressChoikiNm( _
           ByVal InString As String, _
           ByVal InStrPfefNm As String, _
           ByVal InStrCityNm As String _
           ) As String
        ' Removes a leading prefecture name and then a leading city name from an address, using
        ' text comparison: ABCDEF with AB and CD gives EF. A name that is not at the very start is
        ' left in place.
        Dim sBuff As String

        P_GetAdressChoikiNm = ""
        If Trim(InString & "") = "" Then Exit Function

        sBuff = InString
        If InStr(sBuff, InStrPfefNm, CompareMethod.Text) = 1 Then
            sBuff = P_GetStringRight(InString, sBuff.Length - InStrPfefNm.Length)
        End If

        If InStr(sBuff, InStrCityNm, CompareMethod.Text) = 1 Then
            ' Taking the right part of InString gives the same text as taking it from sBuff,
            ' because at this point sBuff is always a trailing part of InString.
            sBuff = P_GetStringRight(InString, sBuff.Length - InStrCityNm.Length)
        End If

        P_GetAdressChoikiNm = sBuff

    End Function


    '*************************************************************************************
    '*
    '* 機能   : 住所から　町域名を取り除く
    '* インプット : InString        住所
    '*              InStrChoikiNm   町域名
    '*            : 取り除いた後の文字列
    '*
    '*************************************************************************************
    Public Function P_GetAdressChoikiNmDel( _
           ByVal InString As String, _
           ByVal InStrChoikiNm As String _
           ) As String
        ' Removes one leading town-area name from the address with the same start-of-text test.
        ' Text that does not start with it is returned unchanged, and blank input returns "".
        Dim sBuff As String

        P_GetAdressChoikiNmDel = ""
        If Trim(InString & "") = "" Then Exit Function

        sBuff = InString
        If InStr(sBuff, InStrChoikiNm, CompareMethod.Text) = 1 Then
            sBuff = P_GetStringRight(sBuff, sBuff.Length - InStrChoikiNm.Length)
        End If

        P_GetAdressChoikiNmDel = sBuff

    End Function

    '*************************************************************************************
    '*
    '* 機能   : Mail アドレスを分割する
    '* 
    '*
    '*************************************************************************************
    Public Function P_GetMailAdrsSeparte( _
           ByVal InString As String _
           ) As String
        ' Splits a mail address at its first @ and returns the two parts joined by a tab, so x@y
        ' gives x, a tab, then y. Without an @ the result is a lone tab, and blank input returns
        ' "".
        Dim iPos As Integer
        Dim sBuff As String

        P_GetMailAdrsSeparte = ""
        If Trim(InString & "") = "" Then Exit Function

        sBuff = InString
        iPos = InStr(sBuff, "@", CompareMethod.Text)

        Dim sPart1 As String
        Dim sPart2 As String

        sPart1 = ""
        sPart2 = ""

        If iPos > 0 Then

            '' @ の前部分
            sPart1 = P_GetStringLeft(sBuff, iPos - 1)

            '' @ の後部分
            sPart2 = P_GetStringRight(sBuff, sBuff.Length - iPos)

        End If

        P_GetMailAdrsSeparte = sPart1 & vbTab & sPart2

    End Function

    '***************************************************************************
    '*
    '* 機能 : 日付データを　YYYY/MM/DD に変換する
    '*
    '* 引数 : 文字列項目
    '*
    '* 戻り値 : 変換後の日付を戻す
    '*
    '*
    '***************************************************************************
    Public Function P_ConvertDateType(InStrData As String) As String

        ' Returns yyyy/MM/dd for text IsDate accepts and "" otherwise. Compact forms such as
        ' 20240510 are rejected here, before P_DateFormat2 could convert them.
        P_ConvertDateType = ""

        If IsDate(Trim(InStrData & Space(1))) = False Then
            P_ConvertDateType = ""
        Else
            P_ConvertDateType = P_DateFormat2(InStrData, 0)

        End If

    End Function
    '***************************************************************************
    '*
    '* 機能 : 数字項目か確認
    '*
    '* 引数 : 文字列項目
    '*
    '* 戻り値 : 未入力又は数字以外の場合は 0 を戻す
    '*              数字の場合は数字列を戻す
    '*
    '***************************************************************************
    Public Function P_ConverNumricType(ByVal inStrData As String) As String

        ' Returns the trimmed text when IsNumeric accepts it and "0" otherwise, so blank input
        ' becomes "0".
        If IsNumeric(Trim(inStrData & Space(1))) = False Then
            P_ConverNumricType = "0"
        Else
            P_ConverNumricType = Trim(inStrData & Space(1))

        End If

    End Function
    ''' <summary>
    ''' Same as P_ConverNumricType, but commas are removed after the check: if IsNumeric accepts a
    ''' grouped value such as 1,234, it comes back as 1234.
    ''' </summary>
    Public Function P_ConverNumricTypeDelComma(ByVal inStrData As String) As String

        If IsNumeric(Trim(inStrData & Space(1))) = False Then
            P_ConverNumricTypeDelComma = "0"
        Else
            P_ConverNumricTypeDelComma = Trim(inStrData & Space(1)).Replace(",", "")
        End If

    End Function

    Public Sub S_DebugPrintCommon(ByVal InStrDebugPrintString As String)

    End Sub
    '*************************************************************************************
    '*
    '* 機能   : 住所を縦書き文字列にする
    '* インプット : InString    処理対象文字列
    '*
    '* アウトプット : 縦書き文字列
    '*
    '*************************************************************************************
    Public Function P_GetTategakiString( _
           ByVal InString As String _
           ) As String

        ' Turns text into a vertical layout by putting each character on its own line, joined with
        ' CRLF, and swapping horizontal punctuation for vertical forms. Hyphens become a vertical
        ' bar, long-vowel marks a vertical stroke, brackets the vertical parentheses, and periods
        ' or commas a middle dot. Empty input returns "".
        Dim i As Integer
        Dim sJuushoTategaki As String
        Dim sBuff As String

        P_GetTategakiString = ""

        If Len(InString) <> 0 Then

            sJuushoTategaki = ""
            For i = 1 To InString.Length
                sBuff = P_GetStringMid(InString, i, 1)
                Select Case sBuff
                    Case "－", "-"
                        sBuff = "｜"

                    Case "ー", "ｰ"
                        sBuff = "丨"

                    Case "(", "（", "<", "＜", "{", "｛", "【", "〔", "["
                        sBuff = "︵"

                    Case ")", "）", ">", "＞", "}", "｝", "】", "〕", "]"
                        sBuff = "︶"

                    Case ".", "．", "。", "｡", ",", "，"
                        sBuff = "・"

                End Select

                ' The CRLF goes only between characters, so the result has no leading or trailing
                ' line break.
                If sJuushoTategaki <> "" Then
                    sJuushoTategaki = sJuushoTategaki & vbCrLf & sBuff
                Else
                    sJuushoTategaki = sBuff
                End If

            Next i

            P_GetTategakiString = sJuushoTategaki

        End If

    End Function
    '*************************************************************************************
    '*
    '* 機能   : 文字列を 全角スペースにより中央揃えをする
    '*          インプットされた文字列は全角文字であること
    '* インプット : InString    処理対象文字列
    '*
    '* アウトプット : 中央揃え 文字列
    '*
    '*************************************************************************************
    Public Function P_GetCenterStringWide( _
           ByVal InString As String, _
           ByVal InIntKetasu As Integer _
           ) As String

        ' Pads the text on the left only, with full-width spaces, by about half the gap between
        ' InIntKetasu and the text length; nothing is added on the right. Text already of that
        ' length is returned unchanged.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim sBuff As String

        P_GetCenterStringWide = InString

        k = InString.Length

        If k = 0 Then Exit Function

        j = InIntKetasu - k

        If j = 0 Then Exit Function

        ' CInt rounds halves to even, so a gap of 5 gives 2 spaces, 3 gives 2, and 1 gives 0,
        ' which the next line raises to 1. A longer text gives a negative count and no padding,
        ' except for a gap of -1, which rounds to 0 and so still gets one space.
        j = CInt(j / 2)

        If j = 0 Then j = 1

        sBuff = ""
        For i = 1 To j
            sBuff = sBuff & StrConv(Space(1), VbStrConv.Wide)
        Next i

        P_GetCenterStringWide = sBuff & InString

    End Function
    '*************************************************************************************
    '*
    '* 機能   : 文字列を 全角スペースにより右詰めをする
    '*          インプットされた文字列は全角文字であること
    '* インプット : InString    処理対象文字列
    '*
    '* アウトプット : 右詰め 文字列
    '*
    '*************************************************************************************
    Public Function P_GetRightStringWide( _
           ByVal InString As String, _
           ByVal InIntKetasu As Integer _
           ) As String

        ' Right-aligns by adding InIntKetasu minus the text length as full-width spaces on the
        ' left. Text that is already that long or longer is returned unchanged, because the loop
        ' does not run for a count of zero or less.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim sBuff As String

        P_GetRightStringWide = InString

        k = InString.Length

        If k = 0 Then Exit Function

        j = InIntKetasu - k

        If j = 0 Then Exit Function

        sBuff = ""
        For i = 1 To j
            sBuff = sBuff & StrConv(Space(1), VbStrConv.Wide)
        Next i

        P_GetRightStringWide = sBuff & InString

    End Function

End Module
