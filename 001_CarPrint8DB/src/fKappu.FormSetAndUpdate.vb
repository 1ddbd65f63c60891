' Moves installment-payment figures between shared arrays (always slot 1) and this form, detects
' edits, and switches the input controls on or off. P_FormSet recalculates first, then fills every
' field and keeps the fee rate, principal and payment count it loaded. P_Update reverses that
' mapping from the controls into the same slots and then refreshes the main form. P_CheckChange
' compares those slots with the control texts to tell whether anything was edited. P_GetLoanData
' builds 36-entry tables of payment counts, bonus counts and rates from a lookup, and S_SetEnabled
' toggles the whole input area.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.math
Partial Friend Class fKappu
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
#End Region

    '更新モード時、旧データの退避用領域

    Private Function P_FormSet() As Boolean

        P_FormSet = False

        ' The recalculation runs before any field is read, so every label below shows figures
        ' derived from the current shared values.
        Call S_WorkRecalcCommon()

        lblSogokeiZeikomiKin.Text = P_NumFormatVB(PubDecSogokeiKin(1) + PubDecTaxAllTotalKin(1), "#,##0")                                           '２重表示になるが、舞・祝画面と形式を合わせる

        '支払金合計・消費税を加算する。支払金合計
        lblPayTotalKin.Text = P_NumFormatVB(PubDecW支払金合計(1), "#,##0")

        'オーバー額・マイナス額
        lblPayOverOrMinus.Text = P_NumFormatVB(PubDecW支払金合計(1) - PubDecSogokeiKin(1) - PubDecTaxAllTotalKin(1), "#,##0")

        '割賦元金
        txtPayKappuKin.Text = P_NumFormatVB(PubDecW割賦元金(1), "#,##0")
        '旧データ退避
        ObjdblTesuryoRitsu = PubDblW手数料率(1)
        ' The rate and principal saved here are used later. P_Update writes the saved rate back in
        ' auto-calculation mode.
        ObjOldDblKappuMotoKin = CDbl(PubDecW割賦元金(1))

        '割賦元金が０円以下の時は全項目をロック
        If CDbl(txtPayKappuKin.Text) <= 0 Then
            ' The principal text carries thousands separators, and CDbl parses it back. A
            ' principal of "0" or a negative one selects "L"; anything above zero selects "U".
            Call S_Lock("L")
        Else
            Call S_Lock("U")
        End If

        'Ａタイプ
        txtPayKin1.Text = P_NumFormatVB(PubDecW第1回分割支払金(1), "#,##0")
        lblPayRound1.Text = P_NumFormatVB(PubIntW第1回分割支払回数(1), "#,##0")
        ' The segment total is the installment times its count. For example, 15,000 × 35 is shown
        ' as 525,000.
        lblPayKin1.Text = P_NumFormatVB(PubDecW第1回分割支払金(1) * PubIntW第1回分割支払回数(1), "#,##0")

        txtPayKin2.Text = P_NumFormatVB(PubDecW第2回分割支払金(1), "#,##0")
        lblPayRound2.Text = P_NumFormatVB(PubIntW第2回分割支払回数(1), "#,##0")
        lblPayKin2.Text = P_NumFormatVB(PubDecW第2回分割支払金(1) * PubIntW第2回分割支払回数(1), "#,##0")

        'Ｂタイプ
        txtPayKinBonus.Text = P_NumFormatVB(PubDecW賞与月加算分割支払金(1), "#,##0")
        txtPayRoundBonus.Text = P_NumFormatVB(PubIntW賞与月加算分割支払回数(1), "#,##0")
        lblPayKinBonus.Text = P_NumFormatVB(PubDecW賞与月加算分割支払金(1) * PubIntW賞与月加算分割支払回数(1), "#,##0")

        lblBonusNormalRound.Text = CStr(PubIntW賞与通常回数(1))
        txtPayBonus1.Text = CStr(PubIntWボーナス返済月1(1))
        txtPayBonus2.Text = CStr(PubIntボーナス返済月2(1))

        '手数料
        txtKappuTesuryoKin.Text = P_NumFormatVB(PubDecW割賦手数料(1), "#,##0")
        txtPayDay.Text = CStr(PubStrW支払日(1))

        ' The stored start date holds only year and month, so "/1" is appended to make it a full
        ' date. If the result does not validate, the field is left blank.
        If P_IsDate(PubStrW支払開始日付(1) & "/1") = True Then
            txtPayStaDate.Text = P_DateFormat2(PubStrW支払開始日付(1) & "/1", 214)
        Else
            txtPayStaDate.Text = ""
        End If

        If P_IsDate(PubStrW支払満了日付(1) & "/1") = True Then
            lblPayEndDate.Text = P_DateFormat2(PubStrW支払満了日付(1) & "/1", 214)
        Else
            lblPayEndDate.Text = ""
        End If

        txtBankName.Text = PubStrW金融機関名(1)

        '手数料計算区分
        If PubIntW割賦計算区分(1) = 1 Then
            OldKappuCalckKbn = 1
            RbtnKappuCalckKbn1.Checked = True
        Else
            OldKappuCalckKbn = 0
            RbtnKappuCalckKbn2.Checked = True
            ' The target group is hidden only in manual mode, and nothing here makes it visible
            ' again in auto mode.
            GrpTargetHyo.Visible = False
        End If

        ToolTip1.SetToolTip(RbtnKappuCalckKbn1, "「自動計算する」にした場合は「各種設定」－「割賦手数料設定」で設定した手数料率で割賦手数料を自動計算します。")
        ToolTip1.SetToolTip(RbtnKappuCalckKbn2, "「自動計算する」にした場合は「各種設定」－「割賦手数料設定」で設定した手数料率で割賦手数料を自動計算します。")
        ToolTip1.SetToolTip(lbl割賦計算区分0, "「自動計算する」にした場合は「各種設定」－「割賦手数料設定」で設定した手数料率で割賦手数料を自動計算します。")


        If PubIntW分割払種類(1) = 1 Then
            Me.Rbtn_Type1A.Checked = True
            OldStrKindOfLone = "1"
        Else
            Me.Rbtn_Type2B.Checked = True
            OldStrKindOfLone = "2"
        End If


        ' The combo must be filled before a SelectedIndex is assigned below, because an index
        ' beyond the item count would throw.
        Call SetComboCmbPayRound()

        If Me.RbtnKappuCalckKbn1.Checked = True Then

            CmbPayRound.SelectedIndex = P_GetCmbRoundSelectedIndex(PubIntW支払回数(1))

        Else
            ' In manual mode the count goes into the text box as two digits, so 6 is shown as
            ' "06".
            txtPayRoundManual.Text = P_NumFormatVB(PubIntW支払回数(1), "00")
        End If
        '旧データ退避
        ObjOldIntRound = PubIntW支払回数(1)

        ' True is returned only after every control has been filled. Until then the result keeps
        ' the False set at the top.
        P_FormSet = True

    End Function

    ''' <summary>
    ''' Mirrors P_FormSet by parsing each control back into slot 1 of the shared arrays. Empty or
    ''' non-numeric text makes CDec or CInt throw.
    ''' </summary>
    Private Function P_Update() As Boolean

        PubDecW割賦元金(1) = CDec(txtPayKappuKin.Text)
        PubDecW第1回分割支払金(1) = CDec(txtPayKin1.Text)
        PubIntW第1回分割支払回数(1) = CInt(CDec(lblPayRound1.Text))
        PubDecW第2回分割支払金(1) = CDec(txtPayKin2.Text)
        PubIntW第2回分割支払回数(1) = CInt(CDec(lblPayRound2.Text))
        PubDecW賞与月加算分割支払金(1) = CDec(txtPayKinBonus.Text)
        ' Fix truncates the parsed text before CInt, so "3.7" is stored as 3 rather than rounded.
        PubIntW賞与月加算分割支払回数(1) = CInt(Fix(txtPayRoundBonus.Text))
        PubIntW賞与通常回数(1) = CInt(Fix(lblBonusNormalRound.Text))
        PubIntWボーナス返済月1(1) = CInt(Fix(txtPayBonus1.Text))
        PubIntボーナス返済月2(1) = CInt(Fix(txtPayBonus2.Text))
        PubDecW割賦手数料(1) = CDec(txtKappuTesuryoKin.Text)
        PubStrW支払日(1) = CInt(txtPayDay.Text)
        ' The dates are stored exactly as displayed, in the format P_FormSet produced.
        PubStrW支払開始日付(1) = txtPayStaDate.Text
        PubStrW支払満了日付(1) = lblPayEndDate.Text
        PubStrW金融機関名(1) = txtBankName.Text

        If RbtnKappuCalckKbn1.Checked = True Then
            PubIntW割賦計算区分(1) = 1
            PubIntW支払回数(1) = CInt(Fix(CmbPayRound.Text)) '下ﾚｽ用 

            ' Auto mode keeps the rate captured at load, falling back to 0 if its text is not
            ' numeric. Manual mode always stores 0.
            If IsNumeric(CStr(ObjdblTesuryoRitsu) & Space(1)) Then
                PubDblW手数料率(1) = ObjdblTesuryoRitsu
            Else
                PubDblW手数料率(1) = 0
            End If

        Else
            PubIntW割賦計算区分(1) = 0
            PubIntW支払回数(1) = CInt(Fix(txtPayRoundManual.Text)) '下ﾚｽ用
            PubDblW手数料率(1) = 0
        End If

        If Rbtn_Type1A.Checked = True Then
            PubIntW分割払種類(1) = 1
        Else
            PubIntW分割払種類(1) = 2
        End If

        '割賦元金再設定
        faMain.lblPayKappuKin.Text = P_NumFormatVB(CStr(PubDecW割賦元金(1)), "#,##0")
        ' This runs last, after every shared slot and the main form's principal label have been
        ' written.
        Call S_ReCalc_fMain(False)

    End Function

    '''*******************************************************************
    '''機能：全ての枝番の割賦支払回数計算テーブルデータ取得
    '''*******************************************************************
    Private Function P_GetLoanData() As Boolean

        Dim ObjBufStr() As String = Nothing
        Dim ObjGroupMstNo As Integer '見積.グループマスタコード用
        Dim ObjDtlMstNo As Integer '見積.明細マスタコード用

        P_GetLoanData = False

        ' ReDim discards previous contents and leaves 36 slots, 0 to 35, in each table.
        ReDim ObjTblIntKappuRound(36 - 1)
        ReDim ObjTblDblKappuRitsu(36 - 1)
        ReDim ObjTblIntBonusRound(36 - 1)

        For ObjGroupMstNo = ObjCnIntGrpSta To ObjCnIntGrpEnd
            For ObjDtlMstNo = 1 To ObjCnIntDtlCdEnd
                ' Each lookup row is tab-separated. Field 0 is the payment count, field 1 the
                ' bonus count (formatted "00") and field 2 the rate (formatted "00.0000").
                ObjBufStr = P_GetTransTblMfCarEtc(ObjGroupMstNo, ObjDtlMstNo, 7).Split(ControlChars.Tab)
                If ObjGroupMstNo = ObjCnIntGrpSta Then
                    ObjTblIntKappuRound(ObjDtlMstNo - 1) = ObjBufStr(0)
                    ObjTblIntBonusRound(ObjDtlMstNo - 1) = P_NumFormatVB(ObjBufStr(1), "00")
                    ObjTblDblKappuRitsu(ObjDtlMstNo - 1) = P_NumFormatVB(ObjBufStr(2), "00.0000")
                Else
                    ' Detail codes of any group after the start group are offset by
                    ' ObjCnIntDtlCdEnd. With that value at, say, 10, detail 3 lands at index 2 for
                    ' the start group and at index 12 otherwise.
                    ObjTblIntKappuRound(ObjDtlMstNo + ObjCnIntDtlCdEnd - 1) = ObjBufStr(0)
                    ObjTblIntBonusRound(ObjDtlMstNo + ObjCnIntDtlCdEnd - 1) = P_NumFormatVB(ObjBufStr(1), "00")
                    ObjTblDblKappuRitsu(ObjDtlMstNo + ObjCnIntDtlCdEnd - 1) = P_NumFormatVB(ObjBufStr(2), "00.0000")
                End If
            Next

        Next

        P_GetLoanData = True

    End Function

    '''********************************************************************************
    ''' <summary>
    '''   変更チェック
    ''' </summary>
    '''********************************************************************************
    Private Function P_CheckChange() As Boolean
        ' The result defaults to True. Any mismatch jumps past the False assignment, so the first
        ' difference found ends the check.
        P_CheckChange = True

        '変更チェック１
        If P_NumFormatVB(PubDecW割賦元金(1), "#,##0") <> txtPayKappuKin.Text Then GoTo StepCheck_1
        ' Amounts are compared as formatted strings. A field whose text differs only in
        ' formatting, such as missing commas, therefore counts as changed.
        If P_NumFormatVB(PubDecW第1回分割支払金(1), "#,##0") <> txtPayKin1.Text Then GoTo StepCheck_1
        If CStr(PubIntW第1回分割支払回数(1)) <> lblPayRound1.Text Then GoTo StepCheck_1
        If P_NumFormatVB(PubDecW第2回分割支払金(1), "#,##0") <> txtPayKin2.Text Then GoTo StepCheck_1
        If CStr(PubIntW第2回分割支払回数(1)) <> lblPayRound2.Text Then GoTo StepCheck_1
        If P_NumFormatVB(PubDecW賞与月加算分割支払金(1), "#,##0") <> txtPayKinBonus.Text Then GoTo StepCheck_1
        If CStr(PubIntW賞与月加算分割支払回数(1)) <> txtPayRoundBonus.Text Then GoTo StepCheck_1
        If CStr(PubIntW賞与通常回数(1)) <> lblBonusNormalRound.Text Then GoTo StepCheck_1
        If CStr(PubIntWボーナス返済月1(1)) <> txtPayBonus1.Text Then GoTo StepCheck_1
        If CStr(PubIntボーナス返済月2(1)) <> txtPayBonus2.Text Then GoTo StepCheck_1
        If P_NumFormatVB(PubDecW割賦手数料(1), "#,##0") <> txtKappuTesuryoKin.Text Then GoTo StepCheck_1
        ' The pay day is compared numerically, so "05" and 5 match.
        If PubStrW支払日(1) <> CDbl(txtPayDay.Text) Then GoTo StepCheck_1
        If PubStrW支払開始日付(1) <> txtPayStaDate.Text Then GoTo StepCheck_1
        If PubStrW支払満了日付(1) <> lblPayEndDate.Text Then GoTo StepCheck_1
        If PubStrW金融機関名(1) <> txtBankName.Text Then GoTo StepCheck_1

        If RbtnKappuCalckKbn1.Checked = True Then
            If PubIntW割賦計算区分(1) <> 1 Then GoTo StepCheck_1
            If IsNumeric(CmbPayRound.Text) = True Then
                ' Numeric combo text is truncated and compared as a number. Non-numeric text, such
                ' as blank, is compared as a string and so differs from any stored count.
                If PubIntW支払回数(1) <> Fix(CmbPayRound.Text) Then GoTo StepCheck_1
            Else
                If CStr(PubIntW支払回数(1)) <> CmbPayRound.Text Then GoTo StepCheck_1
            End If
        Else
            If PubIntW割賦計算区分(1) <> 0 Then GoTo StepCheck_1
            If IsNumeric(txtPayRoundManual.Text) = True Then
                If PubIntW支払回数(1) <> Fix(txtPayRoundManual.Text) Then GoTo StepCheck_1
            Else
                If CStr(PubIntW支払回数(1)) <> txtPayRoundManual.Text Then GoTo StepCheck_1
            End If
        End If

        If Rbtn_Type1A.Checked = True Then
            If PubIntW分割払種類(1) <> 1 Then GoTo StepCheck_1
        Else
            If PubIntW分割払種類(1) <> 2 Then GoTo StepCheck_1
        End If
        ' This is reached only when every field and both radio groups match the shared values.
        P_CheckChange = False
