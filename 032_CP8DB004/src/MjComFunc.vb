' Validates entered values, computes consumption tax, launches other programs and writes rows to
' data tables for the rest of the application. Checks return a status or a code, and show their
' message through S_MsgBox only when the caller asks for it. The writers build SQL as text, with
' strings escaped by P_GetForDbSetString. Each statement runs in a ReadCommitted transaction of
' its own on the shared PubCnDat; on failure it is rolled back and logged through
' S_DebugPrintCommon, and nothing is raised to the caller. Most writers open the data database
' when PubBlnOpenModeData is False and close it only if they opened it. Option Compare Text makes
' every string =, < and > comparison in the module case-insensitive.
Option Compare Text

Imports System.Runtime.InteropServices

Imports JRO

''' <summary>
''' As a Module, every member is shared and callable unqualified from anywhere in the project. The
''' globals read here (PubCnDat, PubStrUserId, PubIntProductOfKind, PubBlnOpenModeData,
''' PubStrLimitMaxDate, PubStrCurrentPath) are set elsewhere. They must hold usable values before
''' the database, date or ini routines below run.
''' </summary>
Module MjComFunc
    '
    '   2014/04/04  公用車台帳の移設に伴い、固有になっていた
    '               ディスクエリア情報 DiskInfomation()を
    '               構造体に変更する
    '
    Structure DiskInformation
        ''' <summary>
        ''' Each field receives one ByRef result of GetDiskFreeSpace, in the same order as the API
        ''' parameters. Free bytes are sectors per cluster times bytes per sector times free
        ''' clusters. For example, 8 sectors of 512 bytes make 4096-byte clusters, so 1000 free
        ''' clusters mean 4,096,000 bytes. The fields are 32-bit Integer, matching the declared
        ''' parameters.
        ''' </summary>
        Public lpSectorsPerCluster As Integer
        Public lpBytesPerSector As Integer
        Public lpNumberOfFreeClusters As Integer
        Public lpTotalNumberOfClusters As Integer
    End Structure
    '
    '   外部プロシージャの宣言
    '
    Public Declare Function GetDiskFreeSpace Lib "kernel32" Alias "GetDiskFreeSpaceA" _
        (ByVal lpRootPathName As String, _
        ByRef lpSectorsPerCluster As Integer, _
        ByRef lpBytesPerSector As Integer, _
        ByRef lpNumberOfFreeClusters As Integer, _
        ByRef lpTotalNumberOfClusters As Integer) As Integer
    '
    '   Windows Style Type
    '
    Public Const SW_SHOWNORMAL As Short = 1
    '
    '   Shell Execute 
    '       hWnd                    : ShellExcuteを実行するウィンドウのハンドル
    '       lpVerb                  : 操作対象 "Open"：オープン、"Print"：プリント
    '       lpFile                  : 実行したいファイルパス
    '       lpParameters            : Windowsへ渡すパラメータ
    '       lpDirectory             : 実行パス
    '       nShowCmd                : 表示画面設定
    '                                   SW_HIDE                 : ウィンドウは隠されます
    '                                   SW_MAXIMIZE             : ウィンドウは最大化されます
    '                                   SW_MINIMIZE             : ウィンドウは最小化されます
    '                                   SW_RESTORE              : ウィンドウは通常の表示に戻ります(最大化、最小化の状態から)
    '                                   SW_SHOW                 : ウィンドウが表示されます
    '                                   SW_SHOWDEFAULT          : 呼び出し側プロセスが最初に渡した情報に従ってウィンドウが表示されます
    '                                   SW_SHOWMAXIMIZED        : ウィンドウは最大化されて表示されます
    '                                   SW_SHOWMINIMIZED        : ウィンドウは最小化されて表示されます
    '                                   SW_SHOWMINNOACTIVE      : ウィンドウは最小化されて表示され、アクティブ化されません
    '                                   SW_SHOWNA               : ウィンドウは現在のサイズ、位置が保持されます。アクティブ化されません
    '                                   SW_SHOWNOACTIVATE       : ウィンドウは最後の位置とサイズで表示されます。アクティブ化されません
    '                                   SW_SHOWNORMAL           : ウィンドウは最初のサイズと位置とアクティブ化で表示されます
    '                                               最小化されたウィンドウをアクティブ化するときには SW_RESTORE にしなければならない
    '                                               (SW_SHOWNORMAL では最小化されたウィンドウは最大化される) 
    '
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
                        (ByVal hWnd As Integer, _
                         ByVal lpVerb As String, _
                         ByVal lpFile As String, _
                         ByVal lpParameters As String, _
                         ByVal lpDirectory As String, _
                         ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Returns True only for text that is numeric, lies within the 32-bit Integer range and has no
    ''' fractional part. Each test works on Trim(InStrLongNumber &amp; ""), which turns Nothing into
    ''' an empty string, and an empty string fails IsNumeric. Comparing that text with a number
    ''' converts it to Double. So 3000000000 fails the upper bound. 12.5 fails the last test,
    ''' because CLng rounds it to 12 (halves go to even) and 12 differs from 12.5. -42 passes every
    ''' test.
    ''' </summary>
    Public Function P_CheckLongNumber(ByVal InStrLongNumber As String) As Boolean
        '   機能    :   数値チェック（空白チェック）
        '               空白チェック後、数値チェックを行う
        '
        '   返り値  :   True    正常
        '               False   エラー
        '
        '   機能説明
        '               空白の場合エラー
        '
        Dim RtnBln As Boolean

        '121215
        RtnBln = False
        ' The ElseIf chain stops at the first failing test. The empty branches leave RtnBln False,
        ' so any failure returns False and no message is shown.
        If (IsNumeric(Trim(InStrLongNumber & ""))) = False Then
            'ALLエラー
        ElseIf Trim(InStrLongNumber & "") > 2147483647 Then
            '値エラー
        ElseIf Trim(InStrLongNumber & "") < -2147483648 Then
            '値エラー
        ElseIf Trim(InStrLongNumber & "") <> CLng(Trim(InStrLongNumber & "")) Then
            '少数点エラー
        Else
            RtnBln = True
        End If
P_CheckNum_Exit:
        Return (RtnBln)

    End Function

    ''' <summary>
    ''' Returns 0 when InString is a valid date no more than InUnderMonth months before today and no
    ''' more than InUpperMonth months after it. It returns 1 when P_DateCheck reports a non-zero
    ''' result, 2 past the upper bound and 3 before the lower bound. Both bounds come from DateAdd
    ''' on Today, so with InUpperMonth = 2 a date three months ahead returns 2. The message is shown
    ''' only for a non-zero result and only when InAlarm = 1.
    ''' </summary>
    Public Function P_DateRangeCheck(ByVal InString As String, ByVal InUpperMonth As Integer, ByVal InUnderMonth As Integer, ByVal InAlarm As Integer) As Integer
        '   機能    : 日付有効範囲チェック
        '               UpperMonth  :   本日より、何ケ月後の日付まで可にするか
        '               UnderMonth  :   本日より、何ケ月前の日付まで可にするか
        '               UpperMonth = 11 , UnderMonth = 6 とした場合
        '               本日より６ケ月前より１１ケ月後までの日付範囲にしか入力は認めない
        '   返り値  : 0     チェックOK
        '           : 1     引数文字列不正
        '           : 2     上限チェックNG
        '           : 3     下限チェックNG
        '   機能説明
        '
        Const cFunc As String = "P_DateRangeCheck"
        Dim RtnInteger As Integer
        Dim DateUpper As String
        Dim DateUnder As String
        ' Every failing branch ends ErrMsg with the same digit it returns, so the shown text also
        ' tells which check failed.
        Dim ErrMsg As String
        Dim FromX As String
        Dim ToX As String

        '121214
        If P_DateCheck(InString) <> 0 Then
            ErrMsg = "日付に誤りがあります。" & "1"
            RtnInteger = 1
        Else
            ' DateAdd moves by calendar months and clamps a month-end day to the last day of a
            ' shorter target month. CStr turns the bound into text so that it can pass through
            ' P_NumFormatVB with the same pattern as the input.
            DateUpper = CStr(DateAdd(DateInterval.Month, InUpperMonth, Today))
            ' The lower bound is built by negating InUnderMonth, so callers pass a positive count
            ' of months back. A negative InUnderMonth would move the lower bound into the future.
            DateUnder = CStr(DateAdd(DateInterval.Month, InUnderMonth * -1, Today))

            ' The dates are compared as text after both are formatted with the same pattern, so
            ' the order follows the calendar only while that output is fixed-width year-first
            ' text. The upper bound is tested first, and a date equal to it passes, because only >
            ' fails.
            If P_NumFormatVB(InString, "yyyy/mm/dd") > P_NumFormatVB(DateUpper, "yyyy/mm/dd") Then
                ErrMsg = "今日の日付と" & StrConv(CStr(InUpperMonth), VbStrConv.Wide) & "ケ月以上差があります。" & "2"
                RtnInteger = 2
            Else
                ' The lower bound is inclusive: a date equal to today minus InUnderMonth months is
                ' accepted.
                If P_NumFormatVB(InString, "yyyy/mm/dd") < P_NumFormatVB(DateUnder, "yyyy/mm/dd") Then
                    ErrMsg = "今日の日付と" & StrConv(CStr(InUnderMonth), VbStrConv.Wide) & "ケ月以上差があります。" & "3"
                    RtnInteger = 3
                Else
                    RtnInteger = 0
                    ' The in-range path jumps past the alarm block, so a successful check never
                    ' shows a message, even when InAlarm = 1.
                    GoTo P_DateRangeCheck_Exit
                End If
            End If
        End If
        '
        If InAlarm = 1 Then
            ' ErrMsg was assigned on each of the three failing branches, so the message always
            ' matches the returned code.
            S_MsgBox(ErrMsg, "S", 1)
        End If

P_DateRangeCheck_Exit:
        Return RtnInteger
    End Function
    '
    '   車台登録番号数値チェック(ALLPRD専用)
    '   入力方法について
    '       検索の場合、戻り値の各位にコントロールレベルを返す
    '       該当データの場合は"0"のみ格納する
    '
    '   入力方法について
    '       先頭の３つが運輸局名、次の３つが登録番号ー種類番号、次の２つが記号、最後の１つが登録番号ー番号
    '       すべて同時に入力されるか、まったく入力されないかのどちらか
    '       一部入力でエラーを返す
    '       検索の場合は５つ全部未入力でも認める
    '
    '   使用方法：
    '
    '       InIntCheckMode          = 0     新規入力モード（不明時データ入力）
    '                                       ALLNull                     エラー
    '                                       他に１項目でも入力         エラー
    '                               = 1     存在チェック（車台登録）     1項目以上入力
    '                                       ALLNull                     エラー
    '                                       他に１項目でも入力          OK
    '                               = 2     存在チェック（車検証チェック）
    '                                       ALLNull                     OK
    '                                       他に１項目でも入力         　OK
    '                               = 3     入力チェック（検索チェック）
    '                                       本来　使わない・・・
    '
    '       InIntAlarmMode          = 0     アラームを出さない
    '                               = 1     アラームの出す
    '
    '       InStrRikuunNm                   運輸局名
    '       InStrNum1                       登録番号－分類番号
    '       InStrKigo                       登録番号－記号
    '       InStrNmu2                       登録番号－番号
    ' 
    Public Function P_ChecckCarTorokuNumberPlate(ByVal InIntCheckMode As Integer, _
                                                 ByVal InIntAlarmMode As Integer, _
                                                 ByVal InStrRikuunNm As String, _
                                                 ByVal InStrNum1 As String, _
                                                 ByVal InStrKigo As String, _
                                                 ByVal InStrNmu2 As String) As String
        '   機能    :> 車台登録番号チェック
        '   返り値  :
        '   機能説明:
        '
        Dim RtnStr As String
        ' The result is a five-character string with one digit per check, 0 for OK and 1 for
        ' error. The digits cover, in order, InStrRikuunNm, InStrNum1, InStrKigo, InStrNmu2, and
        ' then a rule on how the four are filled together. Field errors add lines to TxtMsg, and
        ' they are shown together when InIntAlarmMode = 1. The code distinguishes only modes 2 and
        ' 3; modes 0 and 1 follow identical paths. Callers inspect individual positions rather
        ' than a single flag.
        Dim TxtMsg As String
        Dim RtnStr2 As String
        Dim BlnRikuunNm As Boolean
        Dim BlnNum1 As Boolean
        Dim BlnKigo As Boolean
        Dim BlnNmu2 As Boolean

        ' RtnStr starts as all errors but is replaced wholesale by RtnStr2 at the end. Each of the
        ' five blocks below appends exactly one digit, so block order fixes digit order.
        RtnStr = "11111"
        TxtMsg = ""

        RtnStr2 = ""
        BlnRikuunNm = False
        BlnNum1 = False
        BlnKigo = False
        BlnNmu2 = False
        '入力チェック
        InStrRikuunNm = Trim(InStrRikuunNm & Space(1))
        ' Appending Space(1) before Trim turns Nothing into an empty string instead of failing;
        ' the module uses this idiom throughout. After these four lines the inputs are already
        ' trimmed, so the length checks below count only inner characters.
        InStrNum1 = Trim(InStrNum1 & Space(1))
        InStrKigo = Trim(InStrKigo & Space(1))
        InStrNmu2 = Trim(InStrNmu2 & Space(1))
        '
        '運輸局入力OK
        '
        If Trim(InStrRikuunNm & Space(1)) <> "" Then
            ' Only presence is recorded for this field. Its content is not validated, so any
            ' non-blank text yields 0.
            BlnRikuunNm = True
            RtnStr2 = RtnStr2 & "0"
        Else
            ' An empty field is an error only in mode 3. In modes 0, 1 and 2 an empty field still
            ' writes 0 here and is judged only by the fifth digit.
            If InIntCheckMode = 3 Then
                'もれなくエラーに
                RtnStr2 = RtnStr2 & "1"
            Else
                RtnStr2 = RtnStr2 & "0"
            End If
        End If
        ''
        '   登録番号－分類番号入力OK
        '
        If Trim(InStrNum1 & Space(1)) <> "" Then
            ' IsNumeric also accepts forms with a sign or a decimal point. For example, 1.5 passes
            ' this test and is then limited only by its length of three characters.
            BlnNum1 = True
            '半角数字及び３桁以内であること
            If IsNumeric(InStrNum1) = False Then
                ' Messages accumulate with CrLf between them, so several field errors appear in
                ' one box.
                TxtMsg = TxtMsg & "登録番号-分類番号 に誤りがあります。 数値以外入力エラー" & vbCrLf
                RtnStr2 = RtnStr2 & "1"
            Else
                ' Length counts characters after trimming, so 012 passes and 1234 fails with the
                ' length-exceeded message.
                If Len(InStrNum1) > 3 Then
                    TxtMsg = TxtMsg & "登録番号-分類番号 に誤りがあります。 文字数超過エラー" & vbCrLf
                    RtnStr2 = RtnStr2 & "1"
                Else
                    RtnStr2 = RtnStr2 & "0"
                End If
            End If
        Else
            If InIntCheckMode = 3 Then
                'もれなくエラーに
                RtnStr2 = RtnStr2 & "1"
            Else
                RtnStr2 = RtnStr2 & "0"
            End If
        End If
        '
        '   登録番号－記号入力OK　（１桁のみ）２０文字中何でもOK
        '
        If Trim(InStrKigo & Space(1)) <> "" Then
            BlnKigo = True
            ' Exactly one character of any kind is accepted. Two or more characters give 1 and add
            ' the length message.
            If Len(InStrKigo) > 1 Then
                TxtMsg = TxtMsg & "登録番号-記号 に誤りがあります。 文字数超過エラー" & vbCrLf
                RtnStr2 = RtnStr2 & "1"
            Else
                RtnStr2 = RtnStr2 & "0"
            End If
        Else
            If InIntCheckMode = 3 Then
                'もれなくエラーに
                RtnStr2 = RtnStr2 & "1"
            Else
                RtnStr2 = RtnStr2 & "0"
            End If
        End If
        '
        '   登録番号－番号入力OK
        '
        If Trim(InStrNmu2 & Space(1)) <> "" Then
            BlnNmu2 = True
            '半角数字及び４桁以内であること
            If IsNumeric(InStrNmu2) = False Then
                TxtMsg = TxtMsg & "登録番号-番号 に誤りがあります。 数値以外入力エラー" & vbCrLf
                RtnStr2 = RtnStr2 & "1"
            Else
                ' Up to four characters are allowed: 9999 passes, while 10000 fails with the
                ' length message.
                If Len(InStrNmu2) > 4 Then
                    TxtMsg = TxtMsg & "登録番号-番号 に誤りがあります。 文字数超過エラー" & vbCrLf
                    RtnStr2 = RtnStr2 & "1"
                Else
                    RtnStr2 = RtnStr2 & "0"
                End If
            End If
        Else
            If InIntCheckMode = 3 Then
                'もれなくエラーに
                RtnStr2 = RtnStr2 & "1"
            Else
                RtnStr2 = RtnStr2 & "0"
            End If
        End If
        ' The fifth digit judges the four presence flags together. If all four are entered, the
        ' digit is 0 in every mode. If none is entered, it is 1 only in mode 3. If some but not
        ' all are entered, it is 1 in modes 2 and 3 and 0 otherwise. Example: in mode 2 with only
        ' InStrRikuunNm and InStrNum1 = 12 filled, the digits are 0,0,0,0 and then 1, so the
        ' result is 00001 plus the all-or-nothing message.
        If (BlnRikuunNm = True And BlnNum1 = True And BlnKigo = True And BlnNmu2 = True) Then
            '全てに入力があげう
            RtnStr2 = RtnStr2 & "0"
        ElseIf (BlnRikuunNm = False And BlnNum1 = False And BlnKigo = False And BlnNmu2 = False) Then
            '１項目も入力がない場合
            If InIntCheckMode = 3 Then
                'もれなくエラーにイアラームをだす
                RtnStr2 = RtnStr2 & "1"
                ' In mode 3 with every field blank the result is 11111, yet TxtMsg carries only
                ' this line, because the per-field blank errors above add no text.
                TxtMsg = TxtMsg & "登録番号は必須入力です。" & vbCrLf
            Else
                RtnStr2 = RtnStr2 & "0"
            End If
        Else
            If InIntCheckMode = 2 Or InIntCheckMode = 3 Then
                '全て入力するかどちらかで入力するかのどちらか
                TxtMsg = TxtMsg & "登録番号は全項目入力するか未入力にして下さい。" & vbCrLf
                RtnStr2 = RtnStr2 & "1"
            Else
                RtnStr2 = RtnStr2 & "0"
            End If
        End If

        ' The returned string is the same whether or not the alarm is shown. TxtMsg only decides
        ' whether a message box appears.
        If Trim(TxtMsg & Space(1)) <> "" Then
            If InIntAlarmMode = 1 Then
                S_MsgBox(TxtMsg, "S", 1)
            End If
        End If

        RtnStr = RtnStr2
        Return (RtnStr)

    End Function
    '
    '
    '
    Public Function P_CheckMailAdress2(ByVal InStrMail1 As String, ByVal InStrMail2 As String, ByVal InMaxLength As Integer) As Boolean
        '   機能    :メールアドレスチェック
        '   返り値  :True   エラーなし
        '           :False  エラーあり
        '   機能説明:InStrMail1 及び　"@" & InStrMail2　を結合したものが最大長
        '               を超えていないこと
        '               記号文字が含まれていないこと
        '
        Const cFunc As String = "P_CheckMailAdress2"
        ' Returns True only when three conditions hold: both parts are non-blank; neither part
        ' contains any of the four characters split from SplitChar; and InStrMail1, an @ and
        ' InStrMail2 joined together are no longer than InMaxLength. Every failure jumps to the
        ' exit with RtnBln still False, and no message is shown. Example: the parts ab and cd join
        ' to five characters, so InMaxLength 4 returns False and 5 returns True.
        Dim RtnBln As Boolean
        Dim I As Integer

        RtnBln = False
        If Trim(InStrMail1 & Space(1)) = "" Then GoTo P_CheckMailAdress_Exit
        If Trim(InStrMail2 & Space(1)) = "" Then GoTo P_CheckMailAdress_Exit

        Dim SplitChar As String
        Dim NgString() As String
        SplitChar = "@,\,%,&"
        ' Splitting on commas yields four one-character tokens. An @ inside either part is
        ' rejected, because the method supplies the only @ itself when measuring the length.
        NgString = SplitChar.Split(CChar(","))

        ' Each forbidden token is searched for in both parts, and the first hit ends the check.
        For I = 0 To UBound(NgString)
            If InStrMail1.IndexOf(NgString(I)) >= 0 Then
                GoTo P_CheckMailAdress_Exit
            End If
            If InStrMail2.IndexOf(NgString(I)) >= 0 Then
                GoTo P_CheckMailAdress_Exit
            End If
        Next
        '
        '
        If Len(InStrMail1 & "@" & InStrMail2) > InMaxLength Then
            ' The length test uses the untrimmed parts, so leading or trailing spaces count toward
            ' InMaxLength even though they were ignored by the blank tests.
            GoTo P_CheckMailAdress_Exit
        End If

        RtnBln = True
