' Starts the program and holds the state its forms share. S_MainRoutin reads control values from
' the command line, chooses product names from the job mode, opens the data and postal-code
' databases and copies a temporary file. It then drives ComFrmDtOrderLine and frm_Main in an order
' chosen by the job control number, and on exit closes only what it opened. P_MenuStart turns a
' menu item name into the launch of a companion executable, a web page, the help PDF or a version
' box. The detail and payment arrays are parallel arrays kept at one shared upper bound by the
' Clear and Append routines, and P_MyPrjCustomerSet copies a looked-up customer record into
' frm_Main.
Option Strict On
Option Explicit On

Imports System
Imports Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility


Module MjMyPrj

    ''' <summary>
    ''' Captions and radio-button and button indexes for a report-selection form; none of these is
    ''' assigned anywhere in this module.
    ''' </summary>
    Public PubStrFrmSelectRptHHKTitle As String
    Public PubStrFrmSelectRptHHKGrpBoxText As String
    Public PubStrFrmSelectRptHHKGrpRbtnText1 As String
    Public PubStrFrmSelectRptHHKGrpRbtnText2 As String
    Public PubStrFrmSelectRptHHKGrpRbtnText3 As String
    Public PubStrFrmSelectRptHHKGrpRbtnText4 As String
    ''' <summary>
    ''' A fixed upper bound of 11 gives twelve caption slots, indexes 0 through 11.
    ''' </summary>
    Public PubStrFrmSelectRptHHKBtnText(11) As String
    Public PubIntFrmSelectRptHHKDefRadioBtn As Integer
    Public PubIntFrmSelectRptHHKDefButtton As Integer
    Public PubIntFrmSelectRptHHKOutGrpRbtn As Integer
    Public PubIntFrmSelectRptHHKOutBtn As Integer

    ''' <summary>
    ''' Vehicle values kept as strings; this module declares them but never assigns them.
    ''' </summary>
    Public PubStr車名 As String
    Public PubStr車種 As String
    Public PubStr型式 As String
    Public PubStr陸運局 As String
    Public PubStr番号1 As String
    Public PubStr記号 As String
    Public PubStr番号2 As String
    Public PubStr車台番号 As String
    Public PubStrSokoKyori As String
    Public PubStrKatashikiNo As String
    Public PubStrRuibetsuNo As String
    Public PubStrShonenGengo As String
    Public PubStrShonenNen As String
    Public PubStrShonenTuki As String
    Public PubStrDateShaken As String
    Public PubStrGendokiKatashiki As String
    Public PubStrDateToroku As String
    Public PubStrCustomerCarId As String
    Public PubStrJikaJigyoKbn As String
    Public PubStrJidoshaShubetsu As String
    Public PubStrYouto As String
    Public PubStrShataiKeijoCD As String
    Public PubStrShataiKeijoV As String

    ''' <summary>
    ''' Highest index in use for every detail array below. S_ClearMeisaiWork sets it to 0 and
    ''' S_AppendMeisaiWork raises it by one, redimensioning each array to match, so element i of
    ''' every array belongs to the same detail line.
    ''' </summary>
    Public PubIntMemberMax As Integer
    Public PubIntMfShohinIdKey() As Integer
    Public PubStrGrp1() As String
    Public PubStrGrp2() As String
    Public PubStrGrp3() As String
    Public PubStrGrp4() As String
    Public PubStrHINMEI() As String
    Public PubStrHINMEI_KANA() As String
    Public PubStrHINMEI_HIDE() As String
    Public PubStrHINMEI_NOTE() As String
    Public PubDblPRICE() As Double
    Public PubDblSP_PRICE1() As Double
    Public PubDblSP_PRICE2() As Double
    Public PubDblSuryo() As Double
    Public PubDblTotalPRICE() As Double
    Public PubDblTotalSP_PRICE1() As Double
    Public PubDblTotalSP_PRICE2() As Double
    Public PubDblTotalGENKA() As Double
    Public PubStrUNIT_NM() As String
    Public PubDblMIN_UNIT() As Double
    Public PubIntMAX_SHOSU() As Integer
    Public PubDblGENKA() As Double
    Public PubMyPrjIntKazeiKbn() As Integer
    Public PubMyPrjIntTaxHoho() As Integer
    Public PubMyPrjDblTaxRitsu() As Double
    Public PubIntZaikoKanriKbn() As Integer
    Public PubDblYobiNum1() As Double
    Public PubDblYobiNum2() As Double
    Public PubDblYobiNum3() As Double
    Public PubStrYobiText1() As String
    Public PubStrYobiText2() As String
    Public PubStrYobiText3() As String

    ''' <summary>
    ''' A second set of item key, quantity and stock-flag arrays sized apart from PubIntMemberMax:
    ''' they grow only when S_AppendMeisaiWork is called with True, by one past their own upper
    ''' bound.
    ''' </summary>
    Public PubIntMfShohinIdKeyOLD() As Integer
    Public PubDblSuryoOLD() As Double
    Public PubIntZaikoKanriKbnOLD() As Integer

    ''' <summary>
    ''' Upper bound shared by the six payment-history arrays that follow, kept in step by
    ''' S_ClearNyukinWork and S_AppendNyukinWork.
    ''' </summary>
    Public PubIntNyuKinRirekiMax As Integer
    Public PubStrDateNyukin() As String
    Public PubDblNyukinGaku() As Double
    Public PubIntNyukinKbn() As Integer
    Public PubIntNyukinBlcNo() As Integer
    Public PubStrCreateDay() As String
    Public PubStrCreateUser() As String

    '消費税設定
    Public PubMyPrjDblZeiritsu As Double
    Public PubMyPrjIntZeishori As Integer
    Public PubMyPrjIntHasuShori As Integer

    '消費税計算用
    Public PubMyPrjDblZeiritsuS As Double
    Public PubMyPrjIntZeishoriS As Integer
    Public PubMyPrjIntHasuShoriS As Integer

    ''' <summary>
    ''' Filled in S_MainRoutin by splitting PubCnGroupMyAppTitle on commas.
    ''' </summary>
    Public PubStrMyAppTitle() As String
    ''' <summary>
    ''' The leading comma makes element 0 of the split an empty string and element 1 the title, so
    ''' P_MenuStart can index the array directly by job mode 0 or 1.
    ''' </summary>
    Public Const PubCnGroupMyAppTitle As String = ",カープリント8DB用販売管理"

    ''' <summary>
    ''' True only when S_MainRoutin opened the postal-code database itself, so the exit path closes
    ''' it then and leaves a database opened elsewhere alone.
    ''' </summary>
    Private ObjblnPostNoMdbMyOpen As Boolean

    ''' <summary>
    ''' Entry routine. Argument errors jump to SUB_END, later failures and every normal finish jump
    ''' to SUB_EXIT to close the databases, and both paths end by closing frm_Start.
    ''' </summary>
    Public Sub S_MainRoutin()

        Dim bGoto As Boolean

        Dim i As Integer
        Dim strParam(9) As String

        For i = 0 To 9
            strParam(i) = ""
        Next

        ' A zero result from the command-line split is rejected as argument error 1; the control
        ' values checked below are then read from ComMjVariable.
        i = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)

        ' Runs before any argument check, so it happens even when the arguments are rejected.
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        If i = 0 Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 1", "S", 1)
            PubIntJobMode = 0
            GoTo SUB_END
        End If

        ' Appending a space before Trim makes a Nothing value and an all-blank value both compare
        ' equal to an empty string, so either counts as missing. This jump to SUB_END skips the
        ' closing code, which is fine because nothing is open yet.
        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 2", "S", 1)
            PubIntJobMode = 0
            GoTo SUB_END
        End If
        ' Int drops the fraction before CInt, so a value such as 101.9 becomes 101 rather than
        ' being rounded to 102.
        PubInJobCtrlHAN00010 = CInt(Int(ComMjVariable.PubStrCtrl001))

        If Trim(ComMjVariable.PubStrCtrl002 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 3", "S", 1)
            PubIntJobMode = 0
            GoTo SUB_END
        End If
        PubStrLimitMaxDate = ComMjVariable.PubStrCtrl002

        If Trim(ComMjVariable.PubStrCtrl003 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 4", "S", 1)
            PubIntJobMode = 0
            GoTo SUB_END
        End If
        PubIntJobModeHAN00010 = CInt(Int(ComMjVariable.PubStrCtrl003))

        ' Job mode 1 selects product kind 4 and mode 2 selects kind 2, each with its own short
        ' name and area code 1000; any other mode sets kind 0 and leaves the short name and area
        ' code as they were.
        Select Case PubIntJobModeHAN00010
            Case 1
                PubIntProductOfKind = 4
                PubStrProductNameShort = "CP8DB"
                PubStrCustomerEntryAreaKbn = "1000"
            Case 2
                PubIntProductOfKind = 2
                PubStrProductNameShort = "HHK"
                PubStrCustomerEntryAreaKbn = "1000"
            Case Else
                PubIntProductOfKind = 0
        End Select

        ' Kind 0 matches neither case, so the four product name strings keep whatever values they
        ' already held.
        Select Case PubIntProductOfKind
            Case 2
                PubStrSeihinNmJ1 = "汎用販売管理システム用"
                PubStrSeihinNmJ2 = "販売入力サブシステム"
                PubStrSeihinNmE1 = "HANHANKAN"
                PubStrSeihinNmE2 = "HAN00010"
            Case 4
                PubStrSeihinNmJ1 = "カープリントエイト・データベース用"
                PubStrSeihinNmJ2 = "販売・整備関係サブシステム"
                PubStrSeihinNmE1 = "CarPrint8DB"
                PubStrSeihinNmE2 = "HAN00010"
        End Select

        Call ComMjRegistEtc.P_GetUserInformation()

        PubStrMyAppTitle = PubCnGroupMyAppTitle.Split(","c)

        ' Failure jumps to SUB_END so that no close is attempted for a database that never opened.
        If Not P_JetMdbOpenDataMDB() Then
            Call ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
            GoTo SUB_END
        End If

        ' Cleared before the check so the exit path closes the postal-code database only when this
        ' routine was the one that opened it.
        ObjblnPostNoMdbMyOpen = False
        If PubBlnOpenModePostNo = False Then
            If Not P_JetMdbOpenPostNoMDB() Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo SUB_EXIT
            End If
            ObjblnPostNoMdbMyOpen = True
        End If

        ' From here on failures go to SUB_EXIT, which closes the databases opened above.
        If Not MjComFileCtrl.P_FileCopy(PubStrTmpSourceName, _
                                        PubStrTmpFullName1, False) Then
            Call ComMjMsgBox.S_MsgBox("テンポラリファイル作成エラー", "S", 1)
            GoTo SUB_EXIT
        End If

        '01:帳表印刷 
        '02:帳表印刷なし 
        '04:売上削除 
        If PubInJobCtrlHAN00010 = 101 Or _
           PubInJobCtrlHAN00010 = 102 Or _
           PubInJobCtrlHAN00010 = 104 Or _
           PubInJobCtrlHAN00010 = 201 Or _
           PubInJobCtrlHAN00010 = 202 Or _
           PubInJobCtrlHAN00010 = 204 Then
            ' These six codes show the order-line dialog exactly once and then go straight to
            ' SUB_EXIT without showing frm_Main.
            PubStrCtrl001 = CStr(PubInJobCtrlHAN00010)
            PubStrSelectIndex1 = ""
            ComFrmDtOrderLine.ShowDialog()
            GoTo SUB_EXIT
        End If

        '01 新規顧客登録のみ 
        '25 顧客マスター登録のみの場合は下のフォームを表示せずに顧客取得へ 
        '35 顧客マスター登録のみ(修理依頼一覧表印刷) 
        If PubInJobCtrlHAN00010 <> 1 And PubInJobCtrlHAN00010 <> 25 And PubInJobCtrlHAN00010 <> 35 Then
            ' Codes other than 1, 25 and 35 see the order-line dialog before frm_Main;
            ' PubStrCtrl001 passes the code, and both selection values are cleared so the dialog's
            ' result can be read from them afterwards.
            PubStrCtrl001 = CStr(PubInJobCtrlHAN00010)
            PubStrSelectIndex1 = ""
            PubStrSelectIndex2 = ""
            If PubInJobCtrlHAN00010 = 505 Or _
               PubInJobCtrlHAN00010 = 506 Or _
               PubInJobCtrlHAN00010 = 515 Then
                ' Codes 505, 506 and 515 also hand the trimmed fourth control value to the dialog
                ' through PubStrSelectIndex3.
                PubStrSelectIndex3 = Trim(PubStrCtrl004 & "")
            End If
            ComFrmDtOrderLine.ShowDialog()
            ' An empty PubStrSelectIndex1 ends the run unless the code is 0, or the code is 3 or 5
            ' and PubStrSelectIndex2 came back filled; for example code 3 with PubStrSelectIndex2
            ' set still goes on to frm_Main.
            If PubStrSelectIndex1 = "" Then
                If Not (PubInJobCtrlHAN00010 = 0 Or (PubStrSelectIndex2 <> "" And (PubInJobCtrlHAN00010 = 3 Or PubInJobCtrlHAN00010 = 5))) Then
                    GoTo SUB_EXIT
                End If
            End If
        End If

        bGoto = False
        ' frm_Main is shown at least once. Codes 1, 25, 35, 2, 4 and 6 stop after one showing; any
        ' other code shows the order-line dialog again after each close. The loop repeats while
        ' PubStrSelectIndex1 comes back filled, or while it is empty, PubStrSelectIndex2 is filled
        ' and the code is 3 or 5. The code is read again on each pass.
        Do Until bGoto = True
            frm_Main.ShowDialog()
            If PubInJobCtrlHAN00010 = 1 Or PubInJobCtrlHAN00010 = 25 Or PubInJobCtrlHAN00010 = 35 Then
                bGoto = True
            ElseIf PubInJobCtrlHAN00010 = 2 Or PubInJobCtrlHAN00010 = 4 Or PubInJobCtrlHAN00010 = 6 Then
                bGoto = True
            Else
                PubStrCtrl001 = CStr(PubInJobCtrlHAN00010)
                PubStrSelectIndex1 = ""
                PubStrSelectIndex2 = ""
                ComFrmDtOrderLine.ShowDialog()
                If PubStrSelectIndex1 = "" Then
                    If PubStrSelectIndex2 = "" Then
                        bGoto = True
                    ElseIf PubInJobCtrlHAN00010 = 3 Or PubInJobCtrlHAN00010 = 5 Then
                    Else
                        bGoto = True
                    End If
                End If
            End If
        Loop

        GoTo SUB_EXIT

SUB_EXIT:
        ' The wait cursor covers the time spent closing the databases.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        S_JetMdbCloseDataMdb()
        If ObjblnPostNoMdbMyOpen = True Then
            S_JetMdbClosePostNoMdb()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' Removes an ini file named after the application title; Dir and Kill use a relative path,
        ' so the current directory decides which file, and the Catch swallows any error so the
        ' exit always reaches SUB_END.
        Try
            If Dir(My.Application.Info.Title & ".ini") <> "" Then
                Kill(My.Application.Info.Title & ".ini")
            End If
        Catch tm As Exception
        End Try

SUB_END:
        ' Reached on every exit path, including the argument and data-database errors.
        frm_Start.Close()

    End Sub

    ''' <summary>
    ''' Runs the action for one menu item name. Every launch gets the same nine tab-separated
    ''' values, PubStr_ProductID through PubStrDataPath, followed by extra fields that depend on the
    ''' item. The result is False only when the help PDF is missing. Unknown names fall through Case
    ''' Else and still return True.
    ''' </summary>
    Public Function P_MenuStart(ByVal InStrMenuName As String, _
                                ByVal InFormObject As Object) As Boolean

        Dim strParam As String
        Dim strExePath As String
        Dim strExeName As String

        '起動用酢形成
        '呼出時パラメータ
        strParam = PubStr_ProductID & vbTab
        strParam = strParam & PubStr_UserName1 & vbTab
        strParam = strParam & PubStr_UserName2 & vbTab
        strParam = strParam & PubStr_PostNo & vbTab
        strParam = strParam & PubStr_Pref & vbTab
        strParam = strParam & PubStr_City & vbTab
        strParam = strParam & PubBlnDemo & vbTab
        strParam = strParam & PubStrUserId & vbTab
        strParam = strParam & PubStrDataPath

        ' Set to False first so the early Exit Function for a missing help PDF returns False.
        P_MenuStart = False

        Select Case InStrMenuName
            Case "mSetCustomer"

                ' For example, mSetCustomer appends 1 and then 1111, so the child program receives
                ' eleven tab-separated fields.
                strParam = strParam & vbTab & "1"

                'パラメーター区切り
                strParam = strParam & vbTab & "1111"
                ' S_OtherExeStartWait receives the calling form object along with the executable
                ' name and parameter string.
                S_OtherExeStartWait("CTM00010.exe", strParam, InFormObject)


            Case "mSetItem"

                strParam = strParam & vbTab & "1"
                S_OtherExeStartWait("HAN00020.exe", strParam, InFormObject)

            Case "mSetUnit"

                ' This item and mSetEtcSetRikuunkyoku start the same executable; the final field,
                ' 9 here and 8 there, tells them apart. hVersion uses the same executable with 7.
                strParam = strParam & vbTab & "1"
                strParam = strParam & vbTab & "9"
                S_OtherExeStartWait("CP8DB002.exe", strParam, InFormObject)


            ' Each web link reads its address from section URL_DATA of the URL ini file in
            ' PubStrCurrentPath, passing a built-in address as the fourth argument. On Error
            ' Resume Next keeps a failed Process.Start from raising an error back to the menu.
            Case "hRecycle"

                'リサイクル協会ＨＰ
                strExePath = P_IniRead(PubStrCurrentPath & "CP8_URL.ini", "URL_DATA", "RECYCLE", "http://www.jars.gr.jp/")
                On Error Resume Next
                Process.Start(strExePath)
                On Error GoTo 0

            Case "mLinkWS_SyriVanTop"

                'ワイズソフトＨＰ
                strExePath = P_IniRead(PubStrCurrentPath & "CP8_URL.ini", "URL_DATA", "WSTOPPAGE", "http://www.syrivan.co.jp/")
                On Error Resume Next
                Process.Start(strExePath)
                On Error GoTo 0

            Case "mLinkWS_Supply"

                'ワイズソフトＨＰ-サポート
                strExePath = P_IniRead(PubStrCurrentPath & "CP8_URL.ini", "URL_DATA", "WSSUPPLY", "http://www.syrivan.co.jp/supply.html")
                On Error Resume Next
                Process.Start(strExePath)
                On Error GoTo 0

            Case "mLinkWS_CaPrint"

                'ワイズソフトＨＰ-カープリントエイト
                strExePath = P_IniRead(PubStrCurrentPath & "CP8_URL.ini", "URL_DATA", "WSCP8PAGE", "http://www.syrivan.co.jp/downloadCP8.html")
                On Error Resume Next
                Process.Start(strExePath)
                On Error GoTo 0

            Case "mLinkWS_Question"

                'ワイズソフトＨＰ-お問い合せ
                strExePath = P_IniRead(PubStrCurrentPath & "CP8_URL.ini", "URL_DATA", "WSQUESTION", "http://www.syrivan.co.jp/inquire.html")
                On Error Resume Next
                Process.Start(strExePath)
                On Error GoTo 0

            Case "mLinkWS_OnlineHelp"

                'ワイズソフトHP-オンラインヘルプ
                strExePath = P_IniRead(PubStrCurrentPath & "CP8_URL.ini", "URL_DATA", "WSCP8ONLINEHELP", "http://www.syrivan.co.jp/cp8onlinehelp.html")
                On Error Resume Next
                Process.Start(strExePath)
                On Error GoTo 0

                'ヘルプ
            Case "hHelp"

                ' A missing PDF shows a message and exits while the result is still False;
                ' otherwise Process.Start opens the file with whatever program handles PDF files.
                If Dir(PubStrCurrentPath & "CP8DBHELP.pdf", FileAttribute.Normal) = "" Then
                    Call ComMjMsgBox.S_MsgBox("ヘルプファイル" & vbCrLf & _
                                              "(" & PubStrCurrentPath & "CP8DBHELP.pdf)" & vbCrLf & _
                                              "がありません。処理を中止します。", "S", 1)
                    Exit Function
                End If

                Call Process.Start(PubStrCurrentPath & "CP8DBHELP.pdf")

            Case "hVersion"

                Dim strProductName1 As String
                Dim strProductName2 As String
                Dim strProductVersion As String
                Dim strAssemblyName As String
                Dim strAssemblyVersion As String
                Dim AssemblyVersion As System.Version
                Dim Dispstr As String

                ' Gathers the title and company name from the application info, the file version
                ' from P_GetVersion, and the assembly version by loading the running exe from the
                ' application directory.
                strProductName1 = My.Application.Info.Title
                strProductName2 = My.Application.Info.CompanyName
                strProductVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
                strProductVersion = P_GetVersion(2)
                AssemblyVersion = System.Reflection.Assembly.LoadFile(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe").GetName().Version
                strAssemblyVersion = AssemblyVersion.Major & "." & AssemblyVersion.Minor & "." & AssemblyVersion.Build & "." & AssemblyVersion.Revision

                Dispstr = "(製品名)"
                ' PubStrMyAppTitle has upper bound 1, so job mode 1 shows the title from the
                ' constant and mode 0 shows its empty element 0. Mode 2 is past the bound and
                ' falls back to PubStrSeihinNmJ1 and PubStrSeihinNmJ2 set in S_MainRoutin.
                If PubIntJobModeHAN00010 <= UBound(PubStrMyAppTitle) Then
                    Dispstr = Dispstr & Space(5) & PubStrMyAppTitle(PubIntJobModeHAN00010) & Space(4) & strProductName1 & vbCrLf & vbCrLf
                Else
                    Dispstr = Dispstr & Space(5) & PubStrSeihinNmJ1 & PubStrSeihinNmJ2 & Space(4) & strProductName1 & vbCrLf & vbCrLf
                End If
                Dispstr = Dispstr & "(開発・販売・著作)"
                Dispstr = Dispstr & Space(5) & "　ワイズソフト有限会社" & Space(4) & strProductName2 & vbCrLf & vbCrLf
                Dispstr = Dispstr & "(File Version)"
                Dispstr = Dispstr & Space(5) & strProductVersion & vbCrLf & vbCrLf
                Dispstr = Dispstr & "(Assembly Version)"
                Dispstr = Dispstr & Space(5) & "Ver." & strAssemblyVersion & vbCrLf & vbCrLf
                Dispstr = Dispstr & "(プロダクトID)"
                Dispstr = Dispstr & Space(5) & PubStr_ProductID & vbCrLf & vbCrLf
                Dispstr = Dispstr & "(ライセンス先)" & vbCrLf
                Dispstr = Dispstr & Space(5) & PubStr_UserName1_2 & Space(1) & PubStr_UserName2_2 & vbCrLf
                Dispstr = Dispstr & Space(5) & PubStr_PostNo_2 & Space(1) & PubStr_Pref_2 & PubStr_City_2 & vbCrLf & vbCrLf
                Dispstr = Dispstr & "(ライセンス期間)"
                ' License start and end dates are stored as YYYYMMDD strings and formatted by
                ' P_DateFormatFrmYYYYMMDD for display.
                Dispstr = Dispstr & Space(5) & P_DateFormatFrmYYYYMMDD(PubStr_UseStart) & "～" & P_DateFormatFrmYYYYMMDD(PubStr_UseFinish) & vbCrLf
                Call ComMjMsgBox.S_MsgBox(Dispstr, "I", 1)


                ' After S_MsgBox returns, this item also starts a child program with the fields 1
                ' and 7.
                strParam = strParam & vbTab & "1"
                strParam = strParam & vbTab & "7"
                S_OtherExeStartWait("CP8DB002.exe", strParam, InFormObject)

            Case "mSetEtcShokeihi"

                strParam = strParam & vbTab & "1"

                S_OtherExeStartWait("CP8DB005.exe", strParam, InFormObject)

            Case "mSetEtcSetCarName"

                strParam = strParam & vbTab & "2"
                strParam = strParam & vbTab & "0"
                S_OtherExeStartWait("CP8DB003.exe", strParam, InFormObject)

            Case "mSetEtcJibaisekiData"

                strParam = strParam & vbTab & "2"
                strParam = strParam & vbTab & "2"
                S_OtherExeStartWait("CP8DB007.exe", strParam, InFormObject)

            Case "mSetEtcJidoshaZeigaku"

                strParam = strParam & vbTab & "2"
                S_OtherExeStartWait("CP8DB008.exe", strParam, InFormObject)

            Case "mSetEtcSetRikuunkyoku"

                strParam = strParam & vbTab & "1"
                strParam = strParam & vbTab & "8"
                ' Only this launch prefixes PubStrCurrentPath to the executable name; the others
                ' pass the bare file name.
                S_OtherExeStartWait(PubStrCurrentPath & "CP8DB002.exe", strParam, InFormObject)


            Case Else
        End Select
        P_MenuStart = True

    End Function

    ''' <summary>
    ''' Resets the payment history to a single slot at index 0 with PubIntNyuKinRirekiMax set to 0.
    ''' ReDim without Preserve discards earlier entries, leaving Nothing in the string arrays and 0
    ''' in the numeric ones.
    ''' </summary>
    Public Sub S_ClearNyukinWork()

        PubIntNyuKinRirekiMax = 0
        ReDim PubStrDateNyukin(PubIntNyuKinRirekiMax)
        ReDim PubDblNyukinGaku(PubIntNyuKinRirekiMax)
        ReDim PubIntNyukinKbn(PubIntNyuKinRirekiMax)
        ReDim PubIntNyukinBlcNo(PubIntNyuKinRirekiMax)
        ReDim PubStrCreateDay(PubIntNyuKinRirekiMax)
        ReDim PubStrCreateUser(PubIntNyuKinRirekiMax)

    End Sub

    ''' <summary>
    ''' Resets the detail arrays to one slot at index 0 and fills that slot with empty strings and
    ''' zeros. When InBlnOldClear is True, the three OLD arrays are also reset to one slot and
    ''' copied from the cleared slot 0.
    ''' </summary>
    Public Sub S_ClearMeisaiWork(ByVal InBlnOldClear As Boolean)

        PubIntMemberMax = 0
        ReDim PubIntMfShohinIdKey(PubIntMemberMax)
        ReDim PubStrGrp1(PubIntMemberMax)
        ReDim PubStrGrp2(PubIntMemberMax)
        ReDim PubStrGrp3(PubIntMemberMax)
        ReDim PubStrGrp4(PubIntMemberMax)
        ReDim PubStrHINMEI(PubIntMemberMax)
        ReDim PubStrHINMEI_KANA(PubIntMemberMax)
        ReDim PubStrHINMEI_HIDE(PubIntMemberMax)
        ReDim PubStrHINMEI_NOTE(PubIntMemberMax)
        ReDim PubDblPRICE(PubIntMemberMax)
        ReDim PubDblSP_PRICE1(PubIntMemberMax)
        ReDim PubDblSP_PRICE2(PubIntMemberMax)
        ReDim PubDblSuryo(PubIntMemberMax)
        ReDim PubDblTotalPRICE(PubIntMemberMax)
        ReDim PubDblTotalSP_PRICE1(PubIntMemberMax)
        ReDim PubDblTotalSP_PRICE2(PubIntMemberMax)
        ReDim PubDblTotalGENKA(PubIntMemberMax)
        ReDim PubStrUNIT_NM(PubIntMemberMax)
        ReDim PubDblMIN_UNIT(PubIntMemberMax)
        ReDim PubIntMAX_SHOSU(PubIntMemberMax)
        ReDim PubDblGENKA(PubIntMemberMax)
        ReDim PubMyPrjIntKazeiKbn(PubIntMemberMax)
        ReDim PubMyPrjIntTaxHoho(PubIntMemberMax)
        ReDim PubMyPrjDblTaxRitsu(PubIntMemberMax)
        ReDim PubIntZaikoKanriKbn(PubIntMemberMax)
        ReDim PubDblYobiNum1(PubIntMemberMax)
        ReDim PubDblYobiNum2(PubIntMemberMax)
        ReDim PubDblYobiNum3(PubIntMemberMax)
        ReDim PubStrYobiText1(PubIntMemberMax)
        ReDim PubStrYobiText2(PubIntMemberMax)
        ReDim PubStrYobiText3(PubIntMemberMax)

        ' ReDim leaves string elements as Nothing, so these assignments are what make slot 0 hold
        ' empty strings.
        PubIntMfShohinIdKey(PubIntMemberMax) = 0
        PubStrGrp1(PubIntMemberMax) = ""
        PubStrGrp2(PubIntMemberMax) = ""
        PubStrGrp3(PubIntMemberMax) = ""
        PubStrGrp4(PubIntMemberMax) = ""
        PubStrHINMEI(PubIntMemberMax) = ""
        PubStrHINMEI_KANA(PubIntMemberMax) = ""
        PubStrHINMEI_HIDE(PubIntMemberMax) = ""
        PubStrHINMEI_NOTE(PubIntMemberMax) = ""
        PubDblPRICE(PubIntMemberMax) = 0
        PubDblSP_PRICE1(PubIntMemberMax) = 0
        PubDblSP_PRICE2(PubIntMemberMax) = 0
        PubDblSuryo(PubIntMemberMax) = 0
        PubDblTotalPRICE(PubIntMemberMax) = 0
        PubDblTotalSP_PRICE1(PubIntMemberMax) = 0
        PubDblTotalSP_PRICE2(PubIntMemberMax) = 0
        PubDblTotalGENKA(PubIntMemberMax) = 0
        PubStrUNIT_NM(PubIntMemberMax) = ""
        PubDblMIN_UNIT(PubIntMemberMax) = 0
        PubIntMAX_SHOSU(PubIntMemberMax) = 0
        PubDblGENKA(PubIntMemberMax) = 0

        PubMyPrjIntKazeiKbn(PubIntMemberMax) = 0
        PubMyPrjIntTaxHoho(PubIntMemberMax) = 0
        PubMyPrjDblTaxRitsu(PubIntMemberMax) = 0

        PubIntZaikoKanriKbn(PubIntMemberMax) = 0

        PubDblYobiNum1(PubIntMemberMax) = 0
        PubDblYobiNum2(PubIntMemberMax) = 0
        PubDblYobiNum3(PubIntMemberMax) = 0
        PubStrYobiText1(PubIntMemberMax) = ""
        PubStrYobiText2(PubIntMemberMax) = ""
        PubStrYobiText3(PubIntMemberMax) = ""

        If InBlnOldClear Then
            ReDim PubIntMfShohinIdKeyOLD(0)
            ReDim PubDblSuryoOLD(0)
            ReDim PubIntZaikoKanriKbnOLD(0)

            ' The copies run after the zeroing above, so all three OLD slot 0 values end up as 0.
            PubIntMfShohinIdKeyOLD(0) = PubIntMfShohinIdKey(0)
            PubDblSuryoOLD(0) = PubDblSuryo(0)
            PubIntZaikoKanriKbnOLD(0) = PubIntZaikoKanriKbn(0)
        End If

    End Sub

    ''' <summary>
    ''' Adds one slot to each payment-history array while keeping existing entries; the new slot at
    ''' index PubIntNyuKinRirekiMax holds Nothing or 0 until the caller fills it. After
    ''' S_ClearNyukinWork and three calls the bound is 3 and each array has four elements.
    ''' </summary>
    Public Sub S_AppendNyukinWork()

        PubIntNyuKinRirekiMax = PubIntNyuKinRirekiMax + 1

        ReDim Preserve PubStrDateNyukin(PubIntNyuKinRirekiMax)
        ReDim Preserve PubDblNyukinGaku(PubIntNyuKinRirekiMax)
        ReDim Preserve PubIntNyukinKbn(PubIntNyuKinRirekiMax)
        ReDim Preserve PubIntNyukinBlcNo(PubIntNyuKinRirekiMax)
        ReDim Preserve PubStrCreateDay(PubIntNyuKinRirekiMax)
        ReDim Preserve PubStrCreateUser(PubIntNyuKinRirekiMax)

    End Sub

    ''' <summary>
    ''' Adds one slot to every detail array with Preserve. New string slots are Nothing rather than
    ''' empty, unlike slot 0 after S_ClearMeisaiWork.
    ''' </summary>
    Public Sub S_AppendMeisaiWork(ByVal InBlnAppendOld As Boolean)

        Dim intCount As Integer

        PubIntMemberMax = PubIntMemberMax + 1

        ReDim Preserve PubIntMfShohinIdKey(PubIntMemberMax)
        ReDim Preserve PubStrGrp1(PubIntMemberMax)
        ReDim Preserve PubStrGrp2(PubIntMemberMax)
        ReDim Preserve PubStrGrp3(PubIntMemberMax)
        ReDim Preserve PubStrGrp4(PubIntMemberMax)
        ReDim Preserve PubStrHINMEI(PubIntMemberMax)
        ReDim Preserve PubStrHINMEI_KANA(PubIntMemberMax)
        ReDim Preserve PubStrHINMEI_HIDE(PubIntMemberMax)
        ReDim Preserve PubStrHINMEI_NOTE(PubIntMemberMax)
        ReDim Preserve PubDblPRICE(PubIntMemberMax)
        ReDim Preserve PubDblSP_PRICE1(PubIntMemberMax)
        ReDim Preserve PubDblSP_PRICE2(PubIntMemberMax)
        ReDim Preserve PubDblSuryo(PubIntMemberMax)
        ReDim Preserve PubDblTotalPRICE(PubIntMemberMax)
        ReDim Preserve PubDblTotalSP_PRICE1(PubIntMemberMax)
        ReDim Preserve PubDblTotalSP_PRICE2(PubIntMemberMax)
        ReDim Preserve PubDblTotalGENKA(PubIntMemberMax)
        ReDim Preserve PubStrUNIT_NM(PubIntMemberMax)
        ReDim Preserve PubDblMIN_UNIT(PubIntMemberMax)
        ReDim Preserve PubIntMAX_SHOSU(PubIntMemberMax)
        ReDim Preserve PubDblGENKA(PubIntMemberMax)
        ReDim Preserve PubMyPrjIntKazeiKbn(PubIntMemberMax)
        ReDim Preserve PubMyPrjIntTaxHoho(PubIntMemberMax)
        ReDim Preserve PubMyPrjDblTaxRitsu(PubIntMemberMax)
        ReDim Preserve PubIntZaikoKanriKbn(PubIntMemberMax)
        ReDim Preserve PubDblYobiNum1(PubIntMemberMax)
        ReDim Preserve PubDblYobiNum2(PubIntMemberMax)
        ReDim Preserve PubDblYobiNum3(PubIntMemberMax)
        ReDim Preserve PubStrYobiText1(PubIntMemberMax)
        ReDim Preserve PubStrYobiText2(PubIntMemberMax)
        ReDim Preserve PubStrYobiText3(PubIntMemberMax)

        ' The OLD arrays grow from their own upper bound, not from PubIntMemberMax. They stay in
        ' step with the detail arrays when S_ClearMeisaiWork(True) ran and every append passes
        ' True. UBound needs the OLD arrays to exist already.
        If InBlnAppendOld Then
            intCount = UBound(PubIntMfShohinIdKeyOLD)
            intCount = intCount + 1

            ReDim Preserve PubIntMfShohinIdKeyOLD(intCount)
            ReDim Preserve PubDblSuryoOLD(intCount)
            ReDim Preserve PubIntZaikoKanriKbnOLD(intCount)
        End If

    End Sub

    '*********************************************************
    '機能：　　  :車両選択処理時の顧客情報設定
    '
    '返り値：　　|0以外=正常,0=該当なし又はエラー
    '
    '機能説明：　|車両選択処理時の顧客情報設定
    '
    '備考：
    '*********************************************************
    Public Function P_MyPrjCustomerSet(ByVal InStrCustomerCd As String, _
                                       ByVal InBlnKizonCheckUmu As Boolean) As Boolean

        Dim arysplit() As String
        Dim strTorokusha As String

        P_MyPrjCustomerSet = False

        ' P_GetTransCustomer called with 7 returns the customer as one tab-separated record; an
        ' empty or blank result is taken as not found and returns False with the form untouched.
        strTorokusha = MjComTranslator.P_GetTransCustomer(InStrCustomerCd, 7)

        If Trim(strTorokusha & "") = "" Then
            Exit Function
        End If

        ' When the check is requested, a code that differs from frm_Main's, compared after Trim,
        ' needs a Yes from the user. A No returns False before any field has been changed.
        If InBlnKizonCheckUmu Then
            If Trim(frm_Main.txtCustomerCd.Text & "") <> Trim(InStrCustomerCd & "") Then
                If Not ComMjMsgBox.P_MsgYorN("選択した車両に設定されている関連顧客CDと" & vbCrLf & _
                                             "主画面に設定されている顧客CDが異なります。" & vbCrLf & vbCrLf & _
                                             "主画面設定済顧客CD=" & Trim(frm_Main.txtCustomerCd.Text & "") & vbCrLf & _
                                             "選択車両関連顧客CD=" & Trim(InStrCustomerCd & "") & vbCrLf & vbCrLf & _
                                             "主画面の顧客情報を選択した車両の関連顧客に入替えますか？" & vbCrLf & vbCrLf & _
                                             "[はい] 入替えます" & vbCrLf & vbCrLf & _
                                             "[ええい]入替えません", 0, 1) Then
                    Exit Function
                End If
            End If
        End If

        frm_Main.txtCustomerCd.Text = InStrCustomerCd

        ' Fields are copied by position, each guarded by the record's upper bound, so a short
        ' record leaves later text boxes with their earlier contents instead of clearing them;
        ' position 4 is never used. For example, a record holding only name and kana has UBound 1
        ' and sets just those two boxes.
        arysplit = strTorokusha.Split(ControlChars.Tab)
        If UBound(arysplit) >= 0 Then frm_Main.txtCutomerName.Text = arysplit(0) & ""
        If UBound(arysplit) >= 1 Then frm_Main.txtCustomerKana.Text = arysplit(1) & ""
        If UBound(arysplit) >= 2 Then frm_Main.txtCustomerGroupName.Text = arysplit(2) & ""
        If UBound(arysplit) >= 3 Then frm_Main.txtCustomerStaffName.Text = arysplit(3) & ""
        If UBound(arysplit) >= 5 Then frm_Main.txtCityCd.Text = arysplit(5) & ""
        If UBound(arysplit) >= 6 Then frm_Main.txtPostNo.Text = arysplit(6) & ""
        If UBound(arysplit) >= 7 Then frm_Main.txtChoikiName.Text = arysplit(7) & ""
        If UBound(arysplit) >= 8 Then frm_Main.txtBanchi.Text = arysplit(8) & ""
        If UBound(arysplit) >= 9 Then frm_Main.txtBuillName.Text = arysplit(9) & ""
        If UBound(arysplit) >= 10 Then frm_Main.txtRoomNo.Text = arysplit(10) & ""
        If UBound(arysplit) >= 11 Then frm_Main.txtTelNo.Text = arysplit(11) & ""
        If UBound(arysplit) >= 12 Then frm_Main.txtTel_InSideNo.Text = arysplit(12) & ""
        If UBound(arysplit) >= 13 Then frm_Main.txtTel_CellNo.Text = arysplit(13) & ""
        If UBound(arysplit) >= 14 Then frm_Main.txtCustomerTel_FaxNo.Text = arysplit(14) & ""

        If UBound(arysplit) >= 15 Then
            If IsNumeric(arysplit(15)) Then
                ' Position 15 holds a code, not a list index; P_SearchComboCode turns the code
                ' into the combo index, and a non-numeric value leaves the staff combo unchanged.
                frm_Main.CmbStaff.SelectedIndex = P_SearchComboCode(CInt(arysplit(15)), frm_Main.CmbStaff)
            End If
        End If

        If UBound(arysplit) >= 16 Then frm_Main.txtPrefName.Text = arysplit(16) & ""
        If UBound(arysplit) >= 17 Then frm_Main.txtCityName.Text = arysplit(17) & ""

        ' A missing position 18 defaults the customer kind to 1. A non-numeric value sets the
        ' combo to list index 1 directly instead of searching by code.
        If UBound(arysplit) >= 18 Then
            frm_Main.txtKbnCustomer.Text = arysplit(18) & ""
        Else
            frm_Main.txtKbnCustomer.Text = "1"
        End If
        If IsNumeric(Trim(frm_Main.txtKbnCustomer.Text & "")) Then
            frm_Main.CmbKbnCustomer.SelectedIndex = P_SearchComboCode(CInt(Trim(frm_Main.txtKbnCustomer.Text & "")), _
                                                                      frm_Main.CmbKbnCustomer)
        Else
            frm_Main.CmbKbnCustomer.SelectedIndex = 1
        End If
        ' Stored after both branches, so it always matches the combo index set just above.
        frm_Main.PubObjIntCmbKbnCustomerOldIndex = frm_Main.CmbKbnCustomer.SelectedIndex

        frm_Main.txtBillKubun2YobiNum1.Text = ""
        frm_Main.lblBillKubunV2.Text = ""

        ' A missing, blank or 0 billing kind becomes 1, and its description is then looked up with
        ' P_GetTransCommon using 12 as the first argument.
        If UBound(arysplit) >= 19 Then
            frm_Main.txtBillKubun.Text = arysplit(19) & ""
            If Trim(frm_Main.txtBillKubun.Text & "") = "" Or _
               Trim(frm_Main.txtBillKubun.Text & "") = "0" Then
                frm_Main.txtBillKubun.Text = "1"
            End If
        Else
            frm_Main.txtBillKubun.Text = "1"
        End If
        frm_Main.txtBillKubunV.Text = MjComTranslator.P_GetTransCommon("12", _
                                                                       frm_Main.txtBillKubun.Text, 0)

        ' The billing code and closing day both default to 0 when the record is too short to hold
        ' them.
        If UBound(arysplit) >= 20 Then
            frm_Main.lblBillingCd.Text = arysplit(20) & ""
        Else
            frm_Main.lblBillingCd.Text = "0"
        End If

        If UBound(arysplit) >= 21 Then
            frm_Main.txtBillShimeDay.Text = arysplit(21) & ""                        '締日
        Else
            frm_Main.txtBillShimeDay.Text = "0"
        End If

        ' When position 22 is absent, the payment combo keeps its current value.
        If UBound(arysplit) >= 22 Then
            ' A blank or non-numeric field 22 leaves the payment combo as it was.
            If IsNumeric(Trim(arysplit(22) & "")) Then
                frm_Main.CmbNyukinKbn.SelectedIndex = P_SearchComboCode(CInt(Trim(arysplit(22) & "")), _
                                                                        frm_Main.CmbNyukinKbn)
            End If
        Else
            frm_Main.txtBillShimeDay.Text = "0"
        End If

        ' All billing-side fields are cleared before the lookup below, so they stay blank unless
        ' that lookup fills them.
        frm_Main.txtBillKubun2YobiNum1.Text = "0"
        frm_Main.txtBillingKbnCustomerYobiNum2.Text = "0"
        frm_Main.lblBillKubunV2.Text = ""

        frm_Main.txtBillingName.Text = ""                               'Billing:顧客名
        frm_Main.txtBillingrKana.Text = ""                              '      :顧客カナ
        frm_Main.txtBillingGroupName.Text = ""                          '      :所属名
        frm_Main.txtBillingStaffName.Text = ""                          '      :担当者名
        frm_Main.txtBillingCityCd.Text = "0"                            '      :市区町村
        frm_Main.txtBillingPostNo.Text = ""                             '      :郵便番号
        frm_Main.txtBillingPrefName.Text = ""                           '      :都道府県
        frm_Main.txtBillingCityName.Text = ""                           '      :市区町
        frm_Main.txtBillingChoikiName.Text = ""                         '      :町域
        frm_Main.txtBillingBanchi.Text = ""                             '      :番地
        frm_Main.txtBillingBuillName.Text = ""                          '      :ビル名
        frm_Main.txtBillingRoomNo.Text = ""                             '      :部屋NO.
        frm_Main.txtBillingTelNo.Text = ""                              '      :代表TEL.
        frm_Main.txtBillingTel_InSideNo.Text = ""                       '      :内線NO.
        frm_Main.txtBillingTel_CellNo.Text = ""                         '      :携帯TEL
        frm_Main.txtTel_FaxNo.Text = ""

        frm_Main.txtBillKubun2YobiNum1.Text = "0"
        frm_Main.lblBillKubunV2.Text = ""
        frm_Main.lblBillingNameALL.Text = ""

        'Billing顧客に紐付く顧客情報から明細再編集
        'Billingに顧客コード設定
        If Trim(frm_Main.lblBillingCd.Text & "") <> "0" And IsNumeric(Trim(frm_Main.lblBillingCd.Text & "")) And Trim(frm_Main.txtBillKubun.Text & "") = "3" Then

            strTorokusha = MjComTranslator.P_GetTransCustomer(Trim(frm_Main.lblBillingCd.Text & ""), 7)
            If Trim(strTorokusha & "") <> "" Then

                arysplit = strTorokusha.Split(ControlChars.Tab)
                ' The billing record must reach position 19. Inside this branch, positions up to
                ' 19 are read without further checks, while 21 and 22 are guarded separately.
                If UBound(arysplit) >= 19 Then

                    ' A non-numeric or 0 billing kind at position 19 becomes 1 before its
                    ' description is looked up.
                    If IsNumeric(Trim(arysplit(19) & "")) And Trim(arysplit(19) & "") <> "0" Then
                        frm_Main.txtBillKubun2YobiNum1.Text = arysplit(19) & ""
                    Else
                        frm_Main.txtBillKubun2YobiNum1.Text = "1"
                    End If

                    If IsNumeric(Trim(arysplit(18) & "")) Then
                        frm_Main.txtBillingKbnCustomerYobiNum2.Text = arysplit(18) & ""
                    Else
                        frm_Main.txtBillingKbnCustomerYobiNum2.Text = "0"
                    End If

                    frm_Main.txtBillingName.Text = arysplit(0) & ""                               'Billing:顧客名
                    frm_Main.txtBillingrKana.Text = arysplit(1) & ""                              '      :顧客カナ
                    frm_Main.txtBillingGroupName.Text = arysplit(2) & ""                          '      :所属名
                    frm_Main.txtBillingStaffName.Text = arysplit(3) & ""                          '      :担当者名

                    If IsNumeric(Trim(arysplit(5) & "")) Then
                        frm_Main.txtBillingCityCd.Text = arysplit(5) & ""                         '      :市区町村
                    Else
                        frm_Main.txtBillingCityCd.Text = "0"
                    End If

                    frm_Main.txtBillingPostNo.Text = arysplit(6) & ""                             '      :郵便番号
                    frm_Main.txtBillingPrefName.Text = arysplit(16) & ""                          '      :都道府県
                    frm_Main.txtBillingCityName.Text = arysplit(17) & ""                          '      :市区町
                    frm_Main.txtBillingChoikiName.Text = arysplit(7) & ""                         '      :町域
                    frm_Main.txtBillingBanchi.Text = arysplit(8) & ""                             '      :番地
                    frm_Main.txtBillingBuillName.Text = arysplit(9) & ""                          '      :ビル名
                    frm_Main.txtBillingRoomNo.Text = arysplit(10) & ""                            '      :部屋NO.
                    frm_Main.txtBillingTelNo.Text = arysplit(11) & ""                             '      :代表TEL.
                    frm_Main.txtBillingTel_InSideNo.Text = arysplit(12) & ""                      '      :内線NO.
                    frm_Main.txtBillingTel_CellNo.Text = arysplit(13) & ""                        '      :携帯TEL
                    frm_Main.txtTel_FaxNo.Text = arysplit(14) & ""

                    frm_Main.lblBillKubunV2.Text = MjComTranslator.P_GetTransCommon("12", frm_Main.txtBillKubun2YobiNum1.Text, 0)
                    frm_Main.lblBillingNameALL.Text = frm_Main.txtBillingName.Text & Space(1) & _
                                                      frm_Main.txtBillingGroupName.Text & Space(1) & _
                                                      frm_Main.txtBillingStaffName.Text

                    ' The closing day and payment kind from the billing record overwrite the
                    ' values taken from the customer record above.
                    If UBound(arysplit) >= 21 Then
                        frm_Main.txtBillShimeDay.Text = arysplit(21) & ""                        '締日
                    Else
                        frm_Main.txtBillShimeDay.Text = "0"
                    End If

                    If UBound(arysplit) >= 22 Then
                        If IsNumeric(Trim(arysplit(22) & "")) Then
                            frm_Main.CmbNyukinKbn.SelectedIndex = P_SearchComboCode(CInt(Trim(arysplit(22) & "")), _
                                                                                    frm_Main.CmbNyukinKbn)
                        End If
                    Else
                        frm_Main.txtBillShimeDay.Text = "0"
                    End If
                End If
            End If
        End If

        ' True is returned once the customer fields are set, whether or not a billing record was
        ' found.
        P_MyPrjCustomerSet = True

    End Function


End Module
