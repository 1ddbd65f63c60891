' Dispatches menu and toolbar commands by their identifier string. P_GlobalMenuControlStart builds
' a tab-separated parameter string from shared licence and user globals, appends fields specific
' to each case, and hands it with the parent form to S_OtherExeStartWait to run a companion
' executable. Other cases read a URL from CP8_URL.ini or pick a help file and open it through
' P_ShellOpenForProcess. Many cases branch further on the shared PubIntProductOfKind value.
' S_OpenGoogleMap and S_OpenInterNetURL open web pages built from an address or a page name.
' S_PutLogCP8DB011Control sends a log record to CP8DB011.exe and reads PubStrCtrl001 and
' PubStrLogMemo, so callers assign those globals before calling it.
#Region " Imports "

Imports System.Web

#End Region

''' <summary>
''' Module members are implicitly Shared, so the rest of the project calls these routines without
''' qualification.
''' </summary>
Module ComMjMenuCtrl

#Region " Public Function & Sub (Global) "

    '--------------------------------------------------------------------------------
    '　機能：マスタ参照ショートカットキー処理
    '　引数：I InStrMenuName        : メニュー識別文字列
    '　　　：I InFormObject         : メニューの親となるフォームの値
    '　戻値：True:  実行成功
    '　　　：False: 実行失敗
    '　備考：
    '--------------------------------------------------------------------------------
    Public Function P_GlobalMenuControlStart(ByVal InStrMenuName As String,
                                             ByVal InFormObject As Object) _
                                             As Boolean

        ' Common prefix of every launch parameter: nine tab-separated fields (product ID, the two
        ' user names, postal code, prefecture, city, demo flag, user ID, data path). There is no
        ' trailing tab, so each case adds its extra fields as vbTab followed by the value.
        Dim StrWork1 As String
        StrWork1 = PubStr_ProductID & vbTab
        StrWork1 = StrWork1 & PubStr_UserName1 & vbTab
        StrWork1 = StrWork1 & PubStr_UserName2 & vbTab
        StrWork1 = StrWork1 & PubStr_PostNo & vbTab
        StrWork1 = StrWork1 & PubStr_Pref & vbTab
        StrWork1 = StrWork1 & PubStr_City & vbTab
        ' Concatenating the Boolean writes its text form, "True" or "False", into the seventh
        ' field.
        StrWork1 = StrWork1 & PubBlnDemo & vbTab
        StrWork1 = StrWork1 & PubStrUserId & vbTab
        StrWork1 = StrWork1 & PubStrDataPath & ""

        ' The result starts as False, so every Exit Function below returns failure and only
        ' reaching the end sets True. A menu name that matches no Case falls through and still
        ' returns True.
        P_GlobalMenuControlStart = False

        ' Each Case does one of four things: launches a program with StrWork1 plus its own fields,
        ' opens a URL or file, shows information, or logs. Product-dependent screens test
        ' PubIntProductOfKind inside the Case.
        Select Case InStrMenuName
            Case "mSetEtcMyName"

                '----------------------------
                '自社情報設定（プログラム間パラメータセット）
                '----------------------------
                Select Case PubIntProductOfKind
                    ' Only kinds 2 and 4 launch CP8DB004.exe, differing in the second appended
                    ' field ("2" versus "1"). Kind 3 and any unlisted kind, such as 1, launch
                    ' nothing, yet the function still returns True.
                    Case 2

                        ' Example: with kind 2 the final string is the nine common fields followed
                        ' by TAB 1 TAB 2, eleven fields in all.
                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & "2"

                        '自社情報設定
                        Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB004.exe",
                                                 StrWork1,
                                                 InFormObject)
                    Case 4

                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & "1"

                        '自社情報設定
                        Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB004.exe",
                                                 StrWork1,
                                                 InFormObject)
                    Case 3

                        '処理無し

                End Select

            ' Only one field is appended here, so CP8DB006.exe receives ten fields.
            Case "mSetEtcLoan"
                '----------------------------
                '金融情報設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"

                '金融名称設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB006.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcStaff"
                '----------------------------
                '自社担当者設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                ' CP8DB002.exe is shared by many cases in this Select. All of them pass "1" first
                ' and differ only in the second code (5 here, then 6, 8, 2, 3, 4, 7, 1, 20, 21,
                ' 22, 9, 200, 201). No two of those cases use the same code.
                StrWork1 = StrWork1 & vbTab & "5"

                '社員設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcFuzoku"
                '----------------------------
                '付属品（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "6"

                '付属品設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcShokeihi"
                '----------------------------
                '諸経費の設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"

                '諸経費設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB005.exe",
                                         StrWork1,
                                         InFormObject)

            ' A menu item name and a TSM_ name share one Case, so both entry points open the same
            ' screen with identical parameters.
            Case "mSetEtcSetRikuunkyoku", "TSM_21RinkuunMnt"
                '----------------------------
                '陸運局の設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "8"

                '新車設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcSetHensokuki", "TSM_22HensokukiMnt"
                '----------------------------
                '返送期間の設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "2"

                '新車設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcSetNiniShurui"
                '----------------------------
                '荷姿の設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "3"

                '新車設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcSetNiniNenrei"
                '----------------------------
                '適用範囲の設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "4"

                '新車設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcSetSobihin", "TSM_23SobihinMnt"
                '----------------------------
                '諸備品の設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "7"

                '新車設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcSetHaikiryoUnit", "TSM_24HaikiryoUnitMnt"
                '----------------------------
                '排気量単位の設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "1"

                '新車設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcSetCarName", "TSM_25CarNameMnt"

                ' Clears the shared PubIntControl1 before launching CP8DB003.exe. Unlike the
                ' CP8DB002.exe cases, the appended fields here start with "2".
                PubIntControl1 = 0
                StrWork1 = StrWork1 & vbTab & "2"
                StrWork1 = StrWork1 & vbTab & "0"

                '車種メンテナンス
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB003.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcKbtUkeKbn"
                '----------------------------
                '掲載区分設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "20"

                '掲載区分設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcKbtDasKbn"
                '----------------------------
                '返送区分設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "21"

                '返送区分設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcKbtKakunin"
                '----------------------------
                '確認事項設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "22"

                '確認事項設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcJibaiSet", "mSetEtcJibaisekiData"
                '----------------------------
                '自賠責証明書関連（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "2"
                StrWork1 = StrWork1 & vbTab & "2"

                '自賠責データ入力
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB007.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcCustomerMente", "TSM_26CustomerMnt"
                '----------------------------
                '得意先メンテナンス（プログラム間パラメータセット）
                '----------------------------

                'デモの場合得意先車種の登録に入る場合は４０日の登録制限をする
                If PubBlnDemo Then

                    ' In demo mode a log entry is sent first. PubStrCtrl001 and PubStrLogMemo are
                    ' globals read by S_PutLogCP8DB011Control, so they must be assigned before the
                    ' call. For example, TSM_26CustomerMnt produces the memo
                    ' "PUSH(P_GlobalMenuControlStart):TSM_26CustomerMnt".
                    PubStrCtrl001 = "Demo"
                    PubStrLogMemo = "PUSH(P_GlobalMenuControlStart):" & InStrMenuName

                    Call S_PutLogCP8DB011Control()

                End If

                ' When P_CheckPairPrgVersion(2, True) returns False, nothing is launched and the
                ' function returns its initial False. In demo mode the log entry above has already
                ' been sent by then.
                If P_CheckPairPrgVersion(2, True) = False Then

                    Exit Function

                End If

                Select Case PubIntProductOfKind
                    Case 2

                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & "1000"
                        ' The kind number is appended as text, so kind 2 yields a final field "2".
                        StrWork1 = StrWork1 & vbTab & PubIntProductOfKind

                        Call S_OtherExeStartWait(PubStrCurrentPath & "CTM00010.exe",
                                                 StrWork1,
                                                 InFormObject)

                    Case 4

                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & "1000"
                        StrWork1 = StrWork1 & vbTab & PubIntProductOfKind

                        ' Only kind 4 adds a fourth field: "1" when reached through
                        ' TSM_26CustomerMnt, "0" through mSetEtcCustomerMente. So kind 2 passes
                        ' three extra fields and kind 4 passes four.
                        If InStrMenuName = "TSM_26CustomerMnt" Then

                            '得意先メンテナンス
                            StrWork1 = StrWork1 & vbTab & "1"

                        Else

                            '得意先確認
                            StrWork1 = StrWork1 & vbTab & "0"

                        End If

                        Call S_OtherExeStartWait(PubStrCurrentPath & "CTM00010.exe",
                                                 StrWork1,
                                                 InFormObject)

                    Case 3

                        '処理無し

                End Select

            Case "mSetEtcCustomerCarMente", "TSM_21CustomerCarMnt"
                '----------------------------
                '得意先車種メンテナンス（プログラム間パラメータセット）
                '----------------------------

                'デモの場合得意先車種の登録に入る場合は４０日の登録制限をする
                If PubBlnDemo Then

                    ' This is the same demo log and version gate as the customer case above, in
                    ' the same order; the memo records this menu name.
                    PubStrCtrl001 = "Demo"
                    PubStrLogMemo = "PUSH(P_GlobalMenuControlStart):" & InStrMenuName

                    Call S_PutLogCP8DB011Control()

                End If

                If P_CheckPairPrgVersion(2, True) = False Then

                    Exit Function

                End If

                ' Only kind 4 opens CP8DB009.exe here. Kinds 2 and 3 pass the version check,
                ' launch nothing and return True.
                Select Case PubIntProductOfKind
                    Case 2

                        '処理無し

                    Case 4

                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & "2"
                        ' This case and mSetEtcShireCarMente both start CP8DB009.exe with
                        ' PubStrLimitMaxDate as the last field. They differ only in the second
                        ' field: "2" here, "1" there.
                        StrWork1 = StrWork1 & vbTab & PubStrLimitMaxDate

                        '得意先車種一覧
                        Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB009.exe",
                                                 StrWork1,
                                                 InFormObject)

                    Case 3

                        '処理無し

                End Select

            ' This case uses the same demo logging and P_CheckPairPrgVersion gate as the customer
            ' cases, in the same order.
            Case "mSetEtcShireCarMente"

                'デモの場合得意先車種の登録に入る場合は４０日の登録制限をする
                If PubBlnDemo Then

                    PubStrCtrl001 = "Demo"
                    PubStrLogMemo = "PUSH(P_GlobalMenuControlStart):" & InStrMenuName

                    Call S_PutLogCP8DB011Control()

                End If

                If P_CheckPairPrgVersion(2, True) = False Then

                    Exit Function

                End If

                Select Case PubIntProductOfKind
                    ' Kind 2 has an empty Case, so, like kind 3, it launches nothing.
                    Case 2

                    Case 4

                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & PubStrLimitMaxDate

                        '仕入先車種
                        Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB009.exe",
                                                 StrWork1,
                                                 InFormObject)

                    Case 3
                        '処理無し

                End Select

            Case "mSetEtcJidoshaZeigaku"

                '自動車税額一覧
                StrWork1 = StrWork1 & vbTab & "2"
                ' Both tax-list cases append only "2", giving ten fields. CP8DB008.exe and
                ' CP8DB012.exe are otherwise called the same way.
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB008.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcJidoshaJuryoZei"

                '自動車重量税額一覧
                StrWork1 = StrWork1 & vbTab & "2"
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB012.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetItem"

                ' HAN00020.exe is launched for kinds 2 and 4, with second field "1" and "0"
                ' respectively. Kind 3 and unlisted kinds do nothing.
                Select Case PubIntProductOfKind

                    Case 2

                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & "1"

                        '商品名
                        Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00020.exe",
                                                 StrWork1,
                                                 InFormObject)

                    Case 4

                        StrWork1 = StrWork1 & vbTab & "1"
                        StrWork1 = StrWork1 & vbTab & "0"

                        '品目設定
                        Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00020.exe",
                                                 StrWork1,
                                                 InFormObject)

                    Case 3
                        '何もしない
                End Select

            Case "mSetItemGrp2"
                '----------------------------
                '品目グループ２設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "2"

                '品目グループ２設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB010.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetUnit"
                '----------------------------
                '単位の設定（プログラム間パラメータセット）
                '----------------------------
                'パラメータ１：プログラム名
                'パラメータ２：処理区分
                '            「１」の場合は参照のみ、データの登録・更新・削除を行なう
                'パラメータ３：社員の部類区分
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "9"

                '単位設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcSetHanKanGroup1"
                '----------------------------
                '販売管理第１区分設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "200"

                '新車設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "mSetEtcSetHanKanGroup2"
                '----------------------------
                '販売管理第２区分設定（プログラム間パラメータセット）
                '----------------------------
                StrWork1 = StrWork1 & vbTab & "1"
                StrWork1 = StrWork1 & vbTab & "201"

                '新車設定
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe",
                                         StrWork1,
                                         InFormObject)

            Case "hRecycle"

                ' Declaring StrUrlAddress again in each Case is legal because each Case block has
                ' its own scope.
                Dim StrUrlAddress As String

                ' The URL is looked up under key RECYCLE of section URL_DATA in CP8_URL.ini in the
                ' program folder, with the literal address passed as the fallback argument. The
                ' link cases below follow the same pattern, each with its own key.
                StrUrlAddress =
                    P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                              "URL_DATA",
                              "RECYCLE",
                              "http://www.jars.gr.jp/")

                ' On Error Resume Next silences a failing Process.Start, so a bad address still
                ' leaves the function returning True. On Error GoTo 0 then restores normal error
                ' handling for the rest of the method.
                On Error Resume Next

                ' Appending a space before Trim turns Nothing, an empty string or spaces into "".
                ' An INI entry set to blanks therefore suppresses the link: "   " becomes "" and
                ' nothing opens.
                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "mLinkWS_SyriVanTop", "TSM_311LinkWS_SyriVanTop"

                Dim StrUrlAddress As String

                StrUrlAddress =
                    P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                              "URL_DATA",
                              "WSTOPPAGE",
                              "http://www.vendor.example/")

                On Error Resume Next

                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "SyriVanLinkJuryozeiGenmenTaisho"

                Dim StrUrlAddress As String

                StrUrlAddress =
                    P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                              "URL_DATA",
                              "WSLNKJURYOGENMEN",
                              "http://www.vendor.example/linkjuryozei.html")

                On Error Resume Next

                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "mLinkWS_Supply"

                Dim StrUrlAddress As String

                StrUrlAddress =
                    P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                              "URL_DATA",
                              "WSSUPPLY",
                              "http://www.vendor.example/supply.html")

                On Error Resume Next

                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "mLinkWS_CaPrint"

                Dim StrUrlAddress As String

                StrUrlAddress =
                    P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                              "URL_DATA",
                              "WSCP8PAGE",
                              "http://www.vendor.example/downloadCP8.html")

                On Error Resume Next

                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "mLinkWS_Question", "TSM_312LinkWS_Question"

                Dim StrUrlAddress As String

                ' Kinds 1 and 4 share key WSQUESTION, kind 2 reads WSQUESTIONHHK, and any other
                ' kind opens nothing.
                Select Case PubIntProductOfKind
                    Case 1, 4
                        StrUrlAddress =
                            P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                                      "URL_DATA",
                                      "WSQUESTION",
                                      "http://www.vendor.example/downloadCPsendmail.html")

                        On Error Resume Next

                        If Trim(StrUrlAddress & Space(1)) <> "" Then
                            Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                        End If

                        On Error GoTo 0

                    Case 2
                        StrUrlAddress =
                            P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                                      "URL_DATA",
                                      "WSQUESTIONHHK",
                                      "http://www.vendor.example/hhk_sendmail.html")

                        On Error Resume Next

                        If Trim(StrUrlAddress & Space(1)) <> "" Then
                            Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                        End If

                        On Error GoTo 0

                    Case Else
                        ' For other kinds the address stays blank and no page is opened.
                        StrUrlAddress = ""
                End Select

            Case "mLinkWS_RptOrderSheet1"
                '----------------------------
                '注文書 CP8 専用 用紙 A４《80-1771》
                '----------------------------
                '新車注文書・中古車注文書

                Dim StrUrlAddress As String

                ' Unlike the other links, the INI key here is the menu name itself. To change the
                ' address, the CP8_URL.ini entry must be named mLinkWS_RptOrderSheet1, or
                ' mLinkWS_RptOrderSheet2 for the next case.
                StrUrlAddress =
                    P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                              "URL_DATA",
                              InStrMenuName,
                              "http://www.vendor.example/carprint8db/pdf/rptordersheet1.pdf")

                On Error Resume Next

                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "mLinkWS_RptOrderSheet2"
                '----------------------------
                '業務メモ
                '----------------------------
                '入庫用（中古車）・出庫用

                Dim StrUrlAddress As String

                StrUrlAddress =
                    P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                              "URL_DATA",
                              InStrMenuName,
                              "http://www.vendor.example/carprint8db/pdf/rptordersheet2.pdf")

                On Error Resume Next

                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "mLinkWS_OnlineHelp"
                '----------------------------
                'オンラインヘルプ
                '----------------------------
                Dim StrUrlAddress As String

                StrUrlAddress =
                P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                          "URL_DATA",
                          "WSCP8DBONLINEHELP",
                          "http://www.vendor.example/cp8dbonlinehelp.html")

                On Error Resume Next

                Process.Start(P_ShellOpenForProcess(StrUrlAddress))

                On Error GoTo 0

            Case "mLinkWS_OnlineHelpCP8DBHAN", "TSM_33LinkWS_OnlineHelp"
                '----------------------------
                '操作マニュアル
                '----------------------------
                Dim StrUrlAddress As String

                ' The key depends on the kind. Kind 1 reads WSCP8ONLINEHELP; kind 4 reads
                ' WSCP8DBONLINEHELP, as mLinkWS_OnlineHelp does; kind 2 reads WSHANONLINEHELP, as
                ' mLinkWS_HanKan does. Other kinds get "" and the blank check below skips the
                ' launch.
                Select Case PubIntProductOfKind
                    Case 1
                        StrUrlAddress =
                        P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                                  "URL_DATA",
                                  "WSCP8ONLINEHELP",
                                  "http://www.vendor.example/cp8dbonlinehelp.html")
                    Case 2
                        StrUrlAddress =
                        P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                                  "URL_DATA",
                                  "WSHANONLINEHELP",
                                  "http://www.vendor.example/hhk_onlinehelp.html")
                    Case 4
                        StrUrlAddress =
                        P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                                  "URL_DATA",
                                  "WSCP8DBONLINEHELP",
                                  "http://www.vendor.example/cp8dbonlinehelp.html")
                    Case Else
                        StrUrlAddress = ""
                End Select

                On Error Resume Next

                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "mLinkWS_HanKan"
                '----------------------------
                '販管オンラインヘルプ
                '----------------------------
                Dim StrUrlAddress As String

                StrUrlAddress =
                P_IniRead(PubStrCurrentPath & "CP8_URL.ini",
                          "URL_DATA",
                          "WSHANONLINEHELP",
                          "http://www.vendor.example/hhk_onlinehelp.html")

                On Error Resume Next

                If Trim(StrUrlAddress & Space(1)) <> "" Then
                    Process.Start(P_ShellOpenForProcess(StrUrlAddress))
                End If

                On Error GoTo 0

            Case "hHelp", "hHelpOffLineHAN", "TSM_32Help"
                '----------------------------
                '操作マニュアル（オフラインヘルプ）
                '----------------------------
                Dim StrFileName As String

                ' The help PDF is expected in PubStrCurrentPath, with a different file name for
                ' each of kinds 1, 2 and 4.
                Select Case PubIntProductOfKind
                    Case 1
                        StrFileName = PubStrCurrentPath & "CP8HELP.pdf"
                    Case 2
                        StrFileName = PubStrCurrentPath & "hhkhelp1.pdf"
                    Case 4
                        StrFileName = PubStrCurrentPath & "CP8DBHELP.pdf"
                    Case Else
                        StrFileName = ""
                End Select

                If StrFileName <> "" Then

                    ' Dir returns "" when no file matches. A missing PDF therefore shows a message
                    ' and exits with the initial False instead of trying to open it.
                    If Dir(StrFileName) = "" Then

                        Call S_MsgBox("ヘルプファイル" & vbCrLf &
                                      "(" & StrFileName & ")" & vbCrLf &
                                      "がありません。処理を中止します。",
                                      "S",
                                      1)

                        Exit Function

                    End If

                End If

                Process.Start(P_ShellOpenForProcess(StrFileName))

            Case "hVersion"
                '----------------------------
                'バージョン情報
                '----------------------------
                Dim StrVerMe As Object
                Dim StrVerMbProductName As String
                Dim StrVerMbCompanyName As String
                Dim StrVerMbVersion As String

                ' Title and company name come from the assembly attributes through
                ' My.Application.Info.
                StrVerMbProductName =
                My.Application.Info.Title

                StrVerMbCompanyName =
                My.Application.Info.CompanyName

                ' P_GetVersion(2) supplies the text shown under File Version. The Assembly Version
                ' below is read separately from the executable.
                StrVerMe = MjComFileCtrl.P_GetVersion(2)

                Dim verinfo As Version
                ' Loads the program's own .exe by path from its directory and reads the assembly
                ' version. It is formatted as Major.Minor.Build.Revision, for example 1.2.0.5.
                verinfo =
                   System.Reflection.Assembly.LoadFile(My.Application.Info.DirectoryPath & _
                   "\" & My.Application.Info.AssemblyName & ".exe").GetName().Version
                StrVerMbVersion = verinfo.Major & "." & _
                                  verinfo.Minor & "." & _
                                  verinfo.Build & "." & _
                                  verinfo.Revision

                ' StrWork1 is reused here: the parameter string built at the top is discarded and
                ' replaced by the dialog text.
                StrWork1 = "(製品名)"
                StrWork1 = StrWork1 & Space(5) & PubStrSeihinNmJ1 & Space(4) & StrVerMbProductName & vbCrLf
                StrWork1 = StrWork1 & Space(5) & PubStrSeihinNmJ2 & "(" & PubStrSeihinNmE1 & ")" & vbCrLf

                StrWork1 = StrWork1 & "(開発・販売・著作)"
                StrWork1 = StrWork1 & Space(5) & "サンプル商事有限会社" & Space(4) & StrVerMbCompanyName & vbCrLf & vbCrLf

                StrWork1 = StrWork1 & "(File Version)"
                StrWork1 = StrWork1 & Space(5) & StrVerMe & vbCrLf & vbCrLf

                StrWork1 = StrWork1 & "(Assembly Version)"
                StrWork1 = StrWork1 & Space(5) & "Ver." & StrVerMbVersion & vbCrLf & vbCrLf

                StrWork1 = StrWork1 & "(プロダクトID)"
                StrWork1 = StrWork1 & Space(5) & PubStr_ProductID & vbCrLf & vbCrLf

                StrWork1 = StrWork1 & "(ライセンス先)" & vbCrLf
                ' The licensee lines use the _2 globals, not PubStr_UserName1 and the other fields
                ' that go into launch parameters.
                StrWork1 = StrWork1 & Space(5) & PubStr_UserName1_2 & Space(1) & PubStr_UserName2_2 & vbCrLf
                StrWork1 = StrWork1 & Space(5) & PubStr_PostNo_2 & Space(1) & PubStr_Pref_2 & PubStr_City_2 & vbCrLf & vbCrLf

                StrWork1 = StrWork1 & "(ライセンス期間)"
                ' The licence period shows the start and finish dates, each passed through
                ' P_DateFormatFrmYYYYMMDD and joined by a full-width tilde.
                StrWork1 = StrWork1 & Space(5) & P_DateFormatFrmYYYYMMDD(PubStr_UseStart) & "～" & P_DateFormatFrmYYYYMMDD(PubStr_UseFinish) & vbCrLf

                Call S_MsgBox(StrWork1, "I", 1)

            Case "CP8DB_LOG"

                ' Logs whatever PubStrCtrl001 and PubStrLogMemo currently hold. Because of Exit
                ' Function, this case returns False even though the call was made.
                Call S_PutLogCP8DB011Control()

                Exit Function

            Case "GET_NEWEST_VERSION"

                ' Replaces the whole parameter string with just the kind number and a tab, for
                ' example "4" and vbTab, dropping the common prefix.
                StrWork1 = PubIntProductOfKind & vbTab

                ' CP8DB011.exe is started only when PubClnSqlDatabaseConnection is true. Otherwise
                ' this case does nothing and still returns True.
                If PubClnSqlDatabaseConnection Then
                    Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB011.exe", StrWork1, InFormObject)
                End If


        End Select

        ' Every case that did not exit early reaches this line, including cases that launched
        ' nothing.
        P_GlobalMenuControlStart = True

    End Function

    '--------------------------------------------------------------------------------
    '　機能：GoogleMapを開く
    '　引数：I InStrAdress  : 住所
    '　戻値：
    '　備考：
    '--------------------------------------------------------------------------------
    Public Sub S_OpenGoogleMap(ByVal InStrAdress As String)

        ' Appending "" turns Nothing into an empty string, so a Nothing, empty or all-space
        ' address returns without opening anything.
        If Trim(InStrAdress & "") = "" Then Exit Sub

        'For GoogleMap
        Dim StrAryAddress As String
        ' UrlEncode escapes the address for a query string. Spaces become "+", and Japanese text
        ' becomes UTF-8 percent escapes: "東京" becomes "%e6%9d%b1%e4%ba%ac".
        StrAryAddress = System.Web.HttpUtility.UrlEncode(InStrAdress)

        On Error Resume Next

        ' q carries the encoded address and z=16 sets the map zoom level. A launch failure is
        ' ignored because of the surrounding On Error Resume Next.
        Process.Start(P_ShellOpenForProcess("https://maps.google.co.jp/maps?q=" & StrAryAddress & "&z=16"))

        On Error GoTo 0

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：インターネットURL
    '　引数：
    '　戻値：
    '　備考：
    '--------------------------------------------------------------------------------
    Public Sub S_OpenInterNetURL(ByVal InStrHtmlName As String)

        Dim StrInterNetURL As String

        ' The base address is produced by P_StringDecode from a comma-separated number list; a
        ' folder and the page name are appended to it below.
        StrInterNetURL = P_StringDecode("104,116,116,112,58,47,47,119,119,119,46,119,105,115,101,115,111,102,116,46,99,111,46,106,112")

        ' Kind 2 uses the "/helphhk/" folder; every other kind, including 1, 3 and 4, uses
        ' "/helpcp8db/". The page name is appended as given, so kind 4 with "index.html" ends in
        ' "/helpcp8db/index.html".
        Select Case PubIntProductOfKind

            Case 2

                StrInterNetURL = StrInterNetURL & "/helphhk/"

            Case Else

                StrInterNetURL = StrInterNetURL & "/helpcp8db/"

        End Select

        StrInterNetURL = StrInterNetURL & InStrHtmlName

        On Error Resume Next

        If Trim(StrInterNetURL & Space(1)) <> "" Then
            Process.Start(P_ShellOpenForProcess(StrInterNetURL))
        End If

        On Error GoTo 0

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：ログ操作CP8DB011コントロール呼び出し
    '--------------------------------------------------------------------------------
    Public Sub S_PutLogCP8DB011Control()

        Dim StrWork As String
        Dim StrWork1 As String

        ' The log record is built as tab-separated fields. The first nine mirror the launch prefix
        ' of P_GlobalMenuControlStart, except that field two is prefixed with PubStrCtrl001 and a
        ' colon, such as "Demo:" before the user name.
        StrWork = PubStr_ProductID + vbTab
        StrWork = StrWork & PubStrCtrl001 & ":" & PubStr_UserName1 & vbTab

        ' In demo mode, field three carries the Windows login name from Environment.UserName
        ' instead of PubStr_UserName2.
        If PubBlnDemo Then
            StrWork = StrWork & System.Environment.UserName & vbTab
        Else
            StrWork = StrWork & PubStr_UserName2 & vbTab
        End If

        StrWork = StrWork & PubStr_PostNo & vbTab
        StrWork = StrWork & PubStr_Pref & vbTab
        StrWork = StrWork & PubStr_City & vbTab
        StrWork = StrWork & PubBlnDemo & vbTab
        StrWork = StrWork & PubStrUserId & vbTab
        StrWork = StrWork & PubStrDataPath & ""

        ' Product code field: kind 1 writes "3", kind 2 "2", kind 4 "1", and any other kind "0".
        ' The code is therefore not the kind number itself.
        Select Case PubIntProductOfKind
            Case 1
                StrWork = StrWork & vbTab & "3"
            Case 2
                StrWork = StrWork & vbTab & "2"
            Case 4
                StrWork = StrWork & vbTab & "1"
            Case Else
                StrWork = StrWork & vbTab & "0"
        End Select

        ' Next come the licence period from the _2 start and finish globals joined by a colon, the
        ' version from P_GetVersion(2), and the full path of AllData.mdb under PubStrDataPath.
        StrWork = StrWork & vbTab & PubStr_UseStart_2 & ":" & PubStr_UseFinish_2 & ""
        StrWork = StrWork & vbTab & P_GetVersion(2) & ""
        StrWork = StrWork & vbTab & PubStrDataPath & "AllData.mdb"
        ' Three database version values, tagged "A:", " P:" and " Z:", share one field.
        StrWork = StrWork & vbTab & "A:" & P_GetTransDataBaseVersion(False) & " P:" & P_GetTransDataBaseVersionPRT(False) & " Z:" & P_GetTransDataBaseVersionZ(False) & ""

        ' The OS text comes from the WMI query first; when that yields blank, P_GetWindowsVersion
        ' is used instead.
        StrWork1 = ComMjSysMng.P_GetWindowsVersionWMI()

        If Trim(StrWork1 & "") = "" Then
            StrWork1 = P_GetWindowsVersion()
        End If

        ' P_GetTransTmpDataBaseVersion1 and the OS text share one field, separated by " OS=".
        StrWork = StrWork & vbTab & P_GetTransTmpDataBaseVersion1() & " OS=" & StrWork1
        ' Reads an entry from 2Environ.ini in a section whose name ends with PubStrRegKey2, using
        ' a key that depends on the kind; "X" is the fallback argument.
        Select Case PubIntProductOfKind
            Case 1
                StrWork1 = P_IniRead(PubStrCurrentPath & "2Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "98247852456892", "X")
            Case 2
                StrWork1 = P_IniRead(PubStrCurrentPath & "2Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "98545019548255", "X")
            Case 4
                StrWork1 = P_IniRead(PubStrCurrentPath & "2Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "98545012487958", "X")
            Case Else
                StrWork1 = P_IniRead(PubStrCurrentPath & "2Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "98788912487958", "X")
        End Select

        ' Only a value other than "X" is passed through P_StringDecode; an "X" result is logged as
        ' the literal "X".
        If Trim(StrWork1 & "") <> "X" Then
            StrWork1 = P_StringDecode(StrWork1)
        End If

        'マジックワード追加
        StrWork = StrWork & vbTab & StrWork1 & ""

        StrWork = StrWork & "S=" & P_GetDayOfNow(0) & ":"

        ' The last field is "S=", the P_GetDayOfNow(0) value and a colon, then "E3 " when
        ' PubBlnGetPrgE3 is set, then PubStrLogMemo.
        If PubBlnGetPrgE3 Then

            StrWork = StrWork & vbTab & "S=" & P_GetDayOfNow(0) & ":" & "E3 " & PubStrLogMemo

        Else

            StrWork = StrWork & vbTab & "S=" & P_GetDayOfNow(0) & ":" & PubStrLogMemo

        End If

        ' The record is handed to CP8DB011.exe through S_OtherExeStartOnly only when
        ' PubClnSqlDatabaseConnection is true. Otherwise it is built and dropped.
        If PubClnSqlDatabaseConnection Then
            Call S_OtherExeStartOnly(PubStrCurrentPath & "CP8DB011.exe", StrWork)
        End If
    End Sub

#End Region

End Module