P_CheckMailAdress_Exit:
        Return (RtnBln)

    End Function

    Public Function P_CheckLengthOutMsg(ByVal InString As String, ByVal InBytes As Integer, ByRef OutErrMsg As String) As Boolean
        '   機能    :文字列の最大長アラームを表示と返り値
        '
        '   返り値  :True   エラーなし
        '           :False  エラーあり
        '   機能説明:InString のバイト数が InBytes を超えていないこと
        '
        Const cFunc As String = "P_CheckLengthOutMsg"
        ' Returns False when the byte count from P_LenB exceeds InBytes, and then fills OutErrMsg
        ' with the limit in bytes and in double-byte characters. Blank or Nothing input returns
        ' True at once. OutErrMsg is assigned only on failure, so on success it keeps whatever
        ' value the caller passed in. The method never shows the message itself, which leaves
        ' display to the caller.
        Dim RtnBln As Boolean
        Dim StrMsg As String
        Dim MaxLen As Integer
        Dim StrLenB As Long

        RtnBln = True
        '
        If Trim(InString & Space(1)) = "" Then
            GoTo P_CheckLengthOutMsg_Exit
        End If

        ' The comparison uses the P_LenB count, not the character count, so the limit depends on
        ' how P_LenB weighs each character.
        StrLenB = P_LenB(InString)
        'ALLPRDの場合のバイト数をを求める
        If StrLenB > InBytes Then

            ' InBytes / 2 is floating-point division, and Int drops the fraction, so 255 bytes are
            ' reported as 127 double-byte characters and 21 bytes as 10.
            MaxLen = Int(InBytes / 2)
            StrMsg = "入力文字数が多すぎます。" & vbCr
            ' StrConv with VbStrConv.Wide renders the numbers as full-width digits in the message
            ' text.
            StrMsg = StrMsg & "入力可能文字数は " & StrConv(CStr(InBytes), VbStrConv.Wide) & " バイト" & vbCr
            StrMsg = StrMsg & "全角文字で " & StrConv(CStr(MaxLen), VbStrConv.Wide) & " 文字までです。"

            OutErrMsg = StrMsg
            RtnBln = False
        End If

P_CheckLengthOutMsg_Exit:
        Return (RtnBln)

    End Function

    Public Function P_CheckLengthOutMsgKetasu(ByVal InString As String, ByVal InIntKetasu As Integer, ByRef OutErrMsg As String) As Boolean
        '   機能    :文字列の最大長アラームを表示と返り値
        '
        '   返り値  :True   エラーなし
        '           :False  エラーあり
        '   機能説明:InString の文字数が InIntKetasu を超えていないこと
        '
        Const cFunc As String = "P_CheckLengthOutMsg"
        ' Same contract as P_CheckLengthOutMsg, except that the limit is compared with
        ' String.Length, the count of UTF-16 characters. A double-byte character therefore counts
        ' as one here. Blank input returns True, and OutErrMsg is written only on failure.
        ' Example: with InIntKetasu 5, a six-character entry returns False and the message states
        ' 5 characters.
        Dim RtnBln As Boolean
        Dim StrMsg As String
        Dim StrLenB As Long

        RtnBln = True
        '
        If Trim(InString & Space(1)) = "" Then
            GoTo P_CheckLengthOutMsg_Exit
        End If

        StrLenB = P_LenB(InString)
        'ALLPRDの場合のバイト数をを求める
        If InString.Length > InIntKetasu Then

            StrMsg = "入力文字数が多すぎます。" & vbCr
            StrMsg = StrMsg & "入力可能文字数は " & StrConv(CStr(InIntKetasu), VbStrConv.Wide) & " 文字までです。"

            OutErrMsg = StrMsg
            RtnBln = False
        End If

P_CheckLengthOutMsg_Exit:
        Return (RtnBln)

    End Function
    '
    '   CODE39 入力可能文字チェック（禁止文字以外は対象文字）
    '   入力可能文字一覧
    '       0-9
    '       A-Z
    '       -   Minus Symbol   　　
    '       .   Full Stop 							
    '       $   Dollar Symbol  
    '       (   Space 											
    '       /   Slash 											
    '       +   Plus Sign 										
    '       %   Percent Sign 									
    '
    '   使用方法：
    '       InStrChar                           :チェックを行いたい文字列（１文字）
    '       InBlnAlarm                          :アラームを吐き出す
    '       Return  True        入力可能文字
    '               False       入力不可能文字
    Public Function P_CheckCode39Char(ByVal InString As String, _
                                      ByVal InBlnAlarm As Boolean) As Boolean
        '   機能    :   CODSE39に対応する文字列かを返す　チェックに問題がある場合アラーム
        '   返り値  :   true    可能な文字列
        '               false   無理な文字列
        '   機能説明
        '
        Const CI_Code39String = "1,2,3,4,5,6,7,8,9,0,A,B,C,D,E,F,G,H,I,J,K,L,M,N,O,P,Q,R,S,T,U,V,W,X,Y,Z,-,.,$, ,/,+,%"

        ' Checks every character of InString against the 43 tokens split from CI_Code39String and
        ' returns False if any is not among them. The comparison uses =, which Option Compare Text
        ' makes case-insensitive, so lowercase a to z also pass. Blank or Nothing input returns
        ' True without a message. The message lists each offending character in input order,
        ' repeats included, followed by every allowed character; it is shown only when InBlnAlarm
        ' is True.
        Dim TgtString As String
        Dim StrChar As String
        Dim StrChars() As String
        Dim StrMsg As String
        Dim I, II, G As Integer
        Dim RtnBln As Boolean

        ' The token list is split again on every call. The space between $ and / in the constant
        ' is itself a token, so embedded spaces are accepted.
        StrChars = CI_Code39String.Split(CChar(","))

        RtnBln = True
        '
        If Trim(InString & Space(1)) = "" Then
            GoTo P_CheckCode39Char_Exit
        End If

        StrMsg = ""
        ' Positions run from 1 to InString.Length, and P_GetStringMid is asked for one character
        ' at each position.
        For I = 1 To InString.Length
            ' G is reset for each character and set to 1 on a match. If it is still 0 after the
            ' inner loop, the character is not allowed.
            G = 0
            TgtString = P_GetStringMid(InString, I, 1)
            For II = 0 To UBound(StrChars)
                If TgtString = StrChars(II) Then
                    G = 1
                    Exit For
                End If
            Next
            If G = 0 Then
                '入力不可能　文字列内メッセージにアラーム文字列を作る
                If StrMsg <> "" Then
                    ' Later offenders are joined with an ideographic comma, while the first has no
                    ' separator. Example: input a#b! gives 「#」、「!」, because a and b match A and B
                    ' under text comparison.
                    StrMsg = StrMsg & "、" & "「" & TgtString & "」"
                Else
                    StrMsg = StrMsg & "「" & TgtString & "」"
                End If
            End If
        Next
        If StrMsg <> "" Then
            RtnBln = False

            ' TgtString is reused here to build the list of allowed characters shown after the
            ' offenders.
            TgtString = ""
            For II = 0 To UBound(StrChars)
                TgtString = TgtString & "「" & StrChars(II) & "」"
            Next
            StrMsg = "CODE39で使用できない文字が含まれています。" & vbCrLf & StrMsg & vbCrLf & _
                    "使用できる文字は下記の通りです。" & vbCrLf & TgtString
            If InBlnAlarm = True Then
                S_MsgBox(StrMsg, "S", 1)
            End If
        End If
