''' <summary>
''' Loads, checks and replaces the program's license state, which lives in shared public variables
''' such as PubBlnDemo, PubStr_ProductID, the user-detail fields with their _2 mirrors, and
''' PubStrLimitMaxDate. S_SetTrialVersion is the common fallback that fills those globals with fixed
''' trial values. P_GetUserInformation calls it first, then overlays data from the license file read
''' through CP8GETE2.GETEV_Class1, or from the CP8GETE3.exe helper, which replies through the
''' clipboard. Clock checks compare the local date with a time-source date and keep their state in
''' Environ.ini, in the section "SystemKbRL_Japan" &amp; PubStrRegKey2 under keys N001, N002 and
''' N006. License replacement comes in two forms: a dialog-driven function, and a split pre-check
''' and copy pair for callers that supply the file name and a label.
''' </summary>
Module ComMjRegistEtc
    '***************************************************
    '*	汎用プログラム：レジストモジュール
    '*
    '*
    Const CnStrDemoUserName1 As String = "評価版ユーザ名１"
    ''' <summary>
    ''' Placeholder user name, postal code, prefecture and city that S_SetTrialVersion and the
    ''' trial-file branches of both replacement functions put into the user fields.
    ''' </summary>
    Const CnStrDemoUserName2 As String = "評価版ユーザ名２"
    Const CnStrDemoPostNo As String = "000-0000"
    Const CnStrDemoPref As String = "○○県"
    Const CnStrDemoCity As String = "◇△市"
    '                                                                                           Delphiから引っ張ってくるための暫定処理
    Const CnStrDemoUserID1 As String = "SKCP-0800-4187938-935500"
    ''' <summary>
    ''' Trial product IDs, chosen by PubIntProductOfKind: 1 gives ID1, 2 gives ID2, 3 gives ID3 and
    ''' any other value gives ID4. ID1 and ID3 hold the same text, so kinds 1 and 3 share one trial
    ''' ID. A license file whose first field equals the chosen ID is handled as a trial file.
    ''' </summary>
    Const CnStrDemoUserID2 As String = "SKCP-0810-4187938-935500"
    Const CnStrDemoUserID3 As String = "SKCP-0800-4187938-935500"
    Const CnStrDemoUserID4 As String = "SKCP-0830-4187938-935500"
    Public PubStrBeforePrintCheckDate As String
    ''' <summary>
    ''' Module-wide license file name. Each function that uses it sets it first: "HHKEVRON.DLL" when
    ''' PubIntProductOfKind is 2, "CP8EVRON.DLL" otherwise. The error path of P_GetNewRegistFile
    ''' depends on it still holding that value.
    ''' </summary>
    Dim ObjStrTargetFileName As String
    Public PubStrTodayForCheck As String
    '***************************************************
    '*		ProcName		:	評価版を有効化
    '*		Outline			:	ライセンスファイルがおかしい時に用いる
    '*	
    '*		Arguments		:	(I/*) InBlnMessage	:	メッセージ表示
    '*	
    '*		Return			:	なし
    '*	
    '*		Specifications	:	
    '*			１.　評価版フラグ：PubBlnDemoをTrueにする
    '*					請求ID：PubStr_ProductID
    '*					利用開始：PubStr_UseStart,PubStr_UseStart_2
    '*					利用終了：PubStr_UseFinish,PubStr_UseFinish_2
    '*					ユーザ名１：PubStr_UserName1,PubStr_UserName1_2
    '*					ユーザ名２：PubStr_UserName2,PubStr_UserName2_2
    '*					郵便番号：PubStr_PostNo,PubStr_PostNo_2
    '*					都道府県：PubStr_Pref,PubStr_Pref_2
    '*					郡市区町村：PubStr_City,PubStr_City_2
    '*
    '*		Memo			:	
    '***************************************************
    Public Sub S_SetTrialVersion(ByVal InBlnMessage As Boolean)
        ' Turns on trial mode and overwrites every license global, so callers can fall back to
        ' trial at any point and still get a consistent set of values.
        PubBlnDemo = True
        Select Case PubIntProductOfKind
            Case 1
                PubStr_ProductID = CnStrDemoUserID1
            Case 2
                PubStr_ProductID = CnStrDemoUserID2
            Case 3
                PubStr_ProductID = CnStrDemoUserID3
            Case Else
                PubStr_ProductID = CnStrDemoUserID4
        End Select
        ' The trial period runs from today to the same day twelve months later, both formatted
        ' with P_DateFormat style 15. P_GetUserInformation later turns the finish value into
        ' PubStrLimitMaxDate.
        PubStr_UseStart = P_DateFormat(15, Date.Today)          '2013/02/07
        PubStr_UseFinish = P_DateFormat(15, P_GetDateAddMonth(12, Date.Today))
        PubStr_UserName1 = CnStrDemoUserName1
        PubStr_UserName2 = CnStrDemoUserName2
        PubStr_PostNo = CnStrDemoPostNo
        PubStr_Pref = CnStrDemoPref
        PubStr_City = CnStrDemoCity

        ' The _2 mirrors receive the same trial values. Prefecture and city are copied from the
        ' constants directly, which gives the same result as copying from the fields above.
        PubStr_UseStart_2 = PubStr_UseStart
        PubStr_UseFinish_2 = PubStr_UseFinish
        PubStr_UserName1_2 = PubStr_UserName1
        PubStr_UserName2_2 = PubStr_UserName2
        PubStr_PostNo_2 = PubStr_PostNo
        PubStr_Pref_2 = CnStrDemoPref
        PubStr_City_2 = CnStrDemoCity

        ' P_GetUserInformation and the clock checks pass False, so this message appears only for
        ' callers that ask for it.
        If InBlnMessage Then
            S_MsgBox("評価版として動作します。", "I", 1)
        End If
    End Sub
    '******************************************************************************
    '*  汎用ロジック, 処理名          : P_GetUserInformation
    '*  処理概要                      : 
    '*  機能説明                      : ライセンスファイルの情報をグローバル変数に格納する
    '*                                : 
    '*  選択ロジック                  : 
    '*  実行                          : Call P_GetUserInformation()
    '*  入力パラメタ                  : なし
    '*  戻り値　                      : boolean   True:ライセンスファイル内容取得OK,破損
    '*  　　　　　                    : 　　　　　False:内容取得NG(破損)
    '*  備考                          :
    '*  変更事項                      : 
    '*  作成日                        : 
    '*                                : 
    '*  作成                          : 
    '*  履歴                          : 
    '*                                : 
    '********************************************************************************/
    Public Function P_GetUserInformation() As Boolean
        ' Returns False only when a required DLL is missing, or when the file layout is wrong and
        ' the CP8GETE3 helper also fails. In both cases the trial values set below remain.
        Dim GetEv1 As New CP8GETE2.GETEV_Class1           '.NET用（2014.2.17）  
        Dim BolRtn As Boolean = False
        Dim StrLicenseInfo As String                '.Net用（2014.2.17）
        Dim StrCheckProductID As String
        Dim StrItem() As String
        '
        Select Case PubIntProductOfKind
            Case 1
                StrCheckProductID = CnStrDemoUserID1
            Case 2
                StrCheckProductID = CnStrDemoUserID2
            Case 3
                StrCheckProductID = CnStrDemoUserID3
            Case Else
                StrCheckProductID = CnStrDemoUserID4
        End Select
        ' Trial values go in before any file checks, so each early return leaves trial mode active
        ' with a twelve-month limit.
        Call S_SetTrialVersion(False)       '評価版として動作させる
        ' PubStrLimitMaxDate starts as the trial finish date. Later steps change it only when the
        ' file holds a non-trial product ID.
        PubStrLimitMaxDate = P_DateFormatFrmYYYYMMDD(PubStr_UseFinish)

        'ｱｰｷﾃｸﾁｬ対応（2014.12.19）,(2015.01.09修正）

        If Dir(PubStrCurrentPath & "CP8GETE2.dll") = "" Then
            'メッセージを表示し、ヘルパーを終了する
            S_MsgBox("環境設定ファイル無し (*1)", "S", 1)
            ' The CP8GETE2 component is required before any license file is read. Without it the
            ' function returns False and keeps trial mode.
            P_GetUserInformation = BolRtn
            Exit Function

        End If
        ' Kind 2 uses its own license file name. Every other kind shares CP8EVRON.DLL.
        If PubIntProductOfKind = 2 Then
            ObjStrTargetFileName = "HHKEVRON.DLL"
        Else
            ObjStrTargetFileName = "CP8EVRON.DLL"
        End If
        ' A missing license file also ends with False and leaves trial mode active.
        If Dir(PubStrCurrentPath & ObjStrTargetFileName) = "" Then
            'メッセージを表示し、ヘルパーを終了する
            S_MsgBox("環境設定ファイル無し(*2)", "S", 1)
            P_GetUserInformation = BolRtn
            Exit Function

        End If

        ' ReadFile loads the file for the given product kind. GetUserInformation then returns its
        ' contents as a single tab-separated string.
        GetEv1.ReadFile(PubStrCurrentPath & ObjStrTargetFileName, PubIntProductOfKind) '.NET用（2014.2.17）

        'Ext2:オープンしたファイルの情報を取得する
        StrLicenseInfo = GetEv1.GetUserInformation

        'Var：StriLicenseInfoから、請求ID、更新完了日（利用開始）、利用期限（更新完了日（利用終了）)をを求める
        StrItem = StrLicenseInfo.Split(vbTab)       'ExcelVBA参照
        ' A valid file gives exactly 8 tab-separated fields (UBound 7). Any other count falls back
        ' to the CP8GETE3 helper. If the helper succeeds, the function switches to product mode
        ' and returns True; if it fails, a damage message appears and the function returns False.
        If UBound(StrItem) <> 7 Then
            If P_GetUserInfomationE3() Then
                PubBlnDemo = False
                BolRtn = True
            Else
                'メッセージを表示し、ヘルパーを終了する
                S_MsgBox("環境設定ファイル破損", "S", 1)
            End If
        Else
            ' The expiry flag is cleared before each evaluation, so a flag left by an earlier call
            ' cannot carry over.
            PubBlnKigenOver = False
            ' Field 0 replaces the trial product ID even when it is itself a trial ID.
            PubStr_ProductID = StrItem(0) & ""

            ' When the file carries the trial ID, the dates and user fields stay at the trial
            ' values from S_SetTrialVersion, and the limit is recomputed from the same trial
            ' finish date.
            If PubStr_ProductID = StrCheckProductID Then        '請求IDが別なら、有効期限は無視
                PubStrLimitMaxDate = P_DateFormatFrmYYYYMMDD(PubStr_UseFinish)          '<== 2013.7.19(F) 2013/02/07
            Else
                ' Fields 1 and 2 are the start and finish dates. The limit date is derived from
                ' the finish value through P_DateFormatFrmYYYYMMDD.
                PubStr_UseStart = StrItem(1) & ""
                PubStr_UseFinish = StrItem(2) & ""  '有効期限
                PubStrLimitMaxDate = P_DateFormatFrmYYYYMMDD(PubStr_UseFinish)          '<== 2013.7.19(F)
                '----- ＜2013/02/07＞ライセンス・デモの評価時に差し込むため、追加 -----
                PubStr_UseStart_2 = PubStr_UseStart     '2013/02/07 
                PubStr_UseFinish_2 = PubStr_UseFinish
                ' The _2 mirrors take the file contents before the expiry check, so they hold the
                ' file's user details even when the active fields keep trial values.
                PubStr_UserName1_2 = StrItem(3) & ""
                PubStr_UserName2_2 = StrItem(4) & ""
                ' The postal code is made from the leading 3 characters of field 5 padded with
                ' "000" and the trailing 4 characters of "0000" plus field 5. For example,
                ' "1234567" gives "123-4567", and an empty field gives "000-0000".
                PubStr_PostNo_2 = P_GetStringLeft(StrItem(5) & "000", 3) & "-" & _
                                P_GetStringRight("0000" & StrItem(5), 4)
                PubStr_Pref_2 = StrItem(6) & ""
                PubStr_City_2 = StrItem(7) & ""
                ' If the limit is not a valid date, neither branch runs. Trial mode stays on, the
                ' expiry flag stays False, and the helper fallback below is tried.
                If P_IsDate(PubStrLimitMaxDate) Then
                    ' A limit on or after today activates product mode and copies the file's user
                    ' details into the active fields. A past limit sets PubBlnKigenOver and shows
                    ' the limit (L) and today (S).
                    If PubStrLimitMaxDate >= P_GetDayOfNow(0) Then
                        PubStr_UserName1 = StrItem(3) & ""
                        PubStr_UserName2 = StrItem(4) & ""
                        PubStr_PostNo = P_GetStringLeft(StrItem(5) & "000", 3) & "-" & _
                                        P_GetStringRight("0000" & StrItem(5), 4)
                        PubStr_Pref = StrItem(6) & ""
                        PubStr_City = StrItem(7) & ""
                        PubBlnDemo = False
                    Else
                        ' An expired license keeps trial mode, and because the flag is set, the
                        ' helper fallback below is skipped.
                        PubBlnKigenOver = True      'KigenOverした
                        S_MsgBox("期限オーバー ERR" & vbCrLf & "L=" & PubStrLimitMaxDate & vbCrLf & "S=" & P_GetDayOfNow(0), "S", 1)
                    End If
                End If
            End If
            ' The helper is tried only when trial mode survived for a reason other than expiry,
            ' that is, a trial product ID or an invalid limit date.
            If PubBlnDemo And Not PubBlnKigenOver Then
                If P_GetUserInfomationE3() Then
                    PubBlnDemo = False
                End If
            End If
            ' True here means only that the file layout was valid. The license may still be trial
            ' or expired, so callers must check PubBlnDemo and PubBlnKigenOver.
            BolRtn = True
        End If
        '
        P_GetUserInformation = BolRtn
        '
    End Function
    '
    Public Function P_GetUserInfomationE3() As Boolean
        ' Starts CP8GETE3.exe with the argument "CP8DBWS" and waits for a tab-separated reply on
        ' the clipboard. It returns True as soon as a reply with that marker arrives.
        Dim I As Integer
        Dim StrClpData As String
        Dim StrItem() As String
        P_GetUserInfomationE3 = False
        ' A missing helper gives False with no message, leaving the caller's state untouched.
        If Dir(PubStrCurrentPath & "CP8GETE3.exe") = "" Then
            Exit Function
        End If
        ' S_OtherExeStartOnly is given the same marker string that the reply's first field must
        ' match.
        Call S_OtherExeStartOnly(PubStrCurrentPath & "CP8GETE3.exe", "CP8DBWS")
        ' The loop polls up to 101 times with a 500 ms pause after each attempt, so the helper has
        ' roughly 50 seconds to reply. Because Windows Forms clipboard access needs an STA thread,
        ' this must run on the UI thread.
        For I = 0 To 100
            If Clipboard.ContainsText() Then
                StrClpData = Clipboard.GetText
                If Trim(StrClpData & "") <> "" Then
                    StrItem = StrClpData.Split(vbTab)
                    ' A usable reply has at least 10 fields: the marker, a status, and eight
                    ' license values.
                    If UBound(StrItem) >= 9 Then
                        If StrItem(0) = "CP8DBWS" Then
                            ' Status "0" loads fields 2 to 9, trimmed, into the active globals.
                            ' Any other status leaves their earlier values in place but still ends
                            ' the wait below.
                            If Trim(StrItem(1) & "") = "0" Then
                                PubStr_ProductID = Trim(StrItem(2) & "")
                                PubStr_UseStart = Trim(StrItem(3) & "")
                                PubStr_UseFinish = Trim(StrItem(4) & "")
                                PubStr_UserName1 = Trim(StrItem(5) & "")
                                PubStr_UserName2 = Trim(StrItem(6) & "")
                                PubStr_PostNo = Trim(StrItem(7) & "")
                                PubStr_Pref = Trim(StrItem(8) & "")
                                PubStr_City = Trim(StrItem(9) & "")
                            End If
                            ' The mirrors are copied from the active fields here, so they match
                            ' whatever the reply loaded or left unchanged.
                            PubStr_UseStart_2 = PubStr_UseStart
                            PubStr_UseFinish_2 = PubStr_UseFinish
                            PubStr_UserName1_2 = PubStr_UserName1
                            PubStr_UserName2_2 = PubStr_UserName2
                            PubStr_PostNo_2 = PubStr_PostNo
                            PubStr_Pref_2 = PubStr_Pref
                            PubStr_City_2 = PubStr_City
                            PubBlnDemo = False
                            ' This flag makes later P_ReGetUserInformation calls return True
                            ' without reading the license file.
                            PubBlnGetPrgE3 = True
                            P_GetUserInfomationE3 = True
                            Exit For
                        End If
                    End If
                End If
            End If
            ' The pause also runs after clipboard text that does not match, such as text left
            ' there by another program.
            Call System.Threading.Thread.Sleep(500)
        Next
    End Function
    '
    Public Function P_ReGetUserInformation() As Boolean
        ' Checks that the installed license file still carries the product ID held in memory. When
        ' the license came from the helper, it returns True straight away.
        Dim GetEv1 As CP8GETE2.GETEV_Class1            '.NET用（2014.2.17）  
        Dim StrLicenseInfo As String                '.Net用（2014.2.17）
        Dim StrItem() As String
        ' A license from the CP8GETE3 helper is not cross-checked against any file.
        If PubBlnGetPrgE3 Then
            P_ReGetUserInformation = True
            Exit Function
        Else
            GetEv1 = New CP8GETE2.GETEV_Class1           '.NET用（2014.2.17）  
        End If
        '
        P_ReGetUserInformation = False
        'ｱｰｷﾃｸﾁｬ対応（2014.12.19）,(2015.01.09修正）

        If Dir(PubStrCurrentPath & "CP8GETE2.dll") = "" Then
            'メッセージを表示し、ヘルパーを終了する
            S_MsgBox("環境設定ファイル無し(*1)", "S", 1)
            ' Missing files give False after the same messages P_GetUserInformation shows, but
            ' trial mode is not switched on here.
            Exit Function
        End If
        If PubIntProductOfKind = 2 Then
            ObjStrTargetFileName = "HHKEVRON.DLL"
        Else
            ObjStrTargetFileName = "CP8EVRON.DLL"
        End If
        If Dir(PubStrCurrentPath & ObjStrTargetFileName) = "" Then
            'メッセージを表示し、ヘルパーを終了する
            S_MsgBox("環境設定ファイル無し(*2)", "S", 1)
            Exit Function
        End If
        GetEv1.ReadFile(PubStrCurrentPath & ObjStrTargetFileName, PubIntProductOfKind) '.NET用（2014.2.17）
        'Ext2:オープンしたファイルの情報を取得する
        StrLicenseInfo = GetEv1.GetUserInformation
        'Var：StriLicenseInfoから、請求ID、更新完了日（利用開始）、利用期限（更新完了日（利用終了）)をを求める

        'ライセンス　区切り文字変更対応 2015-10-29 
        StrItem = StrLicenseInfo.Split(vbTab)
        ' The file must have the same 8-field layout that P_GetUserInformation accepts.
        If UBound(StrItem) <> 7 Then
            'メッセージを表示し、ヘルパーを終了する
            S_MsgBox("環境設定ファイル破損", "S", 1)
            Exit Function
        End If
        '
        If PubStr_ProductID = (StrItem(0) & "") Then            '請求ID
            ' True only when field 0 equals PubStr_ProductID exactly. A file with any other ID,
            ' including one with a valid layout, gives False.
            P_ReGetUserInformation = True
        End If
    End Function
    '
    '******************************************************************************
    '*  汎用ロジック, 処理名          : P_GetLimitDateCheck
    '*  処理概要                      : 
    '*  機能説明                      : 指定日付がライセンス利用期限範囲にあるかチェックする
    '*                                : 
    '*  選択ロジック                  : 
    '*  実行                          : Call P_GetLimitDateCheck(InIntCheckMode,InIntMsgMode,InStrDate,"")
    '*  入力パラメタ　                : InIntCheckMode(I) Integer  :  0:システムチェック可
    '*  　　　　　                    :                             :  1:チェック
    '*  　　　　　                    : InIntMsgMode(I)   Integer  :  0:メッセージ無表示
    '*  　　　　　                    :               　          :  1:メッセージ表示
    '*  　　　　　                    : InStrDate(I)  String       :  チェック対象日付
    '*  　　　　　                    : OutStrErrMsg(O)X  String   :  OK:"",NG:エラーメッセージ
    '*  戻り値　                      : boolean   True:ライセンス利用期限範囲内
    '*  　　　　　                    : 　　　　　False:ライセンス利用期限範囲外
    '*  備考                          :
    '*  変更事項                      : 
    '*  作成日                        : 
    '*                                : 
    '*  作成                          : 
    '*  履歴                          : 
    '*                                : 
    '********************************************************************************/
    '
    Public Function P_GetLimitDateCheck(ByVal InIntCheckMode As Integer, _
                                        ByVal InIntMsgMode As Integer, _
                                        ByVal InStrDate As String, _
                                        ByRef OutStrErrMsg As String) As Boolean
        '
        Dim BolRtn As Boolean
        '
        BolRtn = P_GetLimitDateCheckForSubPrj(InIntCheckMode, InIntMsgMode, InStrDate, OutStrErrMsg)
        '
        P_GetLimitDateCheck = BolRtn
        '
    End Function
    '
    Public Function P_GetLimitDateSysDayCheck(ByVal InIntCheckMode As Integer) As Boolean
        ' The result starts as False. In trial mode nothing is checked and False is returned.
        P_GetLimitDateSysDayCheck = False
        '
        If PubBlnDemo Then
            'OK
        Else
            'Ext:チェック対象日付をIntディスクリションから取得する
            'Var:チェック対象日付(CheckDate)をIntディスクリションから取得する
            Dim CheckDate As String
            ' Mode 0 uses the local clock only. Any other mode tries P_GetNt2DayTime, then
            ' P_GetNtpDayTime(3), and falls back to the local clock if both fail. The two
            ' time-source calls supply PubStrNtpDateTime, which is read after each one succeeds.
            If InIntCheckMode = 0 Then
                CheckDate = P_GetDayOfNow(0)    'システムチェック不可
            Else                                'システムチェック可能
                If P_GetNt2DayTime() = True Then
                    CheckDate = P_DateFormat2(PubStrNtpDateTime, 0)
                Else
                    If P_GetNtpDayTime(3) = True Then   'NTP サーバに接続
                        CheckDate = P_DateFormat2(PubStrNtpDateTime, 0)
                    Else
                        CheckDate = P_GetDayOfNow(0)
                    End If
                End If
            End If
            ' Both sides go through P_DateFormat2 style 0 before comparing, so the limit and check
            ' date share one format. A limit on or after the check date gives True.
            If P_DateFormat2(PubStrLimitMaxDate, 0) >= P_DateFormat2(CheckDate, 0) Then
                P_GetLimitDateSysDayCheck = True
            End If
        End If
    End Function
    '
    Public Function P_GetNtpDayTimeAfterProc() As Boolean
        ' Runs after a time-source read. It records the result in Environ.ini, then accepts the
        ' local clock only if it is within one day of PubStrNtpDateTime; otherwise it switches to
        ' trial mode.
        P_GetNtpDayTimeAfterProc = False
        'Ext:チェック対象日付をNTPサーバーから取得する
        'Var:チェック対象前日(NtpDayBefore)をYYYYMMDDHHNNSS形式でNTPサーバーから取得する
        'Var:チェック対象後日(NtpDayAfter)YYYYMMDDHHNNSS形式をNTPサーバーから取得する
        Dim NtpDayBefore As String
        Dim NtpDayAfter As String
        Dim NtpDay As String
        Dim NtpToday As String
        '
        Dim StrYear As String
        Dim StrMonth As String
        Dim StrMDay As String
        Dim StrYearNtp As String
        Dim StrMonthNtp As String
        Dim StrMDayNtp As String
        '
        NtpDay = P_DateFormat2(PubStrNtpDateTime, 202)
        StrYear = P_GetStringLeft(NtpDay, 4)
        StrMonth = P_GetStringMid(NtpDay, 5, 2)
        StrMDay = P_GetStringMid(NtpDay, 7, 2)
        NtpToday = P_GetDayOfNow(100)              '        = 'YYYYMMDDHHNNSS
        StrYearNtp = P_GetStringLeft(NtpToday, 4)
        StrMonthNtp = P_GetStringMid(NtpToday, 5, 2)
        StrMDayNtp = P_GetStringMid(NtpToday, 7, 2)
        '
        'Out:NTPサーバー日付・時刻をPubStrNtpDateTimeに格納する
        'Out:システム日付チェック済フラグPubStrSysDayCheckedにキー２を格納する
        '
        P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, _
                  "N001", P_StringEncode(PubStrNtpDateTime))
        ' N001 stores the encoded time-source timestamp, which S_GetNtpFailAfterProc later reads
        ' as the last access date. N002 is reset to encoded "0", which that routine reads as a
        ' fresh offline counter.
        P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, _
                  "N002", P_StringEncode("0"))
        '
        'Var：システム当日から前日
        '
        NtpDayBefore = P_DateFormat2(P_GetDateAddDay(1, StrYear & "/" & StrMonth & "/" & StrMDay), 201)   '2013/2/7
        'Var：システム当日以降
        '
        NtpDayAfter = P_DateFormat2(P_GetDateAddDay(-1, StrYear & "/" & StrMonth & "/" & StrMDay), 201)  '2013/2/7
        'Var:NtpTodayの日付が、チェック対象前日と、チェック対象後日に含まれていればTrueにする
        NtpToday = StrYearNtp & StrMonthNtp & StrMDayNtp
        ' Despite their names, NtpDayBefore is the time-source date plus one day and NtpDayAfter
        ' is that date minus one day. The local date must fall within that inclusive range. For
        ' time-source day D, local days D-1, D and D+1 pass, and D+2 fails.
        If NtpDayBefore >= NtpToday And NtpDayAfter <= NtpToday Then
            P_GetNtpDayTimeAfterProc = True
        Else
            ' Outside the range, a trial session is left unchanged. A product session drops to
            ' trial, writes a log entry and shows a message. The function returns False either
            ' way.
            If PubBlnDemo Then
                'OK
            Else
                Call S_SetTrialVersion(False)
                ' PubStrCtrl001 and PubStrLogMemo must be set before S_PutLogCP8DB011Control is
                ' called, because the log call takes its content from them.
                PubStrCtrl001 = "ER"
                PubStrLogMemo = "システム日付(コンピュータの日付)の誤差が許容範囲外"
                Call S_PutLogCP8DB011Control()
                S_MsgBox("システム日付(コンピュータの日付)の誤差が許容範囲外です。" & vbCrLf & vbCrLf & _
                    "評価版として動作しますので、製品版として動作させる場合は" & vbCrLf & vbCrLf & _
                    "一旦、" & PubStrSeihinNmJ & "を終了させ、コンピュータの日時を正しく修正してから" & vbCrLf & vbCrLf & _
                    "再度、" & PubStrSeihinNmJ & "を起動して下さい。", "S", 1)
            End If
        End If
    End Function
    '
    '******************************************************************************
    '*  汎用ロジック, 処理名          : S_GetNtpFailAfterProc
    '*  処理概要                      :終了処理
    '*  機能説明                      : メインフォームのMainで呼び出す。
    '*                                : NTPサーバへの接続に失敗した場合、そのことを記録して
    '*                                : ユーザへ通知する。
    '*                                  インターネット未接続のまま一定期間が経過した場合は、印刷処理に進めない
    '*  選択ロジック                  : 
    '*  実行                          : Call S_GetNtpFailAfterProc()
    '*  入力パラメタ                  : なし
    '*  戻り値　                      : なし
    '*  備考                          :
    '*  変更事項                      : 
    '*  作成日                        : 
    '*                                :
    '*  作成                          :
    '*  履歴                          : 
    '*                                : 
    '********************************************************************************/
    '
    Public Sub S_GetNtpFailAfterProc()
        ' Runs when no time source could be reached. It keeps an offline counter under N002 and
        ' checks the local clock against the last time-source date stored under N001.
        Dim StrBeforePrintCheckDate As String
        Dim BeforePrintCheckDate As String
        Dim StrTodayForCheck As String
        Dim NtpDayBefore As String
        Dim NtpDay As String
        '
        StrTodayForCheck = P_GetDayOfNow(100)
        '
        '印刷日が確定できない時、一定期間働く
        StrBeforePrintCheckDate = P_IniRead(PubStrCurrentPath & "Environ.ini", _
                              "SystemKbRL_Japan" & PubStrRegKey2, "N002", "0")
        '消されている場合、過去の履歴を消してしまう

        If StrBeforePrintCheckDate = "0" Then
            ' A missing key or a value of "0", as written after a successful time-source read,
            ' starts the counter at 29. Because each call stores the value read plus 1, the first
            ' call after a reset writes 30. Calls 2 to 91 show a warning, and from call 92 the
            ' count reaches 120 and product mode drops to trial.
            StrBeforePrintCheckDate = 29      'Default:29
        Else
            ' The counter is stored encoded in full-width characters, so it is decoded and
            ' converted to narrow width before the numeric test. A non-numeric value is reported
            ' and replaced by 29.
            StrBeforePrintCheckDate = StrConv(P_StringDecode(StrBeforePrintCheckDate), _
                                  vbNarrow)
            If IsNumeric(StrBeforePrintCheckDate) = False Then
                S_MsgBox("運用環境が破損してます。" & vbCrLf & _
                        "暫定値で処理を継続します。 (*1)", "S", 1)
                StrBeforePrintCheckDate = 29      'Default:29
            Else
                ' The string counter is compared with numbers here. Values from 30 up to but not
                ' including 120 only warn.
                If StrBeforePrintCheckDate >= 30 _
                  And StrBeforePrintCheckDate < 120 Then
                    S_MsgBox("インターネットからの情報取得に失敗しました。" & vbCrLf & _
                        "早い時期にインターネット接続環境下で本プログラムを起動して下さい。" & vbCrLf & _
                        "暫定値で処理を継続します。(*2)", "S", 1)
                Else
                    ' From 120 on, a product session switches to trial with a message. A trial
                    ' session is left unchanged, but the counter keeps rising.
                    If StrBeforePrintCheckDate >= 120 Then
                        If PubBlnDemo Then
                            'OK
                        Else
                            Call S_SetTrialVersion(False)
                            S_MsgBox("インターネットからの情報取得に失敗しました。" & vbCrLf & _
                                "評価版として動作しますので、製品版として動作させる場合は" & vbCrLf & _
                                "一旦、" & PubStrSeihinNmJ & "を終了させ、インターネット接続環境下で" & vbCrLf & _
                                "再度、" & PubStrSeihinNmJ & "を起動して下さい。(*3)", "S", 1)
                        End If
                        '
                    End If
                End If
            End If
        End If
        '前回のアクセス日
        StrBeforePrintCheckDate = Fix(StrBeforePrintCheckDate) + 1
        '1日１カウント

        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", _
                             "SystemKbRL_Japan" & PubStrRegKey2, "N002", _
                             P_StringEncode(StrConv(StrBeforePrintCheckDate, vbWide)))

        'アクセス日
        BeforePrintCheckDate = ""
        ' The last-access checks run only in product mode. A session switched to trial by the
        ' counter just above skips them.
        If Not PubBlnDemo Then
            StrBeforePrintCheckDate = P_IniRead(PubStrCurrentPath & "Environ.ini", _
                                 "SystemKbRL_Japan" & PubStrRegKey2, "N001", "X")
            ' A missing N001 key means no time-source read was ever recorded. This gives only a
            ' warning.
            If StrBeforePrintCheckDate = "X" Then
                'Nothing
                S_MsgBox("インターネットからの情報取得に失敗しました。" & vbCrLf & _
                    "早い時期にインターネット接続環境下で本プログラムを起動して下さい。" & vbCrLf & _
                    "暫定値で処理を継続します。(*2)", "S", 1)
            Else
                BeforePrintCheckDate = P_StringDecode(StrBeforePrintCheckDate)
                ' An N001 value that does not decode to a date gives a message and no further
                ' checks.
                If P_IsDate(BeforePrintCheckDate) = False Then
                    S_MsgBox("運用環境が破損してます。" & vbCrLf & _
                        "暫定値で処理を継続します。 (*2)", "S", 1)
                Else
                    'Ext:システム運用環境のNTPサーバ最終アクセス日から前月をBeforePrintCheckDate
                    '    NTPサーバー最終アクセス日からシステム日付（コンピュータの日付チェック
                    NtpDayBefore = P_DateFormat2(BeforePrintCheckDate, 201)
                    Dim YearParts As String
                    Dim MonthPart As String
                    Dim DayParts As String
                    ' The last access date is formatted with style 201 and split into year, month
                    ' and day for the two-month calculation below.
                    YearParts = P_GetStringLeft(NtpDayBefore, 4)
                    MonthPart = P_GetStringMid(NtpDayBefore, 5, 2)
                    DayParts = P_GetStringMid(NtpDayBefore, 7, 2)
                    'Ext:システム日付（コンピュータの日付）がNTPサーバー最終アクセス日を過去に設定していないかをチェックする
                    If P_GetStringLeft(StrTodayForCheck, 8) < NtpDayBefore Then
                        ' A local date earlier than the last recorded time-source date means the
                        ' clock was set back, so product mode drops to trial.
                        If PubBlnDemo Then
                            'OK
                        Else
                            Call S_SetTrialVersion(False)
                            S_MsgBox("システム日付(コンピュータの日付)の誤差が許容範囲外です。" & vbCrLf & _
                                "評価版として動作しますので、製品版として動作させる場合は" & vbCrLf & _
                                "一旦、" & PubStrSeihinNmJ & "を終了させ、コンピュータの日時を正しく修正してから" & vbCrLf & _
                                "再度、" & PubStrSeihinNmJ & "を起動して下さい。(*2)", "S", 1)
                        End If
                    Else
                        'Ext:システム日付（コンピュータの日付）が、最終アクセス日から２か月を経過していないかをチェックする 
                        '
                        'Var:前回のアクセス日（YYYYMMDD形式）に登録日を設定
                        NtpDay = P_DateFormat2(P_GetDateAddMonth(2, YearParts & "/" & MonthPart & "/" & DayParts), 201)
                        ' More than two months after the last access date gives a warning only.
                        ' For example, a last access on the 10th of one month is accepted up to
                        ' the 10th two months later, and the 11th triggers the message.
                        If P_GetStringLeft(StrTodayForCheck, 8) > NtpDay Then
                            S_MsgBox("インターネットからの情報取得に失敗しました。" & vbCrLf & _
                                "早い時期にインターネット接続環境下で本プログラムを起動して下さい。" & vbCrLf & _
                                "暫定値で処理を継続します。(*3)", "S", 1)
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    '
    '******************************************************************************
    '*  汎用ロジック, 処理名          : P_GetNewRegistFile
    '*  処理概要                      : 
    '*  機能説明                      : ライセンスファイル更新処理
    '*                                : 
    '*  選択ロジック                  : 
    '*  実行                          : Call P_GetNewRegistFile(Me)
    '*  入力パラメタ                  : InFormObject(I)  オブジェクト 実際には「Me」を入れる(Formの中でDoEventsでフリーズするため)
    '*  　　　　　                    : Comクラス内でフォームオブジェクトを使うことが難しい              
    '*  戻り値　                      : True:ファイルコピー成功
    '*  　　　　　                    : 　　　　　False:ファイルコピー失敗
    '*  備考                          :
    '*  変更事項                      : 
    '*  作成日                        : 
    '*                                : 
    '*  作成                          : 
    '*  履歴                          : 
    '*                                : 
    '********************************************************************************/
    '
    Public Function P_GetNewRegistFile(ByVal InFormObject As Object) As Boolean
        ' Replaces the installed license file with one the user picks in
        ' InFormObject.OpenFileDialog1, after expiry, age and duplicate checks and a final
        ' confirmation. It returns True only after the new file has been copied into place.
        Dim StrDialogRtn As System.Windows.Forms.DialogResult  '.Net用（2014.2.17）
        Dim GetEv1 As CP8GETE2.GETEV_Class1                         '.NET用（2014.2.17）
        Dim BolRtn As Boolean
        Dim StrMsg As String
        Dim StrListAll As String
        Dim StrItem() As String
        Dim StrNewFilePath As String
        Dim StrOldFilePath As String
        Dim StrProductID As String
        Dim StrUseStart As String
        Dim StrUseFinish As String
        Dim StrLimitMaxDate As String
        Dim StrUserName1 As String
        Dim StrUserName2 As String
        Dim StrPostNo As String
        Dim StrPref As String
        Dim StrCity As String
        Dim StrCheckProductID As String

        ' The trial ID for the current product kind tells trial license files apart from product
        ' ones.
        Select Case PubIntProductOfKind
            Case 1
                StrCheckProductID = CnStrDemoUserID1
            Case 2
                StrCheckProductID = CnStrDemoUserID2
            Case 3
                StrCheckProductID = CnStrDemoUserID3
            Case Else
                StrCheckProductID = CnStrDemoUserID4
        End Select
        '
        P_GetNewRegistFile = False
        '
        If PubIntProductOfKind = 2 Then
            ' The target name also drives the dialog filter and the check on the chosen file name.
            ObjStrTargetFileName = "HHKEVRON.DLL"
        Else
            ObjStrTargetFileName = "CP8EVRON.DLL"
        End If
        '
        'Var@ライセンスファイルオープン準備完了
        BolRtn = False
        ' P_ReGetUserInformation shows its own message when the installed file is missing or
        ' damaged, before the dialog opens.
        If Not P_ReGetUserInformation() Then
            BolRtn = True
        End If
        ' In product mode, P_GetDateDiff between the limit and today is shown as the days
        ' remaining. More than 60 asks whether to go on, and answering No cancels. A non-numeric
        ' difference skips the question.
        If Not PubBlnDemo Then
            'Ext:期限切れチェック：YES->メッセージ発生「ご利用期限まで、まだ ** 日ありますが、更新処理を継続しますか？」
            '     ok：処理中止「取り込み処理中止」、メッセージ「中止します。」 ok無応答
            '     ng:処理継続
            '    Null->処理継続
            '
            'Var:期限チェック変数IntMsgRtn設定
            Dim StrErrMsg As String
            StrErrMsg = P_GetDateDiff("d", PubStrLimitMaxDate, P_GetDayOfNow(0))
            If IsNumeric(StrErrMsg) Then
                If StrErrMsg > 60 Then
                    StrMsg = "ご利用期限まで、まだ " & StrErrMsg & " 日ありますが、更新処理を継続しますか？"
                    If P_MsgYorN(StrMsg, 1, 1) = False Then
                        S_MsgBox("中止します。", "I", 1)
                        Exit Function
                    End If
                End If
                BolRtn = True
            End If
            If Not IsNumeric(StrErrMsg) Then
                BolRtn = True
            End If
        Else
            BolRtn = True
        End If
        'Ext:ライセンスファイルを指定して下さいダイアログオープン
        StrOldFilePath = ""            '2012/9/29
        ' The form is accessed late-bound, so the caller must pass an object that exposes
        ' OpenFileDialog1. The filter allows only files named exactly like the target file.
        With InFormObject.OpenFileDialog1
            'テキストファイル、すべてのファイルを選択できるようにする
            .Title = "ライセンスファイル選択"
            .CheckPathExists = True '存在しないPATHではエラー
            .CheckFileExists = True '存在しない場合エラー
            .Filter = "ライセンスファイル(" & ObjStrTargetFileName & ")|" & ObjStrTargetFileName
            .FileName = ""
            .InitialDirectory = PubStrDataPath
            .FilterIndex = 1
            .RestoreDirectory = True
        End With
        'PubStrDataPathから、指定したファイルの存在を確認する
        'Ext1:「OK」を選択したら、選択したファイル名（一次内容含む）をPubStrDataPathに格納する
        StrDialogRtn = InFormObject.OpenFileDialog1.ShowDialog
        '
        'Ext:「キャンセル」を選択したら、処理をやめる
        If StrDialogRtn = System.Windows.Forms.DialogResult.OK Then
            'Var:選択したファイル名（一時格納先フォルダを除く）をStrNewFilePathに格納する
            StrNewFilePath = InFormObject.OpenFileDialog1.FileName
            'CP8EVRON.DLLを選択しているかをチェックする
            If StrConv(P_GetFileName(StrNewFilePath), vbUpperCase) <> StrConv(ObjStrTargetFileName, vbUpperCase) Then
                ' File names are compared after upper-case conversion, so a case difference is
                ' accepted but a different name is refused.
                S_MsgBox("選択したファイルは" & PubStrSeihinNmJ & "のラインセンスファイルではありません。", "S", 1)
                Exit Function
            End If
            'ライセンスファイルの情報をグローバル変数に格納する
            'Ext2:オープンしたファイルの情報を取得する
            GetEv1 = New CP8GETE2.GETEV_Class1        '.Net用（2014.2.17）
            ' A new reader instance loads the chosen file with the same product kind as the
            ' installed one.
            GetEv1.ReadFile(StrNewFilePath, PubIntProductOfKind)     '.Net用（2014.2.17）
            StrListAll = GetEv1.GetUserInformation    '.Net用（2014.2.17)
            'Ext3:構造体LicenseInfoから以下の情報を取得する
            StrItem = StrListAll.Split(vbTab)
            If UBound(StrItem) <> 7 Then
                S_MsgBox("選択したファイルは破損してます。処理を中止します。 (*1)", "S", 1)
                ' Jumping to the error label returns False. The restore there runs only when a
                ' backup path has been recorded.
                GoTo Err_P_GetNewRegistFile
            End If
            'Var:請求ID
            'Var:更新完了日（利用開始）
            'Var:更新完了日（利用終了）StrUseFinish(YYYYMMDD形式）
            'Var:利用期限ID(ex:20120130)
            'Var:ユーザ名１
            'Var:ユーザ名２
            'Var:郵便番号
            'Var:都道府県名
            'Var:郡市区町村名
            StrUserName1 = ""
            StrUserName2 = ""
            StrPostNo = ""
            StrPref = ""
            StrCity = ""
            StrProductID = StrItem(0) & ""
            ' A trial file asks whether to stop. A reply of 0 stops. Any other reply builds trial
            ' dates and placeholder user details, which are used only for the comparison and the
            ' confirmation text.
            If StrProductID = StrCheckProductID Then        '請求IDが別なら、有効期限は無視
                StrMsg = "選択したファイルは評価版用のライセンスファイルです。" & vbCrLf & _
                         "処理を中止しますか？"
                If P_MsgYorN2(StrMsg, 0, 1, 1) = 0 Then
                    GoTo Err_P_GetNewRegistFile
                Else
                    StrUseStart = P_DateFormat(15, Date.Today)          '2013/02/07
                    StrUseFinish = P_DateFormat(15, P_GetDateAddMonth(12, Date.Today))
                    StrLimitMaxDate = P_DateFormatFrmYYYYMMDD(StrUseFinish)          '<== 2013.7.19(F) 2013/02/07
                    StrUserName1 = CnStrDemoUserName1
                    StrUserName2 = CnStrDemoUserName2
                    StrPostNo = CnStrDemoPostNo
                    StrPref = CnStrDemoPref
                    StrCity = CnStrDemoCity
                End If
            Else
                StrUseStart = StrItem(1) & ""
                StrUseFinish = StrItem(2) & ""  '期限切れ対応
                StrLimitMaxDate = P_DateFormatFrmYYYYMMDD(StrUseFinish)          '<== 2013.7.19(F) 2013/02/07
                If P_IsDate(StrLimitMaxDate) Then
                    '現在の請求IDが評価版でなく、現在より古い場合は警告メッセージを表示し、更新処理を中止する
                    If Not (PubStr_ProductID = StrCheckProductID) And StrLimitMaxDate < PubStrLimitMaxDate Then
                        S_MsgBox("現在のライセンスファイルのご利用期限の方が選択したファイルのご利用期限より未来の日付です。" & vbCrLf & _
                                 "現在のライセンスファイルのご利用期限：" & PubStrLimitMaxDate & vbCrLf & _
                                 "選択したライセンスファイルのご利用期限：" & StrLimitMaxDate & vbCrLf & _
                                 "処理を中止します。", "S", 1)
                        GoTo Err_P_GetNewRegistFile
                    End If
                    ' A new file that has already expired is refused. A limit that is not a valid
                    ' date skips both checks and leaves the new user fields empty.
                    If StrLimitMaxDate >= P_GetDayOfNow(0) Then
                        StrUserName1 = StrItem(3) & ""
                        StrUserName2 = StrItem(4) & ""
                        StrPostNo = P_GetStringLeft(StrItem(5) & "000", 3) & "-" & _
                                        P_GetStringRight("0000" & StrItem(5), 4)
                        StrPref = StrItem(6) & ""
                        StrCity = StrItem(7) & ""
                    Else
                        S_MsgBox("選択したファイルのご利用期限は既に終了しています。" & vbCrLf & _
                                 "選択したライセンスファイルのご利用期限：" & StrLimitMaxDate & vbCrLf & _
                                 "処理を中止します。", "S", 1)
                        GoTo Err_P_GetNewRegistFile
                    End If
                End If
            End If
            'Ext4:請求IDがPubStr_ProductID かつ
            '     更新完了日（利用開始）がStr_UseStart_2 かつ
            '     更新完了日（利用終了）がStr_UseFinish_2 かつ
            '     利用期限がPubStrLimitMaxDate かつ
            '     ユーザ名１がPubStr_UserName1_2 かつ
            '     ユーザ名２がPubStr_UserName2_2 かつ
            '     郵便番号がPubStr_PostNo_2 かつ
            '     都道府県名がPubStr_Pref_2 かつ
            '     郡市区町村名がPubStr_City_2 と一致するか比較する
            If (StrProductID = PubStr_ProductID) And _
               (StrUseStart = PubStr_UseStart) And _
               (StrUseFinish = PubStr_UseFinish) And _
               (StrLimitMaxDate = PubStrLimitMaxDate) And _
            (StrUserName1 = PubStr_UserName1) And _
            (StrUserName2 = PubStr_UserName2) And _
            (StrPostNo = PubStr_PostNo) And _
            (StrPref = PubStr_Pref) And _
            (StrCity = PubStr_City) _
            Then
                ' Every field is compared with the active values, not the _2 mirrors. A file
                ' identical to the current license is refused.
                S_MsgBox("選択したライセンファイルの内容は" & vbCrLf & _
                         "現在ご利用中のライセンスファイルと全く同じ内容です。" & vbCrLf & _
                         "処理を中止します。", "S", 1)
                GoTo Err_P_GetNewRegistFile
            End If
            'Var:更新完了日（利用開始）：PubStr_UseStart=_2の内容とStr_UseStartの比較
            'Var:更新完了日（利用終了）：PubStr_UseFinish_2の内容とStr_UseFinishの比較
            'Var:利用期限     ：PubStrLimitMaxDate_2の内容とStrLimitMaxDate（YYYYMMDD）の比較
            'Var:ユーザ名１    ：PubStr_UserName1_2の内容とStr_UserName1の比較
            'Var:ユーザ名２    ：PubStr_UserName2_2の内容とStr_UserName2の比較
            StrMsg = "☆下記のライセンスファイルを設定してよろしいですか？☆" & vbCrLf & vbCrLf
            ' The confirmation lists old and new values for the limit date and each user field.
            StrMsg = StrMsg & _
                     "☆ご利用期限" & vbCrLf & _
                     Space(5) & "旧：" & PubStrLimitMaxDate & _
                     Space(5) & "新：" & StrLimitMaxDate & vbCrLf & vbCrLf
            StrMsg = StrMsg & _
                     "ユーザ名１" & vbCrLf & _
                     Space(5) & "旧：" & PubStr_UserName1 & _
                     Space(5) & "新：" & StrUserName1 & vbCrLf & vbCrLf
            StrMsg = StrMsg & _
                     "ユーザ名２" & vbCrLf & _
                     Space(5) & "旧：" & PubStr_UserName2 & _
                     Space(5) & "新：" & StrUserName2 & vbCrLf & vbCrLf
            StrMsg = StrMsg & _
                     "郵便番号" & vbCrLf & _
                     Space(5) & "旧：" & PubStr_PostNo & _
                     Space(5) & "新：" & StrPostNo & vbCrLf & vbCrLf
            StrMsg = StrMsg & _
                     "都道府県名" & vbCrLf & _
                     Space(5) & "旧：" & PubStr_Pref & _
                     Space(5) & "新：" & StrPref & vbCrLf & vbCrLf
            StrMsg = StrMsg & _
                     "郡市区町村名" & vbCrLf & _
                     Space(5) & "旧：" & PubStr_City & _
                     Space(5) & "新：" & StrCity & vbCrLf
            ' Reply 0 means Yes. Any other reply cancels with a message.
            If P_MsgYorN2(StrMsg, 1, 1, 1) = 0 Then
                'YesならOK()
            Else
                S_MsgBox("処理を中止します。", "I", 1)
                GoTo Err_P_GetNewRegistFile

            End If

            '
            'Ext5:現在のライセンスファイル名が自,ObjstrTargetFileNamean
            'か確認し、日付をYYYYMMDDHHNNSS.BAK形式としCP8EVRON.DLLをコピーする
            'Var:ライセンスファイル移動
            If Dir(PubStrCurrentPath & ObjStrTargetFileName) <> "" Then
                ' The current file is moved to a name built from the style-100 timestamp plus
                ' ".bak", then the chosen file is copied over the target with overwrite on.
                ' Exceptions from File.Move or File.Copy propagate to the caller. The in-memory
                ' license globals change only when P_GetUserInformation runs again.
                StrOldFilePath = P_GetDayOfNow(100) & ".bak"
                Call System.IO.File.Move(PubStrCurrentPath & ObjStrTargetFileName, StrOldFilePath)
            End If
            '
            'Ext6:ライセンスファイル配置（StrNewFilePathをPubStrCurrentPathにコピー）
            Call System.IO.File.Copy(StrNewFilePath, PubStrCurrentPath & ObjStrTargetFileName, True)

            '
            '更新完了（ファイルコピー成功）
            P_GetNewRegistFile = True
        Else
            '
            'ユーザーキャンセル
        End If
        '
        Exit Function
        '
Err_P_GetNewRegistFile:
        '
        '元に戻す
        If StrOldFilePath <> "" Then
            ' The restore moves any file now at the target to another timestamped .bak name, then
            ' moves the recorded backup back under the target name.
            If Dir(PubStrCurrentPath & ObjStrTargetFileName) <> "" Then
                StrListAll = P_GetDayOfNow(100) & ".bak"
                Call System.IO.File.Move(PubStrCurrentPath & ObjStrTargetFileName, PubStrCurrentPath & StrListAll)
            End If
            Call System.IO.File.Move(PubStrCurrentPath & StrOldFilePath, PubStrCurrentPath & ObjStrTargetFileName)
        End If
        '
    End Function
    ''' <summary>
    ''' Runs the checks from P_GetNewRegistFile on a caller-supplied file without using a file
    ''' dialog. It writes a summary to the label and returns the confirmation text in
    ''' OutStrConfirmMsg. True means the caller may go on to
    ''' P_GetNewRegistFileNotControlDialogAfter; nothing is copied here.
    ''' </summary>
    Public Function P_GetNewRegistFileNotControlDialogPre(ByVal InStrFileName As String, ByVal InObjLabelCtonrol As Label, _
                                                          ByRef OutStrConfirmMsg As String) As Boolean
        Dim BolRtn As Boolean
        Dim GetEv1 As CP8GETE2.GETEV_Class1                         '.NET用（2014.2.17）
        Dim StrMsg As String
        Dim StrListAll As String
        Dim StrItem() As String
        Dim StrNewFilePath As String
        Dim StrOldFilePath As String
        Dim StrProductID As String
        Dim StrUseStart As String
        Dim StrUseFinish As String
        Dim StrLimitMaxDate As String
        Dim StrUserName1 As String
        Dim StrUserName2 As String
        Dim StrPostNo As String
        Dim StrPref As String
        Dim StrCity As String
        Dim StrCheckProductID As String
        '
        P_GetNewRegistFileNotControlDialogPre = False
        ' Clearing the output first means every False return leaves an empty confirmation message.
        OutStrConfirmMsg = ""
        Select Case PubIntProductOfKind
            Case 1
                StrCheckProductID = CnStrDemoUserID1
            Case 2
                StrCheckProductID = CnStrDemoUserID2
            Case 3
                StrCheckProductID = CnStrDemoUserID3
            Case Else
                StrCheckProductID = CnStrDemoUserID4
        End Select
        '
        'Var@ライセンスファイルオープン準備完了
        BolRtn = False
        '
        StrOldFilePath = ""
        StrNewFilePath = InStrFileName            '2012/9/29
        ' The label text is replaced, not appended to, so leftover text from an earlier file is
        ' removed.
        InObjLabelCtonrol.Text = _
            "選択したライセンスファイル：" & InStrFileName & vbCrLf
        '
        'ライセンスファイルの情報をグローバル変数に格納する
        'Ext2:オープンしたファイルの情報を取得する
        GetEv1 = New CP8GETE2.GETEV_Class1        '.Net用（2014.2.17）
        GetEv1.ReadFile(StrNewFilePath, PubIntProductOfKind)     '.Net用（2014.2.17）
        StrListAll = GetEv1.GetUserInformation    '.Net用（2014.2.17)
        'Ext3:構造体LicenseInfoから以下の情報を取得する
        StrItem = StrListAll.Split(vbTab)
        ' The same 8-field layout check as the dialog version. Failure returns False with a
        ' message.
        If UBound(StrItem) <> 7 Then
            S_MsgBox("選択したファイルは破損してます。処理を中止します。 (*1)", "S", 1)
            Exit Function
        End If
        'Var:請求ID
        'Var:更新完了日（利用開始）
        'Var:更新完了日（利用終了）StrUseFinish(YYYYMMDD形式）
        'Var:利用期限ID(ex:20120130)
        'Var:ユーザ名１
        'Var:ユーザ名２
        'Var:郵便番号
        'Var:都道府県名
        'Var:郡市区町村名
        StrUserName1 = ""
        StrUserName2 = ""
        StrPostNo = ""
        StrPref = ""
        StrCity = ""
        StrProductID = StrItem(0) & ""
        If StrProductID = StrCheckProductID Then        '請求IDが別なら、有効期限は無視
            StrMsg = "選択したファイルは評価版用のライセンスファイルです。" & vbCrLf & _
                     "処理を中止しますか？"
            ' A reply of 0 to "stop?" ends with False. Otherwise the trial values are shown in the
            ' label and used for the comparisons.
            If P_MsgYorN2(StrMsg, 0, 1, 1) = 0 Then
                Exit Function
            Else
                StrUseStart = P_DateFormat(15, Date.Today)          '2013/02/07
                StrUseFinish = P_DateFormat(15, P_GetDateAddMonth(12, Date.Today))
                StrLimitMaxDate = P_DateFormatFrmYYYYMMDD(StrUseFinish)          '<== 2013.7.19(F) 2013/02/07
                StrUserName1 = CnStrDemoUserName1
                StrUserName2 = CnStrDemoUserName2
                StrPostNo = CnStrDemoPostNo
                StrPref = CnStrDemoPref
                StrCity = CnStrDemoCity
                InObjLabelCtonrol.Text = InObjLabelCtonrol.Text & _
                                           "(ライセンス期間)" & _
                                           P_DateFormatFrmYYYYMMDD(StrUseStart) & "～" & _
                                           P_DateFormatFrmYYYYMMDD(StrUseFinish) & _
                                           vbCrLf
                InObjLabelCtonrol.Text = InObjLabelCtonrol.Text & _
                                           "(ユーザ情報)" & _
                                           StrUserName1 & Space(1) & StrUserName2 & _
                                            vbCrLf
                InObjLabelCtonrol.Text = InObjLabelCtonrol.Text & _
                                           "　　　　　　" & _
                                           StrPostNo & Space(1) & StrPref & StrCity & _
                                            vbCrLf


            End If
        Else
            ' For a product file, the label shows the raw fields 3 to 7. The postal code appears
            ' unformatted here, while the comparisons below use the "123-4567" form.
            InObjLabelCtonrol.Text = InObjLabelCtonrol.Text & _
                                           "(ライセンス期間)" & _
                                           P_DateFormatFrmYYYYMMDD(StrItem(1)) & "～" & _
                                           P_DateFormatFrmYYYYMMDD(StrItem(2)) & _
                                           vbCrLf
            InObjLabelCtonrol.Text = InObjLabelCtonrol.Text & _
                                       "(ユーザ情報)" & _
                                       StrItem(3) & Space(1) & StrItem(4) & _
                                        vbCrLf
            InObjLabelCtonrol.Text = InObjLabelCtonrol.Text & _
                                       "　　　　　　" & _
                                       StrItem(5) & Space(1) & StrItem(6) & StrItem(7) & _
                                        vbCrLf
            '
            StrUseStart = StrItem(1) & ""
            StrUseFinish = StrItem(2) & ""  '期限切れ対応
            StrLimitMaxDate = P_DateFormatFrmYYYYMMDD(StrUseFinish)          '<== 2013.7.19(F) 2013/02/07
            If P_IsDate(StrLimitMaxDate) Then
                '現在の請求IDが評価版でなく、現在より古い場合は警告メッセージを表示し、更新処理を中止する
                If Not (PubStr_ProductID = StrCheckProductID) And StrLimitMaxDate < PubStrLimitMaxDate Then
                    S_MsgBox("現在のライセンスファイルのご利用期限の方が選択したファイルのご利用期限より未来の日付です。" & vbCrLf & _
                             "現在のライセンスファイルのご利用期限：" & PubStrLimitMaxDate & vbCrLf & _
                             "選択したライセンスファイルのご利用期限：" & StrLimitMaxDate & vbCrLf & _
                             "処理を中止します。", "S", 1)
                    Exit Function
                End If
                ' An expired file is refused. A limit that is not a valid date leaves the user
                ' fields empty and passes.
                If StrLimitMaxDate >= P_GetDayOfNow(0) Then
                    StrUserName1 = StrItem(3) & ""
                    StrUserName2 = StrItem(4) & ""
                    StrPostNo = P_GetStringLeft(StrItem(5) & "000", 3) & "-" & _
                                    P_GetStringRight("0000" & StrItem(5), 4)
                    StrPref = StrItem(6) & ""
                    StrCity = StrItem(7) & ""
                Else
                    S_MsgBox("選択したファイルのご利用期限は既に終了しています。" & vbCrLf & _
                             "選択したライセンスファイルのご利用期限：" & StrLimitMaxDate & vbCrLf & _
                             "処理を中止します。", "S", 1)
                    Exit Function
                End If
            End If
        End If
        'Ext4:請求IDがPubStr_ProductID かつ
        '     更新完了日（利用開始）がStr_UseStart_2 かつ
        '     更新完了日（利用終了）がStr_UseFinish_2 かつ
        '     利用期限がPubStrLimitMaxDate かつ
        '     ユーザ名１がPubStr_UserName1_2 かつ
        '     ユーザ名２がPubStr_UserName2_2 かつ
        '     郵便番号がPubStr_PostNo_2 かつ
        '     都道府県名がPubStr_Pref_2 かつ
        '     郡市区町村名がPubStr_City_2 と一致するか比較する
        If (StrProductID = PubStr_ProductID) And _
           (StrUseStart = PubStr_UseStart) And _
           (StrUseFinish = PubStr_UseFinish) And _
           (StrLimitMaxDate = PubStrLimitMaxDate) And _
        (StrUserName1 = PubStr_UserName1) And _
        (StrUserName2 = PubStr_UserName2) And _
        (StrPostNo = PubStr_PostNo) And _
        (StrPref = PubStr_Pref) And _
        (StrCity = PubStr_City) _
        Then
            ' A file identical to the active license gives False.
            S_MsgBox("選択したライセンファイルの内容は" & vbCrLf & _
                     "現在ご利用中のライセンスファイルと全く同じ内容です。" & vbCrLf & _
                     "処理を中止します。", "S", 1)
            Exit Function
        End If
        'Var:更新完了日（利用開始）：PubStr_UseStart=_2の内容とStr_UseStartの比較
        'Var:更新完了日（利用終了）：PubStr_UseFinish_2の内容とStr_UseFinishの比較
        'Var:利用期限     ：PubStrLimitMaxDate_2の内容とStrLimitMaxDate（YYYYMMDD）の比較
        'Var:ユーザ名１    ：PubStr_UserName1_2の内容とStr_UserName1の比較
        'Var:ユーザ名２    ：PubStr_UserName2_2の内容とStr_UserName2の比較
        OutStrConfirmMsg = "☆下記のライセンスファイルを設定してよろしいですか？☆" & vbCrLf
        ' The confirmation text is built here but not shown. The caller displays it and decides
        ' whether to call the copy step.
        OutStrConfirmMsg = OutStrConfirmMsg & _
                 "ご利用期限" & _
                 Space(5) & "旧：" & PubStrLimitMaxDate & _
                 Space(5) & "新：" & StrLimitMaxDate & vbCrLf
        OutStrConfirmMsg = OutStrConfirmMsg & _
                 "ユーザ名１" & _
                 Space(5) & "旧：" & PubStr_UserName1 & _
                 Space(5) & "新：" & StrUserName1 & vbCrLf
        OutStrConfirmMsg = OutStrConfirmMsg & _
                 "ユーザ名２" & _
                 Space(5) & "旧：" & PubStr_UserName2 & _
                 Space(5) & "新：" & StrUserName2 & vbCrLf
        OutStrConfirmMsg = OutStrConfirmMsg & _
                 "郵便番号　" & _
                 Space(5) & "旧：" & PubStr_PostNo & _
                 Space(5) & "新：" & StrPostNo & vbCrLf
        OutStrConfirmMsg = OutStrConfirmMsg & _
                 "都道府県郡市区町村名" & _
                 Space(5) & "旧：" & PubStr_Pref & PubStr_City & _
                 Space(5) & "新：" & StrPref & StrCity
        ' Reaching this point means all checks passed and OutStrConfirmMsg holds the full text.
        P_GetNewRegistFileNotControlDialogPre = True
    End Function
    ''' <summary>
    ''' Copies the approved license file over the destination, first copying any existing
    ''' destination to "BAK" plus its file name in the same folder.
    ''' </summary>
    Public Function P_GetNewRegistFileNotControlDialogAfter(ByVal InStrSourceFileName As String, _
                                                            ByVal InStrDestinFileName As String) As Boolean
        Dim BolRtn As Boolean
        Dim StrOldFilePath As String
        Dim StrBackUpFileName As String
        Dim StrBackUpDir As String
        P_GetNewRegistFileNotControlDialogAfter = False
        StrOldFilePath = ""
        ' The backup name is the directory from P_GetFileDir joined to "BAK" and the file name.
        ' For example, CP8EVRON.DLL is backed up as BAKCP8EVRON.DLL, so each update reuses one
        ' backup name.
        If Dir(InStrDestinFileName) <> "" Then
            StrBackUpFileName = P_GetFileName(InStrDestinFileName)
            StrBackUpDir = P_GetFileDir(InStrDestinFileName)
            StrOldFilePath = StrBackUpDir & "BAK" & StrBackUpFileName
            Call P_FileCopy(InStrDestinFileName, StrOldFilePath, True)
        End If
        ' No result from P_FileCopy is checked. The function returns True once both calls return.
        Call P_FileCopy(InStrSourceFileName, InStrDestinFileName, True)
        '
        '更新完了（ファイルコピー成功）
        P_GetNewRegistFileNotControlDialogAfter = True
    End Function
    ''' <summary>
    ''' In product mode this returns True without checking. In trial mode it returns False once
    ''' InStrToday is more than 90 days from the trial start date stored encoded under N006.
    ''' </summary>
    Public Function P_CheckHyokabanKigen(ByVal InStrToday As String) As Boolean
        Dim StrHyojikanStartDay As String
        Dim StrWork As String
        P_CheckHyokabanKigen = True
        If PubBlnDemo Then
            '有効期間は90日とする
            '初回は基点登録
            StrWork = P_IniRead(PubStrCurrentPath & "Environ.ini", _
                                "SystemKbRL_Japan" & PubStrRegKey2, "N006", "X")
            ' A missing key, or a value equal to this fixed stored value, records InStrToday as
            ' the start, so the 90 days begin from this call.
            If StrWork = "X" Or StrWork = "50,48,49,51,47,48,49,47,48,52" Then
                '
                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", _
                              "SystemKbRL_Japan" & PubStrRegKey2, _
                              "N006", P_StringEncode(InStrToday))
                StrHyojikanStartDay = InStrToday
            Else
                StrWork = P_StringDecode(StrWork)
                '更新側で「N006」レジストリが破損している場合の処理
                If P_IsDate(StrWork) = False Then
                    PubStrCtrl001 = "ER"
                    PubStrLogMemo = "P_CheckHyokabanKigen:運用環境が破損してます。暫定値で処理を継続します。 (*10)"
                    Call S_PutLogCP8DB011Control()     'ログ出力関数
                    S_MsgBox("運用環境が破損してます。" & vbCrLf & _
                        "暫定値で処理を継続します。 (*10)", "S", 1)
                    StrWork = InStrToday
                    Call P_IniWrite(PubStrCurrentPath & "Environ.ini", _
                                  "SystemKbRL_Japan" & PubStrRegKey2, _
                                  "N006", P_StringEncode(InStrToday))
                    StrHyojikanStartDay = InStrToday
                Else
                    StrHyojikanStartDay = P_DateFormat(0, StrWork)
                End If
            End If
            '
            StrWork = P_GetDateDiff("d", P_DateFormat(0, InStrToday), P_DateFormat(0, StrHyojikanStartDay))
            ' The absolute day difference is used, so a clock moved more than 90 days either way
            ' also fails. For example, start day 0 with today day 90 passes, and day 91 returns
            ' False. A non-numeric difference leaves the result True.
            If IsNumeric(Trim(StrWork & Space(1))) Then
                If StrWork < 0 Then
                    StrWork = StrWork * -1
                End If
                If StrWork > 90 Then
                    P_CheckHyokabanKigen = False
                End If
            End If
        End If
    End Function

End Module
