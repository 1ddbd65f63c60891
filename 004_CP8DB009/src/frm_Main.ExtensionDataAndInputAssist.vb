' Collects vehicle details from the form's text boxes and from module-level Pub strings into one
' tab-separated list of coded entries, then hands it to MjComFunc.S_UpdateKatashikiRuibetsuData
' keyed by the two number boxes. A middle-click on four text boxes, or a call to
' S_SetFromNrkHojoPre for the focused control, sets PubIntControl2 to a code from 1 to 4.
' S_SetFromNrkHojo then opens the matching modal picker and writes the picked value back into the
' box. Pickers and this form exchange data only through shared Pub fields such as PubIntCtrl001
' and PubStrSelectIndex1/2. Both input paths do nothing unless PubIntEntryMode is 2 or 3.
' S_SettingComboList fills the combo boxes.
Option Strict Off
Option Explicit On


Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region " End of Version "

    ''' <summary>
    ''' Builds strItemList as entries of the form three-digit code plus value, joined by vbTab. For
    ''' example, shamei "ABC" and shashu "X" start the list as "001ABC" &amp; vbTab &amp; "002X".
    ''' Some entries are skipped when blank or "0", and others are always written, so the set of
    ''' codes varies from call to call.
    ''' </summary>
    Private Sub S_UpdateSubKatashikiRuibetsuData()

        Dim strItemList As String


        '車両拡張マスタ更新
        If _
                            (Trim(txtKatashikiNo.Text & Space(1)) <> "") And _
                            (IsNumeric(Trim(txtKatashikiNo.Text & Space(1)))) And _
                            (Trim(txtRuibetsuNo.Text & Space(1)) <> "") And _
                            (IsNumeric(Trim(txtRuibetsuNo.Text & Space(1)))) Then

            ' Reached only when txtKatashikiNo and txtRuibetsuNo are both non-blank and numeric;
            ' otherwise nothing is written. Appending Space(1) before Trim makes a Nothing text
            ' end up as "" instead of failing.
            strItemList = ""

            ' Each block puts a vbTab in front only when the list already holds an entry, so the
            ' result never starts with a tab. Entry 001 is added only for a non-blank shamei.
            If Trim(txtCarShamei.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "001" & Trim(txtCarShamei.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "001" & Trim(txtCarShamei.Text & Space(1))
                End If
            End If

            ' Entry 002 is always added and uses the text exactly as typed, without Trim, so an
            ' empty box still adds the bare code "002".
            If strItemList = "" Then
                strItemList = "002" & txtCarShashu.Text
            Else
                strItemList = strItemList & vbTab & "002" & txtCarShashu.Text
            End If

            ' Entries 003 and 005 come from module-level strings and are added without a blank
            ' check or Trim.
            If strItemList = "" Then
                strItemList = "003" & PubStrJidoshaShubetsu
            Else
                strItemList = strItemList & vbTab & "003" & PubStrJidoshaShubetsu
            End If

            If strItemList = "" Then
                strItemList = "004" & Trim(txtGradeType.Text & Space(1))
            Else
                strItemList = strItemList & vbTab & "004" & Trim(txtGradeType.Text & Space(1))
            End If

            If strItemList = "" Then
                strItemList = "005" & PubStrYouto
            Else
                strItemList = strItemList & vbTab & "005" & PubStrYouto
            End If

            ' Entry 006 is added only when PubStrJikaJigyoKbn is non-blank.
            If Trim(PubStrJikaJigyoKbn & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "006" & PubStrJikaJigyoKbn
                Else
                    strItemList = strItemList & vbTab & "006" & PubStrJikaJigyoKbn
                End If
            End If

            ' Entry 007 is skipped both when PubStrShataiKeijo is blank and when it is "0".
            If _
                                (Trim(PubStrShataiKeijo & Space(1)) <> "") And _
                                (Trim(PubStrShataiKeijo & Space(1)) <> "0") Then
                If strItemList = "" Then
                    strItemList = "007" & PubStrShataiKeijo
                Else
                    strItemList = strItemList & vbTab & "007" & PubStrShataiKeijo
                End If
            End If

            If Trim(txtKatashiki.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "008" & Trim(txtKatashiki.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "008" & Trim(txtKatashiki.Text & Space(1))
                End If
            End If

            ' Only an exact "0" is skipped here. A blank box still adds "009" with an empty value,
            ' because Trim of the blank text is "" and "" differs from "0".
            If Trim(txtJoshaTeiin1.Text & Space(1)) <> "0" Then
                If strItemList = "" Then
                    strItemList = "009" & Trim(txtJoshaTeiin1.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "009" & Trim(txtJoshaTeiin1.Text & Space(1))
                End If
            End If

            ' Entries 010 to 012 are always added, even with an empty value.
            If strItemList = "" Then
                strItemList = "010" & Trim(txtJoshaTeiin2.Text & Space(1))
            Else
                strItemList = strItemList & vbTab & "010" & Trim(txtJoshaTeiin2.Text & Space(1))
            End If

            If strItemList = "" Then
                strItemList = "011" & Trim(txtSadaiSekisai1.Text & Space(1))
            Else
                strItemList = strItemList & vbTab & "011" & Trim(txtSadaiSekisai1.Text & Space(1))
            End If

            If strItemList = "" Then
                strItemList = "012" & Trim(txtSadaiSekisai2.Text & Space(1))
            Else
                strItemList = strItemList & vbTab & "012" & Trim(txtSadaiSekisai2.Text & Space(1))
            End If

            ' Entries 013 and 014 follow the same rule as 009: only "0" is left out.
            If Trim(txtSharyoJuryo.Text & Space(1)) <> "0" Then
                If strItemList = "" Then
                    strItemList = "013" & Trim(txtSharyoJuryo.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "013" & Trim(txtSharyoJuryo.Text & Space(1))
                End If
            End If

            If Trim(txtsharyoSojuryo1.Text & Space(1)) <> "0" Then
                If strItemList = "" Then
                    strItemList = "014" & Trim(txtsharyoSojuryo1.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "014" & Trim(txtsharyoSojuryo1.Text & Space(1))
                End If
            End If

            If strItemList = "" Then
                strItemList = "015" & Trim(txtsharyoSojuryo2.Text & Space(1))
            Else
                strItemList = strItemList & vbTab & "015" & Trim(txtsharyoSojuryo2.Text & Space(1))
            End If

            ' Entries 016 to 019 are written only when the box is non-blank.
            If Trim(txtGendokiKatashiki.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "016" & Trim(txtGendokiKatashiki.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "016" & Trim(txtGendokiKatashiki.Text & Space(1))
                End If
            End If

            If Trim(txtSizeNagasa.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "017" & Trim(txtSizeNagasa.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "017" & Trim(txtSizeNagasa.Text & Space(1))
                End If
            End If

            If Trim(txtSizeHaba.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "018" & Trim(txtSizeHaba.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "018" & Trim(txtSizeHaba.Text & Space(1))
                End If
            End If

            If Trim(txtSizeTakasa.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "019" & Trim(txtSizeTakasa.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "019" & Trim(txtSizeTakasa.Text & Space(1))
                End If
            End If

            ' Entry 020 is conditional, but the related entries 022 to 025 below are always
            ' written.
            If Trim(PubStrSoHaikiryo1 & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "020" & Trim(PubStrSoHaikiryo1 & Space(1))
                Else
                    strItemList = strItemList & vbTab & "020" & Trim(PubStrSoHaikiryo1 & Space(1))
                End If
            End If

            If Trim(txtHaikiryo1.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "021" & Trim(txtHaikiryo1.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "021" & Trim(txtHaikiryo1.Text & Space(1))
                End If
            End If

            If strItemList = "" Then
                strItemList = "022" & Trim(PubStrHaikiryoUnit1 & Space(1))
            Else
                strItemList = strItemList & vbTab & "022" & Trim(PubStrHaikiryoUnit1 & Space(1))
            End If

            If strItemList = "" Then
                strItemList = "023" & Trim(PubStrSoHaikiryo2 & Space(1))
            Else
                strItemList = strItemList & vbTab & "023" & Trim(PubStrSoHaikiryo2 & Space(1))
            End If

            If strItemList = "" Then
                strItemList = "024" & Trim(txtHaikiryo2.Text & Space(1))
            Else
                strItemList = strItemList & vbTab & "024" & Trim(txtHaikiryo2.Text & Space(1))
            End If

            If strItemList = "" Then
                strItemList = "025" & Trim(PubStrHaikiryoUnit2 & Space(1))
            Else
                strItemList = strItemList & vbTab & "025" & Trim(PubStrHaikiryoUnit2 & Space(1))
            End If

            If Trim(PubStrNenryoShurui & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "026" & Trim(PubStrNenryoShurui & Space(1))
                Else
                    strItemList = strItemList & vbTab & "026" & Trim(PubStrNenryoShurui & Space(1))
                End If
            End If

            ' The codes skip from 026 to 028 and from 031 to 034, so 027, 032 and 033 are never
            ' produced here.
            If Trim(txtJikuJuMaeMae.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "028" & Trim(txtJikuJuMaeMae.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "028" & Trim(txtJikuJuMaeMae.Text & Space(1))
                End If
            End If

            If Trim(txtJikuJuMaeAto.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "029" & Trim(txtJikuJuMaeAto.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "029" & Trim(txtJikuJuMaeAto.Text & Space(1))
                End If
            End If

            If Trim(txtJikuJuAtoMae.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "030" & Trim(txtJikuJuAtoMae.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "030" & Trim(txtJikuJuAtoMae.Text & Space(1))
                End If
            End If

            If Trim(txtJikuJuAtoAto.Text & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "031" & Trim(txtJikuJuAtoAto.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "031" & Trim(txtJikuJuAtoAto.Text & Space(1))
                End If
            End If

            If Trim(PubStrHensokuki & Space(1)) <> "" Then
                If strItemList = "" Then
                    strItemList = "034" & Trim(PubStrHensokuki & Space(1))
                Else
                    strItemList = strItemList & vbTab & "034" & Trim(PubStrHensokuki & Space(1))
                End If
            End If

            ' The door count is left out only when it is exactly "0".
            If Trim(txtDoor.Text & Space(1)) <> "0" Then
                If strItemList = "" Then
                    strItemList = "035" & Trim(txtDoor.Text & Space(1))
                Else
                    strItemList = strItemList & vbTab & "035" & Trim(txtDoor.Text & Space(1))
                End If
            End If

            ' This fixed entry is added on every call. Read with the three-digit-code pattern, it
            ' is code 044 with the value 0.
            If strItemList = "" Then
                strItemList = "0440"
            Else
                strItemList = strItemList & vbTab & "0440"
            End If

            ' The fixed 0440 entry means the list is never empty at this point, so the update runs
            ' every time the number check passes.
            If strItemList <> "" Then
                Call MjComFunc.S_UpdateKatashikiRuibetsuData(Trim(txtKatashikiNo.Text & Space(1)), Trim(txtRuibetsuNo.Text & Space(1)), strItemList)
            End If

        End If

    End Sub

    '==========================================================
    '機能：マウス ボタン アップのイベント、マウスのボタンを離す時に発生する
    '引数：
    '戻値：
    '検索：Click or MouseUp or MouseDown or MouseMove
    '見本：  無し
    '備考：
    '==========================================================
    Private Sub TextBox_MouseUp(ByVal sender As Object,
       ByVal e As System.Windows.Forms.MouseEventArgs
        ) Handles txtCarShamei.MouseUp, txtCarShashu.MouseUp, txtSobihin.MouseUp, txtColor.MouseUp

        ' Picker input applies only in entry modes 2 and 3; in every other mode the click is
        ' ignored.
        If PubIntEntryMode <> 2 And PubIntEntryMode <> 3 Then
            Exit Sub
        End If

        ' Resetting first means that a left, right or other button leaves the code at 0, so no
        ' picker opens.
        PubIntControl2 = 0
        Select Case e.Button
            Case System.Windows.Forms.MouseButtons.Left
            Case System.Windows.Forms.MouseButtons.Right
            Case System.Windows.Forms.MouseButtons.Middle
                ' Matches on control Name and maps each of the four boxes to the code that
                ' S_SetFromNrkHojo dispatches on.
                Select Case CType(sender, System.Windows.Forms.TextBox).Name
                    Case txtSobihin.Name
                        PubIntControl2 = 1
                    Case txtCarShamei.Name
                        PubIntControl2 = 2
                    Case txtCarShashu.Name
                        PubIntControl2 = 3
                    Case txtColor.Name
                        PubIntControl2 = 4
                End Select
            Case System.Windows.Forms.MouseButtons.XButton1
            Case System.Windows.Forms.MouseButtons.XButton2
            Case Else
        End Select

        If PubIntControl2 <> 0 Then
            S_SetFromNrkHojo()
        End If

    End Sub

    ''' <summary>
    ''' Gives the same 1 to 4 mapping as the mouse handler, but for whichever control has focus, so
    ''' the picker can be opened without a middle-click.
    ''' </summary>
    Private Sub S_SetFromNrkHojoPre()

        If PubIntEntryMode <> 2 And PubIntEntryMode <> 3 Then
            Exit Sub
        End If

        PubIntControl2 = 0

        ' Compares against literal names. These must stay in step with the control names used in
        ' TextBox_MouseUp, or the two paths will disagree.
        Select Case Me.ActiveControl.Name
            Case "txtSobihin"
                PubIntControl2 = 1
            Case "txtCarShamei"
                PubIntControl2 = 2
            Case "txtCarShashu"
                PubIntControl2 = 3
            Case "txtColor"
                PubIntControl2 = 4
        End Select

        If PubIntControl2 <> 0 Then
            S_SetFromNrkHojo()
        End If

    End Sub

    ''' <summary>
    ''' Runs the picker chosen by PubIntControl2. Each case sets PubIntCtrl001 for the dialog and
    ''' clears the result field before ShowDialog. An empty result afterwards therefore means
    ''' nothing was picked, and the box is left unchanged. After each picker, ComFrmMsgDummy is
    ''' shown modally and the form re-activated before the result is read.
    ''' </summary>
    Private Sub S_SetFromNrkHojo()

        ' Repeats the entry-mode check so that direct calls are gated too.
        If PubIntEntryMode <> 2 And PubIntEntryMode <> 3 Then
            Exit Sub
        End If

        ' PubStrArg0 is cleared before every picker so that no value left from an earlier call
        ' reaches it.
        PubStrArg0 = ""
        Select Case PubIntControl2
            Case 1 '装備品
                PubIntCtrl001 = 7
                PubStrSelectIndex1 = ""
                ComFrmMfCarEtcLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()
                ' The picked text is inserted at the caret or over the selection in txtSobihin
                ' rather than replacing the whole box, so several picks can build up a
                ' comma-separated list.
                If PubStrSelectIndex1 <> "" Then
                    If Trim(txtSobihin.Text & Space(1)) <> "" Then
                        ' A leading comma is added when the caret is past the start and
                        ' P_GetStringMid does not return a comma at SelectionStart. This stops a
                        ' new item from joining onto the previous one.
                        If txtSobihin.SelectionStart > 0 And txtSobihin.Text.Length >= txtSobihin.SelectionStart _
                            AndAlso P_GetStringMid(txtSobihin.Text, txtSobihin.SelectionStart, 1) <> "," Then
                            PubStrSelectIndex1 = "," & PubStrSelectIndex1
                        End If
                        ' A trailing comma is added when the character after the selection is
                        ' neither a comma nor empty. At the end of the text no trailing comma is
                        ' added.
                        If txtSobihin.SelectionStart + txtSobihin.Text.Length >= txtSobihin.SelectionStart _
                            AndAlso (P_GetStringMid(txtSobihin.Text, _
                            txtSobihin.SelectionStart + txtSobihin.SelectionLength + 1, 1) <> "," _
                            And P_GetStringMid(txtSobihin.Text, _
                            txtSobihin.SelectionStart + txtSobihin.SelectionLength + 1, 1) <> "") Then
                            PubStrSelectIndex1 = PubStrSelectIndex1 & ","
                        End If
                        ' SelectedText replaces the selected text, or inserts at the caret when
                        ' the selection is empty.
                        txtSobihin.SelectedText = PubStrSelectIndex1
                    Else
                        ' When the box is blank, the value goes in with no separators.
                        txtSobihin.SelectedText = PubStrSelectIndex1
                    End If

                End If
            ' The shamei picker overwrites txtCarShamei only for a non-blank result.
            Case 2 '車名
                PubIntCtrl001 = 1
                PubStrSelectIndex1 = ""
                ComFrmShameiLine.ShowInTaskbar = False
                ComFrmShameiLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()
                If _
                    Trim(PubStrSelectIndex1 & Space(1)) <> "" _
                    Then
                    txtCarShamei.Text = PubStrSelectIndex1
                End If
            ' The current shamei is passed to the shashu picker through PubStrCtrl003. Success is
            ' judged by PubStrSelectIndex2 alone, and on success both txtCarShamei and
            ' txtCarShashu are overwritten together.
            Case 3 '車種
                PubIntCtrl001 = 1
                PubStrCtrl003 = Trim(txtCarShamei.Text & Space(1))
                PubStrSelectIndex1 = ""
                PubStrSelectIndex2 = ""
                ComFrmShashuLine.ShowInTaskbar = False
                ComFrmShashuLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()
                If _
                    Trim(PubStrSelectIndex2 & Space(1)) <> "" _
                    Then
                    txtCarShamei.Text = PubStrSelectIndex1
                    txtCarShashu.Text = PubStrSelectIndex2
                End If
            ' The colour picker reuses ComFrmMfCarEtcLine with a different PubIntCtrl001 value. On
            ' success it replaces the whole txtColor text rather than inserting.
            Case 4 '色
                PubIntCtrl001 = 3200 '車両その他
                PubStrSelectIndex1 = ""
                ComFrmMfCarEtcLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()
                If _
                    PubStrSelectIndex1 <> "" _
                    Then
                    txtColor.Text = PubStrSelectIndex1
                End If
        End Select

    End Sub

#End Region

#Region " Gets or sets the Settings for ListBox "

    ''==========================================================
    ''機能： コンボボックスへの設定
    ''引数：
    ''戻値：なし
    ''備考：
    ''==========================================================
    Private Sub S_SettingComboList()

        'コンボボックス初期項目設定
        'Frmメイン_諸費用
        S_SetComboBox_ConstShinChu(CmbShinChuKbn)
        ' ComboBoxStyle.DropDown lets the user type a value that is not in the list. DropDownList,
        ' used further down, allows only listed items.
        S_SetComboBox_TblMfCarEtc(CmbRikuunKyoku, 8, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
        S_SetComboBox_ConstGengo(CmbGengo)

        ''''車両情報
        S_SetComboBox_Const_TUKI(CmbNenshiki_KatashikiMM, 1)
        S_SetComboBox_ConstJidoshaShubetsu(CmbJidoshaShubetsu)
        S_SetComboBox_ConstJidoshaYouto(CmbYouto)
        S_SetComboBox_ConstJikayoEigyoyo(CmbJikaJigyoKbn)
        ' CmbShataiKeijo is filled with a different fourth argument from the other TblMfCarEtc
        ' combos. Its value feeds PubStrShataiKeijo, where "0" is treated as absent.
        S_SetComboBox_TblMfCarEtc(CmbShataiKeijo, 3100, 0, 0, 1, System.Windows.Forms.ComboBoxStyle.DropDownList)
        S_SetComboBox_TblMfCarEtc(CmbHaikiryoUnit1, 1, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDownList)
        S_SetComboBox_TblMfCarEtc(CmbHaikiryoUnit2, 1, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDownList)
        S_SetComboBox_ConstNenryoShurui(CmbNenryoShurui)
        ' CmbHensokuki stays editable, like CmbRikuunKyoku, while both Haikiryo unit combos are
        ' limited to their lists.
        S_SetComboBox_TblMfCarEtc(CmbHensokuki, 2, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
    End Sub

#End Region

End Class