P_CheckCode39Char_Exit:

        Return RtnBln

    End Function
    '
    '   機能    ：支払期間・入金予定日・実際振り込み日・入金日・入力日チェック処理  ALLPRD用
    '   返り値  ：チェック結果　True       -  OK
    '                           False      -  NG
    '   機能説明 
    '           入力されている日付が有効状態であるか調査する
    '           現在のシステム日付より
    '       InIntCheckMode      ：本日より、未来日付（年数)
    '                           　0        ：集金           +1ケ月
    '                           　1        ：振込           +38ケ月
    '                           　2        ：工賃           +１年
    '                           　3        ：　予備DEC37(3)   +1ケ月
    '                           　3        ：　予備CHR255     +1ケ月
    '                           　3        ：　予備DEC37(3)   +1ケ月
    '                           　3        ：　予備DATE       +1ケ月
    '                           　4        ：　予備DEC37(3)   +1ケ月
    '                           　5        ：　予備CHR255     +1ケ月
    '                           　6        ：　予備DEC37(3)   +1ケ月
    '                           　7        ：　予備DATE       +1ケ月
    '                           　10      : 車輌登録　　　　　+1ケ月
    '                           　11      : 車検期間   　＋6ケ月
    '                           　12      :車検満期日　　　　+18ケ月
    '                           　13      :使用有効期限　　　+1ケ月
    '
    '           InIntMsgMode        ：警告メッセージモード
    '                           　0        ：出さない
    '                           　1        ：出す
    Public Function P_GetLimitDateCheckForSubPrj(ByVal InIntCheckMode As Integer, ByVal InIntMsgMode As Integer, ByVal InStrDate As String, ByRef OutStrErrMsg As String) As Boolean
        ' Returns True for a blank date, or for a date that is no later than either of two upper
        ' bounds and not earlier than the fixed floor written below. Both bounds add the month
        ' count chosen by InIntCheckMode: one bound adds it to PubStrLimitMaxDate, the other to
        ' today from P_GetDayOfNow(0). OutStrErrMsg is cleared at entry and receives the reason on
        ' failure; it is also shown when InIntMsgMode = 1. Modes without a Case of their own,
        ' including 3 to 7, add one month.
        Dim RtnBln As Boolean
        Dim TgtDateStr As String
        Dim TgtDateStrMsg As String
        Dim BaseDateStr As String
        Dim BaseLimitDateStr As String
        Dim SystemDateStr As String
        Dim StrDate As String

        Dim GDate As Date

        ' RtnBln stays False on every path except two: the blank-input exit and the branch where
        ' all three comparisons pass.
        RtnBln = False
        OutStrErrMsg = ""
        If Trim(InStrDate & Space(1)) = "" Then
            RtnBln = True
            GoTo F_GetLimitDateCheck_Exit
        End If

        ' Text that IsDate rejects never reaches P_DateFormat2. The bound comparisons below
        ' therefore only ever see dates that VB could parse.
        If IsDate(InStrDate) = False Then
            OutStrErrMsg = "入力日付に誤りがあります。"
            If InIntMsgMode = 1 Then
                S_MsgBox(OutStrErrMsg, "S", 1)
            End If
            GoTo F_GetLimitDateCheck_Exit
        End If

        ' SystemDateStr starts as today's date. Inside the Select it is replaced by today plus the
        ' mode's months, except in mode 13, where it takes the PubStrLimitMaxDate bound instead.
        SystemDateStr = P_GetDayOfNow(0)
        Select Case InIntCheckMode

            ' Mode 0 adds one month to both bases. TgtDateStrMsg describes the PubStrLimitMaxDate
            ' bound and BaseDateStr the today-based bound. Each message shows the bound in
            ' P_DateFormat2 form 0 and again in form 2 inside brackets.
            Case 0
                BaseLimitDateStr = P_DateFormat2(P_GetDateAddMonth(1, PubStrLimitMaxDate) _
                                    , 0)
                SystemDateStr = P_DateFormat2(P_GetDateAddMonth(1, SystemDateStr), 0)
                TgtDateStrMsg = "認められる日付は " & BaseLimitDateStr & " [ " & _
                                P_DateFormat2(BaseLimitDateStr, 2) & " ] " & vbCrLf & _
                                "(使用有効期限＋1ケ月)までの日付です。"
                BaseDateStr = "認められる日付は " & SystemDateStr & " [ " & _
                                P_DateFormat2(SystemDateStr, 2) & " ] " & vbCrLf & _
                                "(システム日付＋1ケ月)までの日付です。"

            ' Mode 1 adds 38 months to both bases. P_GetDateAddMonth does the arithmetic on the
            ' text dates.
            Case 1
                BaseLimitDateStr = P_DateFormat2(P_GetDateAddMonth(38, PubStrLimitMaxDate) _
                                    , 0)
                SystemDateStr = P_DateFormat2(P_GetDateAddMonth(38, SystemDateStr), 0)
                TgtDateStrMsg = "認められる日付は " & BaseLimitDateStr & " [ " & _
                                P_DateFormat2(BaseLimitDateStr, 2) & " ] " & vbCrLf & _
                                "(使用有効期限＋38ケ月)までの日付です。"
                BaseDateStr = "認められる日付は " & SystemDateStr & " [ " & _
                                P_DateFormat2(SystemDateStr, 2) & " ] " & vbCrLf & _
                                "(システム日付＋38ケ月)までの日付です。"

            ' Mode 2 adds 12 months to both bases.
            Case 2
                BaseLimitDateStr = P_DateFormat2(P_GetDateAddMonth(12, PubStrLimitMaxDate) _
                                    , 0)
                SystemDateStr = P_DateFormat2(P_GetDateAddMonth(12, SystemDateStr), 0)
                TgtDateStrMsg = "認められる日付は " & BaseLimitDateStr & " [ " & _
                                P_DateFormat2(BaseLimitDateStr, 2) & " ] " & vbCrLf & _
                                "(使用有効期限＋12ケ月)までの日付です。"
                BaseDateStr = "認められる日付は " & SystemDateStr & " [ " & _
                                P_DateFormat2(SystemDateStr, 2) & " ] " & vbCrLf & _
                                "(システム日付＋12ケ月)までの日付です。"

            ' Mode 10 performs the same one-month arithmetic as mode 0; only the wording of the
            ' today-based message differs.
            Case 10
                BaseLimitDateStr = P_DateFormat2(P_GetDateAddMonth(1, PubStrLimitMaxDate) _
                                    , 0)
                SystemDateStr = P_DateFormat2(P_GetDateAddMonth(1, SystemDateStr), 0)
                TgtDateStrMsg = "認められる日付は " & BaseLimitDateStr & " [ " & _
                                P_DateFormat2(BaseLimitDateStr, 2) & " ] " & vbCrLf & _
                                "(使用有効期限＋1ケ月)までの日付です。"
                BaseDateStr = "認められる日付は " & SystemDateStr & " [ " & _
                                P_DateFormat2(SystemDateStr, 2) & " ] " & vbCrLf & _
                                "(システム日付)までの日付です。"

            ' Mode 11 adds 6 months to both bases.
            Case 11
                BaseLimitDateStr = P_DateFormat2(P_GetDateAddMonth(6, PubStrLimitMaxDate) _
                                    , 0)
                SystemDateStr = P_DateFormat2(P_GetDateAddMonth(6, SystemDateStr), 0)
                TgtDateStrMsg = "認められる日付は " & BaseLimitDateStr & " [ " & _
                                P_DateFormat2(BaseLimitDateStr, 2) & " ] " & vbCrLf & _
                                "(使用有効期限＋6ケ月)までの日付です。"
                BaseDateStr = "認められる日付は " & SystemDateStr & " [ " & _
                                P_DateFormat2(SystemDateStr, 2) & " ] " & vbCrLf & _
                                "(システム日付＋6ケ月)までの日付です。"
            ' Mode 12 adds 18 months to both bases.
            Case 12
                BaseLimitDateStr = P_DateFormat2(P_GetDateAddMonth(18, PubStrLimitMaxDate) _
                                    , 0)
                SystemDateStr = P_DateFormat2(P_GetDateAddMonth(18, SystemDateStr), 0)
                TgtDateStrMsg = "認められる日付は " & BaseLimitDateStr & " [ " & _
                                P_DateFormat2(BaseLimitDateStr, 2) & " ] " & vbCrLf & _
                                "(使用有効期限＋18ケ月)までの日付です。"
                BaseDateStr = "認められる日付は " & SystemDateStr & " [ " & _
                                P_DateFormat2(SystemDateStr, 2) & " ] " & vbCrLf & _
                                "(システム日付＋18ケ月)までの日付です。"

            ' Mode 13 uses only the PubStrLimitMaxDate bound. SystemDateStr is set equal to it and
            ' both messages are the same, so the second comparison below can never fail on its own
            ' in this mode.
            Case 13
                BaseLimitDateStr = P_DateFormat2(P_GetDateAddMonth(1, PubStrLimitMaxDate) _
                                        , 0)
                SystemDateStr = BaseLimitDateStr
                TgtDateStrMsg = "認められる日付は " & BaseLimitDateStr & " [ " & _
                                P_DateFormat2(BaseLimitDateStr, 2) & " ] " & vbCrLf & _
                                "(使用有効期限＋1ケ月)までの日付です。"
                BaseDateStr = TgtDateStrMsg


            ' Any other mode adds one month, like mode 0, but leaves both message strings empty,
            ' so a failure in such a mode reports no text.
            Case Else
                BaseLimitDateStr = P_DateFormat2(P_GetDateAddMonth(1, PubStrLimitMaxDate) _
                                        , 0)
                SystemDateStr = P_DateFormat2(P_GetDateAddMonth(1, SystemDateStr), 0)
                TgtDateStrMsg = ""
                BaseDateStr = ""
        End Select
        ' All the comparisons here and below are between strings, so they follow calendar order
        ' only because each side is P_DateFormat2 form 0 text. The message for the earlier of the
        ' two bounds is chosen, since that bound is the one that limits the input. Example: if
        ' PubStrLimitMaxDate plus the months falls before today plus the months, both failure
        ' branches report the PubStrLimitMaxDate message.
        If BaseLimitDateStr < SystemDateStr Then
            StrDate = TgtDateStrMsg
        Else
            StrDate = BaseDateStr
        End If
        '前者に入力日付チェック
        If BaseLimitDateStr >= P_DateFormat2(InStrDate, 0) Then
            '後者に入力日付がシステム日付の＋1（年数制限)を超えていないか
            If SystemDateStr >= P_DateFormat2(InStrDate, 0) Then
                '后者に入力日付が1945/01/01以降であれば
                If "1945/01/01" <= P_DateFormat2(InStrDate, 0) Then
                    ' All three tests have passed: the date is at or before both bounds and at or
                    ' after the floor. Equality with either bound is allowed.
                    RtnBln = True
                Else
                    ' The floor is also formatted with P_DateFormat2 form 2, matching the
                    ' bracketed form used in the upper-bound messages.
                    OutStrErrMsg = "設定日付が古すぎます。" & _
                                    "認められる日付は 1945/01/01" _
                                    & "[" & P_DateFormat2("1945/01/01", 2) & "] 以降の日付です。"
                    If InIntMsgMode = 1 Then
                        S_MsgBox(OutStrErrMsg, "S", 1)
                    End If
                    GoTo F_GetLimitDateCheck_Exit
                End If

            Else
                ' Reached when the date is past the today-based bound but still within the
                ' PubStrLimitMaxDate bound. The text reported is the one chosen above for the
                ' earlier bound.
                OutStrErrMsg = StrDate
                If InIntMsgMode = 1 Then
                    S_MsgBox(OutStrErrMsg, "S", 1)
                End If
                GoTo F_GetLimitDateCheck_Exit
            End If

        Else
            ' Reached when the date is past the PubStrLimitMaxDate bound.
            OutStrErrMsg = StrDate
            If InIntMsgMode = 1 Then
                S_MsgBox(OutStrErrMsg, "S", 1)
            End If
            GoTo F_GetLimitDateCheck_Exit
        End If
F_GetLimitDateCheck_Exit:
        Return (RtnBln)

    End Function
    '
    '   通貨チェック
    '   使用方法：
    '       InPlusMinusMode          :   マイナス指定の場合の警告メッセージモード
    '                               =   0   マイナス不可
    '   　                          =   1   マイナス可能
    '       InSen
    ' 　                         =   1   円未満不可
    Public Function P_CurrencyCheck(ByVal InString As String, _
                                    ByVal InPlusMinusMode As Integer, _
                                    ByVal InSen As Integer, _
                                    ByVal InAlarm As Integer) As Boolean
        '
        '   機能    :   通貨数値チェック
        '   返り値  :   true
        '               false
        '
        Const cFunc As String = "P_CurrencyCheck"
        ' Returns True when InString is numeric, is not negative if InPlusMinusMode = 0, and is
        ' whole if InSen = 1. The value checked is the P_NumFormatVB output for pattern 0.0000,
        ' converted by CDbl. The success path returns before the exit label, so the alarm block
        ' runs only after a failure, and only when InAlarm = 1. Example: 100.5 with InSen = 1
        ' fails with the sub-yen message, because no Integer equals 100.5; with InSen = 0 it
        ' returns True.
        Dim RtnBln As Boolean
        Dim TgtString As String
        Dim StrMsg As String

        Dim MNum As Double
        Dim DblNum As Double
        Dim IntNum As Integer

        Const CI_MaxBaihinKakakuPercent As Double = 4

        RtnBln = False
        '
        If Not IsNumeric(Trim(InString & Space(1))) Then
            ' Trim with Space(1) turns Nothing into an empty string, and IsNumeric rejects it, so
            ' blank input fails here with the amount message.
            StrMsg = "金額値に誤りがあります。"
            GoTo P_CurrencyCheck_Exit
        End If

        DblNum = CDbl(P_NumFormatVB(InString, "0.0000"))

        If InPlusMinusMode = 0 Then
            'マイナス許可しない
            If DblNum < 0 Then
                StrMsg = "マイナス金額は入力できません。"
                GoTo P_CurrencyCheck_Exit
            End If
        Else
            'マイナス許可
        End If
        '
        IntNum = P_Kirisute(DblNum)
        If InSen = 1 Then
            ' IntNum is the Integer that P_Kirisute returns. Comparing it with the Double shows
            ' whether DblNum had a fractional part: 250 passes, while 250.25 cannot equal any
            ' Integer and fails.
            If Not IntNum = DblNum Then
                StrMsg = "円未満の単位は入力できません。"
                GoTo P_CurrencyCheck_Exit
            End If
        End If
        '
        '   エラーなし
        '
        RtnBln = True
        ' This early Return keeps the success path away from the message block below the label.
        Return RtnBln
        '
