' Tidies each vehicle-form field when focus leaves it, with one shared handler for the combo boxes
' and text boxes. Date boxes are reformatted, and a valid registration date fills the era, year
' and month fields if they are still unset. Quantity boxes get grouped-number formatting or are
' reset to "0". The two code boxes are zero-padded to six digits; when both hold nonzero numbers
' and the name boxes are blank, a tab-separated record is fetched for those codes, summarized in a
' yes/no prompt, and on confirmation copied field by field into the form. No fields are used: the
' handler reads and writes the form's controls directly.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form

    '------------------------------------------------
    '   ComboBox と TextBoxコントロールイベント
    '------------------------------------------------
    Private Sub Control_LeaveProc(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        CmbShinChuKbn.Leave, _
        CmbRikuunKyoku.Leave, _
        CmbGengo.Leave, _
        CmbNenshiki_KatashikiMM.Leave, _
        CmbJidoshaShubetsu.Leave, _
        CmbYouto.Leave, _
        CmbJikaJigyoKbn.Leave, _
        CmbShataiKeijo.Leave, _
        CmbHaikiryoUnit1.Leave, _
        CmbHaikiryoUnit2.Leave, _
        CmbNenryoShurui.Leave, _
        CmbHensokuki.Leave, _
        txtDateToroku.Leave, _
        txtShakenYukoKigen.Leave, _
        txtDateNoki.Leave, _
        txtJoshaTeiin1.Leave, _
        txtJoshaTeiin2.Leave, _
        txtSadaiSekisai1.Leave, _
        txtSadaiSekisai2.Leave, _
        txtSharyoJuryo.Leave, _
        txtsharyoSojuryo1.Leave, _
        txtsharyoSojuryo2.Leave, _
        txtSizeNagasa.Leave, _
        txtSizeHaba.Leave, _
        txtSizeTakasa.Leave, _
        txtSokoKyori.Leave, _
        txtDoor.Leave, _
        txtNumber1.Leave, _
        txtNumberKigo.Leave, _
        txtNumber2.Leave, _
        txtNenshiki_KatashikiEE.Leave, _
        txtCarShamei.Leave, _
        txtCarShashu.Leave, _
        txtKatashiki.Leave, _
        txtShadaiBango.Leave, _
        txtGendokiKatashiki.Leave, _
        txtHaikiryo1.Leave, _
        txtHaikiryo2.Leave, _
        txtJikuJuMaeMae.Leave, _
        txtJikuJuMaeAto.Leave, _
        txtJikuJuAtoMae.Leave, _
        txtJikuJuAtoAto.Leave, _
        txtSiyoHonkyoti.Leave, _
        txtOwnerName.Leave, _
        txtOwnerAddress.Leave, _
        txtOperaterName.Leave, _
        txtOperaterAddress.Leave, _
        txtNotes.Leave, _
        txtGradeType.Leave, _
        txtColor.Leave, _
        txtSobihin.Leave, _
        txtKatashikiNo.Leave, _
        txtRuibetsuNo.Leave

        ' Holds the full text of the confirmation prompt, built only when a lookup record is
        ' found.
        Dim L_sStr As String = ""
        ' Raw tab-separated record from the code lookup; an empty string means no match.
        Dim L_sStrBuff As String = ""
        ' Short summary of the found vehicle, built from fields 1, 2, 8 and 16, shown inside the
        ' prompt.
        Dim L_sCarInfo As String = ""

        ' Dispatch is on the exact runtime type name, so only plain ComboBox and TextBox instances
        ' match; a subclass of either would fall through untouched.
        Select Case sender.GetType().Name
            Case "ComboBox"
                Dim objVal As ComboBox = CType(sender, System.Windows.Forms.ComboBox)
                Select Case CType(sender, System.Windows.Forms.ComboBox).Name
                    Case _
                       CmbShinChuKbn.Name, _
                       CmbRikuunKyoku.Name, _
                       CmbGengo.Name, _
                       CmbNenshiki_KatashikiMM.Name, _
                       CmbJidoshaShubetsu.Name, _
                       CmbYouto.Name, _
                       CmbJikaJigyoKbn.Name, _
                       CmbShataiKeijo.Name, _
                       CmbHaikiryoUnit1.Name, _
                       CmbHaikiryoUnit2.Name, _
                       CmbNenryoShurui.Name, _
                       CmbHensokuki.Name

                End Select
            Case "TextBox"
                ' Typed reference used to read and rewrite the text of whichever box raised the
                ' event.
                Dim objVal As TextBox = CType(sender, System.Windows.Forms.TextBox)
                Select Case CType(sender, System.Windows.Forms.TextBox).Name
                    Case txtShakenYukoKigen.Name, txtDateToroku.Name, txtDateNoki.Name
                        ' All three date boxes are first normalized by P_DateFormat2 with mode 2,
                        ' and the later checks read the rewritten text rather than what was typed.
                        objVal.Text = P_DateFormat2(objVal.Text.ToString, 2)
                        If CType(sender, System.Windows.Forms.TextBox).Name = txtDateToroku.Name Then
                            ' Appending a space before Trim turns a Nothing text into a plain
                            ' string, and Trim then removes the added space again; the same idiom
                            ' guards most checks below.
                            If P_IsDate(Trim(objVal.Text & Space(1))) Then
                                ' The era and year are filled from the date only while the year
                                ' box is blank or "0", so a year the user already entered is never
                                ' overwritten.
                                If Trim(txtNenshiki_KatashikiEE.Text & Space(1)) = "" Or Trim(txtNenshiki_KatashikiEE.Text & Space(1)) = "0" Then

                                    ' The first character of the formatted date picks the era
                                    ' entry: "S" selects index 1, "H" selects index 2, and any
                                    ' other first character selects index 0.
                                    If P_GetStringLeft(objVal.Text, 1) = "S" Then
                                        CmbGengo.SelectedIndex = 1
                                    Else
                                        If P_GetStringLeft(objVal.Text, 1) = "H" Then
                                            CmbGengo.SelectedIndex = 2
                                        Else
                                            CmbGengo.SelectedIndex = 0
                                        End If
                                    End If
                                    ' The year box receives the two characters starting at
                                    ' position 2 of the formatted date.
                                    txtNenshiki_KatashikiEE.Text = P_GetStringMid(objVal.Text, 2, 2)

                                End If
                                ' The month is taken from the date only while no month is chosen;
                                ' both -1 (nothing selected) and index 0 count as unset.
                                If CmbNenshiki_KatashikiMM.SelectedIndex <= 0 Then
                                    If IsNumeric(P_GetStringMid(objVal.Text, 5, 2)) Then
                                        ' The index is used as the month number itself: "05" gives
                                        ' Int 5 and selects index 5. The combo must hold an item
                                        ' at that index, or setting SelectedIndex throws.
                                        CmbNenshiki_KatashikiMM.SelectedIndex = Int(P_GetStringMid(objVal.Text, 5, 2))
                                    End If
                                End If
                            End If
                        End If
                    Case txtJoshaTeiin1.Name, txtJoshaTeiin2.Name, txtSadaiSekisai1.Name, txtSadaiSekisai2.Name, _
                         txtSharyoJuryo.Name, txtsharyoSojuryo1.Name, txtsharyoSojuryo2.Name, _
                         txtSizeNagasa.Name, txtSizeHaba.Name, txtSizeTakasa.Name, _
                         txtSokoKyori.Name, txtDoor.Name
                        ' Any numeric entry is trimmed and re-rendered with the pattern #,##0
                        ' (digit grouping, no decimals). Anything non-numeric, including a blank
                        ' box, becomes "0", because IsNumeric of an empty string is False.
                        If IsNumeric(Trim(objVal.Text & Space(1))) = True Then
                            objVal.Text = Trim(objVal.Text)
                            objVal.Text = P_NumFormatVB(objVal.Text.ToString, "#,##0")
                        Else
                            objVal.Text = "0"
                        End If
                    ' These boxes are listed only so that they match a case and keep exactly what
                    ' was typed.
                    Case txtNumber1.Name, txtNumberKigo.Name, txtNumber2.Name, txtNenshiki_KatashikiEE.Name, _
                        txtCarShamei.Name, txtCarShashu.Name, txtKatashiki.Name, txtShadaiBango.Name, _
                        txtGendokiKatashiki.Name, _
                        txtHaikiryo1.Name, txtHaikiryo2.Name, _
                        txtJikuJuMaeMae.Name, txtJikuJuMaeAto.Name, txtJikuJuAtoMae.Name, txtJikuJuAtoAto.Name, _
                        txtOwnerName.Name, txtOwnerAddress.Name, _
                        txtOperaterName.Name, txtOperaterAddress.Name, _
                        txtSiyoHonkyoti.Name, txtNotes.Name, txtShakenYukoKigen.Name, _
                        txtGradeType.Name, txtColor.Name, txtSobihin.Name
                        'do nothing
                    Case txtKatashikiNo.Name, txtRuibetsuNo.Name
                        ' Numeric code entries are clamped at zero and padded to six digits: "123"
                        ' becomes "000123", and "-5" becomes "0" and then "000000". Non-numeric
                        ' text is left as typed.
                        If IsNumeric(Trim(objVal.Text & Space(1))) = True Then
                            If CDbl(objVal.Text) < 0 Then
                                objVal.Text = "0"
                            End If
                            objVal.Text = P_NumFormatVB(objVal.Text, "000000")
                        End If
                        ' Both code boxes are tested together, so leaving either one starts the
                        ' lookup once the other already holds a valid code. Int reads a padded
                        ' value such as "000123" as 123, and either value being 0 skips the
                        ' lookup.
                        If IsNumeric(txtKatashikiNo.Text) = True And IsNumeric(txtRuibetsuNo.Text) = True Then
                            If Int(txtKatashikiNo.Text) <> 0 And Int(txtRuibetsuNo.Text) <> 0 Then
                                ' The lookup runs only while both name boxes are blank. After an
                                ' accepted fill these boxes normally hold text, so later exits
                                ' from the code boxes skip the lookup.
                                If Trim(txtCarShamei.Text & Space(1)) = "" _
                                        And Trim(txtCarShashu.Text & Space(1)) = "" Then

                                    '型式・類別から検索
                                    L_sStrBuff = P_GetTransTblMfFrmKatashikiRubetsuCode(txtKatashikiNo.Text, txtRuibetsuNo.Text)

                                    ' An empty result means no record matched, and the form is
                                    ' left as it is.
                                    If L_sStrBuff = "" Then
                                    Else
                                        Dim L_asBuff() As String = L_sStrBuff.Split(vbTab)
                                        ' A record needs at least 42 tab-separated fields (upper
                                        ' bound 41) to be used; a shorter record is dropped
                                        ' without any message.
                                        If UBound(L_asBuff) >= 41 Then
                                            L_sCarInfo = ""

                                            If Trim(L_asBuff(1) & Space(1)) <> "" Then
                                                ' Each summary line is added only when its field has
                                                ' text, so an all-blank record still produces the
                                                ' prompt but with no vehicle details.
                                                L_sCarInfo = L_sCarInfo & "車名・車種：" & L_asBuff(1) & Space(1) & L_asBuff(2) & vbCrLf & vbCrLf
                                            End If
                                            If Trim(L_asBuff(8) & Space(1)) <> "" Then
                                                L_sCarInfo = L_sCarInfo & "型式：" & L_asBuff(8) & vbCrLf & vbCrLf
                                            End If
                                            If Trim(L_asBuff(16) & Space(1)) <> "" Then
                                                L_sCarInfo = L_sCarInfo & "原動機型式：" & L_asBuff(16) & vbCrLf & vbCrLf
                                            End If
                                            L_sStr = "入力された 型式番号・類別番号 を持つデータがあります。" & vbCrLf & vbCrLf & L_sCarInfo & vbCrLf & vbCrLf

                                            L_sStr = L_sStr & "画面にデータを設定しますか？"

                                            ' The form is filled only when P_MsgYorN returns True.
                                            ' Otherwise nothing from the record is applied and the
                                            ' typed codes stay as they are.
                                            If P_MsgYorN(L_sStr, 0, 1) = True Then

                                                ' Fields 1 and 2 are copied without a blank check,
                                                ' unlike the later fields, so a blank value here
                                                ' clears the name boxes.
                                                txtCarShamei.Text = L_asBuff(1)
                                                txtCarShashu.Text = L_asBuff(2)
                                                If Trim(L_asBuff(3) & "") <> "" Then
                                                    ' Combo fields are matched by their displayed text,
                                                    ' and whatever index P_SearchComboText returns is
                                                    ' assigned directly to SelectedIndex.
                                                    CmbJidoshaShubetsu.SelectedIndex = P_SearchComboText(CmbJidoshaShubetsu, L_asBuff(3))
                                                End If
                                                ' From here on each field overwrites its box only
                                                ' when the record has text for it, so blank record
                                                ' fields keep what the user already entered.
                                                If Trim(L_asBuff(4) & Space(1)) <> "" Then
                                                    txtGradeType.Text = L_asBuff(4)
                                                End If
                                                If Trim(L_asBuff(5) & Space(1)) <> "" Then
                                                    CmbYouto.SelectedIndex = P_SearchComboText(CmbYouto, L_asBuff(5))
                                                End If
                                                If Trim(L_asBuff(6) & Space(1)) <> "" Then
                                                    CmbJikaJigyoKbn.SelectedIndex = P_SearchComboText(CmbJikaJigyoKbn, L_asBuff(6))
                                                End If
                                                If Trim(L_asBuff(7) & Space(1)) <> "" Then
                                                    ' Field 7 is treated as a code when it is numeric.
                                                    ' Otherwise its text label is mapped to a fixed code
                                                    ' (1, 2, 3, or 1001 to 1005) before the combo is
                                                    ' searched by code.
                                                    If IsNumeric(Trim(L_asBuff(7) & Space(1))) Then
                                                        CmbShataiKeijo.SelectedIndex = P_SearchComboCode(L_asBuff(7), CmbShataiKeijo)
                                                    Else
                                                        Select Case Trim(L_asBuff(7) & Space(1))
                                                            Case "箱型"
                                                                CmbShataiKeijo.SelectedIndex = P_SearchComboCode(1, CmbShataiKeijo)
                                                            Case "幌型"
                                                                CmbShataiKeijo.SelectedIndex = P_SearchComboCode(2, CmbShataiKeijo)
                                                            Case "箱型ステーションワゴン"
                                                                CmbShataiKeijo.SelectedIndex = P_SearchComboCode(3, CmbShataiKeijo)
                                                            Case "ボンネット"
                                                                CmbShataiKeijo.SelectedIndex = P_SearchComboCode(1001, CmbShataiKeijo)
                                                            Case "キャブオーバ"
                                                                CmbShataiKeijo.SelectedIndex = P_SearchComboCode(1002, CmbShataiKeijo)
                                                            Case "バン"
                                                                CmbShataiKeijo.SelectedIndex = P_SearchComboCode(1003, CmbShataiKeijo)
                                                            Case "ダンプ"
                                                                CmbShataiKeijo.SelectedIndex = P_SearchComboCode(1004, CmbShataiKeijo)
                                                            Case "ピックアップ"
                                                                CmbShataiKeijo.SelectedIndex = P_SearchComboCode(1005, CmbShataiKeijo)
                                                            Case Else
                                                                ' An unrecognized body-shape label clears the combo
                                                                ' selection instead of keeping the previous choice.
                                                                CmbShataiKeijo.SelectedIndex = -1
                                                        End Select
                                                    End If
                                                End If
                                                If Trim(L_asBuff(8) & Space(1)) <> "" Then
                                                    txtKatashiki.Text = L_asBuff(8)
                                                    ' The chassis-number box is rebuilt from the new
                                                    ' model text by P_GetShadaiNoHeadFrmKatashiki,
                                                    ' replacing anything typed there before.
                                                    txtShadaiBango.Text = P_GetShadaiNoHeadFrmKatashiki(txtKatashiki.Text)
                                                End If
                                                If Trim(L_asBuff(9) & Space(1)) <> "" Then
                                                    ' Setting Text in code does not raise Leave, so
                                                    ' values copied here keep the record's raw form,
                                                    ' without the #,##0 formatting, until the user tabs
                                                    ' through each box.
                                                    txtJoshaTeiin1.Text = L_asBuff(9)
                                                End If
                                                If Trim(L_asBuff(10) & Space(1)) <> "" Then
                                                    txtJoshaTeiin2.Text = L_asBuff(10)
                                                End If
                                                If Trim(L_asBuff(11) & Space(1)) <> "" Then
                                                    txtSadaiSekisai1.Text = L_asBuff(11)
                                                End If
                                                If Trim(L_asBuff(12) & Space(1)) <> "" Then
                                                    txtSadaiSekisai2.Text = L_asBuff(12)
                                                End If
                                                If Trim(L_asBuff(13) & Space(1)) <> "" Then
                                                    txtSharyoJuryo.Text = L_asBuff(13)
                                                End If
                                                If Trim(L_asBuff(14) & Space(1)) <> "" Then
                                                    txtsharyoSojuryo1.Text = L_asBuff(14)
                                                End If
                                                If Trim(L_asBuff(15) & Space(1)) <> "" Then
                                                    txtsharyoSojuryo2.Text = L_asBuff(15)
                                                End If
                                                If Trim(L_asBuff(16) & Space(1)) <> "" Then
                                                    txtGendokiKatashiki.Text = L_asBuff(16)
                                                End If
                                                If Trim(L_asBuff(17) & Space(1)) <> "" Then
                                                    txtSizeNagasa.Text = L_asBuff(17)
                                                End If
                                                If Trim(L_asBuff(18) & Space(1)) <> "" Then
                                                    txtSizeHaba.Text = L_asBuff(18)
                                                End If
                                                If Trim(L_asBuff(19) & Space(1)) <> "" Then
                                                    txtSizeTakasa.Text = L_asBuff(19)
                                                End If

                                                ' Field 21 is preferred for the first displacement.
                                                ' Only when it is blank is field 20 used, and only
                                                ' if it is not "0". For example, with 21 blank and
                                                ' 20 "1998" the box gets "1998"; with 20 "0" the box
                                                ' keeps its current text.
                                                If Trim(L_asBuff(21) & "") <> "" Then
                                                    txtHaikiryo1.Text = L_asBuff(21)
                                                ElseIf Trim(L_asBuff(20) & "") <> "0" Then
                                                    txtHaikiryo1.Text = L_asBuff(20)
                                                End If
                                                ' The unit combos are filled independently of the
                                                ' displacement values, so a unit can be set even
                                                ' when its amount box was left unchanged.
                                                If Trim(L_asBuff(22) & "") <> "" Then
                                                    CmbHaikiryoUnit1.SelectedIndex = P_SearchComboText(CmbHaikiryoUnit1, L_asBuff(22))
                                                End If
                                                ' The second displacement follows the same rule
                                                ' using fields 24, 23 and 25: the text field first,
                                                ' then the numeric field unless it is "0".
                                                If Trim(L_asBuff(24) & "") <> "" Then
                                                    txtHaikiryo2.Text = L_asBuff(24)
                                                ElseIf Trim(L_asBuff(23) & "") <> "0" Then
                                                    txtHaikiryo2.Text = L_asBuff(23)
                                                End If
                                                If Trim(L_asBuff(25) & "") <> "" Then
                                                    CmbHaikiryoUnit2.SelectedIndex = P_SearchComboText(CmbHaikiryoUnit2, L_asBuff(25))
                                                End If

                                                ' The fuel type is matched by its display text from
                                                ' field 26.
                                                If Trim(L_asBuff(26) & Space(1)) <> "" Then
                                                    CmbNenryoShurui.SelectedIndex = P_SearchComboText(CmbNenryoShurui, L_asBuff(26))
                                                End If
                                                ' The four axle-weight boxes take fields 28 to 31 in
                                                ' order, each only when non-blank.
                                                If Trim(L_asBuff(28) & "") <> "" Then
                                                    txtJikuJuMaeMae.Text = L_asBuff(28)
                                                End If
                                                If Trim(L_asBuff(29) & "") <> "" Then
                                                    txtJikuJuMaeAto.Text = L_asBuff(29)
                                                End If
                                                If Trim(L_asBuff(30) & "") <> "" Then
                                                    txtJikuJuAtoMae.Text = L_asBuff(30)
                                                End If
                                                If Trim(L_asBuff(31) & "") <> "" Then
                                                    txtJikuJuAtoAto.Text = L_asBuff(31)
                                                End If
                                                ' The transmission is matched by its display text
                                                ' from field 34.
                                                If Trim(L_asBuff(34) & "") <> "" Then
                                                    CmbHensokuki.SelectedIndex = P_SearchComboText(CmbHensokuki, L_asBuff(34))
                                                End If
                                                ' The door count is copied only when field 35 is
                                                ' neither blank nor "0", so a zero in the record
                                                ' never replaces a count already entered.
                                                If Trim(L_asBuff(35) & "") <> "" And Trim(L_asBuff(35) & "") <> "0" Then
                                                    txtDoor.Text = L_asBuff(35)
                                                End If

                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If


                End Select
        End Select
    End Sub
End Class
