' Shared helpers for a Windows Forms application: input validators, tax and currency arithmetic,
' process launchers with Mono adjustments, and SQL writers for several tables. Validators return a
' flag or code and, when asked, show their message through ComMjMsgBox.S_MsgBox. Most writers
' follow one sequence: if ComMjOLE.PubBlnOpenModeData is False they open the data database with
' P_JetMdbOpenDataMDB and remember it in TransAct, begin a ReadCommitted transaction on
' ComMjOLE.PubCnDat, run one statement, commit or roll back and log through S_DebugPrintCommon,
' dispose the transaction, and close the database only if they opened it. User id, product kind,
' limit date and current path are read from ComMjVariable. Option Compare Text makes string =, <,
' > and Select Case comparisons in this module case-insensitive.
Option Compare Text
Option Explicit On

Module MjComFunc

    '共通関数

#Region " * DLL宣言 "

    ''' <summary>
    ''' Passed as nShowCmd to ShellExecute in S_OtherExeShellExecute, so the opened file's window
    ''' appears in its normal size and position.
    ''' </summary>
    Public Const SW_SHOWNORMAL As Short = 1

    ' ディスクの割り当て単位を取得
    Public Declare Function GetDiskFreeSpace Lib "kernel32" _
        Alias "GetDiskFreeSpaceA" (ByVal lpRootPathName As String, _
                    ByRef lpSectorsPerCluster As Integer, _
                    ByRef lpBytesPerSector As Integer, _
                    ByRef lpNumberOfFreeClusters As Integer, _
                    ByRef lpTotalNumberOfClusters As Integer) As Integer

    ' ファイルに関連付けられた操作をディスクファイルに適用する
    Public Declare Function ShellExecute Lib "shell32.dll" _
        Alias "ShellExecuteA" (ByVal hWnd As Integer, _
                ByVal lpVerb As String, ByVal lpFile As String, _
                ByVal lpParameters As String, ByVal lpDirectory As String, _
                            ByVal nShowCmd As Integer) As Integer

#End Region

#Region " * 列挙型（Enum） & 構造体（Structure） "

    ''' <summary>
    ''' Holds the same four values GetDiskFreeSpace returns through its ByRef parameters, in the
    ''' same order, so one disk's allocation figures can be kept together.
    ''' </summary>
    Public Structure DiskInformation
        Dim lpSectorsPerCluster As Integer
        Dim lpBytesPerSector As Integer
        Dim lpNumberOfFreeClusters As Integer
        Dim lpTotalNumberOfClusters As Integer
    End Structure

    ''' <summary>
    ''' Each member's value (OrderNo 0 to YobiText3 32, 33 members) indexes both the value array and
    ''' the column-name array in P_UpdateDtOrderMemberAll. The order must match the column list
    ''' built there, name for name.
    ''' </summary>
    Public Enum ObjHanMemList

        ''' <summary>
        ''' OrderNo (0) and BlcNo (1) form the WHERE clause in the update path; in the insert path
        ''' they are not in the numeric list, so they go into VALUES as quoted text.
        ''' </summary>
        OrderNo
        BlcNo
        ''' <summary>
        ''' MfShohinIdKey (2) is where the update loop starts, and it is written as an unquoted
        ''' number.
        ''' </summary>
        MfShohinIdKey
        Grp1
        Grp2
        Grp3
        Grp4
        HINMEI
        HINMEI_KANA
        HINMEI_HIDE
        HINMEI_NOTE

        ''' <summary>
        ''' PRICE (11) to Suryo (15) are numeric columns: a value IsNumeric rejects is replaced with
        ''' 0 before it is put into the SQL text.
        ''' </summary>
        PRICE
        SP_PRICE1
        SP_PRICE2
        GENKA
        Suryo

        TotalPRICE
        TotalSP_PRICE1
        TotalSP_PRICE2
        TotalGENKA
        ''' <summary>
        ''' UNIT_NM (20) sits among numeric members but is written as a quoted string; MIN_UNIT to
        ''' ZaikoKanriKbn after it are numeric again.
        ''' </summary>
        UNIT_NM
        MIN_UNIT
        MAX_SHOSU
        KazeiKbn
        TaxHoho
        TaxRitsu
        ZaikoKanriKbn

        ''' <summary>
        ''' YobiNum1 to YobiNum3 (27–29) are the last numeric members and follow the same
        ''' replace-with-0 rule.
        ''' </summary>
        YobiNum1
        YobiNum2
        YobiNum3

        ''' <summary>
        ''' YobiText1 to YobiText3 are quoted text. YobiText3 (32) is always emitted after the loops
        ''' in P_UpdateDtOrderMemberAll, so a new member must go before it or those loops must
        ''' change.
        ''' </summary>
        YobiText1
        YobiText2
        YobiText3

    End Enum

#End Region

    ' 長整数可能かどうかの判定（符号あり・なしをマージ）
    Public Function P_CheckLongNumber(ByVal InStrLongNumber As String) As Boolean

        ' Starts as False so every early Exit Function reports failure; only the final Return True
        ' marks a valid 32-bit integer string. The input is joined with "" and trimmed, so Nothing
        ' becomes an empty string, which IsNumeric rejects.
        P_CheckLongNumber = False           'チェックNG

        '数値チェック
        If Not IsNumeric(Trim(InStrLongNumber & "")) Then
            Return P_CheckLongNumber
        Else

            '範囲チェック
            If Trim(InStrLongNumber & "") > 2147483647 Then
                Exit Function
            ElseIf Trim(InStrLongNumber & "") < -2147483648 Then
                Exit Function
            End If

            '小数点チェック
            If Not Trim(InStrLongNumber & "") = CLng(Trim(InStrLongNumber & "")) Then
                Exit Function
            End If

        End If

        Return True                 'チェックOK

    End Function

    '売上期日入力チェック
    Public Function P_DateRangeCheck(ByVal InString As String, ByVal InUpperMonth As Integer, _
            ByVal InUnderMonth As Integer, ByVal InAlarm As Integer) As Integer

        ' The window runs from today minus InUnderMonth months to today plus InUpperMonth months.
        ' For example, 3 and 2 allow dates from two months back to three months ahead, and both
        ' edges are inclusive because only strictly greater or strictly smaller values fail.
        Dim wkUpperDate As String
        Dim wkUnderDate As String
        Dim wkMsg As String

        '戻り値         0：エラーなし    
        '               1：日付けに誤りあり
        '               2：入力された日付が上限を超えている
        '               3：入力された日付が下限を下回っている

        '日付チェック
        If MjComStringProc.P_DateCheck(InString) = 0 Then

            '範囲チェック
            '売上期日上限
            wkUpperDate = CStr(DateAdd(DateInterval.Month, InUpperMonth, Today))

            '売上期日下限
            wkUnderDate = CStr(DateAdd(DateInterval.Month, InUnderMonth * -1, Today))

            ' The input and both bounds are normalised by P_DateFormat2 with code 201 and then
            ' compared as strings, so the result depends on that code giving text that sorts in
            ' date order. DateAdd clamps to the month end, so one month after the 31st is the last
            ' day of the next month.
            If MjComStringProc.P_DateFormat2(InString, 201) > MjComStringProc.P_DateFormat2(wkUpperDate, 201) Then
                wkMsg = "今日の日付と" & StrConv(InUpperMonth, VbStrConv.Wide) & "ケ月以上差があります。2"
                P_DateRangeCheck = 2
            ElseIf MjComStringProc.P_DateFormat2(InString, 201) < MjComStringProc.P_DateFormat2(wkUnderDate, 201) Then
                wkMsg = "今日の日付と" & StrConv(InUnderMonth, VbStrConv.Wide) & "ケ月以上差があります。3"
                P_DateRangeCheck = 3
            Else
                ' A valid date inside the window returns here directly and skips the message block
                ' below.
                Return 0    '正常
            End If

        Else
            wkMsg = "日付に誤りがあります。1"
            P_DateRangeCheck = 1
        End If

        'エラー条件に引っかかったとき表示
        If InAlarm = 1 Then
            Call ComMjMsgBox.S_MsgBox(wkMsg, "S", 1)
        End If

    End Function

    '車両登録用番号プレート入力チェック（多項目）
    Public Function P_ChecckCarTorokuNumberPlate(ByVal InIntCheckMode As Integer _
                                                 , ByVal InIntAlarmMode As Integer _
                                                 , ByVal InStrRikuunNm As String _
                                                 , ByVal InStrNum1 As String _
                                                 , ByVal InStrKigo As String _
                                                 , ByVal InStrNmu2 As String) As String
        '運輸局
        '分類番号
        '記号
        '番号

        'InIntCheckMode 0: チェックなし
        '               1: 全て入力あるいは全て前後のスペース除外した文字列が空白
        '               2: 全て入力あるいは全て前後のスペース除外した文字列が空白 ：Not ０
        '               3: 全て入力ありを必須とする

        'InIntAlarmMode 0:警告を表示しない  1:表示する

        P_ChecckCarTorokuNumberPlate = "11111"

        ' Built one character per check, in this order: region, classification number, symbol,
        ' number, then an overall all-or-nothing result, giving five 0/1 characters. The initial
        ' "11111" is always replaced by this value, because the function has no early exit.
        Dim wkErFlg As String               '0:チェックOK  1:エラー
        '                                    先頭:運輸局
        '                                      2番目:分類番号
        '                                        3番目:記号
        '                                          4番目:番号
        '                                              最後に全項目の整合チェック結果を1個加える。

        Dim wkErMsg As String = ""

        ' These four flags record which items still hold text after trimming; only the final
        ' consistency check reads them.
        Dim wkFgRikuunIn As Boolean = False     '運輸局入力あり
        Dim wkFgKigoIn As Boolean = False       '記号入力あり
        Dim wkFgNumIn As Boolean = False        '番号入力あり
        Dim wkFgNum1In As Boolean = False       '分類番号入力あり

        wkErFlg = ""

        '前後のスペースを除去
        InStrRikuunNm = Trim(InStrRikuunNm & Space(1))  '運輸局　
        InStrNum1 = Trim(InStrNum1 & Space(1))          '分類番号
        InStrKigo = Trim(InStrKigo & Space(1))          '記号
        InStrNmu2 = Trim(InStrNmu2 & Space(1))          '番号

        'チェック(運輸局 トリム後の文字数が0か）
        If Not Trim(InStrRikuunNm & Space(1)) = "" Then
            wkFgRikuunIn = True
            wkErFlg = wkErFlg & "0"
        Else
            ' A blank item is an error only in mode 3; modes 0, 1 and 2 accept a blank here. Modes
            ' 0 and 1 take the same path through the whole function.
            If InIntCheckMode = 3 Then
                wkErFlg = wkErFlg & "1"
            Else
                wkErFlg = wkErFlg & "0"
            End If
        End If

        'チェック(分類番号)
        If Not Trim(InStrNum1 & Space(1)) = "" Then

            wkFgNum1In = True

            Dim wkStrBunruiErMsg As String = ""
            ' The classification check runs with its own alarm off and hands its text back through
            ' wkStrBunruiErMsg, so every problem ends up in one combined dialog instead of
            ' several.
            If Not P_ChecckCarTorokuNumberPlateBunruiNo(False, InStrNum1, wkStrBunruiErMsg) Then
                wkErMsg = wkErMsg + "登録番号-分類番号 に誤りがあります。 " & vbCrLf & wkStrBunruiErMsg & vbCrLf
                wkErFlg = wkErFlg & "1"
            Else
                wkErFlg = wkErFlg & "0"
            End If

        Else
            If InIntCheckMode = 3 Then
                wkErFlg = wkErFlg & "1"
            Else
                wkErFlg = wkErFlg & "0"
            End If
        End If

        '記号
        If Not Trim(InStrKigo & Space(1)) = "" Then
            wkFgKigoIn = True

            ' The symbol may be at most one character after trimming: "A" passes, "AB" sets this
            ' position to 1 with a length message.
            If Len(InStrKigo) > 1 Then
                wkErMsg = wkErMsg + "登録番号-記号 に誤りがあります。 文字数超過エラー" & vbCrLf
                wkErFlg = wkErFlg & "1"
            Else
                wkErFlg = wkErFlg & "0"
            End If

        Else
            If InIntCheckMode = 3 Then
                wkErFlg = wkErFlg & "1"
            Else
                wkErFlg = wkErFlg & "0"
            End If
        End If
        'チェック(番号 トリム後の文字数が0か）
        If Not Trim(InStrNmu2 & Space(1)) = "" Then
            wkFgNumIn = True

            ' The number must pass IsNumeric and have at most four characters: "123" passes,
            ' "12345" fails on length, and "12A" fails as non-numeric.
            If Not IsNumeric(InStrNmu2) Then
                '文字列チェック
                wkErMsg = wkErMsg + "登録番号-番号 に誤りがあります。 数値以外入力エラー" & vbCrLf
                wkErFlg = wkErFlg & "1"
            Else

                If Len(InStrNmu2) > 4 Then
                    '桁数チェック
                    wkErMsg = wkErMsg + "登録番号-番号 に誤りがあります。 文字数超過エラー" & vbCrLf
                    wkErFlg = wkErFlg & "1"
                Else
                    wkErFlg = wkErFlg & "0"
                End If

            End If

        Else
            If InIntCheckMode = 3 Then
                wkErFlg = wkErFlg & "1"
            Else
                wkErFlg = wkErFlg & "0"
            End If
        End If

        ' All four items filled gives 0. All four blank is an error only in mode 3, and a mix is
        ' an error in modes 2 and 3. In mode 2 with only the number filled, the item checks add
        ' "0000" and this check adds "1", giving "00001". In mode 3 with everything blank, every
        ' position is 1: "11111".
        If wkFgRikuunIn And wkFgNum1In And wkFgKigoIn And wkFgNumIn Then
            wkErFlg = wkErFlg & "0" 'チェックOK　OKエラーなし

        ElseIf Not wkFgRikuunIn And Not wkFgNum1In And Not wkFgKigoIn And Not wkFgNumIn Then
            If InIntCheckMode = 3 Then
                wkErFlg = wkErFlg & "1" '必須入力エラー
                wkErMsg = wkErMsg & "登録番号は必須入力です。" & vbCrLf
            Else
                wkErFlg = wkErFlg & "0"
            End If

        Else
            If InIntCheckMode = 2 Or InIntCheckMode = 3 Then
                wkErMsg = wkErMsg & "登録番号は全項目入力するか未入力にして下さい。" & vbCrLf
                wkErFlg = wkErFlg & "1"
            Else
                wkErFlg = wkErFlg & "0"
            End If
        End If

        ' The dialog appears only when at least one message was collected and InIntAlarmMode is 1;
        ' the flags are returned either way. Blank items in mode 3 raise no message of their own;
        ' the all-blank or mixed-entry message covers them.
        If Trim(wkErMsg & Space(1)) = "" Then
        Else
            If InIntAlarmMode = 1 Then
                Call ComMjMsgBox.S_MsgBox(wkErMsg, "S", 1)
            End If
        End If

        P_ChecckCarTorokuNumberPlate = wkErFlg

    End Function

    '車両登録用番号プレート入力チェック（分類番号　数値１〜３桁）
    '３桁の場合 ２〜３桁目は 数値　0～9 : 英語大文字（I、Ｏを除く）
    '３桁の場合は1桁目は0を入れない
    ''' <summary>
    ''' 分類番号の入力チェック
    ''' </summary>
    ''' <param name="InBlAlarmMode">アラームメッセージ表示  False:non T:use</param>
    ''' <param name="InStrBunruiNum1">チェックする分類番号</param>
    ''' <param name="StrErMsg">エラーメッセージ　参照渡し</param>
    ''' <returns>False:エラー有り  Ture:正常OK</returns>
    ''' <remarks></remarks>
    Public Function P_ChecckCarTorokuNumberPlateBunruiNo(ByVal InBlAlarmMode As Boolean _
                                                         , ByVal InStrBunruiNum1 As String _
                                                         , ByRef StrErMsg As String) As Boolean

        '分類番号　１〜３桁

        '２桁までは数値のみ
        '３桁は先頭が「0」以外の数値

        '２桁目・３桁目は数値かアルファベット大文字（I・Oを除く）

        '関数名：P_ChecckCarTorokuNumberPlateBunruiNo

        '戻り値     False:エラー有り Ture:正常OK

        Dim tmpCnt As Integer
        Dim tmparry As String()

        Dim wkStrFstStrZero As String       '先頭文字
        Dim wkLng2Column As Integer         '分類番号の文字数

        '返り値の初期化
        P_ChecckCarTorokuNumberPlateBunruiNo = False

        ' Trims first so the length test counts only real characters; Nothing becomes an empty
        ' string.
        InStrBunruiNum1 = Trim(InStrBunruiNum1 & "")

        '分類番号がスペースの場合にはエラーとせずそのまま終了
        If InStrBunruiNum1 = "" Then
            ' Blank input returns True here. Whether the item is required is decided by the mode
            ' logic in P_ChecckCarTorokuNumberPlate.
            P_ChecckCarTorokuNumberPlateBunruiNo = True
            GoTo Jump
        End If

        '一文字目：先頭文字を取得
        wkStrFstStrZero = MjComStringProc.P_GetStringLeft(InStrBunruiNum1, 1)

        '文字数を取得
        wkLng2Column = Len(InStrBunruiNum1)

        '分類番号の文字数のチェック
        Select Case wkLng2Column
            ' One or two characters must be numeric as a whole: "5" and "55" pass, "5A" fails.
            Case 1, 2
                'エラーチェック1：数値のみ
                If Not IsNumeric(InStrBunruiNum1) Then
                    StrErMsg = "2桁以下の分類番号は数値を設定して下さい。" 'セットするエラーメッセージ
                    If InBlAlarmMode = True Then
                        Call ComMjMsgBox.S_MsgBox(StrErMsg, "S", 1)
                    End If
                    GoTo Jump
                End If

            Case 3
                '先頭文字が数値以外のチェック
                If Not IsNumeric(wkStrFstStrZero) Then
                    StrErMsg = "3桁の分類番号の1桁目は0以外の数値を設定して下さい。" 'セットするエラーメッセージ
                    If InBlAlarmMode = True Then
                        Call ComMjMsgBox.S_MsgBox(StrErMsg, "S", 1)
                    End If
                    GoTo Jump
                Else
                    '先頭文字が「0」以外：1ケタ目チェック
                    If Not wkStrFstStrZero = "1" And Not wkStrFstStrZero = "2" And Not wkStrFstStrZero = "3" And Not wkStrFstStrZero = "4" And Not wkStrFstStrZero = "5" And Not wkStrFstStrZero = "6" And Not wkStrFstStrZero = "7" And Not wkStrFstStrZero = "8" And Not wkStrFstStrZero = "9" Then
                        StrErMsg = "3桁の分類番号の1桁目は0以外の数値を設定して下さい。" 'セットするエラーメッセージ
                        If InBlAlarmMode = True Then
                            Call ComMjMsgBox.S_MsgBox(StrErMsg, "S", 1)
                        End If
                        GoTo Jump
                    End If

                    'エラーチェック2：2桁目以降のチェック
                    ReDim tmparry(2) : tmparry(1) = MjComStringProc.P_GetStringMid(InStrBunruiNum1, 2, 1) '2桁目
                    tmparry(2) = MjComStringProc.P_GetStringMid(InStrBunruiNum1, 3, 1) '3桁目

                    For tmpCnt = 1 To UBound(tmparry)

                        ' Digits pass straight away; only non-digit characters go through the
                        ' letter checks.
                        If Not IsNumeric(tmparry(tmpCnt)) Then
                            'エラーチェック3：2桁目、3桁目：アルファベット大文字以外のチェック　※IとOを除外

                            If Not MjComStringProc.P_CheckStringAsciiCodeRange(tmparry(tmpCnt), 2) Then
                                StrErMsg = "3桁の分類番号の " & tmpCnt + 1 & " 桁目は数値か大文字アルファベットを設定して下さい。" 'セットするエラーメッセージ
                                If InBlAlarmMode = True Then
                                    Call ComMjMsgBox.S_MsgBox(StrErMsg, "S", 1)
                                End If
                                GoTo Jump
                            Else
                                Select Case tmparry(tmpCnt)
                                    ' Under Option Compare Text this Select Case is
                                    ' case-insensitive, so lowercase i and o would match here as
                                    ' well. "5AI" fails at position 3 with the I/O message.
                                    Case "I", "O"
                                        StrErMsg = "3桁の分類番号の " & tmpCnt + 1 & " 桁目にアルファベットを設定する場合、[I]・[O]を除いて下さい。" 'セットするエラーメッセージ
                                        If InBlAlarmMode = True Then
                                            Call ComMjMsgBox.S_MsgBox(StrErMsg, "S", 1)
                                        End If
                                        GoTo Jump
                                    Case Else
                                End Select
                            End If

                        End If

                    Next

                End If

            ' Four or more characters always fail, e.g. "1234".
            Case Else
                '３桁を超えるエラー
                StrErMsg = "分類番号は3桁以下で設定して下さい。" 'セットするエラーメッセージ
                If InBlAlarmMode = True Then
                    Call ComMjMsgBox.S_MsgBox(StrErMsg, "S", 1)
                End If
                GoTo Jump
        End Select


        'すべての入力チェッククリア
        P_ChecckCarTorokuNumberPlateBunruiNo = True