P_CurrencyCheck_Exit:
        If InAlarm = 1 Then
            S_MsgBox(StrMsg, "S", 1)
        End If

        Return RtnBln

    End Function

    ''' <summary>
    ''' Computes the tax on one amount. With InStrZeishori = 0 the amount is tax-exclusive and the
    ''' tax is amount × rate / 100. Any other value treats the amount as tax-inclusive and takes
    ''' amount / (100 + rate) × rate. InStrRound picks Int for 0, P_Round for 1 and P_RoundUp for 2;
    ''' any other value leaves the tax at 0. Examples at rate 8: 999 exclusive gives 79.92, which
    ''' Int makes 79; 1080 inclusive gives 80.
    ''' </summary>
    Public Function P_GetShohizeigaku(ByVal InStrMoney As String, _
                                      ByVal InStrZeiritsu As String, _
                                      ByVal InStrRound As String, _
                                      ByVal InStrZeishori As String) As Integer

        '   機能    :   引数のデータより消費税額を求める
        '               求められた消費税額は、四捨五入、端数切捨て、切上の処理がなされる　（P_Round参照）
        '               消費税額は、税込、税抜の計算方法に対応している　（P_Round参照）：（画面モニタ参照）
        '   返り値  :   消費税額
        '   機能説明:   
        '   
        '   注意事項
        '               1)通貨に対応している
        '               2)数量に対応していないことに注意する
        Dim w00MnMoney As Double
        Dim w00DbMoney As Double
        Dim w00SyohizeiRitsu As Double
        Dim RtnDblSyohizei As Double
        Dim w00RtnSyohizei As Integer

        ' A non-numeric amount counts as 0, so the result is 0 rather than an error.
        If IsNumeric(InStrMoney) = True Then
            w00MnMoney = CDbl(InStrMoney)
        Else
            w00MnMoney = CDbl(0)
        End If

        ' A non-numeric rate falls back to 5 percent. A rate of 0 is numeric and gives a tax of 0.
        If IsNumeric(InStrZeiritsu) = True Then
            w00SyohizeiRitsu = CDbl(InStrZeiritsu)
        Else
            w00SyohizeiRitsu = CDbl(5)
        End If

        If InStrZeishori = "0" Then
            Select Case InStrRound
                Case "0"
                    ' Int rounds toward negative infinity, so a negative base such as -79.92
                    ' becomes -80, not -79.
                    RtnDblSyohizei = Int(w00MnMoney * (w00SyohizeiRitsu / 100))
                Case "1"
                    RtnDblSyohizei = P_Round(CStr(w00MnMoney * (w00SyohizeiRitsu / 100)), 1)
                Case "2"
                    RtnDblSyohizei = P_RoundUp(CStr(w00MnMoney * (w00SyohizeiRitsu / 100)))
            End Select
        Else
            Select Case InStrRound
                Case "0"
                    RtnDblSyohizei = Int(w00MnMoney / (100 + w00SyohizeiRitsu) * w00SyohizeiRitsu)
                Case "1"
                    RtnDblSyohizei = P_Round(CStr(w00MnMoney / (100 + w00SyohizeiRitsu) * w00SyohizeiRitsu), 1)
                Case "2"
                    RtnDblSyohizei = P_RoundUp(CStr(w00MnMoney / (100 + w00SyohizeiRitsu) * w00SyohizeiRitsu))
            End Select
        End If
        ' Int is applied once more before CInt, so a fraction left by P_Round or P_RoundUp is
        ' dropped rather than rounded. CInt then limits the result to the Integer range.
        w00RtnSyohizei = CInt(Int(RtnDblSyohizei))

        Return w00RtnSyohizei

    End Function

    ''' <summary>
    ''' Converts an amount between tax-inclusive and tax-exclusive form and returns it as text. Mode
    ''' 0 removes tax: amount / (100 + rate) × 100. Any other mode adds the tax that
    ''' P_GetShohizeigaku computes with the exclusive setting. The sign is removed first and
    ''' restored at the end, so rounding works on the magnitude and -1080 mirrors 1080. Non-numeric
    ''' InStrMoney returns 0. InStrZeiritsu goes straight through CDbl, so it must be numeric.
    ''' Example at rate 8 with rounding 0: mode 0 turns 1080 into 1000, and mode 1 turns 1000 into
    ''' 1080.
    ''' </summary>
    Public Function P_GetShohizeiChangeHoho(ByVal InIntMode As Integer, ByVal InStrMoney As String, ByVal InStrZeiritsu As String, ByVal InStrRound As String) As String
        '   機能    : 消費税額の計算方法を税抜に変更した場合、消費税額を求める
        '   返り値  : 返却消費税額を文字列で返す
        '   機能説明:
        '   InIntMode :     0:税込から税抜への変更
        '                   1:税抜から税込への変更
        '   StrMoney        変更する税込・税抜価格
        '   StrZeiritsu     変更する消費税率
        '   StrRound        変更する四捨五入、切り上げ、切り捨て
        '           
        Dim w00RtnSzStr As String
        Dim w00MnMoney As Double
        Dim w00SyohizeiRitsu As Double
        Dim w00RtnSyohizei As Double
        Dim IsMnFlag As Boolean

        w00RtnSzStr = CStr(0)
        If IsNumeric(InStrMoney) = True Then
            IsMnFlag = False
            w00MnMoney = CDbl(InStrMoney)
            If w00MnMoney < 0 Then
                w00MnMoney = w00MnMoney * -1
                IsMnFlag = True
            End If
            w00SyohizeiRitsu = CDbl(InStrZeiritsu)
            If InIntMode = 0 Then
                '   税込⇒税抜
                w00RtnSyohizei = w00MnMoney / (100 + w00SyohizeiRitsu) * 100
            Else
                '   税抜⇒税込
                w00RtnSyohizei = P_GetShohizeigaku(w00MnMoney, InStrZeiritsu, _
                                                 InStrRound, CStr(0))
                ' The Double amount is passed where P_GetShohizeigaku expects a String, an
                ' implicit conversion. The tax comes back already rounded by InStrRound, and the
                ' same rule is applied again to the sum below.
                w00RtnSyohizei += w00MnMoney
            End If


            ' The rounding choice is the same as in P_GetShohizeigaku: 0 is Int, 1 is P_Round, 2
            ' is P_RoundUp. Any other value leaves the unrounded Double for CInt below.
            Select Case InStrRound
                Case "0"
                    w00RtnSyohizei = Int(w00RtnSyohizei)
                Case "1"
                    w00RtnSyohizei = P_Round(CStr(w00RtnSyohizei), 1)
                Case "2"
                    w00RtnSyohizei = P_RoundUp(CStr(w00RtnSyohizei))
            End Select
            If IsMnFlag = True Then
                w00RtnSyohizei = w00RtnSyohizei * -1
            End If
            ' CInt rounds halves to even, so a leftover 1000.5 would become 1000. The Integer is
            ' stored in the String variable and then formatted with pattern 0 as plain digits.
            w00RtnSzStr = CInt(w00RtnSyohizei)
            w00RtnSzStr = P_NumFormatVB(w00RtnSzStr, "0")
        End If

        Return w00RtnSzStr
    End Function

    ''' <summary>
    ''' Runs InStrExeName with InStrArgString and blocks until it exits. InFormObject is hidden
    ''' meanwhile and afterwards re-enabled, shown and raised. A missing file shows a message and
    ''' returns without hiding the form. WaitForExit blocks the calling thread, so the hidden form
    ''' handles no events until the child ends. InFormObject is typed Object, so Hide, Show and the
    ''' rest bind late; the argument must expose those members.
    ''' </summary>
    Public Sub S_OtherExeStartWait(ByVal InStrExeName As String, _
                                   ByVal InStrArgString As String, _
                                   ByVal InFormObject As Object)
        '   機能    : 他実行プログラム同期起動
        '   返り値  : なし
        '   機能説明:
        '       指定の実行オブジェクトを渡された引数で実行し、
        '       実行オブジェクトが終了を返すまで待機する
        '       ただし、待機中システム自体は、使用可能である
        '       待機中、呼び出し側プログラムは、入力等を行うことはできない
        '
        '   ＜用　語　の　定　義＞
        '       実行プログラム名    :   フルパスで指定　＠HDDD\KGFG\FILE.EXE
        '                               拡張子を含む
        '       引　数　文　字　列  :　"A"を２つ渡したい場合　""A" "A""
        '                               「"」で括った単語を「半角スペース」で区切る
        '                               文字列での記述となる
        '       待　機　フ　ォ　ー　ム　：　待　機　中　の　識　別　が　必　要　な　制　御　名
        '

        Const PcExeStart As Integer = 1
        Dim TgtProcess As System.Diagnostics.Process
        Dim StrMsg As String
        '
        '   Main
        '
        If Dir(InStrExeName) = "" Then
            StrMsg = InStrExeName & " 無し"
            S_MsgBox(StrMsg, "S", 1)
            GoTo S_OtherExeStartWait_Exit
        End If

        ' Hiding comes only after the file check, so the early exit leaves the form as it was.
        InFormObject.Hide()

        TgtProcess = New System.Diagnostics.Process
        With TgtProcess.StartInfo
            .FileName = InStrExeName
            .Arguments = InStrArgString
            ' ProcessWindowStyle takes effect when the process starts through the shell, which is
            ' the StartInfo default in the .NET Framework.
            .WindowStyle = ProcessWindowStyle.Normal
        End With
        TgtProcess.Start()
        TgtProcess.WaitForExit()    '= プログラムから終了信号が来るまで待機する

        ' Enabled is forced to True whatever its state before the call. Show, Activate and
        ' BringToFront then return the form to the foreground.
        InFormObject.Enabled = True
        InFormObject.Show()
        InFormObject.Activate()
        InFormObject.BringToFront()

S_OtherExeStartWait_Exit:

    End Sub
    ''' <summary>
    ''' Starts the program through Shell and returns at once without waiting. When arguments are
    ''' present they are joined after a single space; with blank arguments only the path is run. A
    ''' missing file shows a message instead. SW_SHOWNORMAL is 1, which Shell takes as a normal
    ''' window with focus.
    ''' </summary>
    Public Sub S_OtherExeStartOnly(ByVal InStrExeName As String, _
                                   ByVal InStrArgString As String)
        '   機能    : 他実行プログラム非同期起動
        '   使用方法: なし
        '   機能説明:
        '       指定の実行オブジェクトを渡された引数で実行し、
        '       実行オブジェクトから制御を返され、実行オブジェクト実行中の操作を可能とする
        '   ＜用　語　の　定　義＞
        '       実行プログラム名    :   フルパスで指定　＠HDDD\KGFG\FILE.EXE
        '                               拡張子を含む
        '       引　数　文　字　列  :　"A"を２つ渡したい場合　""A" "A""
        '                               「"」で括った単語を「半角スペース」で区切る
        '                               文字列での記述となる
        '
        Const cFunc As String = "S_OtherExeStartOnly"
        Dim StrMsg As String

        ' Dir returns an empty string when nothing matches the path; each of the three launchers
        ' relies on this to detect a missing file.
        If Dir(InStrExeName) = "" Then
            StrMsg = InStrExeName & " 無し"
            S_MsgBox(StrMsg, "S", 1)
            GoTo S_OtherExeStartOnly_Exit
        End If
        If Trim(InStrArgString & Space(1)) = "" Then
            Shell(InStrExeName, SW_SHOWNORMAL)
        Else
            Shell(InStrExeName & " " & InStrArgString, SW_SHOWNORMAL)
        End If

S_OtherExeStartOnly_Exit:

        '
    End Sub

    ''' <summary>
    ''' Opens InStrFileName with its associated program through the ShellExecute Open verb, with
    ''' InIntHandle as the owner window, and does not wait for it. A missing file produces the same
    ''' message as the other launchers.
    ''' </summary>
    Public Sub S_OtherExeShellExecute(ByVal InStrFileName As String, ByVal InIntHandle As Integer)
        Dim StrMsg As String

        If Dir(InStrFileName) = "" Then
            StrMsg = InStrFileName & " 無し"
            S_MsgBox(StrMsg, "S", 1)
            GoTo S_OtherExeShellExecute_Exit
        End If

        ' Passing Nothing for the parameters and an empty directory leaves both to ShellExecute's
        ' defaults.
        ShellExecute(InIntHandle, "Open", InStrFileName, Nothing, "", SW_SHOWNORMAL)
        '

S_OtherExeShellExecute_Exit:

    End Sub
    '
    '   車名車種テーブルの指定キーのデータ更新
    '       キーを型式指定番号＋類別区分番号
    ' 
    Public Sub S_UpdateKatashikiRuibetsuData(ByVal InStrKatashikiNo As String, ByVal InStrRuibetsuNo As String, ByVal InData As String)
        ' Inserts or updates one TblMfCarKind row keyed by KatashikiNo and RuibetsuNo. InData
        ' carries tab-separated items, each a three-digit field number followed by its value. The
        ' numbers index AryData, whose positions 1 to 49 follow the INSERT column list. A missing
        ' row gets a full INSERT with blanks and zeros for absent items; an existing row gets an
        ' UPDATE of the supplied items only. PubCnDat is used as found, without the open check
        ' made by most other writers.
        Dim I As Integer
        Dim FieldCnt As Integer
        Dim IntDataCnt As Integer
        Dim StrHeat As String, StrTemp As String
        Dim StrFieldNo As String
        Dim WkStr As String
        Dim RecFilterStr As String
        Dim SpData() As String
        Dim AryData(49) As String

        Dim SyoriSts As Integer

        Dim SqlCom As System.Data.OleDb.OleDbCommand
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim Sql As String
        Dim ExHead As String
        Dim ExData As String
        Dim RtnCheck As Long
        Dim StrErr As String

        ' This is the width of the field-number prefix on each InData item: an item 009abc has
        ' field number 9 and value abc.
        Const LenFieldNo As Integer = 3
        ' Numeric keys are zero-padded to six digits, so 123 and 000123 address the same row.
        ' Non-numeric keys are used as given.
        If IsNumeric(InStrKatashikiNo) Then
            InStrKatashikiNo = P_NumFormatVB(InStrKatashikiNo, "000000")
        End If
        If IsNumeric(InStrRuibetsuNo) Then
            InStrRuibetsuNo = P_NumFormatVB(InStrRuibetsuNo, "000000")
        End If
        ' The keys are escaped once here and reused in the lookup filter and in the values or
        ' WHERE clause of the final statement.
        InStrKatashikiNo = P_GetForDbSetString(InStrKatashikiNo)
        InStrRuibetsuNo = P_GetForDbSetString(InStrRuibetsuNo)
        RecFilterStr = "WHERE "
        ' The keys are compared as quoted text, so without the padding above, 123 and 000123 would
        ' be different keys.
        RecFilterStr = RecFilterStr & "(" & "KatashikiNo " & "=" & "'" & InStrKatashikiNo & "') AND "
        RecFilterStr = RecFilterStr & "(" & "RuibetsuNo" & " = " & "'" & InStrRuibetsuNo & "') "

        ' SyoriSts 2 selects the UPDATE path and 1 the INSERT path, based on the row count at this
        ' moment.
        If P_GetRecCount("TblMfCarKind", RecFilterStr) > 0 Then
            SyoriSts = 2
        Else
            SyoriSts = 1
        End If


        ' Every slot starts as an empty string, so fields absent from InData read as blank.
        For I = 0 To UBound(AryData)
            AryData(I) = ""
        Next I
        ' Chr(&H9) is the tab character that separates the items.
        SpData = InData.Split(Chr(&H9))
        For I = 0 To UBound(SpData)
            ' Blank items, such as the one produced by a trailing tab, are skipped.
            If Trim(SpData(I) & Space(1)) <> "" Then

                StrFieldNo = P_GetStringLeft(SpData(I), LenFieldNo)
                StrHeat = P_GetStringRight(SpData(I), SpData(I).Length - LenFieldNo)
                ' Int of the prefix picks the slot, so the number must be 0 to 49 to fit AryData.
                ' A repeated number keeps the last value. Example: items 001ABC and 04412 put ABC
                ' in slot 1 (CarName) and 12 in slot 44 (SortId).
                AryData(Int(StrFieldNo)) = StrHeat & ""

            End If

        Next I
        '
        '   更新データの有無
        '
        IntDataCnt = 0
        ' Slot 0 is not counted and is never written to the table. If no slot from 1 upward holds
        ' a value, the method returns without touching the database.
        For I = 1 To UBound(AryData)
            If Trim(AryData(I) & Space(1)) <> "" Then
                IntDataCnt += 1
            End If
        Next I
        If IntDataCnt = 0 Then
            Exit Sub
        End If

        Sql = ""
        If SyoriSts = 1 Then
            ' The column order here is the slot order, from CarName in slot 1 to DeleteFlg in slot
            ' 49. Adding a column therefore means changing this list, both Case lists below and
            ' the size of AryData together.
            ExHead = "INSERT INTO TblMfCarKind"

            ExHead = ExHead & " ("
            ExHead = ExHead & "CarName, "
            ExHead = ExHead & "KindOfCar, "
            ExHead = ExHead & "JidoshaShubetsu, "
            ExHead = ExHead & "Grade, "
            ExHead = ExHead & "Youto, "
            ExHead = ExHead & "JikaJigyoKbn, "
            ExHead = ExHead & "ShataiKeijo, "
            ExHead = ExHead & "Katashiki, "

            ExHead = ExHead & "JoshaTeiin1, "
            ExHead = ExHead & "JoshaTeiin2, "
            ExHead = ExHead & "SadaiSekisai1, "
            ExHead = ExHead & "SadaiSekisai2, "
            ExHead = ExHead & "SharyoJuryo, "
            ExHead = ExHead & "sharyoSojuryo1, "
            ExHead = ExHead & "sharyoSojuryo2, "

            ExHead = ExHead & "GendokiKatashiki, "
            ExHead = ExHead & "SizeNagasa, "
            ExHead = ExHead & "SizeHaba, "
            ExHead = ExHead & "SizeTakasa, "

            ExHead = ExHead & "SoHaikiryo, "
            ExHead = ExHead & "SoHaikiryoView, "
            ExHead = ExHead & "HaikiryoUnit, "
            ExHead = ExHead & "SoHaikiryo2, "
            ExHead = ExHead & "SoHaikiryoView2, "
            ExHead = ExHead & "HaikiryoUnit2, "

            ExHead = ExHead & "NenryoShurui, "
            ExHead = ExHead & "NenryoKbnNo, "
            ExHead = ExHead & "JikuJuMaeMae, "
            ExHead = ExHead & "JikuJuMaeAto, "
            ExHead = ExHead & "JikuJuAtoMae, "
            ExHead = ExHead & "JikuJuAtoAto, "

            ExHead = ExHead & "PriceNewCar, "
            ExHead = ExHead & "ShutokuZei, "
            ExHead = ExHead & "Hensokuki, "
            ExHead = ExHead & "Doors, "
            ExHead = ExHead & "MadeCountry, "
            ExHead = ExHead & "KatashikiNo, "
            ExHead = ExHead & "RuibetsuNo, "
            ExHead = ExHead & "YobiStr1, "
            ExHead = ExHead & "YobiStr2, "
            ExHead = ExHead & "YobiStr3, "
            ExHead = ExHead & "YobiStr4, "
            ExHead = ExHead & "YobiStr5, "
            ExHead = ExHead & "SortId, "

            ExHead = ExHead & "CreateDay, "
            ExHead = ExHead & "CreateUser, "
            ExHead = ExHead & "UpdateDay, "
            ExHead = ExHead & "UpdateUser, "
            ExHead = ExHead & "DeleteFlg) "

            ExData = "values ("
            ' One value is written per slot from 1 to 49. Slot 0 has no Case and adds nothing, and
            ' slot 49 closes the list with a parenthesis.
            For FieldCnt = 0 To UBound(AryData)

                Select Case FieldCnt
                    ' Text columns are quoted and escaped; a blank slot becomes an empty string.
                    Case 1 To 8, 16, 21, 22, 24, 25, 26, 27, 34, 36, 39, 40, 41, 42, 43   'char                        
                        ExData = ExData & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                    ' Slots 37 and 38 always take the method's own padded keys, whatever InData
                    ' held for them.
                    Case 37
                        ExData = ExData & "'" & InStrKatashikiNo & "', "
                    Case 38
                        ExData = ExData & "'" & InStrRuibetsuNo & "', "
                    ' Numeric columns take 0 when blank or non-numeric; otherwise they take the
                    ' text returned by P_ConverNumricTypeDelComma, unquoted.
                    Case 9 To 15, 17 To 20, 23, 28 To 33, 35, 44 'number                        
                        If IsNumeric(Trim(AryData(FieldCnt) & Space(1))) = False Then
                            ExData = ExData & "0, "
                        Else
                            ExData = ExData & "" & P_ConverNumricTypeDelComma(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    ' The creation and update stamps share the same P_GetDayOfNow(1) form, and
                    ' slots 46 and 48 take the current PubStrUserId.
                    Case 45, 47
                        ExData = ExData & "'" & P_GetDayOfNow(1) & "', "
                    Case 46, 48
                        ExData = ExData & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "', "

                    ' DeleteFlg defaults to 0 when InData does not supply it.
                    Case 49
                        If Trim(AryData(FieldCnt) & Space(1)) = "" Then
                            ExData = ExData & "'" & "0" & "') "
                        Else
                            ExData = ExData & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "') "
                        End If
                End Select

            Next FieldCnt
            Sql = ExHead & ExData

        Else

            ' Before an UPDATE is built, any non-blank, non-numeric value in a numeric slot ends
            ' the whole call silently, so no column of the row changes.
            For FieldCnt = 0 To UBound(AryData)
                Select Case FieldCnt
                    Case 9 To 15, 17 To 20, 23, 28 To 33, 35, 44 'number
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" And IsNumeric(Trim(AryData(FieldCnt) & Space(1))) = False Then
                            Exit Sub
                        End If
                End Select
            Next FieldCnt

            ' Only supplied slots produce SET clauses, so an UPDATE leaves unspecified columns as
            ' they are. The exceptions are slots 2, 21, 22, 24 and 25, which are always written
            ' and become empty strings when not supplied.
            Sql = "UPDATE TblMfCarKind "
            Sql = Sql & "SET "
            For FieldCnt = 0 To UBound(AryData)
                Select Case FieldCnt
                    Case 0
                    Case 1
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "CarName" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 2
                        Sql = Sql & "KindOfCar" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "

                    Case 3
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "JidoshaShubetsu" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 4
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "Grade" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 5
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "Youto" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 6
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "JikaJigyoKbn" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 7
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "ShataiKeijo" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 8
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "Katashiki" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 9
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            ' In the UPDATE, numeric columns go in unquoted after
                            ' P_GetForDbSetString alone, unlike the INSERT path, which uses
                            ' P_ConverNumricTypeDelComma.
                            Sql = Sql & "JoshaTeiin1" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 10
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "JoshaTeiin2" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 11
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SadaiSekisai1" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 12
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SadaiSekisai2" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 13
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SharyoJuryo" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 14
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "sharyoSojuryo1" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 15
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "sharyoSojuryo2" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 16
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "GendokiKatashiki" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 17
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SizeNagasa" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 18
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SizeHaba" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 19
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SizeTakasa" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 20
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SoHaikiryo" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 21
                        Sql = Sql & "SoHaikiryoView" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                    Case 22
                        Sql = Sql & "HaikiryoUnit" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                    Case 23
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SoHaikiryo2" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 24
                        Sql = Sql & "SoHaikiryoView2" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                    Case 25
                        Sql = Sql & "HaikiryoUnit2" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                    Case 26
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "NenryoShurui" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 27
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "NenryoKbnNo" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 28
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "JikuJuMaeMae" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 29
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "JikuJuMaeAto" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 30
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "JikuJuAtoMae" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 31
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "JikuJuAtoAto" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 32
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "PriceNewCar" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 33
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "ShutokuZei" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 34
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "Hensokuki" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 35
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "Doors" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 36
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "MadeCountry" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    ' The key slots 37 and 38 and the creation stamps in slots 45 and 46 are never
                    ' changed by an UPDATE. Slots 47 and 48 have no Case because the update stamps
                    ' are appended after the loop.
                    Case 37
                    Case 38
                    Case 39
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "YobiStr1" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 40
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "YobiStr2" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 41
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "YobiStr3" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 42
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "YobiStr4" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 43
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "YobiStr5" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If
                    Case 44
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "SortId" & "=" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & ", "
                        End If
                    Case 45
                    Case 46
                    Case 49
                        If Trim(AryData(FieldCnt) & Space(1)) <> "" Then
                            Sql = Sql & "DeleteFlg" & "=" & "'" & P_GetForDbSetString(Trim(AryData(FieldCnt) & Space(1))) & "', "
                        End If

                End Select
            Next FieldCnt
            ' Every SET clause above ends with a comma, and these two clauses always follow, so
            ' the statement stays well formed even when they are the only ones.
            Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "

            Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "

            Sql = Sql & "WHERE "
            Sql = Sql & "(" & "KatashikiNo " & "=" & "'" & InStrKatashikiNo & "') AND "
            Sql = Sql & "(" & "RuibetsuNo" & " = " & "'" & InStrRuibetsuNo & "') "
        End If

        ' PubCnDat must already be open here. P_GetRecCount above also ran before this point.
        Trans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            SqlCom = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            SqlCom.Transaction = Trans
            SqlCom.ExecuteNonQuery()
            SqlCom.Dispose()
            Trans.Commit()
        Catch ex As Exception
            Trans.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "S_UpdateKatashikiRuibetsuData Error" & vbCrLf & Sql)
        End Try
        Trans.Dispose()

    End Sub
    '-----------------------------------------------------------------------
    '       販売管理テーブルの印刷日を更新
    '
    '       InStrOrderNo            -   対象数字
    '       InIntTargetField        -       1   Estimate
    '                               -       2   Nohinsho
    '                               -       3   Seikyusho
    '-----------------------------------------------------------------------
    Public Sub S_UpdateHanbaiPrintDate(ByVal InStrOrderNo As String, ByVal InIntTargetField As Integer)
        ' Writes today's date from P_GetDayOfNow(0) into one print-date column of the order whose
        ' OrderNo equals InStrOrderNo. InIntTargetField 1 chooses the estimate column, 2 the
        ' delivery-note column, and every other value DatePrintSeikyusho. PubIntProductOfKind = 2
        ' targets TblDtOrderHanMain; any other value targets TblDtOrderMain. A non-numeric order
        ' number or a failed database open ends the call with nothing written.
        Const KNumOfficialAgec As Integer = 0
        Const KStrOfficialAgec As Integer = 1
        Const KNumOfficialName As Integer = 2
        Const KStrAddName1 As Integer = 3
        Const KNumPrintFlag As Integer = 4


        Const KNumOfficialNote As Integer = 5
        Dim WkStr As String
        Dim Str1 As String
        Dim Str2 As String
        Dim Str3 As String
        Dim Str4 As String
        Dim Str5 As String

        Dim SqlCom As System.Data.OleDb.OleDbCommand
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim Sql As String
        Dim ExHead As String
        Dim ExData As String
        Dim RtnCheck As Long
        Dim StrErr As String
        Dim BlnOpen As Boolean

        '   データの有効性
        '
        If Not IsNumeric(Trim(InStrOrderNo & "")) Then
            ' The order number is checked before any database work, so a bad value never opens the
            ' database.
            GoTo S_UpdateHanbaiPrintDate_Exit
        End If
        '
        '   データオープン確認
        '
        BlnOpen = False
        ' BlnOpen records that this call opened the data database, so the database is closed at
        ' the end only in that case. A database that the caller already had open stays open.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Str4 = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Str5 = "S"
                S_MsgBox(Str4, Str5, 1)
                GoTo S_UpdateHanbaiPrintDate_Exit
            Else
                BlnOpen = True
            End If
        End If
        Select Case PubIntProductOfKind
            Case 2
                Sql = "UPDATE TblDtOrderHanMain "
            Case Else
                Sql = "UPDATE TblDtOrderMain "
        End Select

        Sql = Sql & "SET "
        Select Case InIntTargetField
            Case 1
                Sql = Sql & "DatePrintEstimate" & "=" & "'" & P_GetDayOfNow(0) & "', "
            Case 2
                Sql = Sql & "DatePrintNohinsho" & "=" & "'" & P_GetDayOfNow(0) & "', "
            Case Else
                Sql = Sql & "DatePrintSeikyusho" & "=" & "'" & P_GetDayOfNow(0) & "', "
        End Select
        '
        Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "
        Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
        '
        Sql = Sql & "WHERE "
        ' Int floors the numeric text, so 12.7 selects order 12. The value goes into the WHERE
        ' clause unquoted, as a number.
        Sql = Sql & "(" & "OrderNo " & "=" & Int(InStrOrderNo) & ") "

        Trans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            SqlCom = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            SqlCom.Transaction = Trans
            SqlCom.ExecuteNonQuery()
            SqlCom.Dispose()
            Trans.Commit()
        Catch ex As Exception
            Trans.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "S_UpdateHanbaiPrintDate Error" & vbCrLf & Sql)
        End Try
        Trans.Dispose()

        '
        If BlnOpen = True Then
            S_JetMdbCloseDataMdb()
        End If