StepCheck_1:

    End Function

    '''********************************************************************************
    ''' <summary>
    '''   フォーム上のコントロールを設定する
    ''' </summary>
    '''********************************************************************************    
    Private Sub S_SetEnabled(ByVal InBlnEnabled As Boolean)

        ' One flag drives every input control, so a locked form cannot be partly edited.
        GrpAutoCalcMode.Enabled = InBlnEnabled
        RbtnKappuCalckKbn1.Enabled = InBlnEnabled
        RbtnKappuCalckKbn2.Enabled = InBlnEnabled

        GrpTargetHyo.Enabled = InBlnEnabled
        Rbtn_Type1A.Enabled = InBlnEnabled          'A:打切り式
        Rbtn_Type2B.Enabled = InBlnEnabled          'B:全額算入方式
        txtPayKappuKin.Enabled = InBlnEnabled
        CmbPayRound.Enabled = InBlnEnabled
        txtPayRoundManual.Enabled = InBlnEnabled
        txtPayKin1.Enabled = InBlnEnabled           'A-1
        txtPayKin2.Enabled = InBlnEnabled           'A-2
        txtPayKinBonus.Enabled = InBlnEnabled       'B-1
        txtPayRoundBonus.Enabled = InBlnEnabled     'B-2
        txtPayBonus1.Enabled = InBlnEnabled         'B-1
        txtPayBonus2.Enabled = InBlnEnabled         'B-2
        txtKappuTesuryoKin.Enabled = InBlnEnabled
        txtPayDay.Enabled = InBlnEnabled
        txtPayStaDate.Enabled = InBlnEnabled
        lblPayEndDate.Enabled = InBlnEnabled
        txtBankName.Enabled = InBlnEnabled
        ' The cancel button is hidden when the controls are disabled, but enabling them does not
        ' show it again.
        If InBlnEnabled = False Then CmdCancel.Visible = False 'キャンセルボタン

    End Sub
End Class