' Every failure jumps here with the return value still False and StrErMsg set; on success StrErMsg
' keeps whatever the caller passed in.
Jump:

    End Function

    '入力したメールアドレスが使用可能文字かどうかチェック
    Public Function P_CheckMailAdress2(ByVal InStrMail1 As String, _
            ByVal InStrMail2 As String, ByVal InMaxLength As Integer) As Boolean

        'InMaxLength 入力できる最大文字数

        Dim wkStrDenyChar As String

        Dim tmpVarWork() As String
        Dim tmpCtr As Integer
        ' Returns True only when both parts are filled, neither contains @, \, % or &, and first
        ' part + "@" + second part fits in InMaxLength characters. Both blank, only the first
        ' filled, or only the second filled all return False.
        P_CheckMailAdress2 = False

        If Not Trim(InStrMail1 & Space(1)) = "" Then
            If Trim(InStrMail2 & Space(1)) = "" Then
                Exit Function
            Else
                'メールアドレスに使用できない文字をチェック
                wkStrDenyChar = "@,\,%,&"
                ' The forbidden characters are kept as a comma list and split into four
                ' one-character strings, so a comma itself cannot be added to this list.
                tmpVarWork = wkStrDenyChar.Split(",")
                For tmpCtr = 0 To UBound(tmpVarWork)
                    If InStrMail1.IndexOf(tmpVarWork(tmpCtr)) >= 0 Then
                        Exit Function
                    End If
                    If InStrMail2.IndexOf(tmpVarWork(tmpCtr)) >= 0 Then
                        Exit Function
                    End If
                Next
                '文字数チェック
                If Not Len(InStrMail1 & "@" & InStrMail2) > InMaxLength Then
                    P_CheckMailAdress2 = True
                End If
            End If

        End If

    End Function

    '入力した最大バイト数より多い入力がないかどうかチェック
    Public Function P_CheckLengthOutMsg(ByVal InString As String, ByVal InBytes As Integer, _
            ByRef OutErrMsg As String) As Boolean

        'InBytes 入力する最大バイト数

        Dim LenBytes As Long
        Dim MjOrd As Integer        '全角文字数
        Dim wkErrMsg As String

        ' Defaults to True, so blank input and input within the limit both succeed. OutErrMsg is
        ' written only on failure; otherwise it keeps the caller's value.
        P_CheckLengthOutMsg = True

        If Trim(InString & Space(1)) = "" Then
            Exit Function
        Else

            ' The byte count from P_LenB, not the character count, is what InBytes limits.
            LenBytes = MjComStringProc.P_LenB(InString)

            If LenBytes > InBytes Then
                '入力範囲外
                MjOrd = Int(InBytes / 2)
                wkErrMsg = "入力文字数が多すぎます。" & vbCr
                wkErrMsg = wkErrMsg & "入力可能文字数は " & StrConv(InBytes, VbStrConv.Wide) _
                        & " バイト" & vbCr
                wkErrMsg = wkErrMsg & "全角文字で " & StrConv(MjOrd, VbStrConv.Wide) & " 文字までです。"
                OutErrMsg = wkErrMsg
                P_CheckLengthOutMsg = False
            End If

        End If

    End Function

    ''' <summary>
    ''' 入力した最大桁数より多い入力がないかどうかチェック
    ''' </summary>
    ''' <param name="InString">入力文字列</param>
    ''' <param name="InIntKetasu">入力する最大値　桁数</param>
    ''' <param name="OutErrMsg">エラーメッセージ　参照渡し</param>
    ''' <returns>False:エラー有り  Ture:正常OK</returns>
    ''' <remarks></remarks>
    Public Function P_CheckLengthOutMsgKetasu(ByVal InString As String, ByVal InIntKetasu As Integer, _
            ByRef OutErrMsg As String) As Boolean

        Dim LenBytes As Long        '入力文字のバイト数
        Dim wkErrMsg As String

        ' Same contract as P_CheckLengthOutMsg, but the decision uses InString.Length, a count of
        ' characters, so a full-width and a half-width character each count as one.
        P_CheckLengthOutMsgKetasu = True

        If Trim(InString & Space(1)) = "" Then
            Exit Function
        Else

            LenBytes = MjComStringProc.P_LenB(InString)

            ' The untrimmed string is measured, so surrounding spaces count: "ABCDE" with
            ' InIntKetasu 4 fails, and so does "ABC  ".
            If InString.Length > InIntKetasu Then

                wkErrMsg = "入力文字数が多すぎます。" & vbCr
                wkErrMsg = wkErrMsg & "入力可能文字数は " & StrConv(InIntKetasu, VbStrConv.Wide) & " 文字までです。"
                OutErrMsg = wkErrMsg
                P_CheckLengthOutMsgKetasu = False
            End If

        End If

    End Function

    '走行距離入力チェック（数値）
    Public Function P_CheckCarSokoKyori(ByVal InStrFldName As String, ByVal InString As String, _
            ByVal InIntCheckType As Integer, ByVal InBlnErrMsgOn As Boolean) As Boolean

        'InIntCheckType    0:最大999999
        '                  1:最大9999999
        '                  2:最大99999999

        Dim wkMsg As String

        Dim maxsirvalue As Long         '入力可能な値

        ' Stays False until both the numeric test and the range test pass. A blank field name
        ' falls back to the default label used in the messages.
        P_CheckCarSokoKyori = False

        If Trim(InStrFldName & "") = "" Then
            InStrFldName = "走行距離"
        End If

        '数値チェック
        If Not IsNumeric(Trim(InString & "")) Then
            If InBlnErrMsgOn Then
                wkMsg = InStrFldName & " は半角数値を設定して下さい。"
                Call ComMjMsgBox.S_MsgBox(wkMsg, "S", 1)
            End If
            Exit Function
        End If

        ' Types 2 and 1 select eight and seven nines; any other value, including 0 or a negative
        ' number, falls back to 999999.
        Select Case InIntCheckType
            Case 2
                maxsirvalue = 99999999
            Case 1
                maxsirvalue = 9999999
            Case Else
                maxsirvalue = 999999
        End Select

        'トリムして最大値より大きいかチェック
        If CLng(Trim(InString & "")) > maxsirvalue Then
            If InBlnErrMsgOn Then
                ' P_NumFormatVB with "#,##0" adds thousands separators, so the message shows the
                ' limit as 9,999,999 for type 1.
                wkMsg = InStrFldName & " は " & MjComStringProc.P_NumFormatVB(maxsirvalue.ToString, "#,##0") & " 以下の半角数値を設定して下さい。"
                Call ComMjMsgBox.S_MsgBox(wkMsg, "S", 1)
            End If
            Exit Function
        End If

        P_CheckCarSokoKyori = True

    End Function

    ''' <summary>
    '''　CODE39 で使用可能かどうかを判別する
    ''' </summary>
    ''' <param name="InString">チェックする文字列</param>
    ''' <param name="InBlnAlarm">警告メッセージ表示有無</param>
    ''' <returns>False:エラー有り  Ture:正常OK</returns>
    ''' <remarks></remarks>
    Public Function P_CheckCode39Char(ByVal InString As String, ByVal InBlnAlarm As Boolean) As Boolean

        Dim wkStrCompare_CODE39 As String
        Dim wkTmp() As String
        Dim wkIntCntTop1 As Integer
        Dim wkIntCntStr1 As Integer
        Dim wkBln1 As Boolean
        Dim wkStrErDump As String
        Dim wkStrTarget1 As String
        Dim wkStrErMsg As String

        ' The allowed set has 43 entries: ten digits, 26 letters and seven symbols, including a
        ' space. Splitting on commas works because a comma is not in the set.
        wkStrCompare_CODE39 = "1,2,3,4,5,6,7,8,9,0,A,B,C,D,E,F,G,H,I,J,K,L,M,N,O,P,Q,R,S,T,U,V,W,X,Y,Z,-,.,$, ,/,+,%"


        wkTmp = wkStrCompare_CODE39.Split(",")  'チェック用配列生成

        ' True by default: empty or all-space input is accepted, and the result turns False only
        ' after at least one character is found outside the set.
        P_CheckCode39Char = True

        If Trim(InString & Space(1)) = "" Then
            Exit Function
        Else

            'チェック1文字列からチェック用配列にあるか調査
            wkStrErDump = ""
            ' Takes each character by its 1-based position and looks it up in the allowed list.
            ' Under Option Compare Text the equality is case-insensitive, so "a" matches "A" and
            ' is accepted.
            For wkIntCntTop1 = 1 To InString.Length  '先頭の1文字目から最後まで調べる

                wkBln1 = False

                wkStrTarget1 = MjComStringProc.P_GetStringMid(InString, wkIntCntTop1, 1)

                For wkIntCntStr1 = 0 To UBound(wkTmp)

                    If wkStrTarget1 = wkTmp(wkIntCntStr1) Then
                        wkBln1 = True
                        Exit For
                    End If
                Next

                ' Each rejected character is added in 「」 brackets, separated by 、 after the first,
                ' so "A#B?" reports 「#」、「?」. A repeated bad character is listed once for each time
                ' it appears.
                If wkBln1 Then
                Else
                    If Not wkStrErDump = "" Then
                        wkStrErDump = wkStrErDump & "、「" & wkStrTarget1 & "」"
                    Else
                        wkStrErDump = wkStrErDump & "「" & wkStrTarget1 & "」"
                    End If
                End If
            Next

            If Not wkStrErDump = "" Then
                P_CheckCode39Char = False

                wkStrTarget1 = ""
                ' The message lists every allowed character, each in brackets, built from the same
                ' array, so the list shown always matches the check.
                For wkIntCntStr1 = 0 To UBound(wkTmp)  '全配列 0 〜　最後まで
                    wkStrTarget1 = wkStrTarget1 & "「" & wkTmp(wkIntCntStr1) & "」"
                Next

                '問題の文字があった場合
                wkStrErMsg = "CODE39で使用できない文字が含まれています。" & vbCr & vbLf & wkStrErDump & vbCr & vbLf _
                            & "使用できる文字は下記の通りです。" & vbCr & vbLf & wkStrTarget1

                If InBlnAlarm = True Then
                    Call ComMjMsgBox.S_MsgBox(wkStrErMsg, "S", 1)
                End If
            End If

        End If

    End Function

    '▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲
    '
    '   使用期限等の入力チェック（旧　P_GetLimitDateCheck）
    '   　InIntMsgMode  ：０メッセージOFF　１：メッセージON
    '▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲
    Public Function P_GetLimitDateCheckForSubPrj(ByVal InIntCheckMode As Integer, _
            ByVal InIntMsgMode As Integer, ByVal InStrDate As String, _
            ByRef OutStrErrMsg As String) As Boolean

        'InIntCheckMode     0：上限 1ケ月
        '                   1:上限 38ケ月
        '                   2:上限 12ケ月
        '                   10:上限 1ケ月（システム日付側は＋1ケ月）
        '                   11:上限 6ケ月
        '                   12:上限 18ケ月
        '                   13:上限 使用有効期限＋1ケ月のみ
        'InIntMsgMode       0:メッセージ表示　なし
        '                   1:メッセージ表示　あり
        'OutStrErrMsg       エラーがあった時セットする。

        '戻り値   True:正常入力

        Dim wkPubStrMaxDateYMD As String

        Dim wkStrSysDate As String

        Dim msgStr As String
        Dim msgStr1 As String
        Dim msgStr2 As String

        ' Starts False with an empty OutStrErrMsg. Blank input is accepted at once and returns
        ' True; any other input is first normalised with format 0 and must pass P_IsDate.
        P_GetLimitDateCheckForSubPrj = False
        OutStrErrMsg = ""            '戻り値初期化

        If Trim(InStrDate & Space(1)) = "" Then
            P_GetLimitDateCheckForSubPrj = True
            Exit Function
        End If

        '日付の書式を揃える
        InStrDate = MjComStringProc.P_DateFormat2(InStrDate, 0)

        'フォーマットチェック
        If Not MjComStringProc.P_IsDate(InStrDate) Then
            OutStrErrMsg = "入力日付に誤りがあります。"
            If InIntMsgMode = 1 Then
                Call ComMjMsgBox.S_MsgBox(OutStrErrMsg, "S", 1)
            End If
            Exit Function
        End If

        ' wkStrSysDate starts as today from P_GetDayOfNow(0) and is then replaced by the
        ' system-date ceiling of the chosen mode.
        wkStrSysDate = MjComStringProc.P_GetDayOfNow(0)

        ' Each mode sets two ceilings, one from ComMjVariable.PubStrLimitMaxDate and one from
        ' today, both moved forward by the same number of months (1, 38, 12, 1, 6 or 18), together
        ' with a message for each. The input must not be later than either ceiling.
        Select Case InIntCheckMode
            Case 0          '0：使用期限
                wkPubStrMaxDateYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(1, ComMjVariable.PubStrLimitMaxDate), 0)
                wkStrSysDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(1, wkStrSysDate), 0)

                msgStr1 = "認められる日付は " & wkPubStrMaxDateYMD & " [ " & MjComStringProc.P_DateFormat2(wkPubStrMaxDateYMD, 2) & " ] " & vbCrLf _
                            & "(使用有効期限＋1ケ月)までの日付です。"

                msgStr2 = "認められる日付は " & wkStrSysDate & " [ " & MjComStringProc.P_DateFormat2(wkStrSysDate, 2) & " ] " & vbCrLf _
                            & "(システム日付＋1ケ月)までの日付です。"

            Case 1          '1:上限 38ケ月
                wkPubStrMaxDateYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(38, ComMjVariable.PubStrLimitMaxDate), 0)
                wkStrSysDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(38, wkStrSysDate), 0)

                msgStr1 = "認められる日付は " & wkPubStrMaxDateYMD & " [ " & MjComStringProc.P_DateFormat2(wkPubStrMaxDateYMD, 2) & " ] " & vbCrLf _
                            & "(使用有効期限＋38ケ月)までの日付です。"

                msgStr2 = "認められる日付は " & wkStrSysDate & " [ " & MjComStringProc.P_DateFormat2(wkStrSysDate, 2) & " ] " & vbCrLf _
                            & "(システム日付＋38ケ月)までの日付です。"

            Case 2          '2:上限 12ケ月
                wkPubStrMaxDateYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(12, ComMjVariable.PubStrLimitMaxDate), 0)
                wkStrSysDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(12, wkStrSysDate), 0)

                msgStr1 = "認められる日付は " & wkPubStrMaxDateYMD & " [ " & MjComStringProc.P_DateFormat2(wkPubStrMaxDateYMD, 2) & " ] " & vbCrLf _
                            & "(使用有効期限＋12ケ月)までの日付です。"

                msgStr2 = "認められる日付は " & wkStrSysDate & " [ " & MjComStringProc.P_DateFormat2(wkStrSysDate, 2) & " ] " & vbCrLf _
                            & "(システム日付＋12ケ月)までの日付です。"

            Case 10          '10:上限 1ケ月
                wkPubStrMaxDateYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(1, ComMjVariable.PubStrLimitMaxDate), 0)
                wkStrSysDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(1, wkStrSysDate), 0)

                msgStr1 = "認められる日付は " & wkPubStrMaxDateYMD & " [ " & MjComStringProc.P_DateFormat2(wkPubStrMaxDateYMD, 2) & " ] " & vbCrLf _
                            & "(使用有効期限＋1ケ月)までの日付です。"

                msgStr2 = "認められる日付は " & wkStrSysDate & " [ " & MjComStringProc.P_DateFormat2(wkStrSysDate, 2) & " ] " & vbCrLf _
                            & "(システム日付)までの日付です。"

            Case 11     '11:上限 6ケ月
                wkPubStrMaxDateYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(6, ComMjVariable.PubStrLimitMaxDate), 0)
                wkStrSysDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(6, wkStrSysDate), 0)

                msgStr1 = "認められる日付は " & wkPubStrMaxDateYMD & " [ " & MjComStringProc.P_DateFormat2(wkPubStrMaxDateYMD, 2) & " ] " & vbCrLf _
                            & "(使用有効期限＋6ケ月)までの日付です。"

                msgStr2 = "認められる日付は " & wkStrSysDate & " [ " & MjComStringProc.P_DateFormat2(wkStrSysDate, 2) & " ] " & vbCrLf _
                            & "(システム日付＋6ケ月)までの日付です。"

            Case 12     '12:上限 18ケ月
                wkPubStrMaxDateYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(18, ComMjVariable.PubStrLimitMaxDate), 0)
                wkStrSysDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(18, wkStrSysDate), 0)

                msgStr1 = "認められる日付は " & wkPubStrMaxDateYMD & " [ " & MjComStringProc.P_DateFormat2(wkPubStrMaxDateYMD, 2) & " ] " & vbCrLf _
                            & "(使用有効期限＋12ケ月)までの日付です。"

                msgStr2 = "認められる日付は " & wkStrSysDate & " [ " & MjComStringProc.P_DateFormat2(wkStrSysDate, 2) & " ] " & vbCrLf _
                            & "(システム日付＋12ケ月)までの日付です。"

            ' Mode 13 uses the limit-date ceiling for both, so today plays no part and the two
            ' messages are identical.
            Case 13          '13:上限 1ケ月 下限 なし
                wkPubStrMaxDateYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(1, ComMjVariable.PubStrLimitMaxDate), 0)
                wkStrSysDate = wkPubStrMaxDateYMD

                msgStr1 = "認められる日付は " & wkPubStrMaxDateYMD & " [ " & MjComStringProc.P_DateFormat2(wkPubStrMaxDateYMD, 2) & " ] " & vbCrLf _
                            & "(使用有効期限＋1ケ月)までの日付です。"

                msgStr2 = msgStr1

            ' Unlisted modes move both ceilings one month but leave the messages empty, so a
            ' rejected date in such a mode returns False with an empty OutStrErrMsg.
            Case Else
                wkPubStrMaxDateYMD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(1, ComMjVariable.PubStrLimitMaxDate), 0)
                wkStrSysDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(1, wkStrSysDate), 0)
                msgStr1 = ""
                msgStr2 = ""
        End Select

        ' The message chosen belongs to the smaller ceiling, the one that actually limits the
        ' date: if limit date plus N months comes before today plus N months, msgStr1 is used,
        ' otherwise msgStr2. The comparison is between format-0 strings.
        If wkPubStrMaxDateYMD < wkStrSysDate Then       '最大値の小さいほう
            msgStr = msgStr1
        Else
            msgStr = msgStr2
        End If

        ' All three tests compare format-0 date strings as text, including the fixed floor
        ' "1945/01/01", so they hold only while format 0 produces text shaped like that literal
        ' that sorts in date order. A date within both ceilings and not before the floor returns
        ' True.
        If wkPubStrMaxDateYMD >= MjComStringProc.P_DateFormat2(InStrDate, 0) Then

            If wkStrSysDate >= MjComStringProc.P_DateFormat2(InStrDate, 0) Then

                If "1945/01/01" <= MjComStringProc.P_DateFormat2(InStrDate, 0) Then

                    P_GetLimitDateCheckForSubPrj = True

                Else
                    OutStrErrMsg = "設定日付が古すぎます。認められる日付は 1945/01/01[" & MjComStringProc.P_DateFormat2("1945/01/01", 2) & "] 以降の日付です。"
                    If InIntMsgMode = 1 Then
                        Call ComMjMsgBox.S_MsgBox(OutStrErrMsg, "S", 1)
                    End If
                    Exit Function
                End If

            Else
                OutStrErrMsg = msgStr
                If InIntMsgMode = 1 Then
                    Call ComMjMsgBox.S_MsgBox(OutStrErrMsg, "S", 1)
                End If
                Exit Function
            End If

        Else
            OutStrErrMsg = msgStr
            If InIntMsgMode = 1 Then
                Call ComMjMsgBox.S_MsgBox(OutStrErrMsg, "S", 1)
            End If
            Exit Function
        End If

    End Function
   
    '通貨チェック
    Public Function P_CurrencyCheck(ByVal InString As String, ByVal InPlusMinusMode As Integer, _
            ByVal InSen As Integer, ByVal InAlarm As Integer) As Boolean


        Dim wkCurrencyNum As Double
        Dim wkCurrencyNum2 As Integer
        Dim wkMsg As String

        ' Stays False until every enabled test passes. Failing tests set wkMsg and reach Jump,
        ' where the alarm is shown if InAlarm is 1; non-numeric input reaches Jump by skipping the
        ' Else block. The amount is first formatted by P_NumFormatVB with four decimals and
        ' converted back to Double.
        P_CurrencyCheck = False

        '金額Chk
        If Not IsNumeric(Trim(InString & Space(1))) Then
            '数字かどうか？
            wkMsg = "金額値に誤りがあります。"
        Else
            '数値に変換
            wkCurrencyNum = MjComStringProc.P_NumFormatVB(InString, "0.0000")

            '負の数は可能かどうか？
            If InPlusMinusMode = 0 Then
                '負の数は不可で負かどうか？
                If wkCurrencyNum < 0 Then
                    ' Negative amounts are refused only when InPlusMinusMode is 0; any other mode
                    ' lets them through.
                    wkMsg = "マイナス金額は入力できません。"
                    GoTo Jump
                End If
            End If

            '円未満は可能かどうか？
            wkCurrencyNum2 = CInt(MjComStringProc.P_Kirisute(CStr(wkCurrencyNum)))

            ' With InSen 1 the value is compared with a whole number obtained through P_Kirisute
            ' and CInt, so any fractional part makes them differ: 100.5 fails, 100 passes.
            If InSen = 1 Then
                '円未満・銭は不可の場合
                If wkCurrencyNum2 <> wkCurrencyNum Then
                    wkMsg = "円未満の単位は入力できません。"
                    GoTo Jump
                End If
            End If

            ' A successful check leaves before Jump, so no message is shown.
            P_CurrencyCheck = True
            Exit Function
        End If

Jump:

        'エラー時にメッセージを表示する条件に該当するとき
        If InAlarm = 1 Then
            ' InAlarm 1 shows whichever message the failing test set.
            Call ComMjMsgBox.S_MsgBox(wkMsg, "S", 1)
        End If

    End Function

    '消費税額計算関数
    Public Function P_GetShohizeigaku(ByVal InStrMoney As String, ByVal InStrZeiritsu As String, _
            ByVal InStrRound As String, ByVal InStrZeishori As String) As Integer

        'InStrZeishori      '0：外税　1：内税

        Dim wkMoney As Double
        Dim wkShohizeigaku As Double
        Dim wkZeiritsu As Double

        ' A non-numeric amount counts as 0 and so gives 0 tax; a non-numeric rate falls back to 5
        ' percent.
        If IsNumeric(InStrMoney) Then
            wkMoney = CDbl(InStrMoney)
        Else
            wkMoney = 0
        End If

        If IsNumeric(InStrZeiritsu) Then
            wkZeiritsu = CDbl(InStrZeiritsu)
        Else
            wkZeiritsu = 5 'デフォルト
        End If

        ' "0" treats the amount as excluding tax and taxes it at rate/100: 1000 at 8 gives 80. Any
        ' other value treats it as including tax and extracts amount / (100 + rate) × rate: 1080
        ' at 8 gives 1080 / 108 × 8 = 80.
        If InStrZeishori = "0" Then     '外税
            ' A rounding code other than "0", "1" or "2" matches no Case and leaves wkShohizeigaku
            ' at 0, so the tax returned is 0.
            Select Case InStrRound      '処理区分(端数処理 0：切り捨て　1：四捨五入　2:切り上げ)
                Case "0"
                    ' Int rounds toward negative infinity, so a negative tax of -12.5 becomes -13,
                    ' not -12.
                    wkShohizeigaku = Int(wkMoney * (wkZeiritsu / 100))
                Case "1"
                    wkShohizeigaku = MjComStringProc.P_Round(CStr(wkMoney * (wkZeiritsu / 100)), 1)
                Case "2"
                    wkShohizeigaku = MjComStringProc.P_RoundUp(CStr(wkMoney * (wkZeiritsu / 100)))
            End Select

        Else                            '内税
            Select Case InStrRound      '処理区分(端数処理 0：切り捨て　1：四捨五入　2:切り上げ)
                Case "0"
                    wkShohizeigaku = Int((wkMoney / (100 + wkZeiritsu)) * wkZeiritsu)
                Case "1"
                    wkShohizeigaku = MjComStringProc.P_Round(CStr((wkMoney / (100 + wkZeiritsu)) * wkZeiritsu), 1)
                Case "2"
                    wkShohizeigaku = MjComStringProc.P_RoundUp(CStr((wkMoney / (100 + wkZeiritsu)) * wkZeiritsu))
            End Select

        End If

        ' The final Int truncates anything P_Round or P_RoundUp left fractional, and the result is
        ' converted to Integer on return.
        P_GetShohizeigaku = Int(wkShohizeigaku)

    End Function

    ' * 機能      : 画面サイズ取得関数
    ' * 戻り値    : プライマリ画面の幅または高さ（ピクセル）
    ' * 引数      : InStrGetMode  "W":幅　それ以外:高さ
    Public Function P_GetScreeSize(ByVal InStrGetMode As String) As Integer

        ' Upper-casing plus Option Compare Text means "w" or "W" gives the width; anything else,
        ' including an empty string, gives the height. Bounds covers the whole primary screen,
        ' taskbar included.
        If StrConv(InStrGetMode, VbStrConv.Uppercase) = "W" Then
            Return System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Else
            Return System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        End If

    End Function

    '消費税額計算変換関数
    Public Function P_GetShohizeiChangeHoho(ByVal InIntMode As Integer, ByVal InStrMoney As String, _
            ByVal InStrZeiritsu As String, ByVal InStrRound As String) As String

        'InIntMode      0：内税から外税
        '               1：外税から内税

        Dim wkMinus As Boolean
        Dim wkMoney As Double
        Dim wkShohizeigaku As Double
        Dim wkZeiritsu As Double

        ' Returns "0" when the amount is not numeric.
        P_GetShohizeiChangeHoho = CStr(0)

        If Not IsNumeric(InStrMoney) Then
            Exit Function
        End If

        wkMinus = False
        wkMoney = CDbl(InStrMoney)

        ' The sign is removed before the conversion and put back after rounding, so rounding works
        ' on the magnitude: -1080 converts exactly like 1080 and then becomes negative again.
        If wkMoney < 0 Then
            wkMoney = wkMoney * -1
            wkMinus = True
        End If

        wkZeiritsu = CDbl(InStrZeiritsu)

        If InIntMode = 0 Then       '0：内税から外税
            ' Mode 0 removes tax: 1080 at rate 8 gives 1080 / 108 × 100 = 1000.
            wkShohizeigaku = (wkMoney / (100 + wkZeiritsu)) * 100
        Else                    '外税から内税
            ' Mode 1 adds the tax that P_GetShohizeigaku computes as excluded tax (flag "0") with
            ' the same rounding code: 1000 at 8 gives 80 + 1000 = 1080. The Double amount is
            ' converted to String for that call.
            wkShohizeigaku = P_GetShohizeigaku(wkMoney, InStrZeiritsu, InStrRound, CStr(0))
            wkShohizeigaku = wkShohizeigaku + wkMoney
        End If

        '端数処理
        Select Case InStrRound      '処理区分(端数処理 0：切り捨て　1：四捨五入　2:切り上げ)
            Case "0"
                wkShohizeigaku = Int(wkShohizeigaku)
            Case "1"
                wkShohizeigaku = MjComStringProc.P_Round(CStr(wkShohizeigaku), 1)
            Case "2"
                wkShohizeigaku = MjComStringProc.P_RoundUp(CStr(wkShohizeigaku))
        End Select

        ' The rounding step above leaves the value unrounded for codes other than "0"–"2"; CInt
        ' then rounds it to the nearest whole number, halves to even, before P_NumFormatVB formats
        ' it with "0".
        If wkMinus = True Then
            wkShohizeigaku = wkShohizeigaku * -1
        End If

        '書式編集
        P_GetShohizeiChangeHoho = MjComStringProc.P_NumFormatVB(CStr(CInt(wkShohizeigaku)), "0")

    End Function

    'ProcessClass版
    '戻り値なし、起動したプログラムの終了後に自プログラムにフォーカスを戻す
    ' 機能：他のＥＸＥとしてのプログラムの実行 （プログラム終了まで待つ）
    ' InStrExeName          起動したいＥＸＥのフルパス
    ' InStrArgString        アプリケーションに渡す引数
    ' InFormObject          待機中に非表示にする画面
    Public Sub S_OtherExeStartWait(ByVal InStrExeName As String, ByVal InStrArgString As String, _
            ByVal InFormObject As Object)

        Dim myPro As System.Diagnostics.Process
        Dim wkPSINFO As System.Diagnostics.ProcessStartInfo
        Dim msgWork As String

        ' Dir returns an empty string when the path does not exist, so a missing EXE shows its
        ' path with "無し" and nothing is hidden or started.
        If Dir(InStrExeName) = "" Then
            msgWork = InStrExeName & " 無し"
            Call ComMjMsgBox.S_MsgBox(msgWork, "S", 1)
            Exit Sub
        End If

        '画面を非表示とする。
        Call InFormObject.Hide()
        '非表示とメニューを閉じるのを待機の前に画面へ反映させる
        System.Windows.Forms.Application.DoEvents()

        ' A Process object, rather than Shell, provides the WaitForExit call below that blocks
        ' until the started program ends.
        myPro = New System.Diagnostics.Process()

        '設定クラスの取得
        wkPSINFO = myPro.StartInfo

        'EXEファイル名を指定する
        wkPSINFO.FileName = P_ExeNameForProcess(InStrExeName)

        'コマンドラインオプション
        wkPSINFO.Arguments = P_ArgStringForProcess(InStrArgString)

        'プログラム起動時のウィンドウサイズ指定
        wkPSINFO.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal

        ' Setting wkPSINFO to Nothing only drops the local reference; FileName, Arguments and
        ' WindowStyle stay on myPro.StartInfo for Start.
        wkPSINFO = Nothing

        'プロセスを起動する
        myPro.Start()

        'プログラムが終了するまで待機 （起動したＥＸＥが終了するまでは，スタート元は待機）
        myPro.WaitForExit()

        ' Mono (X11)：Shift・Ctrl・Alt の押下は Mono が自分で覚えていて、画面が X のフォーカスを失った時にだけ消す
        ' （X11Keyboard.ResetKeyState）。ウィンドウマネージャの無い X では非表示の間にその時が来ず、起動した画面が
        ' 出るまで押していた Shift の離しはそのプログラムに届くので、戻った画面の次の F キーが SHIFT+F キーになる。
        ' フォーカスを失った時と同じく消してから画面を戻す（Windows・X11 以外では objKeyboard が Nothing）。
        Dim objKeyboard As Object = Type.GetType("System.Windows.Forms.XplatUIX11, " & GetType(System.Windows.Forms.Form).Assembly.FullName)?.GetField("Keyboard", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' objKeyboard is late bound, so ResetKeyState is looked up at run time; the field itself
        ' is read by reflection from the Windows Forms assembly, and the ?. stops the chain when
        ' the X11 type does not exist.
        If objKeyboard IsNot Nothing Then Call objKeyboard.ResetKeyState(IntPtr.Zero, Nothing)

        ' WaitForExit has held the UI thread until the child exited. The form is then enabled,
        ' shown, activated and brought to the front in that order so it regains focus;
        ' InFormObject is late bound, so any object with these members works.
        InFormObject.Enabled = True

        Call InFormObject.Show()
        Call InFormObject.Activate()
        Call InFormObject.BringToFront()

    End Sub

    ' 機能：起動するEXEのパス。Mono では \ を / にする（起動されたプログラムの My.Application.Info.DirectoryPath が
    '       EXEのフォルダになるように。\ のままでは /path/bin\X.exe のフォルダが /path になる）。
    Private Function P_ExeNameForProcess(ByVal InStrExeName As String) As String
        ' Type.GetType("Mono.Runtime") returns Nothing on the Microsoft runtime, so there the path
        ' is returned unchanged. On Mono "/app/bin\X.exe" becomes "/app/bin/X.exe".
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Return InStrExeName
        End If
        Return InStrExeName.Replace("\", "/")
    End Function

    ' 機能：URL・文書（ヘルプの PDF など）を開く起動情報。Windows はそのまま渡す（シェルが既定のアプリで開く）。
    '       Mono の Process.Start(URL・文書) は開けない（文書は実行しようとする）ので、デスクトップの開き役
    '       xdg-open に渡す（パスの \ は / にする）。
    Public Function P_ShellOpenForProcess(ByVal InStrTarget As String) As System.Diagnostics.ProcessStartInfo
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Return New System.Diagnostics.ProcessStartInfo(InStrTarget)
        End If
        ' The target passes through P_ExeNameForProcess and then P_ArgStringForProcess, so
        ' backslashes become slashes and the whole path is one single-quoted argument.
        ' UseShellExecute False makes Process start xdg-open directly with that argument.
        P_ShellOpenForProcess = New System.Diagnostics.ProcessStartInfo("xdg-open", P_ArgStringForProcess(P_ExeNameForProcess(InStrTarget)))
        P_ShellOpenForProcess.UseShellExecute = False
    End Function

    ' 機能：起動するプログラムに渡す引数文字列（タブ区切りの1行）をそのまま届ける。
    '       Windows は文字列をそのまま渡す。Mono は引数をシェルの規則で分けるので（タブは区切り、\ は
    '       エスケープ）、1つの引数として単引用符で囲む。受け側は P_GetCommandLine で元の1行に戻る。
    Private Function P_ArgStringForProcess(ByVal InStrArgString As String) As String
        ' Empty or Nothing arguments are returned as they are on either runtime, so no empty
        ' quotes are added.
        If Type.GetType("Mono.Runtime") Is Nothing OrElse (InStrArgString & "") = "" Then
            Return InStrArgString
        End If
        ' Each single quote inside is closed, escaped and reopened: a'b becomes 'a'\''b'. Tabs and
        ' backslashes inside the quotes pass through literally.
        Return "'" & InStrArgString.Replace("'", "'\''") & "'"
    End Function

    'Shell関数利用
    ' 機能：他のＥＸＥとしてのプログラムの実行
    Public Sub S_OtherExeStartOnly(ByVal InStrExeName As String, ByVal InStrArgString As String)

        Dim msgWork As String

        If Dir(InStrExeName) = "" Then
            msgWork = InStrExeName & " 無し"
            Call ComMjMsgBox.S_MsgBox(msgWork, "S", 1)
            Exit Sub
        End If

        ' Shell starts the program and does not wait. Unlike S_OtherExeStartWait, the argument
        ' string is appended after a space as it is, without the Mono quoting from
        ' P_ArgStringForProcess.
        If Trim(InStrArgString & Space(1)) = "" Then
            Call Shell(P_ExeNameForProcess(InStrExeName), AppWinStyle.NormalFocus)
        Else
            Call Shell(P_ExeNameForProcess(InStrExeName) & " " & InStrArgString, AppWinStyle.NormalFocus)
        End If

    End Sub

    ' ファイルに関連付けられた操作をディスクファイルに適用する
    ' InStrFileName：起動するファイル　ドキュメントの場合は関連付けられたアプリで開く
    ' InIntHandle  ：ウインドウハンドル
    Public Sub S_OtherExeShellExecute(ByVal InStrFileName As String, ByVal InIntHandle As Integer)

        Dim msgWork As String

        If Dir(InStrFileName) = "" Then
            msgWork = InStrFileName & " 無し"
            Call ComMjMsgBox.S_MsgBox(msgWork, "S", 1)
            Exit Sub
        End If

        ' Calls the ANSI ShellExecuteA with the "Open" verb, no parameters and an empty working
        ' directory. The return value is ignored, so a file that cannot be opened produces no
        ' message here.
        ShellExecute(InIntHandle, "Open", InStrFileName, vbNullString, "", SW_SHOWNORMAL)

    End Sub

    '車型式-指定番号・類別区分番号をキーに車種マスタを新規作成または更新する
    '<param name="InStrKatashikiNo">車型式-指定番号</param>
    '<param name="InStrRuibetsuNo">類別区分番号</param>
    '<param name="InData">項目番号(3桁)＋値 をタブ区切りで並べたデータ</param>
    Public Sub S_UpdateKatashikiRuibetsuData(ByVal InStrKatashikiNo As String, ByVal InStrRuibetsuNo As String, _
            ByVal InData As String)

        Dim i As Integer
        Dim PutData As String
        Dim tmpKatashikiInRuibetsuno As String
        Dim tmpDatano As String
        Dim tmpData() As String
        ' Slots 0–49 match the item numbers in InData. Slot 0 is never written to a column, and
        ' slots 37 and 38 are replaced by the key arguments when the row is inserted.
        Dim tmpOutData(49) As String
        Dim upKbn As Integer

        Dim SqlStr As String
        Dim InSqlStr As String
        Dim upsqlstr As String

        Dim tmpWhr As String

        Dim tmpPutCnt As Integer

        ' Numeric keys are zero-padded to six digits, so "123" is stored and matched as "000123";
        ' non-numeric keys are kept as given.
        If IsNumeric(InStrKatashikiNo) Then         '車型式-指定番号
            InStrKatashikiNo = MjComStringProc.P_NumFormatVB(InStrKatashikiNo, "000000")
        End If

        If IsNumeric(InStrRuibetsuNo) Then          '類別区分番号
            InStrRuibetsuNo = MjComStringProc.P_NumFormatVB(InStrRuibetsuNo, "000000")
        End If

        ' Doubling single quotes lets the keys sit inside the SQL string literals of both the
        ' lookup and the final statement.
        InStrKatashikiNo = Replace(InStrKatashikiNo, "'", "''")
        InStrRuibetsuNo = Replace(InStrRuibetsuNo, "'", "''")

        '１　まず車型式、類別が既にあるか確認
        tmpWhr = "WHERE "
        tmpWhr = tmpWhr & "(KatashikiNo ='" & InStrKatashikiNo & "') AND "
        tmpWhr = tmpWhr & "(RuibetsuNo = '" & InStrRuibetsuNo & "') "

        ' An existing row with both keys selects update mode (2); otherwise insert mode (1) is
        ' used.
        If ComMjOLE.P_GetRecCount("TblMfCarKind", tmpWhr) > 0 Then
            '更新モード
            upKbn = 2
        Else
            '新規モード
            upKbn = 1
        End If

        '０　入力データを配列にする
        For i = 0 To UBound(tmpOutData)
            ' Every slot starts empty so unset items read as blank in the checks below.
            tmpOutData(i) = ""
        Next

        ' Each tab-separated token is a three-digit item number followed by its value: "001ABC"
        ' puts "ABC" into slot 1. Blank tokens are skipped, and a later token with the same number
        ' overwrites an earlier one.
        tmpData = InData.Split(vbTab)

        For i = 0 To UBound(tmpData)

            If Not Trim(tmpData(i) & Space(1)) = "" Then
                tmpDatano = MjComStringProc.P_GetStringLeft(tmpData(i), 3)  '項目番号
                tmpKatashikiInRuibetsuno = MjComStringProc.P_GetStringRight(tmpData(i), tmpData(i).Length - 3) '値
                ' Int converts the three-character prefix into the slot index; the value is
                ' everything after those three characters.
                tmpOutData(Int(tmpDatano)) = tmpKatashikiInRuibetsuno & ""
            End If
        Next

        '0件なら終了
        tmpPutCnt = 0
        ' Counts non-blank slots from 1 upward; when there are none, nothing is written.
        For i = 1 To UBound(tmpOutData)
            If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                tmpPutCnt = tmpPutCnt + 1
            End If
        Next

        If tmpPutCnt = 0 Then
            Exit Sub
        End If

        '数値の項目に数値以外が入ることを禁止
        For i = 0 To UBound(tmpOutData)
            Select Case i
                ' These are the numeric columns: a non-numeric value is blanked, and a numeric one
                ' passes through P_ConverNumricTypeDelComma before it goes into the SQL.
                Case 9, 10, 11, 12, 13, 14, 15, 17, 18, 19, 20, 23, 28, 29, 30, 31, 32, 33, 35, 44
                    If Not IsNumeric(Trim(tmpOutData(i) & Space(1))) Then
                        tmpOutData(i) = ""
                    Else
                        tmpOutData(i) = MjComStringProc.P_ConverNumricTypeDelComma(tmpOutData(i))
                    End If
            End Select
        Next

        '２　新規ならInsert,更新ならupdate
        If upKbn = 1 Then
            'insert
            InSqlStr = "INSERT INTO TblMfCarKind"
            InSqlStr = InSqlStr & " ("
            InSqlStr = InSqlStr & "CarName, "           ' 1 '文字
            InSqlStr = InSqlStr & "KindOfCar, "         ' 2 '文字
            InSqlStr = InSqlStr & "JidoshaShubetsu, "   ' 3 '文字
            InSqlStr = InSqlStr & "Grade, "             ' 4 '文字
            InSqlStr = InSqlStr & "Youto, "             ' 5 '文字
            InSqlStr = InSqlStr & "JikaJigyoKbn, "      ' 6 '文字
            InSqlStr = InSqlStr & "ShataiKeijo, "       ' 7 '文字
            InSqlStr = InSqlStr & "Katashiki, "         ' 8 '文字
            InSqlStr = InSqlStr & "JoshaTeiin1, "       ' 9 '数
            InSqlStr = InSqlStr & "JoshaTeiin2, "       '10 '数
            InSqlStr = InSqlStr & "SadaiSekisai1, "     '11 '数
            InSqlStr = InSqlStr & "SadaiSekisai2, "     '12 '数
            InSqlStr = InSqlStr & "SharyoJuryo, "       '13 '数
            InSqlStr = InSqlStr & "sharyoSojuryo1, "    '14 '数
            InSqlStr = InSqlStr & "sharyoSojuryo2, "    '15 '数
            InSqlStr = InSqlStr & "GendokiKatashiki, "  '16 '文字
            InSqlStr = InSqlStr & "SizeNagasa, "        '17 '数
            InSqlStr = InSqlStr & "SizeHaba, "          '18 '数
            InSqlStr = InSqlStr & "SizeTakasa, "        '19 '数
            InSqlStr = InSqlStr & "SoHaikiryo, "        '20 '数
            InSqlStr = InSqlStr & "SoHaikiryoView, "    '21 '文字
            InSqlStr = InSqlStr & "HaikiryoUnit, "      '22 '文字
            InSqlStr = InSqlStr & "SoHaikiryo2, "       '23 '数
            InSqlStr = InSqlStr & "SoHaikiryoView2, "   '24 '文字
            InSqlStr = InSqlStr & "HaikiryoUnit2, "     '25 '文字
            InSqlStr = InSqlStr & "NenryoShurui, "      '26 '文字
            InSqlStr = InSqlStr & "NenryoKbnNo, "       '27 '文字
            InSqlStr = InSqlStr & "JikuJuMaeMae, "      '28 '数
            InSqlStr = InSqlStr & "JikuJuMaeAto, "      '29 '数
            InSqlStr = InSqlStr & "JikuJuAtoMae, "      '30 '数
            InSqlStr = InSqlStr & "JikuJuAtoAto, "      '31 '数
            InSqlStr = InSqlStr & "PriceNewCar, "       '32 '数
            InSqlStr = InSqlStr & "ShutokuZei, "        '33 '数
            InSqlStr = InSqlStr & "Hensokuki, "         '34 '文字
            InSqlStr = InSqlStr & "Doors, "             '35 '数
            InSqlStr = InSqlStr & "MadeCountry, "       '36 '文字
            InSqlStr = InSqlStr & "KatashikiNo, "       '37 '文字
            InSqlStr = InSqlStr & "RuibetsuNo, "        '38 '文字
            InSqlStr = InSqlStr & "YobiStr1, "          '39 '文字
            InSqlStr = InSqlStr & "YobiStr2, "          '40 '文字
            InSqlStr = InSqlStr & "YobiStr3, "          '41 '文字
            InSqlStr = InSqlStr & "YobiStr4, "          '42 '文字
            InSqlStr = InSqlStr & "YobiStr5, "          '43 '文字
            InSqlStr = InSqlStr & "SortId, "            '44 '数
            InSqlStr = InSqlStr & "CreateDay, "         '45 '日付
            InSqlStr = InSqlStr & "CreateUser, "        '46 '文字
            InSqlStr = InSqlStr & "UpdateDay, "         '47 '日付
            InSqlStr = InSqlStr & "UpdateUser, "        '48 '文字
            InSqlStr = InSqlStr & "DeleteFlg) "         '49 '文字    

            ' VALUES is built in the same index order as the column list above, 1 to 49. Index 0
            ' matches no Case and adds nothing, and case 49 closes the parenthesis, so the two
            ' lists must stay aligned one for one.
            PutData = "values ("
            For i = 0 To UBound(tmpOutData)
                Select Case i
                    Case 1, 2, 3, 4, 5, 6, 7, 8, 16, 21, 22, 24, 25, 26, 27, 34, 36, 39, 40, 41, 42, 43    '文字
                        PutData = PutData & "'" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "

                    Case 37                          '車型式-指定番号 TEXT

                        PutData = PutData & "'" & InStrKatashikiNo & "', "

                    Case 38                          '類別区分番号 TEXT

                        PutData = PutData & "'" & InStrRuibetsuNo & "', "

                    ' Numeric slots blanked above become 0 here, so every numeric column gets a
                    ' value.
                    Case 9, 10, 11, 12, 13, 14, 15, 17, 18, 19, 20, 23, 28, 29, 30, 31, 32, 33, 35, 44      '数値

                        '数値の項目に数値以外が入ることを禁止
                        If Not IsNumeric(Trim(tmpOutData(i) & Space(1))) Then
                            PutData = PutData & "0, "
                        Else
                            PutData = PutData & "" & Trim(tmpOutData(i) & Space(1)) & ", "
                        End If

                    ' The create and update stamps both take P_GetDayOfNow(1), and both user
                    ' columns take the current user id.
                    Case 45, 47                     'CreateDay, UpdateDay
                        PutData = PutData & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "

                    Case 46, 48                     'CreateUser, UpdateUser

                        PutData = PutData & "'" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "', "

                    Case 49                         'DeleteFlg(文字)

                        ' DeleteFlg defaults to '0' when no value was given for item 49.
                        If Trim(tmpOutData(i) & Space(1)) = "" Then
                            PutData = PutData & "'0') "
                        Else
                            PutData = PutData & "'" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "') "
                        End If
                End Select
            Next

            SqlStr = InSqlStr & PutData

        Else
            'update

            upsqlstr = "UPDATE TblMfCarKind "
            upsqlstr = upsqlstr & "SET "

            '空白の項目は更新しない
            For i = 0 To UBound(tmpOutData)
                ' Most columns are written only when non-blank, so a partial data string leaves
                ' the other columns alone. KindOfCar (2), SoHaikiryoView (21), HaikiryoUnit (22),
                ' SoHaikiryoView2 (24) and HaikiryoUnit2 (25) are always written, so a blank value
                ' clears them. Slots 0, 37, 38, 45–48 write nothing; the keys stay in the WHERE
                ' clause.
                Select Case i
                    Case 0
                    Case 1
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "CarName='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 2
                        upsqlstr = upsqlstr & "KindOfCar='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                    Case 3
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "JidoshaShubetsu='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 4
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "Grade='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 5
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "Youto='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 6
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "JikaJigyoKbn='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 7
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "ShataiKeijo='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 8
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "Katashiki='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 9

                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            ' Numeric columns are written without quotes, although the value still
                            ' passes through P_GetForDbSetString.
                            upsqlstr = upsqlstr & "JoshaTeiin1=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 10
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "JoshaTeiin2=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 11
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SadaiSekisai1=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 12
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SadaiSekisai2=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 13
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SharyoJuryo=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 14
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "sharyoSojuryo1=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 15
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "sharyoSojuryo2=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 16
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "GendokiKatashiki='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 17
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SizeNagasa=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 18
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SizeHaba=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 19
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SizeTakasa=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 20
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SoHaikiryo=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 21
                        upsqlstr = upsqlstr & "SoHaikiryoView='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                    Case 22
                        upsqlstr = upsqlstr & "HaikiryoUnit='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                    Case 23
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SoHaikiryo2=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 24
                        upsqlstr = upsqlstr & "SoHaikiryoView2='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                    Case 25
                        upsqlstr = upsqlstr & "HaikiryoUnit2='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                    Case 26
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "NenryoShurui='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 27
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "NenryoKbnNo='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 28
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "JikuJuMaeMae=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 29
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "JikuJuMaeAto=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 30
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "JikuJuAtoMae=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 31
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "JikuJuAtoAto=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 32
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "PriceNewCar=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 33
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "ShutokuZei=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 34
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "Hensokuki='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 35
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "Doors=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 36
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "MadeCountry='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If

                    Case 37
                    Case 38
                    Case 39
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "YobiStr1='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 40
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "YobiStr2='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 41
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "YobiStr3='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 42
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "YobiStr4='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 43
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "YobiStr5='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                    Case 44
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "SortId=" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & ", "
                        End If
                    Case 45
                    Case 46
                    Case 49
                        If Not Trim(tmpOutData(i) & Space(1)) = "" Then
                            upsqlstr = upsqlstr & "DeleteFlg='" & MjComStringProc.P_GetForDbSetString(Trim(tmpOutData(i) & Space(1))) & "', "
                        End If
                End Select
            Next

            ' Every SET item ends with a comma, and these two stamps always close the list, so the
            ' statement stays valid even when they are the only change.
            upsqlstr = upsqlstr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
            upsqlstr = upsqlstr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "

            upsqlstr = upsqlstr & "WHERE "
            upsqlstr = upsqlstr & "(KatashikiNo ='" & InStrKatashikiNo & "') AND "
            upsqlstr = upsqlstr & "(RuibetsuNo = '" & InStrRuibetsuNo & "') "

            SqlStr = upsqlstr
        End If

        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                                 IsolationLevel.ReadCommitted)

        ' PubCnDat is used as it is: unlike the other writers, this method does not open the data
        ' database, so the caller must already have it open.
        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(SqlStr, _
                                 ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()
            MjTransStr.Commit()

        Catch ex As Exception
            ' On failure the transaction is rolled back and the error text plus the SQL go to
            ' S_DebugPrintCommon; the caller gets no result to check.
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString _
                                 & "S_UpdateKatashikiRuibetsuData Error" & vbCrLf _
                                 & SqlStr)
        End Try

        MjTransStr.Dispose()

    End Sub

    '発送№(OrderNo)を指定し、見積書・納品書・請求書の印刷日付を更新
    Public Sub S_UpdateHanbaiPrintDate(ByVal InStrOrderNo As String, ByVal InIntTargetField As Integer)

        'InIntTargetField  1：見積書日付　2：納品書日付　上記以外：請求書日付 

        Dim sqlstr As String
        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand

        Dim MjMsg As String         'メッセージ
        Dim TransAct As Boolean
        Dim wkOpenMode As Boolean

        ' A non-numeric order number stops the call before any database work.
        If Not IsNumeric(Trim(InStrOrderNo & "")) Then      '発送№が未入力
            Exit Sub
        End If

        TransAct = False

        ' If the main program does not hold the data database open, it is opened here, and
        ' TransAct records that this method has to close it at the end.
        If Not ComMjOLE.PubBlnOpenModeData Then     'メインプログラムがModeDataでOPENしていない

            wkOpenMode = ComMjOLE.P_JetMdbOpenDataMDB()

            If Not wkOpenMode Then
                MjMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call ComMjMsgBox.S_MsgBox(MjMsg, "S", 1)
                Exit Sub
            End If

            TransAct = True

        End If

        ' Used-car mode (ComUsrProdKind.ProductUsed) writes to TblDtOrderHanMain; every other
        ' product kind writes to TblDtOrderMain.
        Select Case ComMjVariable.PubIntProductOfKind
            Case ComUsrProdKind.ProductUsed       '中古の場合

                sqlstr = "UPDATE TblDtOrderHanMain "

            Case Else                   '新車の場合

                sqlstr = "UPDATE TblDtOrderMain "

        End Select

        sqlstr = sqlstr & "SET "
       
        ' Whichever date column is chosen receives today's date from P_GetDayOfNow(0), together
        ' with the update stamps.
        Select Case InIntTargetField
            Case 1    '1：見積書日付
                sqlstr = sqlstr & "DatePrintEstimate='" & MjComStringProc.P_GetDayOfNow(0) & "', "
            Case 2    '2：納品書日付
                sqlstr = sqlstr & "DatePrintNohinsho='" & MjComStringProc.P_GetDayOfNow(0) & "', "
            Case Else '請求書日付 
                sqlstr = sqlstr & "DatePrintSeikyusho='" & MjComStringProc.P_GetDayOfNow(0) & "', "
        End Select

        sqlstr = sqlstr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
        sqlstr = sqlstr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "

        sqlstr = sqlstr & "WHERE "
        ' Int truncates the order number, so "12.7" targets OrderNo 12.
        sqlstr = sqlstr & "(OrderNo =" & Int(InStrOrderNo) & ") "

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                                IsolationLevel.ReadCommitted)

        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(sqlstr, _
                                     ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()

            'コミット
            MjTransStr.Commit()

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString _
                                    & "S_UpdateHanbaiPrintDate Error" & vbCrLf & sqlstr)
        End Try

        'トランザクション開放
        MjTransStr.Dispose()

        ' Closes only a connection this method opened itself and leaves the main program's
        ' connection open.
        If TransAct = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

    End Sub

    '発送№(OrderNo)を指定し、見積書・納品書・請求書の印刷日付を指定値で更新
    Public Function P_UpdateHanbaiPrintDate(ByVal InStrOrderNo As String, _
            ByVal InIntTargetField As Integer, ByVal InStrData As String) As Boolean

        'InStrData     0:日付をクリア　　1:現在の日付で更新　　それ以外:指定日付で更新

        Dim sqlstr As String
        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand

        Dim wkStrData As String

        Dim WkDateS As String

        Dim MjMsg As String         'メッセージ
        Dim TransAct As Boolean
        Dim wkOpenMode As Boolean

        P_UpdateHanbaiPrintDate = False

        If Not IsNumeric(Trim(InStrOrderNo & "")) Then      '発送№が未入力
            Exit Function
        End If

        ' "0" writes an empty date, "1" today's date, and anything else must be a valid date,
        ' normalised with format 0. Otherwise the function returns False without touching the
        ' database.
        wkStrData = Trim(InStrData & Space(1))
        If wkStrData = "0" Then
            WkDateS = ""
        ElseIf wkStrData = "1" Then
            WkDateS = MjComStringProc.P_GetDayOfNow(0)
        Else
            If MjComStringProc.P_IsDate((Trim(InStrData & Space(1)))) Then
                WkDateS = MjComStringProc.P_DateFormat2(Trim(InStrData & Space(1)), 0)
            Else
                Exit Function
            End If
        End If

        TransAct = False

        If Not ComMjOLE.PubBlnOpenModeData Then     'メインプログラムがModeDataでOPENしていない

            wkOpenMode = ComMjOLE.P_JetMdbOpenDataMDB()

            If Not wkOpenMode Then
                MjMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call ComMjMsgBox.S_MsgBox(MjMsg, "S", 1)
                Exit Function
            End If

            TransAct = True

        End If

        Select Case ComMjVariable.PubIntProductOfKind
            Case ComUsrProdKind.ProductUsed       '中古の場合

                sqlstr = "UPDATE TblDtOrderHanMain "

            Case Else                   '新車の場合

                sqlstr = "UPDATE TblDtOrderMain "

        End Select

        sqlstr = sqlstr & "SET "
       
        Select Case InIntTargetField
            Case 1    '1：見積書日付
                sqlstr = sqlstr & "DatePrintEstimate='" & WkDateS & "', "
            Case 2    '2：納品書日付
                sqlstr = sqlstr & "DatePrintNohinsho='" & WkDateS & "', "
            Case Else '請求書日付 
                sqlstr = sqlstr & "DatePrintSeikyusho='" & WkDateS & "', "
        End Select

        sqlstr = sqlstr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
        sqlstr = sqlstr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "

        sqlstr = sqlstr & "WHERE "
        sqlstr = sqlstr & "(OrderNo =" & Int(InStrOrderNo) & ") "

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                                IsolationLevel.ReadCommitted)

        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(sqlstr, _
                                     ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()

            'コミット
            MjTransStr.Commit()

            ' True is set only after the commit succeeds; every other path returns False.
            P_UpdateHanbaiPrintDate = True

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString _
                                    & "P_UpdateHanbaiPrintDate Error" & vbCrLf & sqlstr)
        End Try

        'トランザクション開放
        MjTransStr.Dispose()

        ' As in S_UpdateHanbaiPrintDate, only a connection opened here is closed.
        If TransAct = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

    End Function

    'TblMfCarEtcのデータを編集や新規作成
    'InStrDtlCd = "0" の場合は明細コードを採番して追加
    'InIntPutField
    '                    0 Name1
    '                    1 Name2
    '                    2 Kingaku
    '                    3 Suryo
    '                    4 YobiTxt
    '                    5 YobiDbl
    '                    6 SORT_ID
    '                    7 DeleteFlg

    Public Sub S_UpdateTblMfCarEtc(ByVal InStrGrpCd As String, ByVal InStrDtlCd As String, _
            ByVal InIntPutField As Integer, ByVal InStrPutData As String)

        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand
        Dim TransAct As Boolean
        Dim rtnIntCd As Integer
        Dim MjMsg As String         'メッセージ
        Dim wkOpenMode As Boolean
        Dim sqlstr As String
        Dim IntNextDtlNo As Long
        Dim WhrStr As String

        ' Both codes must be numeric. The group code is later matched as the exact string, so "01"
        ' matches none of the listed groups and gets the default length and SORT_ID.
        If Not IsNumeric(Trim(InStrGrpCd & "")) Or Not IsNumeric(Trim(InStrDtlCd & "")) Then
            Exit Sub
        End If

        ' DtlCd "0" with field 0 means adding a new Name1: blank text is ignored, the text is cut
        ' to the group's length (20, 10, 28, 30, 128 or else 255 characters), and an identical
        ' Name1 already in the group ends the call without writing.
        If InStrDtlCd = "0" And InIntPutField = 0 Then
            If Trim(InStrPutData & Space(1)) = "" Then
                Exit Sub
            End If
            Select Case InStrGrpCd
                Case "1", "4", "7", "8", "3200"
                    InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 20)
                Case "2", "3", "5", "9"
                    InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 10)
                Case "6"
                    InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 28)
                Case "3300", "3500"
                    InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 30)
                Case "3400"
                    InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 128)
                Case Else
                    InStrPutData = (MjComStringProc.P_GetStringLeft(InStrPutData, 255))
            End Select

            WhrStr = "WHERE "
            WhrStr = WhrStr & "(GrpCd =" & Int(InStrGrpCd) & ") AND "
            WhrStr = WhrStr & "(Name1 ='" & Replace(InStrPutData, "'", "''") & "') "
            If ComMjOLE.P_GetRecCount("TblMfCarEtc", WhrStr) > 0 Then
                Exit Sub
            End If
            rtnIntCd = 1
        Else
            ' In every other case the row is looked up by group and detail key: found means
            ' update, missing means insert under that key.
            WhrStr = "WHERE "
            WhrStr = WhrStr & "(GrpCd =" & Int(InStrGrpCd) & ") AND "
            WhrStr = WhrStr & "(DtlKey =" & Int(InStrDtlCd) & ") "
            If ComMjOLE.P_GetRecCount("TblMfCarEtc", WhrStr) > 0 Then
                rtnIntCd = 2
            Else
                rtnIntCd = 1
            End If
        End If

        If rtnIntCd = 2 Then     'update

            sqlstr = "UPDATE TblMfCarEtc "
            sqlstr = sqlstr & "SET "

            ' An update sets only the chosen field plus the stamps; Kingaku, Suryo and YobiDbl go
            ' in unquoted after P_ConverNumricTypeDelComma.
            Select Case InIntPutField
                Case 0          'Name1
                    sqlstr = sqlstr & "Name1='" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "', "
                Case 1          'Name2
                    sqlstr = sqlstr & "Name2='" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "', "
                Case 2          'Kingaku
                    sqlstr = sqlstr & "Kingaku=" & MjComStringProc.P_ConverNumricTypeDelComma(InStrPutData) & ", "
                Case 3          'Suryo
                    sqlstr = sqlstr & "Suryo=" & MjComStringProc.P_ConverNumricTypeDelComma(InStrPutData) & ", "
                Case 4          'YobiTxt
                    sqlstr = sqlstr & "YobiTxt='" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "', "
                Case 5          'YobiDbl
                    sqlstr = sqlstr & "YobiDbl=" & MjComStringProc.P_ConverNumricTypeDelComma(InStrPutData) & ", "
                Case 6          'SORT_ID
                    ' For groups 3200 and 3300 a SORT_ID of "0" is replaced by the current
                    ' timestamp formatted by P_DateFormat2 with code 215.
                    If (InStrGrpCd = "3200" Or InStrGrpCd = "3300") And InStrPutData = "0" Then
                        sqlstr = sqlstr & "SORT_ID=" & MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDayOfNow(1), 215) & ", "
                    Else
                        sqlstr = sqlstr & "SORT_ID=" & MjComStringProc.P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    End If
                Case 7          'DeleteFlg
                    sqlstr = sqlstr & "DeleteFlg='" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "', "
            End Select
            sqlstr = sqlstr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
            sqlstr = sqlstr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "
            sqlstr = sqlstr & WhrStr
        Else        'insert

            sqlstr = "INSERT INTO TblMfCarEtc"

            sqlstr = sqlstr & " ("
            sqlstr = sqlstr & "GrpCd, "                 ' 0 数字
            sqlstr = sqlstr & "DtlKey, "                ' 1 数字
            sqlstr = sqlstr & "Name1, "                 ' 2 文字
            sqlstr = sqlstr & "Name2, "                 ' 3 文字
            sqlstr = sqlstr & "Kingaku, "               ' 4 数字
            sqlstr = sqlstr & "Suryo, "                 ' 5 数字
            sqlstr = sqlstr & "YobiTxt, "               ' 6 文字
            sqlstr = sqlstr & "YobiDbl, "               ' 7 数字
            sqlstr = sqlstr & "SORT_ID, "               ' 8 数字
            sqlstr = sqlstr & "CreateDay, "             ' 9 日付
            sqlstr = sqlstr & "CreateUser, "            '10 文字
            sqlstr = sqlstr & "UpdateDay, "             '11 日付
            sqlstr = sqlstr & "UpdateUser, "            '12 文字
            sqlstr = sqlstr & "DeleteFlg) "             '13 文字

            sqlstr = sqlstr & "values ("

            sqlstr = sqlstr & Int(InStrGrpCd) & ", "        'GrpCd

            '明細コード"0"で追加の場合最大値を出してその＋１を追加
            If InStrDtlCd = "0" Then
                WhrStr = "WHERE "
                WhrStr = WhrStr & "(GrpCd =" & Int(InStrGrpCd) & ") "
                ' A new detail key is the group's largest DtlKey plus one: a maximum of 7 gives 8.
                ' This also applies when DtlCd "0" arrives with a field other than Name1.
                IntNextDtlNo = ComMjOLE.P_GetMaxValue("TblMfCarEtc", "DtlKey", WhrStr)
                IntNextDtlNo = IntNextDtlNo + 1
                InStrDtlCd = IntNextDtlNo.ToString
            End If

            sqlstr = sqlstr & Int(InStrDtlCd) & ", "        'DtlKey

            ' Each branch emits the six values Name1, Name2, Kingaku, Suryo, YobiTxt and YobiDbl
            ' and then SORT_ID, putting the data in the chosen column and blanks or zeros
            ' elsewhere. Only the Name1 branch picks SORT_ID by group: 88888 for groups 1–9, the
            ' timestamp code for 3200–3500, and 0 otherwise.
            Select Case InIntPutField
                Case 0          'Name1
                    sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "', "    'Name1
                    sqlstr = sqlstr & "'', "        'Name2
                    sqlstr = sqlstr & "0, "         'Kingaku
                    sqlstr = sqlstr & "0, "         'Suryo
                    sqlstr = sqlstr & "'', "        'YobiTxt
                    sqlstr = sqlstr & "0, "         'YobiDbl
                    Select Case InStrGrpCd          'SORT_ID
                        Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                            sqlstr = sqlstr & "88888, "
                        Case "3200", "3300", "3400", "3500"
                            sqlstr = sqlstr & MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDayOfNow(1), 215) & ", "
                        Case Else
                            sqlstr = sqlstr & "0, "
                    End Select
                Case 1          'Name2
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                Case 2          'Kingaku
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & MjComStringProc.P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                Case 3          'Suryo
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & MjComStringProc.P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                Case 4          'YobiTxt
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                Case 5          'YobiDbl
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & MjComStringProc.P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    sqlstr = sqlstr & "0, "
                Case 6          'SORT_ID
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    If (InStrGrpCd = "3200" Or InStrGrpCd = "3300") And InStrPutData = "0" Then
                        sqlstr = sqlstr & MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDayOfNow(1), 215) & ", "
                    Else
                        sqlstr = sqlstr & MjComStringProc.P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    End If
                Case 7          'DeleteFlg
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "'', "
                    sqlstr = sqlstr & "0, "
                    sqlstr = sqlstr & "0, "
            End Select

            sqlstr = sqlstr & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "   'CreateDay
            sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(ComMjVariable.PubStrUserId) & "', "   'CreateUser
            sqlstr = sqlstr & "'" & MjComStringProc.P_GetDayOfNow(1) & "', " 'UpdateDay
            sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(ComMjVariable.PubStrUserId) & "', " 'UpdateUser
            ' DeleteFlg takes the data only when field 7 was chosen; every other insert writes
            ' '0'.
            If InIntPutField = 7 Then
                sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "') "   'DeleteFlg
            Else
                sqlstr = sqlstr & "'0') "   'DeleteFlg
            End If

        End If

        ' The database is opened only after the SQL is built; if the open fails, the message is
        ' shown and nothing is written.
        TransAct = False

        If Not ComMjOLE.PubBlnOpenModeData Then

            wkOpenMode = ComMjOLE.P_JetMdbOpenDataMDB()

            If Not wkOpenMode Then
                MjMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call ComMjMsgBox.S_MsgBox(MjMsg, "S", 1)
                Exit Sub
            End If
            TransAct = True
        End If

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                            IsolationLevel.ReadCommitted)

        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(sqlstr, ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()


            'コミット
            MjTransStr.Commit()

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "S_UpdateTblMfCarEtc Error" & vbCrLf & sqlstr)

        End Try

        'トランザクション開放
        MjTransStr.Dispose()

        If TransAct = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

    End Sub

    'グループにPutDataが存在していない場合は新規コードを採番し、データを作成する
    Public Function P_AddNewTblMfCarEtc(ByVal InStrGrpCd As String, ByVal InStrPutData As String) As Boolean

        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand
        Dim TransAct As Boolean

        Dim sqlstr As String
        Dim IntNextDtlNo As Long
        Dim WhrStr As String
        Dim MjMsg As String         'メッセージ
        Dim wkOpenMode As Boolean

        ' Returns True only when a new row was committed. A duplicate Name1, blank text, a
        ' non-numeric group, a failed open and a failed statement all return False alike.
        P_AddNewTblMfCarEtc = False

        If Not IsNumeric(Trim(InStrGrpCd & "")) Then
            Exit Function
        End If

        If Trim(InStrPutData & "") = "" Then
            Exit Function
        End If

        ' Same length limits as S_UpdateTblMfCarEtc, except that group "9" is cut to 5 characters
        ' here.
        Select Case InStrGrpCd
            Case "1", "4", "7", "8", "3200"
                InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 20)
            Case "2", "3", "5"
                InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 10)
            Case "9"
                InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 5)
            Case "6"
                InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 28)
            Case "3300", "3500"
                InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 30)
            Case "3400"
                InStrPutData = MjComStringProc.P_GetStringLeft(InStrPutData, 128)
            Case Else
                InStrPutData = (MjComStringProc.P_GetStringLeft(InStrPutData, 255))
        End Select

        WhrStr = "WHERE "
        WhrStr = WhrStr & "(GrpCd =" & Int(InStrGrpCd) & ") AND "
        ' The duplicate test compares the trimmed, escaped text with Name1 in the same group; a
        ' match returns False without writing.
        WhrStr = WhrStr & "(Name1 ='" & MjComStringProc.P_GetForDbSetString(Trim(InStrPutData & "")) & "') "
        If ComMjOLE.P_GetRecCount("TblMfCarEtc", WhrStr) > 0 Then
            Exit Function
        End If

        sqlstr = "INSERT INTO TblMfCarEtc"
        sqlstr = sqlstr & " ("
        sqlstr = sqlstr & "GrpCd, "                 ' 0 数字
        sqlstr = sqlstr & "DtlKey, "                ' 1 数字
        sqlstr = sqlstr & "Name1, "                 ' 2 文字
        sqlstr = sqlstr & "Name2, "                 ' 3 文字
        sqlstr = sqlstr & "Kingaku, "               ' 4 数字
        sqlstr = sqlstr & "Suryo, "                 ' 5 数字
        sqlstr = sqlstr & "YobiTxt, "               ' 6 文字
        sqlstr = sqlstr & "YobiDbl, "               ' 7 数字
        sqlstr = sqlstr & "SORT_ID, "               ' 8 数字
        sqlstr = sqlstr & "CreateDay, "             ' 9 日付
        sqlstr = sqlstr & "CreateUser, "            '10 文字
        sqlstr = sqlstr & "UpdateDay, "             '11 日付
        sqlstr = sqlstr & "UpdateUser, "            '12 文字
        sqlstr = sqlstr & "DeleteFlg) "             '13 文字

        sqlstr = sqlstr & "values ("

        sqlstr = sqlstr & Int(InStrGrpCd) & ", "        'GrpCd
        '最大値を出してその＋１を追加

        WhrStr = "WHERE "
        WhrStr = WhrStr & "(GrpCd =" & Int(InStrGrpCd) & ") "
        ' The new DtlKey is the group's current largest DtlKey plus one.
        IntNextDtlNo = ComMjOLE.P_GetMaxValue("TblMfCarEtc", "DtlKey", WhrStr)
        IntNextDtlNo = IntNextDtlNo + 1

        sqlstr = sqlstr & Int(IntNextDtlNo) & ", "  'DtlKey
        sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(InStrPutData) & "', "    'Name1
        sqlstr = sqlstr & "'', "     'Name2
        sqlstr = sqlstr & "0, "      'Kingaku
        sqlstr = sqlstr & "0, "      'Suryo
        sqlstr = sqlstr & "'', "     'YobiTxt
        sqlstr = sqlstr & "0, "      'YobiDbl
        ' SORT_ID is chosen by group exactly as in the Name1 insert of S_UpdateTblMfCarEtc.
        Select Case InStrGrpCd       'SORT_ID
            Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                sqlstr = sqlstr & "88888, "
            Case "3200", "3300", "3400", "3500"
                sqlstr = sqlstr & MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDayOfNow(1), 215) & ", "
            Case Else
                sqlstr = sqlstr & "0, "
        End Select

        sqlstr = sqlstr & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "   'CreateDay
        sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(ComMjVariable.PubStrUserId) & "', "   'CreateUser
        sqlstr = sqlstr & "'" & MjComStringProc.P_GetDayOfNow(1) & "', " 'UpdateDay
        sqlstr = sqlstr & "'" & MjComStringProc.P_GetForDbSetString(ComMjVariable.PubStrUserId) & "', " 'UpdateUser
        sqlstr = sqlstr & "'0') "   'DeleteFlg

        TransAct = False

        If Not ComMjOLE.PubBlnOpenModeData Then

            wkOpenMode = ComMjOLE.P_JetMdbOpenDataMDB()

            If Not wkOpenMode Then
                MjMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call ComMjMsgBox.S_MsgBox(MjMsg, "S", 1)
                Exit Function
            End If
            TransAct = True
        End If

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                            IsolationLevel.ReadCommitted)

        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(sqlstr, ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()

            'コミット
            MjTransStr.Commit()

            P_AddNewTblMfCarEtc = True

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "S_UpdateTblMfCarEtc Error" & vbCrLf & sqlstr)

        End Try

        'トランザクション開放
        MjTransStr.Dispose()

        If TransAct = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

    End Function

    ' * 機能        : TblMfCommonデータ更新関数（TblMfCommon：共通マスタ）
    ' * 戻り値      : P_UpdateMfCommon：Boolean           True:正常終了
    ' * 機能説明    : レコードが無ければ追加、有れば指定フィールドを更新

    Public Function P_UpdateMfCommon(ByVal InStrGrpCd As String, ByVal InStrDtlCd As String, _
            ByVal InIntPutField As Integer, ByVal InStrPutData As String) As Boolean

        'InIntPutField  0:DTL_NM 1:DTL_KN 2:SORT_ID 3-5:TxtYobi1-3 6-8:DblYobi1-3
        '               10:DTL_NM,DTL_KN（タブ区切り） 11:DTL_NM,DTL_KN,TxtYobi1（タブ区切り）

        Dim wkStr1 As String        'DTL_NM
        Dim wkStr2 As String        'DTL_KN
        Dim wkStr3 As String        'TxtYobi1
        Dim wkStr4 As String        'TxtYobi2
        Dim wkStr5 As String        'TxtYobi3
        Dim wkIntSortId As Integer  'SORT_ID

        Dim wkArray() As String     '引数のInStrPutData分離用

        ' The data is parsed into the field variables first; the one-field SET list serves an
        ' update and the same variables serve an insert. Which statement runs is decided only
        ' after the database is open.
        P_UpdateMfCommon = False    '戻り値初期化

        If Not IsNumeric(Trim(InStrGrpCd & "")) Or Not IsNumeric(Trim(InStrDtlCd & "")) Then
            Exit Function
        End If

        wkStr1 = ""
        wkStr2 = ""
        wkIntSortId = 0
        wkStr3 = ""
        wkStr4 = ""
        wkStr5 = ""
        Dim wkVal1 As Double = 0
        Dim wkVal2 As Double = 0
        Dim wkVal3 As Double = 0

        '------------------
        'UPDATE
        '------------------
        Dim SqlStr As String = "UPDATE TblMfCommon "

        '------------------
        'INSERT INTO
        '------------------
        Dim InSqlStr As String

        Dim WhrStr As String = ""

        SqlStr = SqlStr & "SET "

        ' Fields 0–8 each add one SET item and fill the matching insert variable. Text is trimmed,
        ' SORT_ID goes through Int so "12.9" becomes 12, and a non-numeric number becomes 0.
        Select Case InIntPutField
            Case 0      'DTL_NM

                If Trim(InStrPutData & Space(1)) = "" Then
                    wkStr1 = ""
                Else
                    wkStr1 = Trim(InStrPutData & Space(1))
                End If
                SqlStr = SqlStr & "DTL_NM='" & MjComStringProc.P_GetForDbSetString(wkStr1) & "', "

            Case 1      'DTL_KN
                If Trim(InStrPutData & Space(1)) = "" Then
                    wkStr2 = ""
                Else
                    wkStr2 = Trim(InStrPutData & Space(1))
                End If
                SqlStr = SqlStr & "DTL_KN='" & MjComStringProc.P_GetForDbSetString(wkStr2) & "', "
            Case 2      'SORT_ID
                If Not IsNumeric(Trim(InStrPutData & Space(1))) Then
                    wkIntSortId = 0
                Else
                    wkIntSortId = Int(Trim(InStrPutData & Space(1)))
                End If
                SqlStr = SqlStr & "SORT_ID=" & wkIntSortId & ", "
            Case 3
                If Trim(InStrPutData & Space(1)) = "" Then
                    wkStr3 = ""
                Else
                    wkStr3 = Trim(InStrPutData & Space(1))
                End If
                SqlStr = SqlStr & "TxtYobi1='" & MjComStringProc.P_GetForDbSetString(wkStr3) & "', "
            Case 4
                If Trim(InStrPutData & Space(1)) = "" Then
                    wkStr4 = ""
                Else
                    wkStr4 = Trim(InStrPutData & Space(1))
                End If
                SqlStr = SqlStr & "TxtYobi2='" & MjComStringProc.P_GetForDbSetString(wkStr4) & "', "
            Case 5
                If Trim(InStrPutData & Space(1)) = "" Then
                    wkStr5 = ""
                Else
                    wkStr5 = Trim(InStrPutData & Space(1))
                End If
                SqlStr = SqlStr & "TxtYobi3='" & MjComStringProc.P_GetForDbSetString(wkStr5) & "', "
            Case 6
                If Not IsNumeric(Trim(InStrPutData & Space(1))) Then
                    wkVal1 = 0
                Else
                    ' Assigning the trimmed string to a Double relies on implicit conversion,
                    ' after IsNumeric has already accepted it.
                    wkVal1 = Trim(InStrPutData & Space(1))
                End If
                SqlStr = SqlStr & "DblYobi1=" & wkVal1 & ", "
            Case 7
                If Not IsNumeric(Trim(InStrPutData & Space(1))) Then
                    wkVal2 = 0
                Else
                    wkVal2 = Trim(InStrPutData & Space(1))
                End If
                SqlStr = SqlStr & "DblYobi2=" & wkVal2 & ", "
            Case 8
                If Not IsNumeric(Trim(InStrPutData & Space(1))) Then
                    wkVal3 = 0
                Else
                    wkVal3 = Trim(InStrPutData & Space(1))
                End If
                SqlStr = SqlStr & "DblYobi3=" & wkVal3 & ", "
            ' Modes 10 and 11 split on tabs and fill DTL_NM, DTL_KN and, for 11, TxtYobi1 from the
            ' first two or three parts; missing parts stay empty. They add nothing to the SET
            ' list, so on an existing row only UpdateDay and UpdateUser change.
            Case 10
                wkArray = InStrPutData.Split(vbTab)

                '配列の要素数で判断
                If UBound(wkArray) >= 0 Then
                    wkStr1 = Trim(wkArray(0) & Space(1))
                Else
                    wkStr1 = ""
                End If

                If UBound(wkArray) >= 1 Then
                    wkStr2 = Trim(wkArray(1) & Space(1))
                Else
                    wkStr2 = ""
                End If

            Case 11
                wkArray = InStrPutData.Split(vbTab)

                '配列の要素数で判断
                If UBound(wkArray) >= 0 Then
                    wkStr1 = Trim(wkArray(0) & Space(1))
                Else
                    wkStr1 = ""
                End If

                If UBound(wkArray) >= 1 Then
                    wkStr2 = Trim(wkArray(1) & Space(1))
                Else
                    wkStr2 = ""
                End If

                If UBound(wkArray) >= 2 Then
                    wkStr3 = Trim(wkArray(2) & Space(1))
                Else
                    wkStr3 = ""
                End If

        End Select

        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand
        Dim TransAct As Boolean
        Dim MjMsg As String         'メッセージ
        Dim wkOpenMode As Boolean

        TransAct = False

        If Not ComMjOLE.PubBlnOpenModeData Then
            wkOpenMode = ComMjOLE.P_JetMdbOpenDataMDB()

            If Not wkOpenMode Then
                MjMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call ComMjMsgBox.S_MsgBox(MjMsg, "S", 1)
                Exit Function
            End If
            TransAct = True
        End If

        '更新対象のレコードが無い場合は新規に追加する
        WhrStr = "WHERE (GRP_CD=" & Int(InStrGrpCd) & " And DTL_CD=" & Int(InStrDtlCd) & ") "

        ' No row with this GRP_CD and DTL_CD means an insert: columns the chosen field did not set
        ' get '' or 0, and DeleteFlg is written as an unquoted 0.
        If ComMjOLE.P_GetRecCount("TblMfCommon", WhrStr) = 0 Then

            '------------------
            'INSERT INTO
            '------------------
            InSqlStr = "INSERT INTO TblMfCommon"

            InSqlStr = InSqlStr & " ("
            InSqlStr = InSqlStr & "GRP_CD, "         ' 0 数字
            InSqlStr = InSqlStr & "DTL_CD, "         ' 1 数字
            InSqlStr = InSqlStr & "DTL_NM, "         ' 2 文字
            InSqlStr = InSqlStr & "DTL_KN, "         ' 3 文字
            InSqlStr = InSqlStr & "SORT_ID, "        ' 4 数字
            InSqlStr = InSqlStr & "TxtYobi1, "       ' 5 文字
            InSqlStr = InSqlStr & "TxtYobi2, "       ' 6 文字
            InSqlStr = InSqlStr & "TxtYobi3, "       ' 7 文字
            InSqlStr = InSqlStr & "DblYobi1, "       ' 8 数字
            InSqlStr = InSqlStr & "DblYobi2, "       ' 9 数字
            InSqlStr = InSqlStr & "DblYobi3, "       '10 数字

            InSqlStr = InSqlStr & "CreateDay, "      '11 日付
            InSqlStr = InSqlStr & "CreateUser, "     '12 文字
            InSqlStr = InSqlStr & "UpdateDay, "      '13 日付
            InSqlStr = InSqlStr & "UpdateUser, "     '14 文字
            InSqlStr = InSqlStr & "DeleteFlg) "      '15 文字

            InSqlStr = InSqlStr & "values ("

            InSqlStr = InSqlStr & Int(InStrGrpCd) & ", "
            InSqlStr = InSqlStr & Int(InStrDtlCd) & ", "
            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(wkStr1) & "', "
            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(wkStr2) & "', "
            InSqlStr = InSqlStr & wkIntSortId & ", "
            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(wkStr3) & "', "
            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(wkStr4) & "', "
            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(wkStr5) & "', "
            InSqlStr = InSqlStr & wkVal1 & ", "
            InSqlStr = InSqlStr & wkVal2 & ", "
            InSqlStr = InSqlStr & wkVal3 & ", "

            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetDayOfNow(1) & "', " 'CreateDay
            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(ComMjVariable.PubStrUserId) & "', "   'CreateUser
            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetDayOfNow(1) & "', " 'UpdateDay
            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(ComMjVariable.PubStrUserId) & "', " 'UpdateUser
            InSqlStr = InSqlStr & "0) "   'DeleteFlg

        Else

            '------------------
            'UPDATE
            '------------------
            SqlStr = SqlStr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "

            SqlStr = SqlStr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "

            ' InSqlStr holds whichever statement was chosen, so the execution block below serves
            ' both paths.
            InSqlStr = SqlStr & WhrStr

        End If

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                    IsolationLevel.ReadCommitted)

        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(InSqlStr, ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()


            'コミット
            MjTransStr.Commit()

            P_UpdateMfCommon = True

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "P_UpdateMfCommon Error" & vbCrLf & InSqlStr)

        End Try

        'トランザクション開放
        MjTransStr.Dispose()

        If TransAct = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

    End Function

    '指定したフィールドを更新する
    Public Function P_UpdateTblMfCustomerCarNew(ByVal InIntTargetIndex As Integer, _
            ByVal InStrIndex As String, ByVal InIntPutField As Integer, ByVal InStrPutData As String) As Boolean

        'InIntTargetIndex   1:CustCarIdKeyで指定　それ以外:ShadaiBangoで指定
        'InIntPutField      1:DateShaken

        Dim sqlstr As String
        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand

        Dim wkStrTmpWhr As String

        Dim MjMsg As String         'メッセージ
        Dim TransAct As Boolean
        Dim wkOpenMode As Boolean

        P_UpdateTblMfCustomerCarNew = False

        sqlstr = "UPDATE TblMfCustomerCarNew "
        sqlstr = sqlstr & "SET "
        
        ' Only field 1, DateShaken, is supported; any other field returns False before any
        ' database work. A value that is not a date is written as an empty string, clearing the
        ' stored date.
        Select Case InIntPutField           'InIntPutField      1:DateShaken
            Case 1
                If MjComStringProc.P_IsDate((Trim(InStrPutData & ""))) Then
                    sqlstr = sqlstr & "DateShaken='" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_DateFormat(0, Trim(InStrPutData & ""))) & "', "
                Else
                    sqlstr = sqlstr & "DateShaken='" & "" & "', "
                End If

                sqlstr = sqlstr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                sqlstr = sqlstr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "

            Case Else
                Exit Function

        End Select

        ' Target 1 updates the row with the numeric CustCarIdKey. Any other target updates every
        ' row with the given ShadaiBango whose DeleteFlg is '0'.
        If InIntTargetIndex = 1 Then         '1:CustCarIdKey　それ以外:ShadaiBango

            If Not IsNumeric(Trim(InStrIndex & "")) Then
                Exit Function
            Else
                wkStrTmpWhr = "WHERE (CustCarIdKey=" & Int(Trim(InStrIndex & "")) & ") "
            End If

        Else
            wkStrTmpWhr = "WHERE (ShadaiBango= '" & Replace(Trim(InStrIndex & ""), "'", "''") & "') "
            wkStrTmpWhr = wkStrTmpWhr & " AND (DeleteFlg='0') "
        End If


        sqlstr = sqlstr & wkStrTmpWhr

        TransAct = False

        If Not ComMjOLE.PubBlnOpenModeData Then

            wkOpenMode = ComMjOLE.P_JetMdbOpenDataMDB()

            If Not wkOpenMode Then
                MjMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call ComMjMsgBox.S_MsgBox(MjMsg, "S", 1)
                Exit Function
            End If

            TransAct = True

        End If

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                                IsolationLevel.ReadCommitted)

        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(sqlstr, ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()

            'コミット
            MjTransStr.Commit()

            ' True only after the commit; a non-numeric key, a failed open or a failed statement
            ' return False.
            P_UpdateTblMfCustomerCarNew = True

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString _
                                & "P_UpdateMfCommon Error" & vbCrLf & sqlstr)

        End Try

        'トランザクション開放
        MjTransStr.Dispose()

        If TransAct = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

    End Function

    '注文台帳明細データ更新関数（TblDtOrderMember）
    '   Mode  ：　1：Update　それ以外:Insert
    '   値は配列　InStrPutData() に纏める ObjHanMemList　を参照する事
    Public Function P_UpdateDtOrderMemberAll(ByVal InIntUpdateMode As Integer, _
            ByVal InStrPutData() As String) As Boolean

        Dim ColStr As String        'テーブルフィールドの集合枠
        Dim MjColAry() As String

        Dim i As Integer

        Dim upsqlstr As String      'Update文文字列代入変数

        Dim InSqlStr As String
        Dim SqlStr As String

        Dim WhrStr As String

        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand

        Dim MjTable As String

        'テーブルフィールドに必要な名称
        ColStr = "OrderNo" & "," _
              & "BlcNo" & "," _
              & "MfShohinIdKey" & "," _
              & "Grp1" & "," _
              & "Grp2" & "," _
              & "Grp3" & "," _
              & "Grp4" & "," _
              & "HINMEI" & "," _
              & "HINMEI_KANA" & "," _
              & "HINMEI_HIDE" & "," _
              & "HINMEI_NOTE" & "," _
              & "PRICE" & "," _
              & "SP_PRICE1" & "," _
              & "SP_PRICE2" & "," _
              & "GENKA" & "," _
              & "Suryo" & "," _
              & "TotalPRICE" & "," _
              & "TotalSP_PRICE1" & "," _
              & "TotalSP_PRICE2" & "," _
              & "TotalGENKA" & "," _
              & "UNIT_NM" & "," _
              & "MIN_UNIT" & "," _
              & "MAX_SHOSU" & "," _
              & "KazeiKbn" & "," _
              & "TaxHoho" & "," _
              & "TaxRitsu" & "," _
              & "ZaikoKanriKbn" & "," _
              & "YobiNum1" & "," _
              & "YobiNum2" & "," _
              & "YobiNum3" & "," _
              & "YobiText1" & "," _
              & "YobiText2" & "," _
              & "YobiText3"

        ' ColStr lists the columns in ObjHanMemList order, so one index names both the column
        ' MjColAry(i) and its value InStrPutData(i). InStrPutData must therefore have at least 33
        ' elements.
        MjColAry = ColStr.Split(",")

        ' PubIntProductOfKind 2 selects the used-car table; any other value selects the new-car
        ' table. This method uses PubCnDat as it is and does not open the database.
        P_UpdateDtOrderMemberAll = False

        'テーブル名を判定
        If ComMjVariable.PubIntProductOfKind = 2 Then     '中古
            MjTable = "TblDtOrderHanMember"
        Else										'新車
            MjTable = "TblDtOrderMember"
        End If

        Select Case InIntUpdateMode
            Case 1          'Update
                '------------------
                'UPDATE
                '------------------
                upsqlstr = "UPDATE " & MjTable & " "
                upsqlstr = upsqlstr & "SET "

                ' The loop runs from MfShohinIdKey to the second-to-last column. When it ends, i
                ' is one past its limit, the index of YobiText3, which the line after the loop
                ' writes without a trailing comma.
                For i = ObjHanMemList.MfShohinIdKey To UBound(MjColAry) - 1

                    Select Case i
                        Case ObjHanMemList.MfShohinIdKey, ObjHanMemList.PRICE, ObjHanMemList.SP_PRICE1, ObjHanMemList.SP_PRICE2 _
                            , ObjHanMemList.GENKA, ObjHanMemList.Suryo, ObjHanMemList.TotalPRICE, ObjHanMemList.TotalSP_PRICE1 _
                            , ObjHanMemList.TotalSP_PRICE2, ObjHanMemList.TotalGENKA, ObjHanMemList.MIN_UNIT, ObjHanMemList.MAX_SHOSU _
                            , ObjHanMemList.KazeiKbn, ObjHanMemList.TaxHoho, ObjHanMemList.TaxRitsu, ObjHanMemList.ZaikoKanriKbn _
                            , ObjHanMemList.YobiNum1, ObjHanMemList.YobiNum2, ObjHanMemList.YobiNum3

                            '数値項目に数値以外が入っている場合は0とする
                            If Not IsNumeric(Trim(InStrPutData(i) & Space(1))) Then
                                ' A non-numeric value in a numeric column is replaced with 0 in
                                ' the caller's own array, because the array is a reference type
                                ' even when passed ByVal.
                                InStrPutData(i) = 0
                            End If
                            upsqlstr = upsqlstr & MjColAry(i) & "=" & InStrPutData(i) & ", "

                        Case Else
                            upsqlstr = upsqlstr & MjColAry(i) & "='" & MjComStringProc.P_GetForDbSetString(InStrPutData(i)) & "', "

                    End Select
                Next

                upsqlstr = upsqlstr & MjColAry(i) & "='" & MjComStringProc.P_GetForDbSetString(InStrPutData(i)) & "' "

                ' The key check runs after the SET list is built: a non-numeric OrderNo or BlcNo
                ' returns False without writing.
                If Not IsNumeric(Trim(InStrPutData(ObjHanMemList.OrderNo) & Space(1))) _
                    Or Not IsNumeric(Trim(InStrPutData(ObjHanMemList.BlcNo) & Space(1))) Then
                    Exit Function
                End If

                WhrStr = "WHERE (OrderNo=" & Int(InStrPutData(ObjHanMemList.OrderNo)) & " And BlcNo=" & Int(InStrPutData(ObjHanMemList.BlcNo)) & ") "

                SqlStr = upsqlstr & WhrStr

            Case Else   'insert
                '------------------
                'INSERT INTO
                '------------------
                InSqlStr = "INSERT INTO " & MjTable

                InSqlStr = InSqlStr & " ("

                ' The column list and value list use the same index order from OrderNo. In the
                ' insert the keys are not in the numeric Case, so they are written as quoted text.
                For i = ObjHanMemList.OrderNo To UBound(MjColAry) - 1

                    InSqlStr = InSqlStr & MjColAry(i) & ", "
                Next
                InSqlStr = InSqlStr & MjColAry(i) & ") "

                InSqlStr = InSqlStr & "values ("

                For i = ObjHanMemList.OrderNo To UBound(MjColAry) - 1
                    Select Case i
                        Case ObjHanMemList.MfShohinIdKey, ObjHanMemList.PRICE, ObjHanMemList.SP_PRICE1, ObjHanMemList.SP_PRICE2 _
                            , ObjHanMemList.GENKA, ObjHanMemList.Suryo, ObjHanMemList.TotalPRICE, ObjHanMemList.TotalSP_PRICE1 _
                            , ObjHanMemList.TotalSP_PRICE2, ObjHanMemList.TotalGENKA, ObjHanMemList.MIN_UNIT, ObjHanMemList.MAX_SHOSU _
                            , ObjHanMemList.KazeiKbn, ObjHanMemList.TaxHoho, ObjHanMemList.TaxRitsu, ObjHanMemList.ZaikoKanriKbn _
                            , ObjHanMemList.YobiNum1, ObjHanMemList.YobiNum2, ObjHanMemList.YobiNum3
                            '数値項目に数値以外が入っている場合は0とする
                            If Not IsNumeric(Trim(InStrPutData(i) & Space(1))) Then
                                InStrPutData(i) = 0
                            End If
                            InSqlStr = InSqlStr & InStrPutData(i) & ", "
                        Case Else
                            InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(InStrPutData(i)) & "', "
                    End Select
                Next

                ' As in the update, i equals the last index after the loop, so YobiText3 closes
                ' the VALUES list.
                InSqlStr = InSqlStr & "'" & MjComStringProc.P_GetForDbSetString(InStrPutData(i)) & "') "

                SqlStr = InSqlStr

        End Select

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                IsolationLevel.ReadCommitted)

        Try

            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(SqlStr, ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()

            'コミット
            MjTransStr.Commit()

            P_UpdateDtOrderMemberAll = True

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "P_UpdateDtOrderMemberAll Error" & vbCrLf & SqlStr)

        End Try

        'トランザクション開放
        MjTransStr.Dispose()

    End Function

    ' * 機能        : バックアップログ（TblDtBackUpLog）の追加
    ' * 引数        : InStrBackUpFile  バックアップファイル名

    Public Sub S_AddNewBackUpLogData(ByVal InStrBackUpFile As String)

        Dim MjSqlStr As String
        Dim wkSqlStr As String
        Dim InSqlStr As String

        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand

        Dim MjMsg As String         'メッセージ
        Dim TransAct As Boolean

        Dim wkOpenMode As Boolean

        ' A file name that is entirely numeric is refused without logging; a blank name is not
        ' numeric and is logged.
        If IsNumeric(InStrBackUpFile) Then      'バックアップファイル
            Exit Sub
        End If

        TransAct = False

        If Not ComMjOLE.PubBlnOpenModeData Then     'メインプログラムがModeDataでOPENしていない

            wkOpenMode = ComMjOLE.P_JetMdbOpenDataMDB()

            If Not wkOpenMode Then
                MjMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call ComMjMsgBox.S_MsgBox(MjMsg, "S", 1)
                Exit Sub
            End If

            TransAct = True

        End If

        '------------------
        'INSERT INTO
        '------------------
        InSqlStr = "INSERT INTO TblDtBackUpLog"

        InSqlStr = InSqlStr & " ("
        InSqlStr = InSqlStr & "BackUpDayTime, "

        InSqlStr = InSqlStr & "BackUpUser, "
        InSqlStr = InSqlStr & "BackUpPC, "
        InSqlStr = InSqlStr & "BackUpFile) "

        wkSqlStr = "values ("

        ' The row records the current timestamp and the current user id.
        wkSqlStr = wkSqlStr & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "
        wkSqlStr = wkSqlStr & "'" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "', "
        ' The PC name and file name are escaped first and then cut to 50 and 255 characters, so
        ' doubled quotes count toward those limits.
        wkSqlStr = wkSqlStr & "'" & MjComStringProc.P_GetStringLeft(MjComStringProc.P_GetForDbSetString(Trim(ComMjAPI.P_GetMachine & Space(1))), 50) & "', "
        wkSqlStr = wkSqlStr & "'" & MjComStringProc.P_GetStringLeft(MjComStringProc.P_GetForDbSetString(Trim(InStrBackUpFile & Space(1))), 255) & "') "

        MjSqlStr = InSqlStr & wkSqlStr

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                IsolationLevel.ReadCommitted)

        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(MjSqlStr, ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()

            'コミット
            MjTransStr.Commit()

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "S_AddNewBackUpLogData Error" & vbCrLf & MjSqlStr)

        End Try

        'トランザクション開放
        MjTransStr.Dispose()

        If TransAct = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

    End Sub

    ''' <summary>
    ''' Maps Environment.OSVersion to a display name by platform and major/minor version. Under
    ''' Win32NT only majors 3 to 6 are listed; any other major returns an empty string, and an
    ''' unlisted minor of major 6 returns "UnKnown:Ver=" with platform and version. On Mono under
    ''' Linux the platform is Unix.
    ''' </summary>
    Public Function P_GetWindowsVersion() As String
        Dim osinfo As System.OperatingSystem
        Dim msgOsName As String

        msgOsName = ""

        osinfo = Environment.OSVersion
        Select Case osinfo.Platform
            Case System.PlatformID.Win32Windows
                If osinfo.Version.Major >= 4 Then
                    Select Case osinfo.Version.Minor
                        Case 0
                            msgOsName = "Windows 95"
                        Case 10
                            msgOsName = "Windows 98"
                        Case 90
                            msgOsName = "Windows Me"
                    End Select
                End If
            Case System.PlatformID.Win32NT
                Select Case osinfo.Version.Major
                    Case 3
                        Select Case osinfo.Version.Minor
                            Case 0
                                msgOsName = "Windows NT3"
                            Case 1
                                msgOsName = "Windows NT3.1"
                            Case 5
                                msgOsName = "Windows NT3.5"
                            Case 51
                                msgOsName = "Windows NT3.51"
                        End Select
                    Case 4
                        Select Case osinfo.Version.Minor
                            Case 0
                                msgOsName = "Windows NT4.0"
                        End Select
                    Case 5
                        Select Case osinfo.Version.Minor
                            Case 0
                                msgOsName = "Windows 2000"
                            Case 1
                                msgOsName = "Windows XP"
                            Case 2
                                msgOsName = "Windows Server 2003"
                        End Select
                    Case 6
                        Select Case osinfo.Version.Minor
                            Case 0
                                msgOsName = "WindowsVista OR WindowsServer2008"
                            Case 1
                                msgOsName = "Windows7 OR WindowsServer2008R2"
                            Case 2
                                msgOsName = "Windows8 OR WindowsServer ?"
                            Case Else
                                msgOsName = "UnKnown:Ver=" & CType(osinfo.Platform, System.PlatformID).ToString _
                                            & "." & osinfo.Version.Major & "." & osinfo.Version.Minor
                        End Select
                End Select
            Case System.PlatformID.Win32S
                msgOsName = "Win32s"
            Case System.PlatformID.WinCE
                msgOsName = "Windows CE"
            Case System.PlatformID.Unix
                msgOsName = "OSは Unix"
            Case System.PlatformID.Xbox
                msgOsName = "Xbox 360"
            Case System.PlatformID.MacOSX
                msgOsName = "Macintosh"
            Case Else
                msgOsName = "UnKnown:Ver=" & CType(osinfo.Platform, System.PlatformID).ToString _
                            & "." & osinfo.Version.Major & "." & osinfo.Version.Minor
        End Select

        Return msgOsName

    End Function

    '在庫車（TblDtZaikoCarNew）の顧客コード・日付・発送№を更新する
    Public Sub S_UpdateTblDtZaikoCarNewDate(ByVal InStrCustCarIdKey As String, _
            ByVal InIntUpdateType As Integer, ByVal InStrOrderNo As String, ByVal InStrPutDate As String, _
            ByVal InStrCustomerCd As String)

        'InStrCustCarIdKey  対象レコードのキー
        'InStrOrderNo       発送№
        'InStrPutDate       セットする日付
        'InStrCustomerCd    お客様コード
        'InIntUpdateType    1：見積日　2：受注日　3：売却日　4：発送№の取り消し（見積日、受注日、売却日をクリア）

        Dim MjDtTblQuery As String
        Dim MjTransStr As System.Data.OleDb.OleDbTransaction
        Dim CmdDtTrans As System.Data.OleDb.OleDbCommand
        Dim TransAct As Boolean
        Dim EdStr1 As String
        Dim PutDateStr As String

        Dim wkMSTR As String
        Dim wkMSTR_Ary() As String

        Dim MjMsg As String         'メッセージ
        Dim wkOpenMode As Boolean

        ' The key and order number must be numeric or nothing happens; both are kept trimmed as
        ' strings for the comparisons below.
        If Not IsNumeric(Trim(InStrCustCarIdKey & Space(1))) Then
            Exit Sub
        Else
            InStrCustCarIdKey = Trim(InStrCustCarIdKey & Space(1))
        End If

        If Not IsNumeric(Trim(InStrOrderNo & Space(1))) Then      '発送№
            Exit Sub
        Else
            InStrOrderNo = Trim(InStrOrderNo & Space(1))
        End If

        ' A non-numeric customer code becomes 0.
        If Not IsNumeric(Trim(InStrCustomerCd & Space(1))) Then         'お客様コード
            InStrCustomerCd = 0
        End If

        ' Types 1 to 3 need a valid date, normalised with format 0. Type 4 clears the dates, so an
        ' invalid date is allowed for it.
        If Not MjComStringProc.P_IsDate(Trim(InStrPutDate & Space(1))) Then
            If InIntUpdateType = 1 Or InIntUpdateType = 2 Or InIntUpdateType = 3 Then       '日付が必要な更新
                Exit Sub
            End If
        Else
            InStrPutDate = MjComStringProc.P_DateFormat2(Trim(InStrPutDate & Space(1)), 0)
        End If

        ' P_GetTransMfZaikoCar with mode 2 returns a tab-separated record. At least five fields
        ' are required, and fields 1, 3 and 4 decide whether the update below may run.
        wkMSTR = MjComTranslator.P_GetTransMfZaikoCar(InStrCustCarIdKey, 2)

        If Trim(wkMSTR & Space(1)) = "" Then
            Exit Sub
        End If

        wkMSTR_Ary = wkMSTR.Split(vbTab)

        If UBound(wkMSTR_Ary) < 4 Then
            Exit Sub
        End If

        'Where

        EdStr1 = "WHERE ("

        EdStr1 = EdStr1 & "TblDtZaikoCarNew.CustCarIdKey=" & Int(InStrCustCarIdKey) & ""

        EdStr1 = EdStr1 & ") "

        PutDateStr = "UPDATE TblDtZaikoCarNew "
        PutDateStr = PutDateStr & "SET "

        Select Case InIntUpdateType
            Case 1
                ' Type 1 goes ahead only when fields 3 and 4 are empty or field 1 equals
                ' InStrOrderNo. The comparison is on text, so "012" and "12" differ. It sets the
                ' estimate date and clears the order and sale dates.
                If Not Trim(wkMSTR_Ary(3) & Space(1)) = "" And Not InStrOrderNo = wkMSTR_Ary(1) Then
                    Exit Sub
                End If

                If Not Trim(wkMSTR_Ary(4) & Space(1)) = "" And Not InStrOrderNo = wkMSTR_Ary(1) Then
                    Exit Sub
                End If

                PutDateStr = PutDateStr & "CustomerCd=" & InStrCustomerCd & ", "
                PutDateStr = PutDateStr & "DateEstimate='" & InStrPutDate & "', "
                PutDateStr = PutDateStr & "DateOrder='', "
                PutDateStr = PutDateStr & "DateSaled='', "
                PutDateStr = PutDateStr & "OrderNo=" & Int(InStrOrderNo) & ", "
                PutDateStr = PutDateStr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                PutDateStr = PutDateStr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "
            Case 2
                ' Type 2 needs field 4 to be empty or field 1 to equal the order number; it sets
                ' the order date and clears the sale date.
                If Not Trim(wkMSTR_Ary(4) & Space(1)) = "" And Not InStrOrderNo = wkMSTR_Ary(1) Then
                    Exit Sub
                End If

                PutDateStr = PutDateStr & "CustomerCd=" & InStrCustomerCd & ", "
                PutDateStr = PutDateStr & "DateOrder='" & InStrPutDate & "', "
                PutDateStr = PutDateStr & "DateSaled='', "
                PutDateStr = PutDateStr & "OrderNo=" & Int(InStrOrderNo) & ", "
                PutDateStr = PutDateStr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                PutDateStr = PutDateStr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "
            Case 3

                ' Type 3 sets the sale date, customer and order number with no guard.
                PutDateStr = PutDateStr & "CustomerCd=" & InStrCustomerCd & ", "
                PutDateStr = PutDateStr & "DateSaled='" & InStrPutDate & "', "
                PutDateStr = PutDateStr & "OrderNo=" & Int(InStrOrderNo) & ", "
                PutDateStr = PutDateStr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                PutDateStr = PutDateStr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "
            Case 4
                ' Type 4 resets customer, all three dates and the order number to empty or 0, but
                ' only when field 1 equals the given order number.
                If Not InStrOrderNo = wkMSTR_Ary(1) Then
                    Exit Sub
                End If

                PutDateStr = PutDateStr & "CustomerCd=0, "
                PutDateStr = PutDateStr & "DateEstimate='', "
                PutDateStr = PutDateStr & "DateOrder='', "
                PutDateStr = PutDateStr & "DateSaled='', "

                PutDateStr = PutDateStr & "OrderNo=0, "
                PutDateStr = PutDateStr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                PutDateStr = PutDateStr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "
        End Select

        MjDtTblQuery = PutDateStr & EdStr1

        TransAct = False

        If Not ComMjOLE.PubBlnOpenModeData Then

            wkOpenMode = ComMjOLE.P_JetMdbOpenDataMDB()

            If Not wkOpenMode Then
                MjMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call ComMjMsgBox.S_MsgBox(MjMsg, "S", 1)
                Exit Sub
            End If

            TransAct = True

        End If

        'トランザクションを開始する。
        MjTransStr = ComMjOLE.PubCnDat.BeginTransaction( _
                                IsolationLevel.ReadCommitted)

        Try
            'トランザクションのバインド
            CmdDtTrans = New System.Data.OleDb.OleDbCommand(MjDtTblQuery, ComMjOLE.PubCnDat)
            CmdDtTrans.Transaction = MjTransStr
            CmdDtTrans.ExecuteNonQuery()
            CmdDtTrans.Dispose()

            'コミット
            MjTransStr.Commit()

        Catch ex As Exception

            'ロールバック
            MjTransStr.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "S_UpdateTblMfCarEtc Error" & vbCrLf & MjDtTblQuery)

        End Try

        'トランザクション開放
        MjTransStr.Dispose()

        If TransAct = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

    End Sub

    '初期化ファイルに最後に使用したディレクトリを記録
    Public Sub P_PutEnvIniFIleDefaultDir(ByVal InStrFullName As String, _
            ByVal InStrAppKey As String, ByVal InStrKey As String)
        'InStrFullName:ファイルのフルパス  InStrAppKey:セクション名　　InStrKey：キー

        If Trim(InStrFullName & "") = "" Then
            Exit Sub
        End If

        ' The directory part of the path, from P_GetFileDir, is written to Environ.ini.
        ' PubStrCurrentPath is joined directly, so it has to end with a separator for the file to
        ' land in that folder. A blank path writes nothing.
        Call ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", _
                                InStrAppKey, InStrKey, _
                                MjComStringProc.P_GetFileDir(InStrFullName))

    End Sub

    'テキストファイルにデータを記録
    Public Sub S_PutTextData(ByVal InStrFileName As String, _
            ByVal InStrPutString As String, ByVal InBlnAppend As Boolean)

        'Append:すでに存在するファイルに追記する

        Try
            ' Uses VB file number 1 and writes InStrPutString followed by a line break; Append
            ' adds to an existing file, and Output replaces it. Any exception, such as file number
            ' 1 already in use or an unwritable path, is swallowed without a report.
            If InBlnAppend Then
                FileOpen(1, InStrFileName, OpenMode.Append)
            Else
                FileOpen(1, InStrFileName, OpenMode.Output)
            End If
            PrintLine(1, InStrPutString)
            FileClose(1)
        Catch ex As System.Exception
        End Try
    End Sub

    '   1:デスクトップ
    '   2:マイ ドキュメント
    '   3:Windows ディレクトリ
    '   4:システムディレクトリ
    '   5:マイ ピクチャ
    '   6:スタートアップ
    '   7:インターネット ファイルのキャッシュ
    '   8:テンプレート
    '   9:最近使ったファイル
    'InBlnLastYenSign   False:末尾の\無し True:末尾の\有り

    Public Function P_GetFoderSpecial(ByVal InIntGetType As Integer, _
            ByVal InBlnLastYenSign As Boolean) As String

        Dim wkFoderPath2 As String

        ' Types 1–9 map to .NET special folders, except 3, which reads the windir environment
        ' variable.
        Select Case InIntGetType
            Case 1
                wkFoderPath2 = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Case 2
                wkFoderPath2 = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Case 3
                ' Where windir is not set, Environ returns an empty string, so this case can give
                ' an empty path.
                wkFoderPath2 = Environ("windir")
            Case 4
                wkFoderPath2 = Environment.GetFolderPath(Environment.SpecialFolder.System)
            Case 5
                wkFoderPath2 = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
            Case 6
                wkFoderPath2 = Environment.GetFolderPath(Environment.SpecialFolder.Startup)
            Case 7
                wkFoderPath2 = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)
            Case 8
                wkFoderPath2 = Environment.GetFolderPath(Environment.SpecialFolder.Templates)
            Case 9
                wkFoderPath2 = Environment.GetFolderPath(Environment.SpecialFolder.Recent)

            Case Else

                ' Unknown types give "C:", which becomes "C:\" when a trailing separator is
                ' requested.
                wkFoderPath2 = "C:"

        End Select

        ' Only a backslash counts as the separator: one is added or removed to match
        ' InBlnLastYenSign, and an empty path is returned unchanged.
        If Not wkFoderPath2 = "" Then

            If Not MjComStringProc.P_GetStringRight(wkFoderPath2, 1) = "\" Then
                If InBlnLastYenSign Then
                    wkFoderPath2 = wkFoderPath2 & "\"
                End If
            Else
                If Not InBlnLastYenSign Then
                    wkFoderPath2 = MjComStringProc.P_GetStringLeft(wkFoderPath2, Len(wkFoderPath2) - 1)
                End If
            End If

        End If

        Return wkFoderPath2

    End Function

    '   文字列中に指定文字が何個含まれるかを数える
    Public Function P_CountChar(ByVal InString As String, ByVal InSearchChar As Char) As Integer

        ' The count is the length lost when every occurrence is removed: "a,b,c" with ',' gives 5
        ' − 3 = 2. String.Replace compares ordinally, so the count is case-sensitive despite
        ' Option Compare Text.
        P_CountChar = InString.Length - InString.Replace(InSearchChar.ToString, "").Length

    End Function

    '機能：評価版で登録できるレコード数制限のチェック
    '戻り値 TRUE:制限未満 FALSE：上限まで登録済
    'InBlnMsgMode = True: 上限時にメッセージを表示
    'InBlnGetOnly = True: OutIntMaxRecに上限値を取得するのみ（チェックしない）
    Public Function P_RecordAddNewDemoLimitCheck(ByVal InStrTargetTable As String, _
            ByVal InStrWhr As String, ByVal InBlnMsgMode As Boolean, _
            Optional ByVal InBlnGetOnly As Boolean = False, Optional ByRef OutIntMaxRec As Integer = 0) As Boolean

        Dim wkProtId As Integer
        Dim wkTblLimit As Long

        ' TblDtContractOfCarBought is limited to 50 and TblDtKobutsuDaicho to 100, both counted in
        ' the product database (wkProtId 1). Every other table is limited to 100 and counted with
        ' P_GetRecCount.
        P_RecordAddNewDemoLimitCheck = False

        Select Case InStrTargetTable

            Case "TblDtContractOfCarBought"
                wkProtId = 1
                wkTblLimit = 50
            Case "TblDtKobutsuDaicho"
                wkProtId = 1
                wkTblLimit = 100

            Case "TblDtShahanMain"
                wkProtId = 0
                wkTblLimit = 100
            Case "TblDtOrderMain"
                wkProtId = 0
                wkTblLimit = 100
            Case "TblDtOrderHanMain"
                wkProtId = 0
                wkTblLimit = 100
            Case "TblMfCustomer"
                wkProtId = 0
                wkTblLimit = 100
            Case "TblMfCustomerCarNew"
                wkProtId = 0
                wkTblLimit = 100
            Case "TblDtZaikoCarNew"
                wkProtId = 0
                wkTblLimit = 100
            Case Else
                wkProtId = 0
                wkTblLimit = 100
        End Select

        ' The limit is always passed back through OutIntMaxRec; with InBlnGetOnly the function
        ' returns True without counting.
        OutIntMaxRec = wkTblLimit

        If InBlnGetOnly Then
            P_RecordAddNewDemoLimitCheck = True
            Exit Function
        Else
            Select Case wkProtId

                Case 1      '製品データベースの件数で判定
                    ' Once the count has reached the limit, PubStrCtrl001 is set to "DL" and a
                    ' memo naming the table and limit is logged through S_PutLogCP8DB011Control.
                    ' With InBlnMsgMode True the message is shown and False is returned.
                    If ComMjOLE.P_GetRecCountPrdData(InStrTargetTable, InStrWhr) >= wkTblLimit Then
                        ComMjVariable.PubStrCtrl001 = "DL"
                        ComMjVariable.PubStrLogMemo = InStrTargetTable & ":評価版の使用制限でこれ以上のデータ追加はできません。:Limit=" & wkTblLimit

                        Call ComMjMenuCtrl.S_PutLogCP8DB011Control()
                        If InBlnMsgMode Then
                            Call ComMjMsgBox.S_MsgBox("評価版の使用制限でこれ以上のデータ追加はできません。", "S", 1)
                            Exit Function
                        End If

                    End If

                Case 2

                Case 3

                Case Else
                    If ComMjOLE.P_GetRecCount(InStrTargetTable, InStrWhr) >= wkTblLimit Then
                        ComMjVariable.PubStrCtrl001 = "DL"
                        ComMjVariable.PubStrLogMemo = InStrTargetTable & ":評価版の使用制限でこれ以上のデータ追加はできません。:Limit=" & wkTblLimit

                        Call ComMjMenuCtrl.S_PutLogCP8DB011Control()
                        If InBlnMsgMode Then
                            Call ComMjMsgBox.S_MsgBox("評価版の使用制限でこれ以上のデータ追加はできません。", "S", 1)
                            Exit Function
                        End If

                    End If

            End Select
        End If

        P_RecordAddNewDemoLimitCheck = True

    End Function

    ' * 機能：自社住所レイアウト変換
    ' * パラメータ：In    InIntStyle   (Integer) 出力スタイル
    ' 　　　　　：In    InIntPostNoSpace (Integer) 郵便番号後のスペース　0:無し それ以外:有り
    ' 　　　　　：Out   OutStrTbl() (String)  住所文字列配列（行ごと）
    ' * 戻り値：フォーマット済み住所（改行付き）
    Public Function P_GetAddressFormat(ByVal InIntStyle As Integer, _
                ByVal InIntPostNoSpace As Integer, ByRef OutStrTbl() As String) As String

        Dim wkAddMsg As String
        Dim wkAddtxtBufArray() As String       '自社情報を分離して配列へ
        Dim wkPostNo As String      '郵便番号
        Dim wkAdd1 As String        '住所表示１
        Dim wkAdd2 As String        '住所表示２
        Dim wkAdd3 As String        '自社情報
        Dim wkTel1 As String        '電話番号１
        Dim wkTel2 As String        '電話番号２

        Dim wkBlnSpace As String    '郵便番号の後のスペース

        ' The company record from P_JishaJohoReadNewest is split on tabs. Fields 2 to 6 are the
        ' postal code, two address parts and two phone values, so the record needs at least seven
        ' fields.
        wkAdd3 = MjComTranslator.P_JishaJohoReadNewest()    '自社情報

        wkAddtxtBufArray = wkAdd3.Split(vbTab)

        wkPostNo = wkAddtxtBufArray(2)     '郵便番号
        wkAdd1 = wkAddtxtBufArray(3)
        wkAdd2 = wkAddtxtBufArray(4)
        wkTel1 = wkAddtxtBufArray(5)
        wkTel2 = wkAddtxtBufArray(6)

        ' OutStrTbl starts as one empty element, so an unlisted style returns "" with a single
        ' empty line.
        ReDim OutStrTbl(0)

        ' The optional space follows the postal code in styles 1–4. In styles 1 and 3 without a
        ' postal code it still starts the line.
        If InIntPostNoSpace = 0 Then      '郵便番号後スペース無し
            wkBlnSpace = ""
        Else                        '郵便番号後スペース有り
            wkBlnSpace = Space(1)
        End If
        wkAddMsg = ""
        ' Each style builds the same text twice: joined with vbCrLf as the return value, and one
        ' line per element in OutStrTbl. The 〒 mark is added only when the postal code is not
        ' blank.
        Select Case InIntStyle

            Case 1          '1：住所を１行で出力
                ReDim OutStrTbl(0)
                If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                    wkAddMsg = "〒" & wkPostNo & wkBlnSpace & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                    OutStrTbl(0) = "〒" & wkPostNo & wkBlnSpace & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                Else
                    wkAddMsg = wkBlnSpace & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                    OutStrTbl(0) = wkBlnSpace & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                End If

            ' Example, style 2 with postal code P, address parts A1 and A2 and phones T1 and T2:
            ' the return is "〒P" & A1 & A2 & vbCrLf & T1 & T2, and OutStrTbl holds those two
            ' lines.
            Case 2          '2：住所 改行 電話
                ReDim OutStrTbl(1)
                If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                    wkAddMsg = "〒" & wkPostNo & wkBlnSpace & wkAdd1 & wkAdd2 & vbCrLf & wkTel1 & Trim(wkTel2 & "")
                    OutStrTbl(0) = "〒" & wkPostNo & wkBlnSpace & wkAdd1 & wkAdd2
                    OutStrTbl(1) = wkTel1 & Trim(wkTel2 & "")
                Else
                    wkAddMsg = wkBlnSpace & wkAdd1 & wkAdd2 & vbCrLf & wkTel1 & Trim(wkTel2 & "")
                    OutStrTbl(0) = wkPostNo & wkBlnSpace & wkAdd1 & wkAdd2
                    OutStrTbl(1) = wkTel1 & Trim(wkTel2 & "")
                End If

            Case 3          '3：住所２を１行で出力
                ReDim OutStrTbl(0)
                If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                    wkAddMsg = "〒" & wkPostNo & wkBlnSpace & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                    OutStrTbl(0) = "〒" & wkPostNo & wkBlnSpace & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                Else
                    wkAddMsg = wkBlnSpace & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                    OutStrTbl(0) = wkBlnSpace & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                End If

            Case 4          '4：住所２ 改行 電話
                ReDim OutStrTbl(1)
                If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                    wkAddMsg = "〒" & wkPostNo & wkBlnSpace & wkAdd2 & vbCrLf & wkTel1 & Trim(wkTel2 & "")
                    OutStrTbl(0) = "〒" & wkPostNo & wkBlnSpace & wkAdd2
                    OutStrTbl(1) = wkTel1 & Trim(wkTel2 & "")
                Else
                    wkAddMsg = wkBlnSpace & wkAdd2 & vbCrLf & wkTel1 & Trim(wkTel2 & "")
                    OutStrTbl(0) = wkBlnSpace & wkAdd2
                    OutStrTbl(1) = wkTel1 & Trim(wkTel2 & "")
                End If

            Case 5          '5：連絡先住所
                wkAddMsg = wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                ReDim OutStrTbl(0)
                OutStrTbl(0) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")

            Case 6          '6：郵便番号無し　住所 改行 電話
                wkAddMsg = wkAdd1 & wkAdd2 & vbCrLf & wkTel1 & Trim(wkTel2 & "")
                ReDim OutStrTbl(1)
                OutStrTbl(0) = wkAdd1 & wkAdd2

                OutStrTbl(1) = wkTel1 & Trim(wkTel2 & "")

            Case 7          '7：住所２のみ１行
                wkAddMsg = wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                ReDim OutStrTbl(0)
                OutStrTbl(0) = wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")

            Case 8          '8：納品書
                wkAddMsg = wkAdd2 & vbCrLf & wkTel1 & Trim(wkTel2 & "")
                ReDim OutStrTbl(1)
                OutStrTbl(0) = wkAdd2
                OutStrTbl(1) = wkTel1 & Trim(wkTel2 & "")

            Case 9          '9：住所２のみ１行
                wkAddMsg = wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                ReDim OutStrTbl(0)
                OutStrTbl(0) = wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")

            ' Style 10 without a postal code returns text starting with vbCrLf and an empty first
            ' element, so the address stays on the second line.
            Case 10 '10：郵便番号 改行 住所
                ReDim OutStrTbl(1)
                If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                    wkAddMsg = "〒" & wkPostNo & vbCrLf & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                    OutStrTbl(0) = "〒" & wkPostNo
                    OutStrTbl(1) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                Else
                    wkAddMsg = vbCrLf & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                    OutStrTbl(0) = ""
                    OutStrTbl(1) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                End If

            Case 11 '11：郵便番号 改行 住所２
                ReDim OutStrTbl(1)
                If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                    wkAddMsg = "〒" & wkPostNo & vbCrLf & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                    OutStrTbl(0) = "〒" & wkPostNo
                    OutStrTbl(1) = wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                Else
                    wkAddMsg = "" & wkPostNo & vbCrLf & wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                    OutStrTbl(0) = "" & wkPostNo
                    OutStrTbl(1) = wkAdd2 & Trim(wkTel1 & "") & Trim(wkTel2 & "")
                End If

            ' Style 12 always fills three elements: postal line, address line, phone line; the
            ' first is empty when there is no postal code.
            Case 12 '12：郵便番号 改行 住所 改行 電話
                ReDim OutStrTbl(2)
                If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                    wkAddMsg = "〒" & wkPostNo & vbCrLf & wkAdd1 & wkAdd2 & vbCrLf & wkTel1 & Trim(wkTel2 & "")
                    OutStrTbl(0) = "〒" & wkPostNo
                    OutStrTbl(1) = wkAdd1 & wkAdd2
                    OutStrTbl(2) = wkTel1 & Trim(wkTel2 & "")
                Else
                    wkAddMsg = "" & wkPostNo & vbCrLf & wkAdd1 & wkAdd2 & vbCrLf & wkTel1 & Trim(wkTel2 & "")
                    OutStrTbl(0) = "" & wkPostNo
                    OutStrTbl(1) = wkAdd1 & wkAdd2
                    OutStrTbl(2) = wkTel1 & Trim(wkTel2 & "")
                End If

            ' Styles 13 to 17 give the second phone its own line only when it is not blank, so
            ' OutStrTbl has one more element in that case.
            Case 13 '13：電話番号２がある時は別行

                If Not Trim(wkTel2 & "") = "" Then

                    ReDim OutStrTbl(2)

                    If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                        wkAddMsg = "〒" & wkPostNo & vbCrLf & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & vbCrLf & wkTel2
                        OutStrTbl(0) = "〒" & wkPostNo
                        OutStrTbl(1) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(2) = wkTel2
                    Else
                        wkAddMsg = "" & wkPostNo & vbCrLf & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & vbCrLf & wkTel2
                        OutStrTbl(0) = "" & wkPostNo
                        OutStrTbl(1) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(2) = wkTel2
                    End If

                Else
                    ReDim OutStrTbl(1)
                    If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                        wkAddMsg = "〒" & wkPostNo & vbCrLf & wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(0) = "〒" & wkPostNo
                        OutStrTbl(1) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                    Else
                        wkAddMsg = "" & wkPostNo & vbCrLf & wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(0) = "" & wkPostNo
                        OutStrTbl(1) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                    End If
                End If

            Case 14 '14：郵便番号＋住所　電話番号２がある時は別行

                If Not Trim(wkTel2 & "") = "" Then

                    ReDim OutStrTbl(1)

                    If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                        wkAddMsg = "〒" & wkPostNo & wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & vbCrLf & wkTel2
                        OutStrTbl(0) = "〒" & wkPostNo & wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(1) = wkTel2
                    Else
                        wkAddMsg = wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & vbCrLf & wkTel2
                        OutStrTbl(0) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(1) = wkTel2
                    End If

                Else
                    ReDim OutStrTbl(0)
                    If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                        wkAddMsg = "〒" & wkPostNo & wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(0) = "〒" & wkPostNo & wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                    Else
                        wkAddMsg = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(0) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                    End If
                End If

            Case 15 '15：郵便番号＋住所２　電話番号２がある時は別行
                If Not Trim(wkTel2 & "") = "" Then

                    ReDim OutStrTbl(1)

                    If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                        wkAddMsg = "〒" & wkPostNo & wkAdd2 & Trim(wkTel1 & "") & vbCrLf & wkTel2
                        OutStrTbl(0) = "〒" & wkPostNo & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(1) = wkTel2
                    Else
                        wkAddMsg = wkAdd2 & Trim(wkTel1 & "") & vbCrLf & wkTel2
                        OutStrTbl(0) = wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(1) = wkTel2
                    End If

                Else

                    ReDim OutStrTbl(0)

                    If Not Trim(wkPostNo & "") = "" Then        '郵便番号が存在する場合
                        wkAddMsg = "〒" & wkPostNo & wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(0) = "〒" & wkPostNo & wkAdd2 & Trim(wkTel1 & "")
                    Else
                        wkAddMsg = wkAdd2 & Trim(wkTel1 & "")
                        OutStrTbl(0) = wkAdd2 & Trim(wkTel1 & "")
                    End If

                End If

            Case 16 '16：郵便番号無し　住所　電話番号２がある時は別行
                If Not Trim(wkTel2 & "") = "" Then
                    wkAddMsg = wkAdd1 & wkAdd2 & Trim(wkTel1 & "") & vbCrLf & wkTel2
                    ReDim OutStrTbl(1)
                    OutStrTbl(0) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                    OutStrTbl(1) = wkTel2
                Else
                    wkAddMsg = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                    ReDim OutStrTbl(0)
                    OutStrTbl(0) = wkAdd1 & wkAdd2 & Trim(wkTel1 & "")
                End If


            Case 17 '17：郵便番号無し　住所２　電話番号２がある時は別行
                If Not Trim(wkTel2 & "") = "" Then
                    wkAddMsg = wkAdd2 & Trim(wkTel1 & "") & vbCrLf & wkTel2
                    ReDim OutStrTbl(1)
                    OutStrTbl(0) = wkAdd2 & Trim(wkTel1 & "")
                    OutStrTbl(1) = wkTel2
                Else
                    wkAddMsg = wkAdd2 & Trim(wkTel1 & "")
                    ReDim OutStrTbl(0)
                    OutStrTbl(0) = wkAdd2 & Trim(wkTel1 & "")
                End If

        End Select

        Return wkAddMsg

    End Function

    '2値の入替え
    Public Function P_Swap(ByRef valValueA As Object, _
                    ByRef valValueB As Object) As Boolean

        ' Swaps the two references through a temporary and returns True; the Catch prints the
        ' message to the debug output and returns False.
        P_Swap = False

        Try
            Dim valWork As Object
            valWork = valValueA
            valValueA = valValueB
            valValueB = valWork
        Catch ex As Exception
            Debug.Print("P_Swap:" & (New String(ex.Message.ToCharArray())))
            Exit Function
        End Try
        P_Swap = True

    End Function

End Module