S_UpdateHanbaiPrintDate_Exit:

    End Sub
    '-----------------------------------------------------------------------
    '       販売管理テーブルの印刷日を更新
    '               InIntTargetField        -       1   Estimate
    '                               -       2   Nohinsho
    '                               -       3   Seikyusho
    '               InStrData               -       "0" 空欄、"1" 本日、それ以外は日付
    '-----------------------------------------------------------------------
    Public Function P_UpdateHanbaiPrintDate(ByVal InStrOrderNo As String, ByVal InIntTargetField As Integer, ByVal InStrData As String) As Boolean
        ' Works like S_UpdateHanbaiPrintDate, but the value written comes from InStrData and the
        ' outcome is returned. 0 writes an empty string and 1 writes today's date. Any other text
        ' must pass IsDate and is written in P_DateFormat2 form 0. Returns True only after the
        ' commit. An invalid order number, an invalid date, a failed open or a failed statement
        ' all return False.
        Dim RtnBln As Boolean
        Const KNumOfficialAgec As Integer = 0
        Const KStrOfficialAgec As Integer = 1
        Const KNumOfficialName As Integer = 2
        Const KStrAddName1 As Integer = 3
        Const KNumPrintFlag As Integer = 4


        Const KNumOfficialNote As Integer = 5
        Dim WkStr As String
        Dim Str1 As String
        Dim Str2 As String
        Dim Str3 As String
        Dim Str3_1 As String

        Dim Str4 As String
        Dim Str5 As String

        Dim SqlCom As System.Data.OleDb.OleDbCommand
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim Sql As String
        Dim ExHead As String
        Dim ExData As String
        Dim RtnCheck As Long
        Dim StrErr As String
        Dim BlnOpen As Boolean

        RtnBln = False
        '   データの有効性
        '
        If Not IsNumeric(Trim(InStrOrderNo & "")) Then
            GoTo S_UpdateHanbaiPrintDate_Exit
        End If
        ' Trimming with Space(1) makes Nothing behave as blank text, which is neither 0 nor 1 and
        ' then fails IsDate.
        Str3_1 = Trim(InStrData & Space(1))
        If Str3_1 = "0" Then
            Str3 = ""
        ElseIf Str3_1 = "1" Then
            Str3 = P_GetDayOfNow(0)
        Else
            If Not IsDate(Trim(InStrData & Space(1))) Then
                GoTo S_UpdateHanbaiPrintDate_Exit
            Else
                Str3 = P_DateFormat2(Trim(InStrData & Space(1)), 0)
            End If
        End If

        '   データオープン確認
        '
        BlnOpen = False
        ' The open check comes after input validation, so the early exits never leave a database
        ' opened by this call.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Str4 = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Str5 = "S"
                S_MsgBox(Str4, Str5, 1)
                GoTo S_UpdateHanbaiPrintDate_Exit
            Else
                BlnOpen = True
            End If
        End If
        Select Case PubIntProductOfKind
            Case 2
                Sql = "UPDATE TblDtOrderHanMain "
            Case Else
                Sql = "UPDATE TblDtOrderMain "
        End Select

        Sql = Sql & "SET "
        Select Case InIntTargetField
            Case 1
                Sql = Sql & "DatePrintEstimate" & "=" & "'" & Str3 & "', "
            Case 2
                Sql = Sql & "DatePrintNohinsho" & "=" & "'" & Str3 & "', "
            Case Else
                Sql = Sql & "DatePrintSeikyusho" & "=" & "'" & Str3 & "', "
        End Select
        '
        Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "
        Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
        '
        Sql = Sql & "WHERE "
        Sql = Sql & "(" & "OrderNo " & "=" & Int(InStrOrderNo) & ") "

        Trans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            SqlCom = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            SqlCom.Transaction = Trans
            SqlCom.ExecuteNonQuery()
            SqlCom.Dispose()
            Trans.Commit()
            ' RtnBln is set inside the Try after Commit, so any failure before that point leaves
            ' it False.
            RtnBln = True
        Catch ex As Exception
            Trans.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "P_UpdateHanbaiPrintDate Error" & vbCrLf & Sql)
        End Try
        Trans.Dispose()

        '
        If BlnOpen = True Then
            S_JetMdbCloseDataMdb()
        End If

