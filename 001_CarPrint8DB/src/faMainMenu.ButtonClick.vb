' Dispatches every menu button click on the main menu form to its action. An accepted click runs a
' limit check and, in demo mode, a log entry, then builds a tab-separated argument string from
' shared licence and path values. The code then picks by button name among closing the form,
' hiding the menu and opening a modal form, launching an external program, or calling a menu-start
' helper. This handler passes state to the opened forms and programs through shared Pub* fields
' and the argument string, so each case sets those fields before the call that shows or starts its
' target. Buttons with neither text nor image, and disabled buttons, are ignored, and some handled
' buttons have empty cases or no case at all.
Partial Public Class faMainMenu
    Inherits System.Windows.Forms.Form

#Region "ボタンクリックイベント"
    ''' <summary>
    ''' ボタンクリックイベント
    ''' </summary>
    Private Sub Button_Click(ByVal sender As System.Object, ByVal EventArgButton_Click As System.EventArgs) Handles Btn1_01.Click, Btn1_02.Click, Btn1_03.Click, Btn1_04.Click, Btn1_05.Click, Btn1_06.Click, Btn1_07.Click, Btn1_08.Click, Btn1_09.Click, Btn1_10.Click, Btn1_11.Click, Btn1_12.Click, Btn1_01S.Click, Btn1_02S.Click, Btn1_03S.Click, Btn1_04S.Click, Btn1_05S.Click, Btn1_06S.Click, Btn1_07S.Click, Btn1_08S.Click, Btn1_09S.Click, Btn1_10S.Click, Btn1_11S.Click, Btn2_01.Click, Btn2_02.Click, Btn2_03.Click, Btn2_04.Click, Btn2_05.Click, Btn2_06.Click, Btn2_07.Click, Btn2_08.Click, Btn2_09.Click, Btn2_10.Click, Btn2_11.Click, Btn2_12.Click, Btn2_01S.Click, Btn2_02S.Click, Btn2_03S.Click, Btn2_04S.Click, Btn2_05S.Click, Btn2_06S.Click, Btn2_07S.Click, Btn2_08S.Click, Btn2_09S.Click, Btn2_10S.Click, Btn2_11S.Click, Btn3_01.Click, Btn3_02.Click, Btn3_03.Click, Btn3_04.Click, Btn3_05.Click, Btn3_06.Click, Btn3_07.Click, Btn3_08.Click, Btn3_09.Click, Btn3_10.Click, Btn3_11.Click, Btn3_12.Click, Btn3_01S.Click, Btn3_02S.Click, Btn3_03S.Click, Btn3_04S.Click, Btn3_05S.Click, Btn3_06S.Click, Btn3_07S.Click, Btn3_08S.Click, Btn3_09S.Click, Btn3_10S.Click, Btn3_11S.Click, Btn4_01.Click, Btn4_02.Click, Btn4_03.Click, Btn4_04.Click, Btn4_05.Click, Btn4_06.Click, Btn4_07.Click, Btn4_08.Click, Btn4_09.Click, Btn4_10.Click, Btn4_11.Click, Btn4_12.Click, Btn4_01S.Click, Btn4_02S.Click, Btn4_03S.Click, Btn4_04S.Click, Btn4_05S.Click, Btn4_06S.Click, Btn4_07S.Click, Btn4_08S.Click, Btn4_09S.Click, Btn4_10S.Click, Btn4_11S.Click, Btn5_01.Click, Btn5_02.Click, Btn5_03.Click, Btn5_04.Click, Btn5_05.Click, Btn5_06.Click, Btn5_07.Click, Btn5_08.Click, Btn5_09.Click, Btn5_10.Click, Btn5_11.Click, Btn5_12.Click, Btn5_01S.Click, Btn5_02S.Click, Btn5_03S.Click, Btn5_04S.Click, Btn5_05S.Click, Btn5_06S.Click, Btn5_07S.Click, Btn5_08S.Click, Btn5_09S.Click, Btn5_10S.Click, Btn5_11S.Click, Btn6_01.Click, Btn6_02.Click, Btn6_03.Click, Btn6_04.Click, Btn6_05.Click, Btn6_06.Click, Btn6_07.Click, Btn6_08.Click, Btn6_09.Click, Btn6_10.Click, Btn6_11.Click, Btn6_12.Click, Btn6_01S.Click, Btn6_02S.Click, Btn6_03S.Click, Btn6_04S.Click, Btn6_05S.Click, Btn6_06S.Click, Btn6_07S.Click, Btn6_08S.Click, Btn6_09S.Click, Btn6_10S.Click, Btn6_11S.Click, Btn7_01.Click, Btn7_02.Click, Btn7_03.Click, Btn7_04.Click, Btn7_05.Click, Btn7_06.Click, Btn7_07.Click, Btn7_08.Click, Btn7_09.Click, Btn7_10.Click, Btn7_11.Click, Btn7_12.Click, Btn7_01S.Click, Btn7_02S.Click, Btn7_03S.Click, Btn7_04S.Click, Btn7_05S.Click, Btn7_06S.Click, Btn7_07S.Click, Btn7_08S.Click, Btn7_09S.Click, Btn7_10S.Click, Btn7_11S.Click
        ' A button counts as blank only when its trimmed text is empty and it also has no image.
        ' Appending "" turns a Nothing Text into an empty string before Trim$, so a button with no
        ' text does not fail here.
        If Trim$(CType(sender, Button).Text & "") = "" Then
            If CType(sender, Button).Image Is Nothing Then
                Exit Sub
            End If
        End If
        ' Disabled buttons leave before the limit check, the logging and the argument building, so
        ' a click on them has no side effect at all.
        If CType(sender, Button).Enabled = False Then Exit Sub
        ' S_LimitCheckZuiji runs on every accepted click, whatever the button, and before demo
        ' logging and before any case in the selection below.
        Call S_LimitCheckZuiji()

        ' In demo mode the press is recorded: PubStrCtrl001 becomes "Demo" and PubStrLogMemo gets
        ' "PUSH:" plus the button text, or the button name for image-only buttons. Some cases
        ' below overwrite PubStrCtrl001 again after the log call.
        If PubBlnDemo Then
            PubStrCtrl001 = "Demo"
            If Trim$(CType(sender, Button).Text & "") = "" Then
                ' Each listed case yields the same text the Case Else would give, "PUSH:" followed
                ' by the button name. For example, a blank Btn1_03S gives "PUSH:Btn1_03S".
                Select Case CType(sender, Button).Name
                    Case Btn1_01.Name
                        PubStrLogMemo = "PUSH:Btn1_01"
                    Case Btn1_01S.Name
                        PubStrLogMemo = "PUSH:Btn1_01S"
                    Case Btn1_02S.Name
                        PubStrLogMemo = "PUSH:Btn1_02S"
                    Case Btn1_03.Name
                        PubStrLogMemo = "PUSH:Btn1_03"
                    Case Btn1_03S.Name
                        PubStrLogMemo = "PUSH:Btn1_03S"
                    Case Else
                        PubStrLogMemo = "PUSH:" & CType(sender, Button).Name
                End Select
            Else
                PubStrLogMemo = "PUSH:" & CType(sender, Button).Text
            End If

            ' The log call comes only after both PubStrLogMemo and PubStrCtrl001 have been set for
            ' this click.
            ComMjMenuCtrl.S_PutLogCP8DB011Control()
        End If

        ' PsArg is the common argument string for external programs. It has nine tab-separated
        ' fields in fixed order: product ID, two user names, postal code, prefecture, city, demo
        ' flag, user ID and data path. The Boolean demo flag becomes "True" or "False" when
        ' concatenated.
        Dim PsArg As String = PubStr_ProductID & vbTab
        PsArg = PsArg & PubStr_UserName1 & vbTab
        PsArg = PsArg & PubStr_UserName2 & vbTab
        PsArg = PsArg & PubStr_PostNo & vbTab
        PsArg = PsArg & PubStr_Pref & vbTab
        PsArg = PsArg & PubStr_City & vbTab
        PsArg = PsArg & PubBlnDemo & vbTab
        PsArg = PsArg & PubStrUserId & vbTab
        ' The data path is the last common field and has no trailing tab. Each case that adds
        ' fields puts a tab in front of every field it appends, so the separators stay single.
        PsArg = PsArg & PubStrDataPath & ""

        ' Dispatch compares the sender's Name with each button's Name. A button only reaches its
        ' case when its Name property matches the field it was declared as.
        Select Case CType(sender, Button).Name
            ' The twelfth button of each of the seven groups is an exit button. It closes the form
            ' only after the user answers yes; answering no leaves the handler with nothing else
            ' done.
            Case Btn1_12.Name, Btn2_12.Name, Btn3_12.Name, Btn4_12.Name, Btn5_12.Name, Btn6_12.Name, Btn7_12.Name
                If P_MsgYorN("終了しますか？", 0, 1) = False Then
                    Exit Sub
                Else
                    Me.Close()
                End If
            ' Hiding cases set PubIntCtrl002, and some clear PubStrSelectIndex1, before showing a
            ' modal form. This handler does not show the menu again after ShowDialog returns.
            Case Btn1_01.Name
                Me.Hide()
                ' faMain is opened with PubIntCtrl002 set to 1 here and to 32 for Btn1_02S. The
                ' value is in place before ShowDialog runs.
                PubIntCtrl002 = 1
                faMain.ShowDialog()
            Case Btn1_01S.Name
                Me.Hide()
                PubIntCtrl002 = 0
                ' ComFrmDtShahanLine is opened from six buttons with PubIntCtrl002 values 0, 3, 2,
                ' 31, 4 and 11. In this handler, that value is the only thing that differs between
                ' these calls.
                ComFrmDtShahanLine.ShowDialog()
            Case Btn1_02.Name
                Me.Hide()
                ' PubStrSelectIndex1 is cleared for Btn1_02, Btn1_03, Btn1_04 and Btn4_01. It is
                ' left alone for Btn1_01S and Btn1_03S, so those open with whatever value remained
                ' from earlier.
                PubStrSelectIndex1 = ""
                PubIntCtrl002 = 3
                ComFrmDtShahanLine.ShowDialog()
            Case Btn1_02S.Name
                Me.Hide()
                PubIntCtrl002 = 32
                faMain.ShowDialog()
            Case Btn1_03.Name
                Me.Hide()
                PubStrSelectIndex1 = ""
                PubIntCtrl002 = 2
                ComFrmDtShahanLine.ShowDialog()
            Case Btn1_03S.Name
                Me.Hide()
                PubIntCtrl002 = 31
                ComFrmDtShahanLine.ShowDialog()
            Case Btn1_04.Name
                Me.Hide()
                PubStrSelectIndex1 = ""
                PubIntCtrl002 = 4
                ComFrmDtShahanLine.ShowDialog()
            Case Btn1_04S.Name
                ' Two fields are appended, "1" and PubStrLimitMaxDate, giving eleven fields in
                ' all. The menu stays visible and Me is passed to S_OtherExeStartWait.
                PsArg = PsArg & vbTab & CStr(1)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB015.exe", PsArg, Me)
            Case Btn1_05.Name
                ' P_CheckPairPrgVersion must return True before HAN00010.exe is launched. On False
                ' the handler exits before anything is appended or started, and every HAN00010
                ' case makes this check first.
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                ' The answer picks the first appended field: yes appends "0" and no appends "1".
                ' The limit date and a final "1" follow, giving twelve fields, for example ...data
                ' path, "0", limit date, "1".
                If P_MsgYorN("既存データを参照して新規データを作成しますか？" & vbCrLf & vbCrLf & _
                           "[は　い]：既存データを参照します。" & vbCrLf & vbCrLf & _
                           "[いいえ]：既存データを参照しません。", 1, 1) = True Then
                    PsArg = PsArg & vbTab & CStr(0)
                Else
                    PsArg = PsArg & vbTab & CStr(1)
                End If
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn1_05S.Name
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                ' Btn1_05S through Btn1_08S use the same three appended fields as Btn1_05, but
                ' with a fixed first field instead of a question. That field runs 2, 3, 4, 5, 6,
                ' 7, 8 in button order (1_05S, 1_06, 1_06S, 1_07, 1_07S, 1_08, 1_08S), and Btn4_02
                ' uses 501.
                PsArg = PsArg & vbTab & CStr(2)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn1_06.Name
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                PsArg = PsArg & vbTab & CStr(3)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn1_06S.Name
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                PsArg = PsArg & vbTab & CStr(4)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn1_07.Name
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                PsArg = PsArg & vbTab & CStr(5)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn1_07S.Name
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                PsArg = PsArg & vbTab & CStr(6)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn1_08.Name
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                PsArg = PsArg & vbTab & CStr(7)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn1_08S.Name
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                PsArg = PsArg & vbTab & CStr(8)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn1_09.Name
                ' PubStrArg0 is set to "0" before ComFrmPostLine opens. Btn6_10S opens the same
                ' form with "2".
                PubStrArg0 = "0"
                ComFrmPostLine.ShowDialog()
            Case Btn1_09S.Name
                ' This case sets PubStrArg1, not PubStrArg0, before the form opens. The form is
                ' kept out of the taskbar.
                PubStrArg1 = "0"
                ComFrmJuryoZei.ShowInTaskbar = False
                ComFrmJuryoZei.ShowDialog()
            Case Btn1_10.Name
                ' Menu-start cases pass a key string and Me. The Boolean result is not used,
                ' because every Then block is empty.
                If P_GlobalMenuControlStart("hRecycle", Me) Then
                End If
            Case Btn1_10S.Name
                If P_GlobalMenuControlStart("mLinkWS_Question", Me) Then
                End If
            Case Btn1_11.Name
                If P_GlobalMenuControlStart("hHelp", Me) Then
                End If
            Case Btn1_11S.Name
                If P_GlobalMenuControlStart("mLinkWS_OnlineHelp", Me) Then
                End If
            Case Btn2_01.Name
                ' PubIntArg0 is loaded from PubIntProductOfKind just before the margin form opens.
                PubIntArg0 = PubIntProductOfKind
                ComFrmSetMargine.ShowDialog()
            Case Btn2_01S.Name
                f_SetMargineSet.ShowInTaskbar = False
                f_SetMargineSet.ShowDialog()
            Case Btn2_02.Name
                ' Btn2_02, Btn2_02S, Btn2_03 and Btn2_03S open the same ComFrmSetPrintImg3. They
                ' set PubStrCtrl003 to "51", "41", "52" and "42" respectively, and the form is
                ' centred on its parent and kept out of the taskbar.
                PubStrCtrl003 = "51"
                ComFrmSetPrintImg3.ShowInTaskbar = False
                ComFrmSetPrintImg3.StartPosition = FormStartPosition.CenterParent
                ComFrmSetPrintImg3.ShowDialog()
            Case Btn2_02S.Name
                PubStrCtrl003 = "41"
                ComFrmSetPrintImg3.ShowInTaskbar = False
                ComFrmSetPrintImg3.StartPosition = FormStartPosition.CenterParent
                ComFrmSetPrintImg3.ShowDialog()
            Case Btn2_03.Name
                PubStrCtrl003 = "52"
                ComFrmSetPrintImg3.ShowInTaskbar = False
                ComFrmSetPrintImg3.StartPosition = FormStartPosition.CenterParent
                ComFrmSetPrintImg3.ShowDialog()
            Case Btn2_03S.Name
                PubStrCtrl003 = "42"
                ComFrmSetPrintImg3.ShowInTaskbar = False
                ComFrmSetPrintImg3.StartPosition = FormStartPosition.CenterParent
                ComFrmSetPrintImg3.ShowDialog()
            Case Btn2_04.Name
                If P_GlobalMenuControlStart("mSetEtcJidoshaZeigaku", Me) Then
                End If
            Case Btn2_04S.Name
                If P_GlobalMenuControlStart("mSetEtcJibaiSet", Me) Then
                End If
            Case Btn2_05.Name
                If P_GlobalMenuControlStart("mSetEtcSetRikuunkyoku", Me) Then
                End If
            Case Btn2_05S.Name
                If P_GlobalMenuControlStart("mSetEtcFuzoku", Me) Then
                End If
            Case Btn2_06.Name
                If P_GlobalMenuControlStart("mSetEtcSetSobihin", Me) Then
                End If
            Case Btn2_06S.Name
                If P_GlobalMenuControlStart("mSetEtcSetHaikiryoUnit", Me) Then
                End If
            Case Btn2_07.Name
                If P_GlobalMenuControlStart("mSetEtcSetHensokuki", Me) Then
                End If
            Case Btn2_07S.Name
                If P_GlobalMenuControlStart("mSetEtcLoan", Me) Then
                End If
            Case Btn2_08.Name
                If P_GlobalMenuControlStart("mSetEtcSetNiniShurui", Me) Then
                End If
            Case Btn2_08S.Name
                If P_GlobalMenuControlStart("mSetEtcSetNiniNenrei", Me) Then
                End If
            Case Btn2_09.Name
                If P_GlobalMenuControlStart("mSetEtcSetCarName", Me) Then
                End If
            Case Btn2_09S.Name
                If P_GlobalMenuControlStart("mSetEtcJidoshaJuryoZei", Me) Then
                End If
            Case Btn2_10.Name
                If P_GlobalMenuControlStart("mSetEtcShokeihi", Me) Then
                End If
            Case Btn2_10S.Name
                ' This case and Btn3_11 call P_MyMenuControlStart; the other menu-start cases call
                ' P_GlobalMenuControlStart.
                If P_MyMenuControlStart("mSetEtcSetDefault", Me) Then
                End If
            Case Btn2_11.Name
                If P_GlobalMenuControlStart("mSetEtcShireCarMente", Me) Then
                End If
            Case Btn2_11S.Name
                ' ComFrmFileSelect is opened from several buttons, each with its own PubIntCtrl001
                ' value. The values are 8 here, and 1, 2, 4, 5, 7 and 3 for Btn6_01S, Btn6_05S,
                ' Btn6_07, Btn6_07S, Btn6_08S and Btn6_11S.
                PubIntCtrl001 = 8
                ComFrmFileSelect.ShowInTaskbar = False
                ComFrmFileSelect.ShowDialog()
            Case Btn3_01.Name
                ' PubStrCtrl001 overwrites the "Demo" value set during logging. It is set to "2",
                ' "3" and "4" for Btn3_01 to Btn3_03, and to "1" for Btn5_09, before
                ' Comfrm_SetPrintImgPre opens.
                PubStrCtrl001 = "2"
                Comfrm_SetPrintImgPre.ShowDialog()
            Case Btn3_01S.Name
            ' Empty cases match the button but add nothing beyond the common limit check, demo log
            ' and argument building.
            Case Btn3_02.Name
                PubStrCtrl001 = "3"
                Comfrm_SetPrintImgPre.ShowDialog()
            Case Btn3_02S.Name
            Case Btn3_03.Name
                PubStrCtrl001 = "4"
                Comfrm_SetPrintImgPre.ShowDialog()
            Case Btn3_03S.Name
            Case Btn3_04.Name
            Case Btn3_04S.Name
            Case Btn3_05.Name
                If P_GlobalMenuControlStart("mSetItem", Me) Then
                End If
            Case Btn3_05S.Name
                If P_GlobalMenuControlStart("mSetItemGrp2", Me) Then
                End If
            Case Btn3_06.Name
                If P_GlobalMenuControlStart("mSetUnit", Me) Then
                End If
            Case Btn3_07.Name
                If P_GlobalMenuControlStart("mSetEtcCustomerMente", Me) Then
                End If
            Case Btn3_07S.Name
            Case Btn3_08.Name
                If P_GlobalMenuControlStart("mSetEtcCustomerCarMente", Me) Then
                End If
            Case Btn3_09.Name
                If P_GlobalMenuControlStart("mSetEtcStaff", Me) Then
                End If
            Case Btn3_10.Name
                If P_GlobalMenuControlStart("mSetEtcMyName", Me) Then
                End If
            Case Btn3_11.Name
                If P_MyMenuControlStart("mSetEtcTaxSet", Me) Then
                End If
            Case Btn3_11S.Name
                PubIntCtrl001 = 2100
                ComFrmEtcSelect.ShowInTaskbar = False
                ComFrmEtcSelect.ShowDialog()
            Case Btn4_01.Name
                Me.Hide()
                PubStrSelectIndex1 = ""
                ' Btn4_01 sets both PubIntCtrl001 and PubIntCtrl002 before opening. The other
                ' ComFrmDtShahanLine cases leave PubIntCtrl001 as it was.
                PubIntCtrl001 = 1
                PubIntCtrl002 = 11
                ComFrmDtShahanLine.ShowDialog()
            Case Btn4_01S.Name
            Case Btn4_02.Name
                If P_CheckPairPrgVersion(CStr(1), True) = False Then Exit Sub
                PsArg = PsArg & vbTab & CStr(501)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", PsArg, Me)
            Case Btn4_05.Name
                ' CP8DB013.exe and CP8DB014.exe receive the same two extra fields as CP8DB015.exe:
                ' "1" and the limit date.
                PsArg = PsArg & vbTab & CStr(1)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB013.exe", PsArg, Me)
            Case Btn4_06.Name
                PsArg = PsArg & vbTab & CStr(1)
                PsArg = PsArg & vbTab & PubStrLimitMaxDate & ""
                Call S_OtherExeStartWait(PubStrCurrentPath & "CP8DB014.exe", PsArg, Me)
            Case Btn5_01.Name
                ' CALVAREN and HAN00070 receive a single extra field, 4. HAN00080 and HAN00090
                ' receive 1 and then 4.
                PsArg = PsArg & vbTab & CStr(4)
                Call S_OtherExeStartWait(PubStrCurrentPath & "CALVAREN.exe", PsArg, Me)
            Case Btn5_02.Name
                PsArg = PsArg & vbTab & CStr(4)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00070.exe", PsArg, Me)
            Case Btn5_03.Name
                PsArg = PsArg & vbTab & CStr(1)
                PsArg = PsArg & vbTab & CStr(4)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00080.exe", PsArg, Me)
            Case Btn5_04.Name
                PsArg = PsArg & vbTab & CStr(1)
                PsArg = PsArg & vbTab & CStr(4)
                Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00090.exe", PsArg, Me)
            Case Btn5_05.Name
                ' ComFrmDtUrikakeLine opens with PubIntCtrl001 set to 1. The next case opens
                ' ComFrmDtUrikakeNrkLine with 0 and PubBlnCtrl001 set to False.
                PubIntCtrl001 = 1
                ComFrmDtUrikakeLine.ShowInTaskbar = False
                ComFrmDtUrikakeLine.ShowDialog()
            Case Btn5_06.Name
                PubIntCtrl001 = 0
                PubBlnCtrl001 = False
                ComFrmDtUrikakeNrkLine.ShowInTaskbar = False
                ComFrmDtUrikakeNrkLine.ShowDialog()
            Case Btn5_09.Name
                PubStrCtrl001 = "1"
                Comfrm_SetPrintImgPre.ShowDialog()
            Case Btn6_01.Name
                Dim StrMsg As String
                Dim StrCtrl001 As String
                Dim IntCtrl002 As Integer
                ' Dir$ returns "" when the file is absent, so the presence of WiseVeUp.exe is
                ' checked before the user is asked anything. If it is missing, an "S" message is
                ' shown and the handler exits.
                If Dir$(PubStrCurrentPath & "WiseVeUp.exe") = "" Then
                    StrMsg = "バージョンアッププログラム" & vbCrLf & "(" & PubStrCurrentPath & "WiseVeUp.exe)" & vbCrLf & "がありません。処理を中止します。"
                    StrCtrl001 = "S" : IntCtrl002 = 1
                    Call S_MsgBox(StrMsg, StrCtrl001, IntCtrl002)
                    Exit Sub
                End If
                If P_MsgYorN("バージョンアッププログラムを起動しますか？" & vbCrLf & PubStrSeihinNmJ1 & " を終了しバージョンアッププログラムを起動します。", 1, 1) = False Then
                    Exit Sub
                Else
                    ' Only the product kind number is passed here, not PsArg. The program is
                    ' started first, and then the menu closes and the handler exits.
                    Call S_OtherExeStartOnly(PubStrCurrentPath & "WiseVeUp.exe", CStr(PubIntProductOfKind))
                    Me.Close()
                    Exit Sub
                End If
            Case Btn6_01S.Name
                PubIntCtrl001 = 1
                ComFrmFileSelect.ShowInTaskbar = False
                ComFrmFileSelect.ShowDialog()
            Case Btn6_02.Name
                Dim StrMsg As String
                ' StrOutMsg starts empty and is passed to P_OutPutVersionFile. Its value after
                ' that call is what the success message shows.
                Dim StrOutMsg As String = ""
                Dim StrCtrl001 As String
                Dim IntCtrl002 As Integer
                If P_MsgYorN("使用中のプログラム等のバージョン情報をデスクトップに" & _
                           " テキストファイル で出力します。" & vbCrLf & _
                           "出力しますか？", 0, 1) = False Then Exit Sub
                ' A True result shows the output location with style "I"; False shows a failure
                ' text with style "S".
                If P_OutPutVersionFile(0, StrOutMsg) = True Then
                    StrMsg = "バージョン情報を " & vbCrLf & StrOutMsg & vbCrLf & " に出力しました。"
                    StrCtrl001 = "I" : IntCtrl002 = 1
                    Call S_MsgBox(StrMsg, StrCtrl001, IntCtrl002)
                Else
                    StrMsg = "バージョン情報出力に失敗しました。"
                    StrCtrl001 = "S" : IntCtrl002 = 1
                    Call S_MsgBox(StrMsg, StrCtrl001, IntCtrl002)
                End If
            Case Btn6_05.Name
                Dim StrMes As String = ""
                ' The licence text is built from the fields with the _2 suffix. Each value is
                ' indented by five spaces, and sections are separated by blank lines before the
                ' whole text is shown with "I".
                StrMes = "(ライセンス先)" & vbCrLf & vbCrLf
                StrMes = StrMes & Space(5) & PubStr_UserName1_2 & vbCrLf
                StrMes = StrMes & Space(5) & PubStr_UserName2_2 & vbCrLf
                StrMes = StrMes & Space(5) & PubStr_PostNo_2 & vbCrLf
                StrMes = StrMes & Space(5) & PubStr_Pref_2 & PubStr_City_2 & vbCrLf & vbCrLf & vbCrLf
                StrMes = StrMes & "(ライセンス期間)" & vbCrLf & vbCrLf
                ' The start and finish values each go through P_DateFormatFrmYYYYMMDD and are
                ' joined with a wave dash.
                StrMes = StrMes & Space(5) & P_DateFormatFrmYYYYMMDD(PubStr_UseStart_2) & _
                         "～" & _
                         P_DateFormatFrmYYYYMMDD(PubStr_UseFinish_2) & vbCrLf & vbCrLf & vbCrLf
                StrMes = StrMes & "(プロダクトID)" & vbCrLf & vbCrLf
                StrMes = StrMes & Space(5) & PubStr_ProductID & vbCrLf & vbCrLf & vbCrLf
                StrMes = StrMes & "(製品名)" & vbCrLf & vbCrLf
                StrMes = StrMes & Space(5) & PubStrSeihinNmJ1 & vbCrLf & Space(5) & PubStrSeihinNmJ2 & vbCrLf & Space(5) & "(" & PubStrSeihinNmE1 & ")" & vbCrLf & vbCrLf & vbCrLf
                StrMes = StrMes & "(開発・販売・著作)" & vbCrLf & vbCrLf
                StrMes = StrMes & Space(5) & "サンプル有限会社" & vbCrLf & _
                         Space(5) & "SyriVan Limited Company" & vbCrLf & vbCrLf & vbCrLf
                Call S_MsgBox(StrMes, "I", 1)
            Case Btn6_05S.Name
                PubIntCtrl001 = 2
                ComFrmFileSelect.ShowInTaskbar = False
                ComFrmFileSelect.ShowDialog()
            Case Btn6_07.Name
                Dim StrMes As String = ""
                StrMes = "データベースバックアップを実施しますか？" & vbCrLf & vbCrLf
                StrMes = StrMes & "他のユーザが本システムを利用しているとバックアップはできません。" & vbCrLf & vbCrLf
                StrMes = StrMes & "他のユーザが本システムを利用していない事を確認してから" & vbCrLf & vbCrLf
                StrMes = StrMes & "[はい]を押下して下さい。"
                ' Backup needs a yes before ComFrmFileSelect opens with 4. Restore below follows
                ' the same rule with 5.
                If P_MsgYorN(StrMes, 1, 1) = False Then Exit Sub
                PubIntCtrl001 = 4
                ComFrmFileSelect.ShowInTaskbar = False
                ComFrmFileSelect.ShowDialog()
            Case Btn6_07S.Name
                Dim StrMes As String = ""
                StrMes = "バックアップデータベース戻しを実施しますか？" & vbCrLf & vbCrLf
                StrMes = StrMes & "※　ご　注　意　※" & vbCrLf & vbCrLf
                StrMes = StrMes & "バックアップデータベース戻し（リストア）を実施すると、" & vbCrLf
                StrMes = StrMes & "バックアップ実施から今までに入力したデータは消えてしまいます。" & vbCrLf & vbCrLf
                StrMes = StrMes & "他のユーザが本システムを利用しているとバックアップはできません。" & vbCrLf
                StrMes = StrMes & "他のユーザが本システムを利用していない事を確認してから" & vbCrLf & vbCrLf
                StrMes = StrMes & "[はい]を押下して戻す（リストアする）バックアップファイル指定画面を表示して下さい。"
                If P_MsgYorN(StrMes, 1, 1) = False Then Exit Sub
                PubIntCtrl001 = 5
                ComFrmFileSelect.ShowInTaskbar = False
                ComFrmFileSelect.ShowDialog()
            Case Btn6_08S.Name
                Dim StrMes As String = ""
                StrMes = "旧データ削除を実施しますか？" & vbCrLf & vbCrLf
                StrMes = StrMes & "※　処　理　概　要　※" & vbCrLf & vbCrLf
                StrMes = StrMes & "古くなって必要ないデータを日付を指定し、入力日付以前の日付を持つデータを" & vbCrLf
                StrMes = StrMes & "テキストファイルに出力後、削除します。" & vbCrLf & vbCrLf
                StrMes = StrMes & "※　削除対象データ　※" & vbCrLf & vbCrLf
                StrMes = StrMes & "　・車販データ　　　：売上計上日付が入力日付以前のデータ" & vbCrLf
                StrMes = StrMes & "　・販売・整備データ：入金完了日付が入力日付以前のデータ" & vbCrLf
                StrMes = StrMes & "　・バックアップ記録：バックアップ日付が入力日付以前のデータ" & vbCrLf & vbCrLf
                StrMes = StrMes & "[はい]を押下して　旧データ削除　画面を表示して下さい。"
                If P_MsgYorN(StrMes, 1, 1) = False Then Exit Sub
                ' Both shared arguments are cleared before the dialog opens. P_DeleteOldData then
                ' runs only if the dialog leaves both non-empty; if either is still "", nothing is
                ' deleted.
                PubStrArg0 = "" : PubStrArg1 = ""
                PubIntCtrl001 = 7
                ComFrmFileSelect.ShowInTaskbar = False
                ComFrmFileSelect.ShowDialog()
                If PubStrArg0 <> "" And PubStrArg1 <> "" Then
                    Call P_DeleteOldData(PubStrArg0, PubStrArg1)
                End If
            Case Btn6_09.Name
                Dim StrMes As String = ""
                StrMes = "データベース最適化を実施しますか？" & vbCrLf & vbCrLf
                StrMes = StrMes & "他のユーザが本システムを利用していると最適化はできません。" & vbCrLf & vbCrLf
                StrMes = StrMes & "他のユーザが本システムを利用していない事を確認してから" & vbCrLf & vbCrLf
                StrMes = StrMes & "[はい]を押下して下さい。"
                If P_MsgYorN(StrMes, 1, 1) = False Then Exit Sub
                ' The wait cursor is set before P_MdbCompress works on AllData.mdb in the data
                ' path. It is reset after the result message in both branches; a False result
                ' shows the "S" failure message.
                Cursor.Current = Cursors.WaitCursor
                If P_MdbCompress(PubStrDataPath & "AllData.mdb") = False Then
                    Dim StrMsg As String = "データベース最適化に失敗しました。" & vbCrLf & "他のユーザが本システムを利用していると最適化はできません。"
                    Dim StrCtrl As String = "S"
                    Dim IntCtrl002 As Integer = 1
                    Call S_MsgBox(StrMsg, StrCtrl, IntCtrl002)
                Else
                    Dim StrMsg As String = "データベース最適化に成功しました。"
                    Dim StrCtrl As String = "I"
                    Dim IntCtrl002 As Integer = 1
                    Call S_MsgBox(StrMsg, StrCtrl, IntCtrl002)
                End If
                Cursor.Current = Cursors.Default
            Case Btn6_10S.Name
                PubStrArg0 = "2"
                ' This is the same ComFrmPostLine used by Btn1_09, opened here with PubStrArg0 set
                ' to "2" instead of "0".
                ComFrmPostLine.ShowDialog()
            Case Btn6_11S.Name
                PubIntCtrl001 = 3
                ComFrmFileSelect.ShowInTaskbar = False
                ComFrmFileSelect.ShowDialog()
            Case Btn7_01.Name
                ' FENNODEX.exe receives three extra fields: "1", "4" and then "1" here. Btn7_11S
                ' sends "1", "4", "2", so only the last field tells the two launches apart.
                PsArg = PsArg & vbTab & CStr(1)
                PsArg = PsArg & vbTab & CStr(4)
                PsArg = PsArg & vbTab & CStr(1)
                Call S_OtherExeStartWait(PubStrCurrentPath & "FENNODEX.exe", PsArg, Me)
            Case Btn7_01S.Name
            Case Btn7_02.Name
                ' ComFrmDtZaikoLine opens with PubIntCtrl001 set to 3. Btn7_03 opens
                ' ComFrmDtZaikoIdouLine without setting any shared value first.
                PubIntCtrl001 = 3
                ComFrmDtZaikoLine.ShowInTaskbar = False
                ComFrmDtZaikoLine.ShowDialog()
            Case Btn7_02S.Name
            Case Btn7_03.Name
                ComFrmDtZaikoIdouLine.ShowInTaskbar = False
                ComFrmDtZaikoIdouLine.ShowDialog()
            Case Btn7_11S.Name
                PsArg = PsArg & vbTab & CStr(1)
                PsArg = PsArg & vbTab & CStr(4)
                PsArg = PsArg & vbTab & CStr(2)
                Call S_OtherExeStartWait(PubStrCurrentPath & "FENNODEX.exe", PsArg, Me)
        End Select
    End Sub
#End Region

End Class
