' Runs the installment-loan part of the fKappu form. Radio buttons choose the fee-rate table (A or
' B) and whether the installment fee is computed from the table or typed by hand, and the round
' combo chooses the number of payments. Each change handler confirms the switch through
' P_MsgYorN2, rebuilds or resyncs the round combo with SetComboCmbPayRound and
' P_GetCmbRoundSelectedIndex, and then calls P_LoanCalc. P_LoanCalc looks up the rate and bonus
' count, splits the total into first, remaining and bonus payments, and ends in S_SetPayDate.
' ObjOldIntRound, OldKappuCalckKbn and OldStrKindOfLone hold the last accepted state, so handlers
' skip repeats and can restore a refused choice; ObjBlnFirstFlg silences the handlers during load.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Partial Friend Class fKappu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves both radio pairs: calculation kind (RbtnKappuCalckKbn1 = table-driven,
    ''' RbtnKappuCalckKbn2 = manual) and rate table (Rbtn_Type1A / Rbtn_Type2B). The Name of the
    ''' sender picks the branch. A refused confirmation re-checks the other button, which raises
    ''' this handler again for that button.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles Rbtn_Type1A.CheckedChanged,
                                                                                     Rbtn_Type2B.CheckedChanged,
                                                                                     RbtnKappuCalckKbn1.CheckedChanged,
                                                                                     RbtnKappuCalckKbn2.CheckedChanged
        '(ロードして表示時の処理は発生させない)
        If ObjBlnFirstFlg = True Then Exit Sub

        Dim IntRound As Integer

        'RadioButton,選択時に常にFalse、未選択時にもFalseどちらの場合でも常に発生します
        'ですから実質選択された側一回しか発生しない
        Dim objSender As RadioButton = TryCast(sender, RadioButton)

        'sender が RadioButton 型の場合
        If objSender IsNot Nothing AndAlso objSender.Checked Then
            ' Only the newly checked button gets past the Checked test. Unchecking raises the
            ' event too, but it is filtered out there.
            Dim Wstr As String = DirectCast(sender, RadioButton).Name
            If Wstr = RbtnKappuCalckKbn1.Name OrElse Wstr = RbtnKappuCalckKbn2.Name Then
                '計算区分
                If RbtnKappuCalckKbn1.Checked = True Then
                    ' OldKappuCalckKbn 0 means the form is in manual mode, so this is a real
                    ' switch to table mode and needs confirmation. When the value is already 1, no
                    ' prompt is shown and control goes straight to the recalculation below.
                    If OldKappuCalckKbn = 0 Then
                        Dim StrMsg As String
                        StrMsg = "割賦手数料の手入力から割賦手数料率表からの" & vbCrLf & "自動計算で割賦手数料を求めますか？"

                        Dim BtnA, BtnB, BtnC As Integer
                        BtnA = 0
                        BtnB = 1
                        BtnC = 1

                        If P_MsgYorN2(StrMsg, BtnA, BtnB, BtnC) = 0 Then '＜＜＜＜＜＜＜＜＜＜＜＜＜＜
                            'RbtnKappuCalckKbn1用の初期化
                            OldKappuCalckKbn = 1
                            CmbPayRound.Visible = True
                            CmbPayRound.Focus()
                            txtPayRoundManual.Visible = False
                            GrpTargetHyo.Visible = True

                            ' The manual round count is carried over to the combo. A non-numeric
                            ' entry becomes 0, which selects the "00" item.
                            If IsNumeric(Trim(txtPayRoundManual.Text & Space(1))) = True Then
                                IntRound = Fix(Trim(txtPayRoundManual.Text & Space(1)))
                            Else
                                IntRound = 0
                            End If

                            '支払い回数から選択インデックスを求めてそこへ移動
                            CmbPayRound.SelectedIndex = P_GetCmbRoundSelectedIndex(IntRound)

                            ' Records the round actually selected, not the typed one, so
                            ' CmbPayRound_SelectedIndexChanged treats it as unchanged. Example:
                            ' typed 10 with items 06, 12, 24 selects 12 and stores 12.
                            ObjOldIntRound = Fix(CmbPayRound.Text)
                            '計算を行わずローン設定のアラームを発生させたいので計算をためしてみる
                            If P_LoanCalc(1, 3) = False Then
                                '正常でなければここでは終わらない 'OldStrKindOfLone は変化していないのでメッセージは後から発生してもよい（ＯＫ）
                                '計算おかしい場合はladioしない
                            End If
                        Else 'キャンセル時の後処理
                            '復元(名前が分かりにくくなりますが下の項目のラジオボタンに復元となります)
                            '復元
                            RbtnKappuCalckKbn2.Checked = True
                            ' Re-checking RbtnKappuCalckKbn2 re-enters this handler.
                            ' OldKappuCalckKbn is still 0 there, so the manual branch calls
                            ' P_LoanManualReCalc; the outer call must then stop here.
                            Exit Sub
                        End If
                    End If

                    ' Runs after an accepted switch and also when table mode was already active.
                    ' On the accept path this is a second P_LoanCalc call, made right after
                    ' P_LoanCalc(1, 3), and it uses 0 so the bonus count typed by the user is
                    ' kept.
                    If RbtnKappuCalckKbn1.Checked = True And IsNumeric(Trim(CmbPayRound.Text & Space(1))) = True And IsNumeric(Trim(txtPayKappuKin.Text & Space(1))) = True Then
                        '計算をせず
                        If P_LoanCalc(0, 3) = False Then
                            '正常でなければここでは終わらない
                            '計算おかしい場合はladioしない
                        End If
                    Else
                        Call P_LoanManualReCalc(False)
                    End If
                Else
                    '計算区分をlanual用に変更する場合
                    If OldKappuCalckKbn = 1 Then
                        Dim StrMsg As String
                        StrMsg = "割賦手数料の自動計算から" & vbCrLf & "割賦手数料の手入力に変更しますか？"

                        Dim BtnA, BtnB, BtnC As Integer
                        BtnA = 0
                        BtnB = 1
                        BtnC = 1

                        If P_MsgYorN2(StrMsg, BtnA, BtnB, BtnC) = 0 Then '＜＜＜＜＜＜＜＜＜＜＜＜＜＜
                            'RbtnKappuCalckKbn2用の初期化
                            OldKappuCalckKbn = 0
                            txtPayRoundManual.Visible = True
                            txtPayRoundManual.Focus()
                            CmbPayRound.Visible = False
                            GrpTargetHyo.Visible = False

                            ' In the reverse direction the combo round is copied into the manual
                            ' text box. A non-numeric combo text gives "0".
                            If IsNumeric(Trim(CmbPayRound.Text & Space(1))) = True Then
                                IntRound = Fix(Trim(CmbPayRound.Text & Space(1)))
                            Else
                                IntRound = 0
                            End If

                            txtPayRoundManual.Text = CStr(IntRound)

                            ' Read back from the text box so that the stored value matches exactly
                            ' what the manual field shows.
                            ObjOldIntRound = Fix(txtPayRoundManual.Text)

                            '割賦元金を残しておくため、ここでは計算はしない。
                            Call P_LoanManualReCalc(False)
                        Else 'キャンセル時の後処理
                            '復元(名前が分かりにくくなりますが下の項目のラジオボタンに復元となります)
                            '復元
                            RbtnKappuCalckKbn1.Checked = True
                            Exit Sub
                        End If
                    ElseIf RbtnKappuCalckKbn2.Checked = True Then
                        ' Already in manual mode, so only the manual recalculation is needed and
                        ' no prompt is shown.
                        Call P_LoanManualReCalc(False)
                    End If
                End If

                'ロック操作
                Call S_Lock("U")
            ElseIf Wstr = Rbtn_Type1A.Name OrElse Wstr = Rbtn_Type2B.Name Then
                '料率区分の変化はメッセージは表示せず
                '計算を行いローン設定と手数料率の違いのアラームを発生させたい
                '＜＞の場合に処理 'OldStrKindOfLone  "" or 1 or 2 の文字列
                If Rbtn_Type1A.Checked = True Then
                    ' OldStrKindOfLone holds the last accepted table, so re-checking the same
                    ' table shows no prompt.
                    If OldStrKindOfLone <> 1 Then
                        Dim StrMsg As String
                        StrMsg = "割賦手数率の種類をＡ表に変更しますか？"

                        Dim BtnA, BtnB, BtnC As Integer
                        BtnA = 0
                        BtnB = 1
                        BtnC = 1

                        If P_MsgYorN2(StrMsg, BtnA, BtnB, BtnC) = 0 Then '＜＜＜＜＜＜＜＜＜＜＜＜＜＜
                            '**************************
                            '＊＊処理＊＊ＢＡタイプOKの変更

                            If IsNumeric(Trim(CmbPayRound.Text & Space(1))) = True Then
                                IntRound = Fix(Trim(CmbPayRound.Text & Space(1)))
                            Else
                                IntRound = 0
                            End If

                            ' The combo is rebuilt for the new table before the round is looked up
                            ' again. The two tables can list different counts, so the nearest
                            ' count at or above the old one is chosen.
                            Call SetComboCmbPayRound()

                            '支払い回数から選択インデックスを求めてそこへ移動
                            CmbPayRound.SelectedIndex = P_GetCmbRoundSelectedIndex(IntRound)

                            ' The new baseline is set before P_LoanCalc runs, so that the
                            ' selection change made just above is not handled twice.
                            ObjOldIntRound = Fix(CmbPayRound.Text)
                            OldStrKindOfLone = 1
                            '計算を行わずローン設定のアラームを発生させたい
                            If P_LoanCalc(1, 3) = False Then
                                '正常でなければここでは終わらない 'OldStrKindOfLone は変化していないのでメッセージは後から発生してもよい（ＯＫ）
                                '計算おかしい場合はladioしない
                            End If
                        Else 'キャンセル時の後処理
                            '復元(名前が分かりにくくなりますが下の項目のラジオボタンに復元となります)
                            Rbtn_Type2B.Checked = True
                        End If
                    End If
                ElseIf OldStrKindOfLone <> 2 Then
                    ' Reached when Rbtn_Type2B is the checked button and table B was not the last
                    ' accepted table. The steps mirror the table-A branch, using the other half of
                    ' the rate table.
                    Dim StrMsg As String
                    StrMsg = "割賦手数率の種類をＢ表に変更しますか？"

                    Dim BtnA, BtnB, BtnC As Integer
                    BtnA = 0
                    BtnB = 1
                    BtnC = 1

                    If P_MsgYorN2(StrMsg, BtnA, BtnB, BtnC) = 0 Then '＜＜＜＜＜＜＜＜＜＜＜＜＜＜
                        '**************************
                        '＊＊処理＊＊ＢＡタイプOKの変更

                        If IsNumeric(Trim(CmbPayRound.Text & Space(1))) = True Then
                            IntRound = Fix(Trim(CmbPayRound.Text & Space(1)))
                        Else
                            IntRound = 0
                        End If

                        Call SetComboCmbPayRound()

                        '支払い回数から選択インデックスを求めてそこへ移動
                        CmbPayRound.SelectedIndex = P_GetCmbRoundSelectedIndex(IntRound)

                        ObjOldIntRound = Fix(CmbPayRound.Text)
                        OldStrKindOfLone = 2
                        '計算を行わずローン設定のアラームを発生させたい
                        If P_LoanCalc(1, 3) = False Then
                            '正常でなければここでは終わらない 'OldStrKindOfLone は変化していないのでメッセージは後から発生してもよい（ＯＫ）
                            '計算おかしい場合はladioしない
                        End If
                    Else 'キャンセル時の後処理
                        '復元(名前が分かりにくくなりますが下の項目のラジオボタンに復元となります)
                        Rbtn_Type1A.Checked = True
                        ' Re-checking Rbtn_Type1A raises this handler for that button, so the
                        ' current call stops here.
                        Exit Sub
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Apart from the load guard this takes no action, so leaving a radio button is never
    ''' cancelled.
    ''' </summary>
    Private Sub RadioButton_Validating(ByVal sender As Object, e As CancelEventArgs) Handles Rbtn_Type1A.Validating, Rbtn_Type2B.Validating, RbtnKappuCalckKbn1.Validating, RbtnKappuCalckKbn2.Validating

        'RadioButtonのCheckedChangedより後に発生しTabStop = False の場合は発生しない
        If ObjBlnFirstFlg = True Then Exit Sub

    End Sub

    Private Sub CmbPayRound_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPayRound.SelectedIndexChanged

        'RadioButtonのCheckedChangedより後に発生しTabStop = False の場合は発生しない
        If ObjBlnFirstFlg = True Then Exit Sub

        ' Fix("00") is 0. When the selected round equals the stored one, nothing is done. This
        ' also absorbs the event raised when the code resets the selection below.
        If ObjOldIntRound = Fix(CmbPayRound.Text) Then Exit Sub
        '支払回数で「00」選択の場合はイベント変化により割賦元金ありの場合表示があわないので
        '入力を無くした場合に「00」選択であればそのまま放置する場合はメッセージは出さない
        If Fix(CmbPayRound.Text) = 0 Then
            ' The match is exact text "0". An empty or differently written zero principal still
            ' goes to the prompt.
            If Trim(txtPayKappuKin.Text & "") = "0" Then Exit Sub
            '割賦元金が0でないなら矛盾していてはまずい
            Dim MsgStr As String
            MsgStr = "ローン設定無しにしてよろしいですか？"
            ' Accepting clears every loan field through S_NoLoanSetting, which leaves the combo on
            ' "00" and ObjOldIntRound at 0, so no calculation follows.
            If P_MsgYorN2(MsgStr, 0, 1, 1) = 0 Then
                Call S_NoLoanSetting()

                ' Refusing moves the selection back to the stored round. That nested
                ' SelectedIndexChanged exits at the equality check, and this call then goes on to
                ' compute with the restored round.
                Exit Sub
            Else
                'キャンセル時の戻し
                CmbPayRound.SelectedIndex = P_GetCmbRoundSelectedIndex(ObjOldIntRound)
            End If
        End If

        '計算とセット
        Call P_LoanCalc(1, 3)
        ' Stored only after the calculation, whether it succeeded or not, so choosing the same
        ' count again does not recalculate.
        ObjOldIntRound = Fix(CmbPayRound.Text)
    End Sub

    ''' <summary>
    ''' Reached from ProcessCmdKey each time F10 is pressed.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()

    End Sub

    ''' <summary>
    ''' F10 is intercepted before normal key processing. Returning True marks it as handled, so the
    ''' base form never sees it. Every other key goes to the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    ''' <summary>
    ''' "L" locks the payment fields, and any other value unlocks them according to the calculation
    ''' kind. The round combo is disabled or enabled in both cases, and the radio buttons are never
    ''' touched.
    ''' </summary>
    Public Sub S_Lock(ByRef InStrMode As String)
        '行き渡らない場合に行うこと
        '① LBLの TextAlign プロパティーで左右いずれかの設定すること
        '② .Focus()やTextBox("")などの作業でのフラッシュにより、
        'Windowsの仕様によりフラッシュした瞬間に左寄せに変化する。
        '処理をもう一工夫するか放置するしかない

        If InStrMode = "L" Then
            CmbPayRound.Enabled = False
            '電算ローンの操作をだめにする、ラジオボタンはそのままとする
            'サブルーチン終了側でよみにすればよい

            txtPayKin1.ReadOnly = True
            txtPayKin2.ReadOnly = True

            txtPayKinBonus.ReadOnly = True
            txtPayRoundBonus.ReadOnly = True
            txtPayBonus1.ReadOnly = True
            txtPayBonus2.ReadOnly = True

            txtKappuTesuryoKin.ReadOnly = True

            txtPayDay.ReadOnly = True
            txtPayStaDate.ReadOnly = True
            txtBankName.ReadOnly = True
        Else
            CmbPayRound.Enabled = True
            '電算ローンの操作の許可
            If RbtnKappuCalckKbn1.Checked = True Then
                ' In table mode the monthly amounts and the fee are results of P_LoanCalc. They
                ' stay read-only and are left out of the tab order.
                CmbPayRound.Visible = True
                txtPayRoundManual.Visible = False
                txtPayKin1.ReadOnly = True
                txtPayKin2.ReadOnly = True

                txtKappuTesuryoKin.ReadOnly = True

                txtPayKin1.TabStop = False
                txtPayKin2.TabStop = False

                txtKappuTesuryoKin.TabStop = False
            Else
                CmbPayRound.Visible = False
                txtPayRoundManual.Visible = True
                ' The manual text box is moved onto the combo's position, so the two share one
                ' spot and only the visible one is seen.
                txtPayRoundManual.Location = CmbPayRound.Location

                txtPayKin1.ReadOnly = False
                txtPayKin2.ReadOnly = False

                txtKappuTesuryoKin.ReadOnly = False

                txtPayKin1.TabStop = True
                txtPayKin2.TabStop = True

                txtKappuTesuryoKin.TabStop = True
            End If

            txtPayKinBonus.ReadOnly = False
            txtPayRoundBonus.ReadOnly = False
            txtPayBonus1.ReadOnly = False
            txtPayBonus2.ReadOnly = False

            txtPayDay.ReadOnly = False
            txtPayStaDate.ReadOnly = False
            txtBankName.ReadOnly = False
        End If

    End Sub

    ''' <summary>
    ''' InIntSetBonusRound = 1 replaces the bonus count with the table's count whenever a bonus
    ''' amount is set. InIntAlarmMode decides the output: modes 1 and 3 beep and show errors, and
    ''' also show the under-5,000 box; modes 2 and 3 ask about a non-standard bonus count. In mode
    ''' 2, errors only return False.
    ''' </summary>
    Public Function P_LoanCalc(ByVal InIntSetBonusRound As Integer, InIntAlarmMode As Integer) As Boolean
        'InIntSetBonusRound  1の場合にはボーナス回数を強制変更	'強制変更 '(手動の場合のボーナス回数は不定なので）
        '*InIntAlarmMode 1  Alarm relay-only(beep only),2  MsgBox() at  OK,Cancel only ,3 alf

        Dim strErrMsg, strOkMsg As String
        Dim WDblBonusRound, WDblBonusBuy As Double '賞与支払回数    '賞与支払額
        Dim WDblBonusNormalRound As Double '表の賞与支払回数
        Dim WDblKappuMotoKin, WDblKappuRound As Double '割賦元金
        Dim WDblPayKappuKin1, WDblPayKappuKin2 As Double    '月々の支払額2014/10/03
        Dim WDblKappuKin, WDblKappuTesuryoKin, WDblKappuLeteGen As Double '手数料率を計算する前の割賦元金
        Dim AryTableNum As Integer '【使用する表で異なる】0 - 17 ＊ 18 - 35
        Dim WString As String
        ' Every early exit leaves the result False. Only a fully completed calculation returns
        ' True.
        P_LoanCalc = False '初期化
        '表示行初期化
        lblInfoErrMsg.Text = ""

        '色の初期化（２）２０１５/０６/１０
        strErrMsg = ""
        strOkMsg = ""
        txtPayKappuKin.BackColor = Drawing.Color.White
        CmbPayRound.BackColor = Drawing.Color.White
        txtPayRoundBonus.BackColor = Drawing.Color.White

        txtPayKin1.BackColor = Drawing.Color.White
        txtPayKin2.BackColor = Drawing.Color.White
        txtPayKinBonus.BackColor = Drawing.Color.White

        ' A bad principal stops the calculation at once, in every alarm mode, and its message is
        ' always written to the label.
        If IsNumeric(Trim(txtPayKappuKin.Text & Space(1))) = True Then
            WDblKappuMotoKin = CDbl(Trim(txtPayKappuKin.Text & Space(1)))
        Else
            strErrMsg = strErrMsg & "割賦元金 の入力値に誤りがあります。" & vbCrLf
            On Error Resume Next
            txtPayKappuKin.Focus()
            txtPayKappuKin.BackColor = Drawing.Color.Red
            On Error GoTo 0
            '表示
            lblInfoErrMsg.Text = strErrMsg
            Exit Function 'エラーの場合Exit Function 'エラーの場合以降YorN　で[NO]をしたときも同じように処理すること
        End If

        ' A non-numeric round leaves WDblKappuRound at 0, which the two checks below turn into an
        ' error if the principal is positive.
        If IsNumeric(Trim(CmbPayRound.Text & Space(1))) = True Then
            WDblKappuRound = CDbl(Trim(CmbPayRound.Text & Space(1)))
        End If
        '月々の支払回数
        'ﾛ-ﾝありの場合の処理
        If WDblKappuMotoKin > 0 And WDblKappuRound <= 0 Then
            strErrMsg = strErrMsg & "割賦元金に設定があるのに支払回数が対象外です。" & vbCrLf
        End If
        'ﾛ-ﾝ無しの場合の処理
        If WDblKappuMotoKin <= 0 And WDblKappuRound > 0 Then
            strErrMsg = strErrMsg & "割賦元金に設定が無いのに支払回数が設定されてます。" & vbCrLf
        End If

        'AryTableNum 選択された回数に相当する配列の指す場所
        If Rbtn_Type1A.Checked = True Then
            ' Combo item 0 is "00" and rows with rate 0 are not listed, so the listed rows are
            ' counted to find the table row. With "00" the result is -1,
            ' and the range check below skips the table read.
            AryTableNum = P_GetTableNumFromCmbIndex(0, CmbPayRound.SelectedIndex)
        Else
            AryTableNum = P_GetTableNumFromCmbIndex(ObjCnIntDtlCdEnd, CmbPayRound.SelectedIndex)
        End If

        ' The table read is skipped for an out-of-range row. ObjdblTesuryoRitsu then keeps its
        ' earlier value, for example the 0 left by S_NoLoanSetting, and that value is what the
        ' next check tests.
        If AryTableNum >= 0 And AryTableNum <= UBound(ObjTblDblKappuRitsu) Then
            ObjdblTesuryoRitsu = ObjTblDblKappuRitsu(AryTableNum)       '手数料率の表から同じ場所にある手数料率を取り出し手数料率に設定
            WDblBonusNormalRound = ObjTblIntBonusRound(AryTableNum)       '表から賞与支払回数を取り出し賞与支払回数に設定
            ' The label doubles as storage. The forced bonus count below is copied from this text.
            lblBonusNormalRound.Text = WDblBonusNormalRound '賞与と月々で異なればエラー（二重）
        End If

        '手数料の設定があれば料率は取得できているはず
        If ObjdblTesuryoRitsu <= 0 Then
            strErrMsg = strErrMsg & "手数料率が取得できません。" & vbCrLf
            CmbPayRound.BackColor = Drawing.Color.Red
        End If

        'ﾎﾞｰﾅｽ無しの場合の処理
        If IsNumeric(Trim(txtPayKinBonus.Text & Space(1))) = True Then
            If CDbl(Trim(txtPayKinBonus.Text & Space(1))) = 0 Then
                txtPayRoundBonus.Text = 0
                txtPayBonus1.Text = 0
                txtPayBonus2.Text = 0
            End If
        End If

        If InIntSetBonusRound = 1 Then
            'ﾎﾞｰﾅｽありの場合の処理
            If IsNumeric(Trim(txtPayKinBonus.Text & Space(1))) = True Then
                If CDbl(Trim(txtPayKinBonus.Text & Space(1))) > 0 Then
                    txtPayRoundBonus.Text = lblBonusNormalRound.Text
                End If
            End If
        End If

        '賞与回数が数字か
        If IsNumeric(Trim(txtPayRoundBonus.Text & Space(1))) = False Then
            ' Forcing a non-numeric count to 0 lets the CDbl below convert the count without
            ' error.
            txtPayRoundBonus.Text = 0
        End If

        WDblBonusRound = CDbl(Trim(txtPayRoundBonus.Text & Space(1)))
        '賞与回数の設定 チェック
        If WDblBonusRound > 0 Then
            ' The count typed may not exceed the table's count. Example: with a table count of 4,
            ' an entry of 6 is an error; an entry of 2 only queues the confirmation below.
            If WDblBonusNormalRound < WDblBonusRound Then
                strErrMsg = strErrMsg & "賞与支払回数は  " & WDblBonusNormalRound & "　以下の回数を入力して下さい。" & vbCrLf
                On Error Resume Next
                txtPayRoundBonus.BackColor = Drawing.Color.Red
                On Error GoTo 0
            ElseIf WDblBonusNormalRound <> WDblBonusRound Then
                '返済回数の確認（返済回数違い）(ローン設定として成立している場合）
                strOkMsg = strOkMsg & "賞与支払回数の適正回数は " & WDblBonusNormalRound & " ですが、" _
                                   & "入力値は" & WDblBonusRound & " 回になってます。" & vbCrLf _
                                   & "この回数のままでよろしいですか？" & vbCrLf
            End If
        End If

        '支払額の割賦手数料率を求めるための
        '月々の支払い額（１月目を除く）と賞与額を入力で得る必要アリ？
        If IsNumeric(Trim(txtPayKinBonus.Text & Space(1))) = True Then
            WDblBonusBuy = CDbl(Trim(txtPayKinBonus.Text & Space(1)))
        Else
            ' WDblBonusBuy stays 0 in this case, but the accumulated error ends the calculation
            ' before it is used.
            strErrMsg = strErrMsg & "支払金額賞与月加算額 の入力値に誤りがあります。" & vbCrLf
            On Error Resume Next
            txtPayKinBonus.BackColor = Drawing.Color.Red
            On Error GoTo 0
        End If

        ' All validation errors are collected before this single exit, so the label can list
        ' several problems at once.
        If strErrMsg <> "" Then
            If InIntAlarmMode = 1 Or InIntAlarmMode = 3 Then
                Beep()
                '表示領域に表示
                lblInfoErrMsg.Text = strErrMsg
            End If

            Exit Function 'エラーの場合Exit Function
        End If

        '　ＹorN　で[NO]をしたときも同じように処理すること  YorN は５箇所
        If strOkMsg <> "" Then
            If InIntAlarmMode = 2 Or InIntAlarmMode = 3 Then
                ' Any answer other than 0 ends the calculation with False, and the displayed
                ' amounts are left unchanged.
                If P_MsgYorN2(strOkMsg, 1, 1, 1) <> 0 Then
                    Exit Function 'エラーの場合Exit Function
                End If
            End If
        End If

        lblPayRound1.Text = "1"
        lblPayRound2.Text = (WDblKappuRound - 1)

        ' The rate is applied as a percentage, and the fee is truncated to whole units. The
        ' monthly amount is cut down to a multiple of 100, and the first payment takes the
        ' remainder. Example: principal 1,000,000 at rate 5, no bonus, 24 rounds: fee 50,000 and
        ' total 1,050,000. 1,050,000 / 24 / 100 = 437.5, which is cut to 43,700. The first payment
        ' is 1,050,000 − 43,700 × 23 = 44,900.
        WDblKappuKin = WDblKappuMotoKin * ObjdblTesuryoRitsu
        WDblKappuTesuryoKin = Int(WDblKappuKin / 100) '端数金額
        WDblKappuLeteGen = WDblKappuMotoKin + WDblKappuTesuryoKin

        WDblKappuKin = WDblKappuLeteGen - (WDblBonusBuy * WDblBonusRound)

        WDblPayKappuKin2 = Fix(WDblKappuKin / WDblKappuRound / 100) * 100
        ' The bonus total is removed first. Example: a bonus of 20,000 × 4 leaves 970,000; the
        ' monthly amount is 40,400 and the first payment is 970,000 − 929,200 = 40,800.
        WDblPayKappuKin1 = WDblKappuLeteGen - (WDblBonusBuy * WDblBonusRound) - (WDblPayKappuKin2 * (WDblKappuRound - 1))

        txtPayKin1.Text = P_NumFormatVB(WDblPayKappuKin1, "#,##0")
        txtPayKin2.Text = P_NumFormatVB(WDblPayKappuKin2, "#,##0")
        txtKappuTesuryoKin.Text = P_NumFormatVB(WDblKappuTesuryoKin, "#,##0")

        lblPayKin1.Text = P_NumFormatVB(WDblPayKappuKin1, "#,##0")
        ' This label shows the total of all payments after the first, not one installment.
        lblPayKin2.Text = P_NumFormatVB(WDblPayKappuKin2 * (WDblKappuRound - 1), "#,##0")
        lblPayKinBonus.Text = P_NumFormatVB(WDblBonusBuy * WDblBonusRound, "#,##0")

        '月々の支払額は5000円以上でないと表示できないので、無かった場合。
        If WDblPayKappuKin2 < 5000 Then
            strErrMsg = "月々の支払金額が５０００円未満になります。" & vbCrLf
            strErrMsg = strErrMsg & "(1)割賦元金を多くする" & vbCrLf
            strErrMsg = strErrMsg & "(2)支払回数を少なくする" & vbCrLf
            strErrMsg = strErrMsg & "(3)ボーナス月の加算金額を少なくする " & vbCrLf
            strErrMsg = strErrMsg & "等の方法で支払金額が５０００円以上" & vbCrLf
            strErrMsg = strErrMsg & "になるように設定を変更して下さい。 " & vbCrLf
            If InIntAlarmMode = 1 Or InIntAlarmMode = 3 Then
                WString = "S"
                Call S_MsgBox(strErrMsg, WString, 1)
                Exit Function 'エラーの場合Exit Function
            End If
        End If

        ' The end month is set only after a calculation that passed every check.
        Call S_SetPayDate()
        P_LoanCalc = True

    End Function

    ''' <summary>
    ''' Resets every loan input and result to the "no loan" state, and sets the stored baselines to
    ''' zero so later change checks compare against an empty loan.
    ''' </summary>
    Public Sub S_NoLoanSetting()
        'LoanCalcの表示を「ローン設定無し」に変更

        '  テキストボックスに割賦元金の入力値がある場合にローンの設定
        '  なしが選択されたら、メッセージを出して「OK」の応答の場合、
        '  すべての割賦元金関連「入力値」を消し元金が消えて計算がされない状態

        '  その後「ローンなし」でも「支払回数の変更」は、無視して現状の支払回数
        '  で割賦金額を計算します。
        '  割賦元金より大きすぎると画面に表示できないので、その場合初めに
        '  「現状の支払回数」で、計算されてから、新たに「元金と回数」の設定変更が
        '  表示されるようにする必要アリ

        '割賦元金も０
        txtPayKappuKin.Text = "0"
        ' The principal text is set to "0" before the combo moves to "00". Any
        ' SelectedIndexChanged raised by that move then leaves at the principal check instead of
        ' prompting again.
        ObjOldDblKappuMotoKin = 0
        '回数は００回”
        '＊注意＊CmbPayRound.SelectedIndex しか使用できない。'CmbPayRound.Text 使えない。
        CmbPayRound.SelectedIndex = 0
        '2013/05/21
        txtPayRoundManual.Text = "00"
        ObjOldIntRound = 0
        '計算結果はすべて０にして表示
        txtPayKin1.Text = "0"
        lblPayRound1.Text = "0"
        lblPayKin1.Text = "0"
        txtPayKin2.Text = "0"
        lblPayRound2.Text = "0"
        lblPayKin2.Text = "0"
        txtPayKinBonus.Text = "0"
        txtPayRoundBonus.Text = "0"
        lblPayKinBonus.Text = "0"
        txtPayBonus1.Text = "0"
        txtPayBonus2.Text = "0"
        txtKappuTesuryoKin.Text = "0"
        '支払方法
        txtPayDay.Text = "0"
        txtPayStaDate.Text = ""
        lblPayEndDate.Text = ""
        txtBankName.Text = ""

        'ラジオボタン 『手数料率の設定　未設定　手入力（金額のみ必要と仮定）』
        'ラジオボタン 『手数料率の設定　未設定　手入力すると月々の加算金額を逆算』

        ObjdblTesuryoRitsu = 0
    End Sub

    ''' <summary>
    ''' Fills the combo from one half of the table: rows 0 to ObjCnIntDtlCdEnd − 1 for A, and
    ''' ObjCnIntDtlCdEnd to 2 × ObjCnIntDtlCdEnd − 1 for B. Item 0 is always "00". Rows with a zero
    ''' rate are skipped, so item positions and table rows differ, and P_GetTableNumFromCmbIndex
    ''' maps positions back to rows.
    ''' </summary>
    Public Sub SetComboCmbPayRound()
        '中身を消してコンボボックスに外枠を作成
        Dim WIntStartIndex As Integer
        Dim WIntEndIndex As Integer
        Dim I As Integer

        If Rbtn_Type1A.Checked = True Then
            WIntStartIndex = 0
            WIntEndIndex = ObjCnIntDtlCdEnd - 1
        Else
            WIntStartIndex = ObjCnIntDtlCdEnd
            WIntEndIndex = ObjCnIntDtlCdEnd * 2 - 1
        End If
        CmbPayRound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbPayRound.Items.Clear()
        CmbPayRound.Items.Add("00") '<---手数料率の設定　未設定のまま閉じる場合
        For I = WIntStartIndex To WIntEndIndex
            If ObjTblDblKappuRitsu(I) = 0 Then Continue For '手数料率が０の場合は追加しない
            CmbPayRound.Items.Add(P_NumFormatVB(ObjTblIntKappuRound(I), "00"))
        Next
    End Sub

    Public Function P_GetCmbRoundSelectedIndex(ByVal InIntRound As Integer) As Integer
        Dim I As Integer
        Dim WIntRet As Integer
        WIntRet = 0
        For I = 0 To CmbPayRound.Items.Count - 1
            If Fix(CmbPayRound.Items(I).ToString) = InIntRound Then
                WIntRet = I
                I = CmbPayRound.Items.Count
            ElseIf Fix(CmbPayRound.Items(I).ToString) > InIntRound Then
                WIntRet = I
                I = CmbPayRound.Items.Count
            End If
        Next
        P_GetCmbRoundSelectedIndex = WIntRet
    End Function

    ''' <summary>
    ''' Counts nonzero-rate rows from the start row until the count reaches the combo index. Index 0
    ''' ("00") or less gives −1. Example: rates 0, 1.2, 0, 2.5 from the start and combo index 2 give
    ''' row start + 3.
    ''' </summary>
    Private Function P_GetTableNumFromCmbIndex(ByVal InIntStartIndex As Integer, ByVal InIntCmbIndex As Integer) As Integer
        Dim I As Integer
        Dim WIntCnt As Integer = 0
        If InIntCmbIndex <= 0 Then Return -1
        For I = InIntStartIndex To UBound(ObjTblDblKappuRitsu)
            If ObjTblDblKappuRitsu(I) <> 0 Then
                WIntCnt += 1
                If WIntCnt = InIntCmbIndex Then Return I
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Needs a start month that P_IsDate accepts once "/1" is appended, and a numeric round count
    ''' taken from the control of the current calculation kind. If either is missing, the end date
    ''' label is left as it was.
    ''' </summary>
    Public Sub S_SetPayDate()
        Dim myWDate As Date
        Dim myWLastDate As String
        Dim myWLastRound As Integer

        '支払開始月からから月々の回数分を加算
        If MjComStringProc.P_IsDate(txtPayStaDate.Text & "/1") = False Then
            Exit Sub
        End If

        If RbtnKappuCalckKbn1.Checked = True Then
            If IsNumeric(CmbPayRound.Text) = True Then
                myWLastRound = Fix(CmbPayRound.Text)
            Else
                Exit Sub
            End If
        Else
            If IsNumeric(txtPayRoundManual.Text) = True Then
                myWLastRound = Fix(txtPayRoundManual.Text)
            Else
                Exit Sub
            End If
        End If

        '回数から月の数に変更(1回の場合は支払開始月と同一となる)
        If myWLastRound > 0 Then
            myWLastDate = txtPayStaDate.Text & "/1"
            ' Adds rounds − 1 months, so a single payment ends in the start month itself and 24
            ' payments end 23 months later. Zero rounds leave the label unchanged.
            myWDate = P_GetDateAddMonth(myWLastRound - 1, myWLastDate)
            lblPayEndDate.Text = MjComStringProc.P_DateFormat2(myWDate, 214)
        End If
    End Sub

End Class