S_UpdateHanbaiPrintDate_Exit:
        Return RtnBln
    End Function
    '
    '---------------------------------------------------------
    '       車種摘要テーブルの更新
    '       InIntPutField 　０　Name1
    '                     　１　Name2
    '                     　２　Kingaku
    '                     　３　Suryo
    '                     　４　YobiTxt
    '                     　５　YobiDbl
    '                     　６　SortID
    '                     　７　DeleteFlg
    '---------------------------------------------------------
    Public Sub S_UpdateTblMfCarEtc(ByVal InStrGrpCd As String, ByVal InStrDtlCd As String, ByVal InIntPutField As Integer, ByVal InStrPutData As String)
        '
        ' GrpCd For Sort Group
        '       2    駐車場
        '       3    所属部署
        '       4    登録自動車　売り先
        '       5    登録自動車　使用者
        '       6    登録自動車　メモ１・２
        '       7    雑費
        '       8    ペットボトル種類
        '       9    エアコンガス　色

        '       3200 職種
        '       3300 最終勤務先
        '       3400 保有資格
        '       3500 特記事項

        '
        Const cFunc As String = "P_UpdateMfCarEtc"

        ' Writes one field of a TblMfCarEtc row identified by GrpCd and DtlKey, inserting the row
        ' if needed. InStrDtlCd = 0 with InIntPutField = 0 is the add-a-name path: the name is
        ' truncated to the group's length and ignored if the group already holds that Name1.
        ' Otherwise it is inserted with the next free DtlKey. Any other call updates the row when
        ' it exists and inserts it with the given DtlKey when it does not.
        Dim RecFilterStr As String
        Dim SyoriSts As Integer
        Dim MaxDtlCd As Long
        Dim StrWork2 As String
        Dim StrWork3 As String
        Dim StrErr As String
        Dim RtnDblNum As Double

        Dim SqlCom As System.Data.OleDb.OleDbCommand
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim Sql As String
        Dim ExHead As String
        Dim ExData As String
        Dim RtnCheck As Long

        Dim BlnOpen As Boolean

        ' Both keys go unquoted into the filters and values below, so each must parse as Long;
        ' otherwise the call ends with nothing done.
        If Not P_IsDbKeyNumber(InStrGrpCd) OrElse Not P_IsDbKeyNumber(InStrDtlCd) Then
            Exit Sub
        End If
        '
        '
        '   車種マスタの長さチェック
        '
        If InStrDtlCd = "0" And InIntPutField = 0 Then
            ' A blank new name is ignored.
            If Trim(InStrPutData & Space(1)) = "" Then
                Exit Sub
            End If
            '   駐車場                    ： 20 文字
            Select Case InStrGrpCd
                ' Maximum lengths per group are: 20 for groups 1, 4, 7, 8 and 3200; 10 for 2, 3, 5
                ' and 9; 28 for 6; 30 for 3300 and 3500; 128 for 3400; and 255 for any other
                ' group. Group codes are matched as text, so 04 does not match 4 and gets 255.
                Case "1", "4", "7", "8", "3200"
                    InStrPutData = P_GetStringLeft(InStrPutData, 20)
                    '   所属部署　売り先
                Case "2", "3", "5", "9"
                    InStrPutData = P_GetStringLeft(InStrPutData, 10)
                Case "6"
                    InStrPutData = P_GetStringLeft(InStrPutData, 28)
                Case "3300", "3500"
                    InStrPutData = P_GetStringLeft(InStrPutData, 30)
                Case "3400"
                    InStrPutData = P_GetStringLeft(InStrPutData, 128)
                Case Else
                    '   その他　255 文字
                    InStrPutData = P_GetStringLeft(InStrPutData, 255)
            End Select
            '
            '   重複チェック
            '
            RecFilterStr = "WHERE "
            ' The duplicate check uses the truncated name, so two inputs that differ only beyond
            ' the limit count as the same name.
            RecFilterStr = RecFilterStr & "(" & "GrpCd " & "=" & InStrGrpCd & ") AND "
            RecFilterStr = RecFilterStr & "(" & "Name1 " & "='" & P_GetForDbSetString(InStrPutData) & "') "
            If P_GetRecCount("TblMfCarEtc", RecFilterStr) > 0 Then
                ' An existing name is not treated as an error: the method returns without a
                ' message or a write.
                GoTo S_UpdateTblMfCarEtc_Exit
            Else
                ' SyoriSts 1 sends the new name to the INSERT branch, where its DtlKey is
                ' generated.
                SyoriSts = 1
            End If
        Else

            RecFilterStr = "WHERE "
            RecFilterStr = RecFilterStr & "(" & "GrpCd " & "=" & InStrGrpCd & ") AND "
            RecFilterStr = RecFilterStr & "(" & "DtlKey " & "=" & InStrDtlCd & ") "
            If P_GetRecCount("TblMfCarEtc", RecFilterStr) > 0 Then
                ' SyoriSts 2 updates the existing row; 1 inserts a row with the given key.
                SyoriSts = 2
            Else
                SyoriSts = 1
            End If
        End If

        If SyoriSts = 2 Then
            '
            '   更新処理
            '
            Sql = "UPDATE TblMfCarEtc "
            Sql = Sql & "SET "
            ' Only the chosen column is set. InIntPutField outside 0 to 7 adds no clause, and only
            ' the update stamps change.
            Select Case InIntPutField
                Case 0
                    Sql = Sql & "Name1" & "=" & "'" & P_GetForDbSetString(InStrPutData) & "', "
                Case 1
                    Sql = Sql & "Name2" & "=" & "'" & P_GetForDbSetString(InStrPutData) & "', "
                Case 2
                    Sql = Sql & "Kingaku" & "=" & P_ConverNumricTypeDelComma(InStrPutData) & ", "
                Case 3
                    Sql = Sql & "Suryo" & "=" & P_ConverNumricTypeDelComma(InStrPutData) & ", "

                Case 4
                    Sql = Sql & "YobiTxt" & "=" & "'" & P_GetForDbSetString(InStrPutData) & "', "
                Case 5
                    Sql = Sql & "YobiDbl" & "=" & P_ConverNumricTypeDelComma(InStrPutData) & ", "
                Case 6
                    If (InStrGrpCd = "3200" Or InStrGrpCd = "3300") And _
                                    InStrPutData = "0" Then
                        ' For groups 3200 and 3300, a sort value of 0 is replaced by
                        ' P_DateFormat2(P_GetDayOfNow(1), 215) and written unquoted as a number.
                        Sql = Sql & "SORT_ID" & "=" & P_DateFormat2(P_GetDayOfNow(1), 215) & ", "
                    Else
                        Sql = Sql & "SORT_ID" & "=" & P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    End If
                Case 7
                    Sql = Sql & "DeleteFlg" & "=" & "'" & P_GetForDbSetString(InStrPutData) & "', "
            End Select

            Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "
            Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "

            ' RecFilterStr still holds the GrpCd and DtlKey filter from the lookup, the only path
            ' that sets SyoriSts 2, so it serves as the UPDATE's WHERE clause.
            Sql = Sql & RecFilterStr
        Else
            '
            '   新規処理
            '
            ExHead = "INSERT INTO TblMfCarEtc"

            ExHead = ExHead & " ("
            ExHead = ExHead & "GrpCd, "
            ExHead = ExHead & "DtlKey, "

            ExHead = ExHead & "Name1, "
            ExHead = ExHead & "Name2, "
            ExHead = ExHead & "Kingaku, "
            ExHead = ExHead & "Suryo, "
            ExHead = ExHead & "YobiTxt, "

            ExHead = ExHead & "YobiDbl, "
            ExHead = ExHead & "SORT_ID, "
            ExHead = ExHead & "CreateDay, "
            ExHead = ExHead & "CreateUser, "
            ExHead = ExHead & "UpdateDay, "
            ExHead = ExHead & "UpdateUser, "
            ExHead = ExHead & "DeleteFlg) "

            ExData = "values ("
            ' Int writes the group code as a number; P_IsDbKeyNumber has already checked that it
            ' is integral.
            ExData = ExData & Int(InStrGrpCd) & ", "

            ' A new name needs a key. The next key is the group's highest DtlKey plus one:
            ' existing keys 1, 2 and 5 give 6.
            If InStrDtlCd = "0" Then
                RecFilterStr = "WHERE "
                RecFilterStr = RecFilterStr & "(" & "GrpCd " & "=" & InStrGrpCd & ") "
                MaxDtlCd = P_GetMaxValue("TblMfCarEtc", "DtlKey", RecFilterStr)
                MaxDtlCd += 1
                InStrDtlCd = MaxDtlCd.ToString
            End If
            ExData = ExData & Int(InStrDtlCd) & ", "
            '   駐車場等用 SortId
            Select Case InIntPutField
                ' Each branch supplies the seven values from Name1 to SORT_ID in column order,
                ' putting the input in its own column and defaults elsewhere. InIntPutField must
                ' be 0 to 7 for the number of values to match the column list.
                Case 0
                    ExData = ExData & "'" & P_GetForDbSetString(InStrPutData) & "', "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ' Field 0 inserts also set SORT_ID by group: 88888 for groups 1 to 9, the
                    ' P_DateFormat2 form 215 stamp for 3200 to 3500, and 0 for any other group.
                    Select Case InStrGrpCd
                        Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                            ExData = ExData & "88888, "
                        Case "3200", "3300", "3400", "3500"
                            ExData = ExData & "" & P_DateFormat2(P_GetDayOfNow(1), 215) & ", "
                        Case Else
                            ExData = ExData & "0, "
                    End Select
                Case 1
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "'" & P_GetForDbSetString(InStrPutData) & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                Case 2
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                Case 3
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                Case 4
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "'" & P_GetForDbSetString(InStrPutData) & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                Case 5
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    ExData = ExData & "0" & ", "
                Case 6
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    If (InStrGrpCd = "3200" Or InStrGrpCd = "3300") And _
                                InStrPutData = "0" Then
                        ExData = ExData & "" & P_DateFormat2(P_GetDayOfNow(1), 215) & ", "
                    Else
                        ExData = ExData & "" & P_ConverNumricTypeDelComma(InStrPutData) & ", "
                    End If
                Case 7
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "'" & "" & "', "
                    ExData = ExData & "0" & ", "
                    ExData = ExData & "0" & ", "
            End Select

            ExData = ExData & "'" & P_GetDayOfNow(1) & "', "
            ExData = ExData & "'" & P_GetForDbSetString(PubStrUserId) & "', "

            ExData = ExData & "'" & P_GetDayOfNow(1) & "', "
            ExData = ExData & "'" & P_GetForDbSetString(PubStrUserId) & "', "
            ' DeleteFlg takes the input only when it is the field being written; otherwise a new
            ' row starts at 0.
            If InIntPutField = 7 Then
                ExData = ExData & "'" & P_GetForDbSetString(InStrPutData) & "') "
            Else
                ExData = ExData & "'" & "0" & "') "
            End If

            Sql = ExHead & ExData

        End If

        ' BlnOpen is a Boolean local, so it is already False when the earlier jumps reach the exit
        ' label, and those paths close nothing.
        BlnOpen = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                StrErr = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                S_MsgBox(StrErr, "S", 1)
                GoTo S_UpdateTblMfCarEtc_Exit
            Else
                BlnOpen = True

            End If
        End If

        Trans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            SqlCom = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            SqlCom.Transaction = Trans
            SqlCom.ExecuteNonQuery()
            SqlCom.Dispose()
            Trans.Commit()
        Catch ex As Exception
            Trans.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "S_UpdateTblMfCarEtc Error" & vbCrLf & Sql)
        End Try
        Trans.Dispose()

S_UpdateTblMfCarEtc_Exit:
        '
        If BlnOpen = True Then
            S_JetMdbCloseDataMdb()
        End If

    End Sub
    '
    '   職種、勤務先　その他 汎用更新処理　　戻り値例外有り
    '
    Public Function P_UpdateMfCommon(ByVal InStrGrpCd As String, _
                                        ByVal InStrDtlCd As String, _
                                        ByVal InIntPutField As Integer, _
                                        ByVal InStrPutData As String) As Boolean


        '
        '   パラメータ文字列
        '       InIntPutField       :   0   DTL_NM   部署名
        '                           :   1   DTL_KN   部署名かな
        '                           :   2   SortId    
        '                           :   3   TxtYobi1 電話番号
        '                           :   4   TxtYobi2 Fax 番号
        '                           :   5   TxtYobi3 メールアドレス
        '                           :   6   DblYobi1 郵便番号
        '                           :   7   DblYobi2
        '                           :   8   DblYobi3
        '                           :   10  DTL_NM　＋　DTL_KN（タブ区切り）
        '
        Dim RtnBln As Boolean
        ' Writes one field of the TblMfCommon row keyed by GRP_CD and DTL_CD, inserting the row
        ' when none matches. The SET clause and the local field values are prepared from
        ' InIntPutField first. The lookup then decides whether to finish the UPDATE or to build an
        ' INSERT from those locals plus defaults for every other column. Returns True only after a
        ' commit; invalid keys or a failed open return False.
        Dim RecFilterStr As String
        Dim SyoriSts As Integer
        Dim MaxDtlCd As Long
        Dim StrWork1 As String
        Dim StrWork2 As String
        Dim StrErr As String
        Dim StrTemp() As String

        Dim DtlNm As String
        Dim DtlKn As String
        Dim SortId As Integer
        Dim TxtYobi1 As String
        Dim TxtYobi2 As String
        Dim TxtYobi3 As String
        Dim DblYobi1 As Double
        Dim DblYobi2 As Double
        Dim DblYobi3 As Double

        Dim SqlCom As System.Data.OleDb.OleDbCommand
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim Sql As String
        Dim ExHead As String
        Dim ExData As String
        Dim RtnCheck As Long

        Dim BlnOpen As Boolean
        '
        '   初期値設定
        '
        RtnBln = False
        DtlNm = ""
        DtlKn = ""
        SortId = 0
        TxtYobi1 = ""
        TxtYobi2 = ""
        TxtYobi3 = ""
        DblYobi1 = 0
        DblYobi2 = 0
        DblYobi3 = 0
        '
        '   更新パラメータの読み込み
        '
        Sql = "UPDATE TblMfCommon "
        Sql = Sql & "SET "
        Select Case InIntPutField
            ' Text fields are trimmed, and Nothing or blank becomes an empty string.
            Case 0
                If Trim(InStrPutData & Space(1)) = "" Then
                    DtlNm = ""
                Else
                    DtlNm = Trim(InStrPutData & Space(1))
                End If
                Sql = Sql & "DTL_NM" & "=" & "'" & P_GetForDbSetString(DtlNm) & "', "
            Case 1
                If Trim(InStrPutData & Space(1)) = "" Then
                    DtlKn = ""
                Else
                    DtlKn = Trim(InStrPutData & Space(1))
                End If
                Sql = Sql & "DTL_KN" & "=" & "'" & P_GetForDbSetString(DtlKn) & "', "
            Case 2
                ' A non-numeric sort value becomes 0. Int floors numeric text, so 7.9 becomes 7.
                If IsNumeric(Trim(InStrPutData & Space(1))) = True Then
                    SortId = Int(Trim(InStrPutData & Space(1)))
                Else
                    SortId = 0
                End If
                Sql = Sql & "SORT_ID" & "=" & SortId & ", "
            Case 3
                If Trim(InStrPutData & Space(1)) = "" Then
                    TxtYobi1 = ""
                Else
                    TxtYobi1 = Trim(InStrPutData & Space(1))
                End If
                Sql = Sql & "TxtYobi1" & "=" & "'" & P_GetForDbSetString(TxtYobi1) & "', "
            Case 4
                If Trim(InStrPutData & Space(1)) = "" Then
                    TxtYobi2 = ""
                Else
                    TxtYobi2 = Trim(InStrPutData & Space(1))
                End If
                Sql = Sql & "TxtYobi2" & "=" & "'" & P_GetForDbSetString(TxtYobi2) & "', "
            Case 5
                If Trim(InStrPutData & Space(1)) = "" Then
                    TxtYobi3 = ""
                Else
                    TxtYobi3 = Trim(InStrPutData & Space(1))
                End If
                Sql = Sql & "TxtYobi3" & "=" & "'" & P_GetForDbSetString(TxtYobi3) & "', "

            Case 6
                If IsNumeric(Trim(InStrPutData & Space(1))) = True Then
                    ' Assigning the trimmed text to a Double converts it implicitly; IsNumeric has
                    ' already accepted it.
                    DblYobi1 = Trim(InStrPutData & Space(1))
                Else
                    DblYobi1 = 0
                End If
                ' The Double is concatenated as text and written unquoted.
                Sql = Sql & "DblYobi1" & "=" & DblYobi1 & ", "
            Case 7
                If IsNumeric(Trim(InStrPutData & Space(1))) = True Then
                    DblYobi2 = Trim(InStrPutData & Space(1))
                Else
                    DblYobi2 = 0
                End If
                Sql = Sql & "DblYobi2" & "=" & DblYobi2 & ", "
            Case 8
                If IsNumeric(Trim(InStrPutData & Space(1))) = True Then
                    DblYobi3 = Trim(InStrPutData & Space(1))
                Else
                    DblYobi3 = 0
                End If
                Sql = Sql & "DblYobi3" & "=" & DblYobi3 & ", "
            Case 10
                ' Field 10 takes DTL_NM and DTL_KN from a tab-separated pair, leaving a missing
                ' part blank. It adds nothing to the SET clause, so these values are written
                ' through the INSERT branch.
                StrTemp = InStrPutData.Split(Chr(&H9))
                If UBound(StrTemp) >= 0 Then
                    DtlNm = Trim(StrTemp(0) & Space(1))
                Else
                    DtlNm = ""
                End If
                If UBound(StrTemp) >= 1 Then
                    DtlKn = Trim(StrTemp(1) & Space(1))
                Else
                    DtlKn = ""
                End If

        End Select
        '      
        '   Fromを読み込む！！
        If Not P_IsDbKeyNumber(InStrGrpCd) OrElse Not P_IsDbKeyNumber(InStrDtlCd) Then
            ' The keys are checked after the SET text is built but before the database is opened,
            ' so an invalid key returns False with nothing opened.
            GoTo P_UpdateMfCommon_Exit
        End If
        BlnOpen = False
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                StrErr = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                S_MsgBox(StrErr, "S", 1)
                GoTo P_UpdateMfCommon_Exit
            Else
                BlnOpen = True
            End If
        End If
        ' Both keys go in unquoted, and this same filter ends the UPDATE.
        RecFilterStr = "WHERE (GRP_CD=" & InStrGrpCd & " And DTL_CD=" & InStrDtlCd & ") "
        ' A count of 0 leads to an INSERT; any other count updates every row matching both keys.
        If P_GetRecCount("TblMfCommon", RecFilterStr) = 0 Then
            'データが無し
            ExHead = "INSERT INTO TblMfCommon"

            ExHead = ExHead & " ("
            ExHead = ExHead & "GRP_CD, "
            ExHead = ExHead & "DTL_CD, "
            ExHead = ExHead & "DTL_NM, "
            ExHead = ExHead & "DTL_KN, "
            ExHead = ExHead & "SORT_ID, "
            ExHead = ExHead & "TxtYobi1, "
            ExHead = ExHead & "TxtYobi2, "
            ExHead = ExHead & "TxtYobi3, "
            ExHead = ExHead & "DblYobi1, "
            ExHead = ExHead & "DblYobi2, "
            ExHead = ExHead & "DblYobi3, "

            ExHead = ExHead & "CreateDay, "
            ExHead = ExHead & "CreateUser, "
            ExHead = ExHead & "UpdateDay, "
            ExHead = ExHead & "UpdateUser, "
            ExHead = ExHead & "DeleteFlg) "

            ExData = "values ("
            ExData = ExData & Int(InStrGrpCd) & ", "

            ExData = ExData & Int(InStrDtlCd) & ", "
            ExData = ExData & "'" & P_GetForDbSetString(DtlNm) & "', "
            ExData = ExData & "'" & P_GetForDbSetString(DtlKn) & "', "
            ExData = ExData & SortId & ", "
            ExData = ExData & "'" & P_GetForDbSetString(TxtYobi1) & "', "
            ExData = ExData & "'" & P_GetForDbSetString(TxtYobi2) & "', "
            ExData = ExData & "'" & P_GetForDbSetString(TxtYobi3) & "', "
            ExData = ExData & DblYobi1 & ", "
            ExData = ExData & DblYobi2 & ", "
            ExData = ExData & DblYobi3 & ", "

            ExData = ExData & "'" & P_GetDayOfNow(1) & "', "
            ExData = ExData & "'" & P_GetForDbSetString(PubStrUserId) & "', "
            ExData = ExData & "'" & P_GetDayOfNow(1) & "', "
            ExData = ExData & "'" & P_GetForDbSetString(PubStrUserId) & "', "
            ' New rows start with DeleteFlg 0.
            ExData = ExData & "0) "

            Sql = ExHead & ExData
        Else

            ' The stamps are appended to the clause prepared above. Every prepared clause ends
            ' with a comma, so the join is well formed.
            Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "
            Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
            Sql = Sql & RecFilterStr
        End If


        Trans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            SqlCom = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            SqlCom.Transaction = Trans
            SqlCom.ExecuteNonQuery()
            SqlCom.Dispose()
            Trans.Commit()
            RtnBln = True
        Catch ex As Exception
            Trans.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "P_UpdateMfCommon Error" & vbCrLf & Sql)
        End Try
        Trans.Dispose()

        '
        If BlnOpen = True Then
            S_JetMdbCloseDataMdb()
        End If
P_UpdateMfCommon_Exit:
        Return RtnBln


    End Function
    '
    '       販売テーブル（単価）
    '       InIntUpdateMode:0       Insert
    '                       1       Update
    '       InStrPutData()       :   汎用更新パラメータ
    '
    Public Function P_UpdateDtOrderMemberAll(ByVal InIntUpdateMode As Integer, _
                            ByVal InStrPutData() As String) As Boolean

        ' Inserts or updates one row of an order-detail table from InStrPutData, whose elements
        ' follow the column order of MtKahiArr, the same order as ObjHanMemList. The list has 33
        ' names, so InStrPutData needs at least 33 elements. PubIntProductOfKind = 2 targets
        ' TblDtOrderHanMember; anything else targets TblDtOrderMember. Mode 1 updates the row
        ' keyed by elements 0 and 1, and any other mode inserts. Returns True only after the
        ' commit, and PubCnDat must already be open.
        Dim MtKahiArr As String = "OrderNo," & _
                        "BlcNo," & _
                        "MfShohinIdKey," & _
                        "Grp1," & _
                        "Grp2," & _
                        "Grp3," & _
                        "Grp4," & _
                        "HINMEI," & _
                        "HINMEI_KANA," & _
                        "HINMEI_HIDE," & _
                        "HINMEI_NOTE," & _
                        "PRICE," & _
                        "SP_PRICE1," & _
                        "SP_PRICE2," & _
                        "GENKA," & _
                        "Suryo," & _
                        "TotalPRICE," & _
                        "TotalSP_PRICE1," & _
                        "TotalSP_PRICE2," & _
                        "TotalGENKA," & _
                        "UNIT_NM," & _
                        "MIN_UNIT," & _
                        "MAX_SHOSU," & _
                        "KazeiKbn," & _
                        "TaxHoho," & _
                        "TaxRitsu," & _
                        "ZaikoKanriKbn," & _
                        "YobiNum1," & _
                        "YobiNum2," & _
                        "YobiNum3," & _
                        "YobiText1," & _
                        "YobiText2," & _
                        "YobiText3"

        Dim ArrMtKahi() As String
        Dim I As Integer
        Dim RtnBln As Boolean
        Const KMaxArrMtKahi As Integer = 42
        Dim RecFilterStr As String
        Dim SqlCom As System.Data.OleDb.OleDbCommand
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim Sql As String
        Dim StrHeader As String
        Dim StrWhere As String
        Dim TblName As String
        Dim RtnCheck As Long
        Dim StrErr As String

        '
        ArrMtKahi = MtKahiArr.Split(CChar(","))
        RtnBln = False

        '   InsertかUpdateの後尾文字を作る
        If PubIntProductOfKind = 2 Then
            TblName = "TblDtOrderHanMember"
        Else
            TblName = "TblDtOrderMember"
        End If

        If InIntUpdateMode = 1 Then
            ' Only the update path validates the key elements, because they go unquoted into its
            ' WHERE clause.
            If Not P_IsDbKeyNumber(InStrPutData(0)) OrElse Not P_IsDbKeyNumber(InStrPutData(1)) Then
                Return RtnBln
            End If
            StrHeader = "UPDATE " & TblName & " "
            StrHeader = StrHeader & "SET "

            ' Elements 0 and 1 form the key and are not set. The loop stops one short of the last
            ' index so that the final clause can be written without a trailing comma.
            For I = 2 To UBound(ArrMtKahi) - 1
                Select Case I
                    ' Indexes 2, 11 to 19 and 21 to 29 are numeric columns: MfShohinIdKey, PRICE
                    ' through TotalGENKA, and MIN_UNIT through YobiNum3. Every other index is
                    ' written as quoted text.
                    Case 2, 11 To 19, 21 To 29
                        If Not IsNumeric(Trim(InStrPutData(I) & Space(1))) Then
                            ' A non-numeric value in a numeric column is replaced by 0 in
                            ' InStrPutData itself. The array is shared with the caller even though
                            ' it is passed ByVal, so the caller sees the change.
                            InStrPutData(I) = 0
                        End If
                        StrHeader = StrHeader & ArrMtKahi(I) & "=" & P_ConverNumricTypeDelComma(InStrPutData(I)) & ", "
                    Case Else
                        StrHeader = StrHeader & ArrMtKahi(I) & "=" & "'" & P_GetForDbSetString(InStrPutData(I)) & "', "
                End Select
            Next I
            StrHeader = StrHeader & ArrMtKahi(I) & "=" & "'" & P_GetForDbSetString(InStrPutData(I)) & "' "
            ' The WHERE clause uses elements 0 and 1 unquoted; both passed P_IsDbKeyNumber above.
            StrWhere = "WHERE (OrderNo=" & InStrPutData(0) & " And BlcNo=" & InStrPutData(1) & ") "
            Sql = StrHeader & StrWhere
        Else
            StrHeader = "INSERT INTO " & TblName
            StrHeader = StrHeader & " ("
            ' The INSERT lists every column. OrderNo and BlcNo fall into the quoted-text Case
            ' here.
            For I = 0 To UBound(ArrMtKahi) - 1
                StrHeader = StrHeader & ArrMtKahi(I) & ", "
            Next I
            StrHeader = StrHeader & ArrMtKahi(I) & ") "
            StrHeader = StrHeader & "values ("
            For I = 0 To UBound(ArrMtKahi) - 1
                Select Case I
                    Case 2, 11 To 19, 21 To 29
                        If Not IsNumeric(Trim(InStrPutData(I) & Space(1))) Then
                            InStrPutData(I) = 0
                        End If
                        StrHeader = StrHeader & P_ConverNumricTypeDelComma(InStrPutData(I)) & ", "
                    Case Else
                        StrHeader = StrHeader & "'" & P_GetForDbSetString(InStrPutData(I)) & "', "
                End Select
            Next I
            StrHeader = StrHeader & "'" & P_GetForDbSetString(InStrPutData(I)) & "') "

            Sql = StrHeader

        End If

        '
        '   Fromを読み込む！！
        '
        Trans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            SqlCom = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            SqlCom.Transaction = Trans
            SqlCom.ExecuteNonQuery()
            SqlCom.Dispose()
            Trans.Commit()
            RtnBln = True
        Catch ex As Exception
            Trans.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "P_UpdateDtOrderMemberAll Error" & vbCrLf & Sql)
        End Try
        Trans.Dispose()
        '
        '
        Return RtnBln
    End Function
    '-----------------------------------------------------------------------
    '       バックUp履歴テーブルの追加
    '-----------------------------------------------------------------------
    Public Sub S_AddNewBackUpLogData(ByVal InStrBackUpFile As String)

        ' Appends one TblDtBackUpLog row with the current time, PubStrUserId, the machine name
        ' from P_GetMachine cut to 50 characters, and InStrBackUpFile cut to 255. A purely numeric
        ' file name is refused. The data database is opened when needed and closed only if this
        ' call opened it. Failures are rolled back and logged, not reported to the caller.
        Dim Str1 As String
        Dim Str2 As String
        Dim Str3 As String


        Dim SqlCom As System.Data.OleDb.OleDbCommand
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim Sql As String
        Dim ExHead As String
        Dim ExData As String
        Dim RtnCheck As Long
        Dim StrErr As String
        Dim BlnOpen As Boolean
        '
        '   バックアップファイル名の確認
        '
        If IsNumeric(InStrBackUpFile) Then
            '   数値のみは無効
            GoTo S_AddNewBackUpLogData_Exit
        End If
        '
        '   データオープン確認
        '
        BlnOpen = False
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                StrErr = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                S_MsgBox(StrErr, "S", 1)
                GoTo S_AddNewBackUpLogData_Exit
            Else
                BlnOpen = True
            End If
        End If

        '
        ExHead = "INSERT INTO TblDtBackUpLog"
        ExHead = ExHead & " ("
        ExHead = ExHead & "BackUpDayTime, "
        ExHead = ExHead & "BackUpUser, "
        ExHead = ExHead & "BackUpPC, "
        ExHead = ExHead & "BackUpFile) "

        ExData = "values ("
        ExData = ExData & "'" & P_GetDayOfNow(1) & "', "
        ExData = ExData & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "', "
        ' Truncation is applied after P_GetForDbSetString, so the limits count the escaped text.
        ExData = ExData & "'" & P_GetStringLeft(P_GetForDbSetString(Trim(P_GetMachine() & Space(1))), 50) & "', "
        ExData = ExData & "'" & P_GetStringLeft(P_GetForDbSetString(Trim(InStrBackUpFile & Space(1))), 255) & "') "

        Sql = ExHead & ExData

        Trans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            SqlCom = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            SqlCom.Transaction = Trans
            SqlCom.ExecuteNonQuery()
            SqlCom.Dispose()
            Trans.Commit()
        Catch ex As Exception
            Trans.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "S_AddNewBackUpLogData Error" & vbCrLf & Sql)
        End Try
        Trans.Dispose()

        '
S_AddNewBackUpLogData_Exit:
        '
        If BlnOpen = True Then
            S_JetMdbCloseDataMdb()
        End If
    End Sub

    '--------------------------------------------------------
    '   Windowsのバージョンを返す
    '--------------------------------------------------------
    Public Function P_GetWindowsVersion() As String

        ' Maps Environment.OSVersion to a display name, chosen first by platform and then by major
        ' and minor version. An unlisted minor version under NT major 6 gets an UnKnown string
        ' built from the platform and version. Unlisted versions under majors 3 to 5, and any
        ' major above 6, return an empty string; version 10.0, for example, returns empty.
        Dim RetStr As String
        Dim objOS As OperatingSystem
        Dim IntVersion As Integer
        Dim MtLocalValues() As String

        Dim I, G As Integer

        RetStr = ""

        objOS = Environment.OSVersion

        Select Case objOS.Platform

            Case PlatformID.Win32Windows

                '   OSは Windows 95/98 か、Windows Me
                If objOS.Version.Major >= 4 Then

                    ' Within the 9x family, minor versions 0, 10 and 90 name the three releases;
                    ' any other minor leaves the result empty.
                    Select Case objOS.Version.Minor
                        Case 0
                            RetStr = "Windows 95"

                        Case 10
                            RetStr = "Windows 98"

                        Case 90
                            RetStr = "Windows Me"
                    End Select

                End If
            Case PlatformID.Win32NT
                '   OSは Windows NT 系
                Select Case objOS.Version.Major
                    Case 3       'Version 3
                        Select Case objOS.Version.Minor
                            Case 0
                                RetStr = "Windows NT3"
                            Case 1
                                RetStr = "Windows NT3.1"
                            Case 5
                                RetStr = "Windows NT3.5"
                            Case 51
                                RetStr = "Windows NT3.51"
                        End Select

                    Case 4       'Version 4
                        If objOS.Version.Minor = 0 Then
                            RetStr = "Windows NT4.0"
                        End If

                    Case 5       'Version 5
                        Select Case objOS.Version.Minor

                            Case 0
                                RetStr = "Windows 2000"
                            Case 1
                                RetStr = "Windows XP"                      ' Windows XP
                            Case 2
                                RetStr = "Windows Server 2003"
                        End Select

                    Case 6 'Version6
                        Select Case objOS.Version.Minor

                            Case 0
                                RetStr = "WindowsVista OR WindowsServer2008"
                            Case 1
                                RetStr = "Windows7 OR WindowsServer2008R2"
                            Case 2
                                RetStr = "Windows8 OR WindowsServer ?"
                            Case Else
                                RetStr = "UnKnown:Ver=" & objOS.Platform.ToString & "." & CStr(objOS.Version.Major) & "." & CStr(objOS.Version.Minor)

                        End Select

                End Select


            Case PlatformID.Win32S
                '   OSは Win32s
                RetStr = "Win32s"
            Case PlatformID.WinCE
                RetStr = "Windows CE"            '   Windows CEかPocket PC

            Case PlatformID.Unix
                RetStr = "OSは Unix"                   '　Unix

            Case PlatformID.Xbox
                RetStr = "Xbox 360"              '　Xbox 360

            Case PlatformID.MacOSX
                RetStr = "Macintosh"            '　Macintosh

            Case Else
                RetStr = "UnKnown:Ver=" & objOS.Platform.ToString & "." & CStr(objOS.Version.Major) & "." & CStr(objOS.Version.Minor)

        End Select

        ' Assigning to the function name sets the return value, as Return would.
        P_GetWindowsVersion = RetStr


    End Function
    ''' <summary>
    ''' Sets or clears the customer, order number and the estimate, order and sale dates of the
    ''' TblDtZaikoCarNew row whose CustCarIdKey is InStrCustCarIdKey. The current row is first read
    ''' from MjComTranslator.P_GetTransMfZaikoCar as tab-separated text. Field 1 is compared with
    ''' InStrOrderNo, and fields 3 and 4 are tested for content; together they decide whether
    ''' another order may overwrite the row. InIntUpdateType must be 1 to 4. Nothing is written or
    ''' reported when a check fails.
    ''' </summary>
    Public Sub S_UpdateTblDtZaikoCarNewDate(ByVal InStrCustCarIdKey As String, _
                        ByVal InIntUpdateType As Integer, _
                        ByVal InStrOrderNo As String, _
                        ByVal InStrPutDate As String, _
                        ByVal InStrCustomerCd As String)

        '   TblDtZaikoCarNew.DateEstimate

        '   InIntUpdateType :   1   見積日付が入力されている場合等(どこが入力されていても見積日付のセット）
        '                           注文日付と販売日付も既に入力があった場合対象外
        '                               販売日があれば出庫済みであるので更新は禁止

        '   TblDtZaikoCarNew.DateOrder
        '                       2       注文日付のセット
        '                               販売日が入力されている場合対象外

        '   TblDtZaikoCarNew.DateSaled（受付日）
        '                       3       販売日付のセット
        '   TblDtZaikoCarNew.OrderNo
        '                               同上
        '----------------------------------------------------------------------------------
        '   InIntUpdateType     :       4       Deleted
        '   引数なし

        '   車輌ステータス
        '       民間     :
        '                   見積済み    注文NOなし   注文日付なし   販売日付なし 出庫日付なし
        '                   受注済み    注文NOあり   注文日付なし   販売日付なし 出庫日付なし
        '                   販売済み    注文NOあり   注文日付なし   販売日付なし 出庫日付あり　（請求書発行後)
        '
        '       官公庁    :
        '                   見積済み    注文NOなし   注文日付なし   販売日付なし 出庫日付なし
        '                   受注済み    注文NOあり   注文日付なし   販売日付なし 出庫日付なし
        '                   代行済み    注文NOあり   注文日付なし   販売日付なし 出庫日付あり　(代行請求書発行後）
        '

        '   TblDtZaikoCarNew.CustomerCd
        '                               顧客コード
        '   TblDtZaikoCarNew.DateSaled
        '                               同上

        Const cFunc As String = "D_UpdateTblDtZaikoCarNew"
        Dim ArrData() As String
        Dim StrVal As String
        Dim StrMsg As String
        Dim StrMsg1 As String
        Dim StrLimitChk As String
        Dim RtnBln As Boolean
        Dim StrFilterIn As String
        Dim StrQuery As String
        Dim RecFilterStr As String

        Dim SqlCom As System.Data.OleDb.OleDbCommand
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim Sql As String
        Dim ExHead As String
        Dim ExData As String
        Dim RtnCheck As Long
        Dim StrErr As String
        Dim BlnOpen As Boolean


        '
        '   在庫マスタの読み込み
        '       読みキーがなければ処理せず
        '       最後の１つは見積日付と受注日付と認められないときには
        '           次の項目に上書が許可されないため
        '       登録番号、車台番号等のテンプレ的な項目がある為では利用が出来ない
        '   データに誤りがある場合見積日付を書かず、処理がない。。
        '
        '   キーがない場合、本処理禁止
        '
        If Trim(InStrCustCarIdKey & Space(1)) = "" Then
            GoTo S_UpdateTblDtZaikoCarNewDate_Exit
        Else
            InStrCustCarIdKey = Trim(InStrCustCarIdKey & Space(1))
        End If

        If Trim(InStrOrderNo & Space(1)) = "" Then
            'OrderNoのない処理は一切認められない
            GoTo S_UpdateTblDtZaikoCarNewDate_Exit
        Else
            InStrOrderNo = Trim(InStrOrderNo & Space(1))
        End If

        ' Both keys are placed unquoted in the SQL, so each must parse as Long.
        If Not P_IsDbKeyNumber(InStrCustCarIdKey) OrElse Not P_IsDbKeyNumber(InStrOrderNo) Then
            GoTo S_UpdateTblDtZaikoCarNewDate_Exit
        End If

        ' A missing or non-numeric customer code becomes 0.
        If Not IsNumeric(Trim(InStrCustomerCd & Space(1))) Then
            InStrCustomerCd = "0"
        End If
        ' Types 1 to 3 need a valid date and stop without one. Type 4 never uses InStrPutDate, so
        ' an invalid date is left as given.
        If Not IsDate(Trim(InStrPutDate & Space(1))) Then
            '   1:4:の場合での空はこなくてもよい・・・
            If InIntUpdateType = 1 Or InIntUpdateType = 2 Or InIntUpdateType = 3 Then
                GoTo S_UpdateTblDtZaikoCarNewDate_Exit
            End If
        Else
            InStrPutDate = P_DateFormat2(Trim(InStrPutDate & Space(1)), 0)
        End If
        '   キーに対する１データを読み込む
        '
        Dim ZaikoCarNew As String
        ' The record is requested from P_GetTransMfZaikoCar with mode 2; an empty answer means
        ' there is no row for the key.
        ZaikoCarNew = MjComTranslator.P_GetTransMfZaikoCar(InStrCustCarIdKey, 2)

        If Trim(ZaikoCarNew & Space(1)) = "" Then
            GoTo S_UpdateTblDtZaikoCarNewDate_Exit
        End If

        ArrData = ZaikoCarNew.Split(Chr(&H9))
        ' With fewer than five fields, indexes 3 and 4 below would not exist, so the call ends
        ' here.
        If UBound(ArrData) < 4 Then
            GoTo S_UpdateTblDtZaikoCarNewDate_Exit
        End If


        RecFilterStr = "WHERE ("
        RecFilterStr = RecFilterStr & "TblDtZaikoCarNew.CustCarIdKey" & "=" & InStrCustCarIdKey & ""
        RecFilterStr = RecFilterStr & ") "

        '   更新処理
        '
        Sql = "UPDATE TblDtZaikoCarNew "
        Sql = Sql & "SET "
        Select Case InIntUpdateType
            Case 1
                ' Type 1 leaves the row alone when field 3 or field 4 is filled under a different
                ' order number. Otherwise it sets the estimate date and clears the order and sale
                ' dates. The order comparison is textual, so 0012 and 12 count as different
                ' orders.
                If Trim(ArrData(3) & Space(1)) <> "" And _
                    InStrOrderNo <> ArrData(1) Then
                    GoTo S_UpdateTblDtZaikoCarNewDate_Exit
                End If
                If Trim(ArrData(4) & Space(1)) <> "" And _
                    InStrOrderNo <> ArrData(1) Then
                    GoTo S_UpdateTblDtZaikoCarNewDate_Exit
                End If
                Sql = Sql & "CustomerCd" & "=" & InStrCustomerCd & ", "
                Sql = Sql & "DateEstimate" & "=" & "'" & InStrPutDate & "', "
                Sql = Sql & "DateOrder" & "=" & "'" & "" & "', "
                Sql = Sql & "DateSaled" & "=" & "'" & "" & "', "
                Sql = Sql & "OrderNo" & "=" & InStrOrderNo & ", "
                Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "
                Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "

            Case 2
                ' Type 2 is blocked only by field 4 under a different order. It then sets the
                ' order date and clears the sale date, keeping the estimate date.
                If Trim(ArrData(4) & Space(1)) <> "" And _
                    InStrOrderNo <> ArrData(1) Then
                    GoTo S_UpdateTblDtZaikoCarNewDate_Exit
                End If
                Sql = Sql & "CustomerCd" & "=" & InStrCustomerCd & ", "
                Sql = Sql & "DateOrder" & "=" & "'" & InStrPutDate & "', "
                Sql = Sql & "DateSaled" & "=" & "'" & "" & "', "
                Sql = Sql & "OrderNo" & "=" & InStrOrderNo & ", "
                Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "
                Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "

            Case 3
                ' Type 3 has no guard: it always sets the sale date, the customer and the order
                ' number.
                Sql = Sql & "CustomerCd" & "=" & InStrCustomerCd & ", "
                Sql = Sql & "DateSaled" & "=" & "'" & InStrPutDate & "', "
                Sql = Sql & "OrderNo" & "=" & InStrOrderNo & ", "
                Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "
                Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "

            Case 4
                ' Type 4 clears the row only when it belongs to InStrOrderNo. It resets the
                ' customer and order number to 0 and all three dates to empty strings.
                If InStrOrderNo <> ArrData(1) Then
                    GoTo S_UpdateTblDtZaikoCarNewDate_Exit
                End If

                Sql = Sql & "CustomerCd" & "=0" & ", "
                Sql = Sql & "DateEstimate" & "=" & "'" & "" & "', "
                Sql = Sql & "DateOrder" & "=" & "'" & "" & "', "
                Sql = Sql & "DateSaled" & "=" & "'" & "" & "', "
                Sql = Sql & "OrderNo" & "=0" & ", "
                Sql = Sql & "UpdateDay" & "=" & "'" & P_GetDayOfNow(1) & "', "
                Sql = Sql & "UpdateUser" & "=" & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "

        End Select

        ' Each SET list ends with UpdateUser and no comma, ready for the WHERE clause appended
        ' here.
        Sql = Sql & RecFilterStr
        '
        '   データオープン確認
        '
        BlnOpen = False
        ' The database is opened only after every check and the row read, so the early exits never
        ' leave a database opened by this call.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                StrErr = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                S_MsgBox(StrErr, "S", 1)
                GoTo S_UpdateTblDtZaikoCarNewDate_Exit
            Else
                BlnOpen = True
            End If
        End If

        Trans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            SqlCom = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            SqlCom.Transaction = Trans
            SqlCom.ExecuteNonQuery()
            SqlCom.Dispose()
            Trans.Commit()
        Catch ex As Exception
            Trans.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "S_UpdateTblMfCarEtc Error" & vbCrLf & Sql)
        End Try
        Trans.Dispose()
        '
        If BlnOpen = True Then
            S_JetMdbCloseDataMdb()
        End If
S_UpdateTblDtZaikoCarNewDate_Exit:
        '
        '
    End Sub
    '
    '   環境ファイルに既定フォルダーを書き込む
    '
    Public Sub P_PutEnvIniFIleDefaultDir(ByVal InStrFullName As String, ByVal InStrAppKey As String, ByVal InStrKey As String)
        ' Stores the folder part of InStrFullName, taken by P_GetFileDir, under InStrAppKey and
        ' InStrKey in Environ.ini in PubStrCurrentPath. The path is joined by plain concatenation,
        ' so PubStrCurrentPath must end with a separator. A blank name writes nothing.
        If Trim(InStrFullName & "") = "" Then
            Exit Sub
        End If
        P_IniWrite(PubStrCurrentPath & "Environ.ini", InStrAppKey, InStrKey, P_GetFileDir(InStrFullName))
    End Sub
    '
    '   テキストファイルへ１行書き込む
    '       InBlnAppend     True    追加書込み
    '                       False   上書き
    '
    Public Sub S_PutTextData(ByVal InStrFileName As String, ByVal InStrPutString As String, ByVal InBlnAppend As Boolean)
        ' Writes InStrPutString as one line: it appends when InBlnAppend is True and replaces the
        ' file otherwise. It always uses file number 1, so it must not run while file number 1 is
        ' open elsewhere in the program. Any exception is caught and dropped, so the caller gets
        ' no sign that the line was not written.
        Try
            If InBlnAppend = True Then
                FileOpen(1, InStrFileName, OpenMode.Append)
            Else
                FileOpen(1, InStrFileName, OpenMode.Output)
            End If
            PrintLine(1, InStrPutString)
            FileClose(1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the special folder chosen by InIntGetType, adding or removing the trailing backslash
    ''' to match InBlnLastYenSign. Type 3 reads the windir environment variable rather than
    ''' GetFolderPath. Unknown types start from C:, so an unknown type with True returns C:\. A path
    ''' that already ends in a backslash loses it when InBlnLastYenSign is False.
    ''' </summary>
    Public Function P_GetFoderSpecial(ByVal InIntGetType As Integer, _
                                     ByVal InBlnLastYenSign As Boolean _
                                     ) As String
        '
        '   RtnStr  :   戻り値
        '   機能    :   各種特殊フォルダーを返す
        '   返り値  :   "" ：パス取得失敗
        '   機能説明:   
        '   
        '   InIntGetType
        '       1       :   デスクトップ
        '           2       :   ドキュメント
        '           3       :   OSシステム情報
        '           4       :   システム情報
        '           5       :   マイドキュメント内ピクチャー
        '           6       :   スタートフォルダー
        '           7       :   インターネットキャッシュ
        '           8       :   テンプレート
        '           9       :   最近使ったファイル
        '           
        '   InBlnLastYenSign    TRUE        返り値得の最後に "\"を付ける
        '           
        Dim RtnStr As String


        Select Case InIntGetType
            Case 1
                RtnStr = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Case 2
                RtnStr = Environment.GetFolderPath( _
                   Environment.SpecialFolder.Personal)
            Case 3
                RtnStr = Environ("windir")
            Case 4
                RtnStr = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
            Case 5
                RtnStr = System.Environment.GetFolderPath( _
                        System.Environment.SpecialFolder.MyPictures)
            Case 6
                RtnStr = System.Environment.GetFolderPath( _
                       System.Environment.SpecialFolder.Startup)
            Case 7
                RtnStr = System.Environment.GetFolderPath( _
                        System.Environment.SpecialFolder.InternetCache)
            Case 8
                RtnStr = System.Environment.GetFolderPath( _
                        System.Environment.SpecialFolder.Templates)
            Case 9
                RtnStr = System.Environment.GetFolderPath( _
                       System.Environment.SpecialFolder.Recent)
            Case Else
                RtnStr = "C:"
        End Select
        ' An empty result, such as an unset windir or a folder the system does not define, is
        ' returned unchanged, with no backslash added.
        If RtnStr <> "" Then
            If P_GetStringRight(RtnStr, 1) <> "\" Then
                If InBlnLastYenSign = True Then
                    RtnStr = RtnStr & "\"
                End If
            Else
                If InBlnLastYenSign = False Then
                    RtnStr = P_GetStringLeft(RtnStr, Len(RtnStr) - 1)
                End If
            End If
        End If

        P_GetFoderSpecial = RtnStr
    End Function
    '
    '==========================================================================================
    '   文字列内に含まれる文字列の数をカウントする VB2005 版
    '       InString        :   カウントしたい文字列
    '       InSearchChar    :   カウントしたい１文字（一文字の確認）
    Public Function P_CountChar(ByVal InString As String, ByVal InSearchChar As Char) As Integer
        ' str に含まれる ch の数を返す
        Return InString.Length - InString.Replace(InSearchChar.ToString(), "").Length
    End Function

    ''' <summary>
    ''' Returns True when the text parses as a 64-bit integer under Long.TryParse's default integer
    ''' style, which allows surrounding white space and a leading sign but not decimals or thousands
    ''' separators. So -5 and 12 pass, while 12.0, 1,000 and Nothing fail. The writers call it
    ''' before placing keys unquoted in SQL.
    ''' </summary>
    Private Function P_IsDbKeyNumber(ByVal InString As String) As Boolean
        Dim WkLng As Long
        Return Long.TryParse(InString, WkLng)
    End Function

    ''' <summary>
    ''' Decides whether one more record may be added to InStrTargetTable under the evaluation limit.
    ''' TblDtContractOfCarBought allows 50 rows, counted with P_GetRecCountPrdData; every other
    ''' table allows 100, counted with P_GetRecCount; both counts use InStrWhr. Table names match
    ''' case-insensitively under Option Compare Text. False is returned only when the limit is
    ''' reached and InBlnMsgMode is True, which also shows the message. With InBlnMsgMode False, the
    ''' result is True whatever the count.
    ''' </summary>
    Public Function P_RecordAddNewDemoLimitCheck(ByVal InStrTargetTable As String, ByVal InStrWhr As String, ByVal InBlnMsgMode As Boolean) As Boolean
        Dim IntMode As Integer     '   0:100件 制限
        '   1:50件
        Dim MaxRecSu As Long
        Dim RtnBln As Boolean
        Dim StrMsg As String
        Dim StrMsg2 As String
        Dim RtnStr As String


        RtnBln = False
        Select Case InStrTargetTable
            Case "TblDtContractOfCarBought"
                IntMode = 1
                MaxRecSu = 50
            Case Else
                IntMode = 0
                MaxRecSu = 100
        End Select

        Select Case IntMode

            Case 1
                ' The limit counts as reached at equality: with MaxRecSu 50, fifty existing rows
                ' already block a new one.
                If P_GetRecCountPrdData(InStrTargetTable, InStrWhr) >= MaxRecSu Then
                    If InBlnMsgMode = True Then
                        StrMsg = "評価版の使用制限でこれ以上のデータ追加はできません。"
                        StrMsg2 = "S"
                        S_MsgBox(StrMsg, StrMsg2, 1)
                        GoTo P_RecordAddNewDemoLimitCheck_Exit
                    End If
                End If

            Case 2

            Case 3
                '
            Case Else
                If P_GetRecCount(InStrTargetTable, InStrWhr) >= MaxRecSu Then
                    If InBlnMsgMode = True Then
                        StrMsg2 = "評価版の使用制限でこれ以上のデータ追加はできません。"
                        StrMsg = "S"
                        S_MsgBox(StrMsg2, StrMsg, 1)
                        GoTo P_RecordAddNewDemoLimitCheck_Exit
                    End If
                End If
        End Select
        RtnBln = True

P_RecordAddNewDemoLimitCheck_Exit:
        Return (RtnBln)

    End Function

    ''' <summary>
    ''' Each member's value is the index of the same-named column in MtKahiArr inside
    ''' P_UpdateDtOrderMemberAll, from OrderNo = 0 to YobiText3 = 32. This lets InStrPutData be
    ''' indexed by name. Adding or moving a member must follow that list, and the reverse is also
    ''' true.
    ''' </summary>
    Public Enum ObjHanMemList As Integer

        OrderNo = 0
        BlcNo
        MfShohinIdKey
        Grp1
        Grp2
        Grp3
        Grp4
        HINMEI                       '品名
        HINMEI_KANA                  '品名カナ
        HINMEI_HIDE
        HINMEI_NOTE
        PRICE                        '売上
        SP_PRICE1                    '支払金額
        SP_PRICE2                    '支払金額
        GENKA                        '原価（粗利）
        Suryo                       '数量
        TotalPRICE                   '総売上
        TotalSP_PRICE1               '総金額１
        TotalSP_PRICE2               '総金額２
        TotalGENKA                   '総原価
        UNIT_NM                      '単位
        MIN_UNIT                     '最小単位
        MAX_SHOSU                    '小数点
        KazeiKbn                     '課税区分（税抜き、内税、外税、非課税）
        TaxHoho                      '税込の計算方法（0:切捨て、1:四捨五入、2:切り上げ）
        TaxRitsu                      '消費税
        ZaikoKanriKbn                '在庫管理の有無
        YobiNum1
        YobiNum2
        YobiNum3
        YobiText1
        YobiText2
        YobiText3
    End Enum

End Module
