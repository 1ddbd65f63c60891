Option Strict Off
Option Explicit On

Partial Module MjMyPrj

    '*********************************************************
    '機能：　　  :明細ワークから販売データ画面の合計欄を再計算する
    '機能説明：　|値引明細(商品CD 2000000000)は値引合計に入れ、課税対象額から差し引いて消費税を計算する
    '             (frm_Main.P_TaxCheckRule の再計算と同じ集計)
    '*********************************************************
    Public Sub S_SetMainTotalFromMeisaiWork()

        ' All sums are local Doubles that start at 0, so an empty detail work gives zero in every
        ' label and the tax routine receives "0" as its base.
        Dim intLoopCnt As Integer
        Dim dblTmpGaku As Double
        Dim dblTmpZeiGaku As Double
        Dim dblTmpNebikiGaku As Double
        Dim dblTmpGakuTaikei As Double
        Dim dblTmpGakuTaikeiGenka As Double
        Dim dblTmpGakuHikazei As Double
        Dim dblTmpGakuHikazeiGenka As Double
        Dim dblTmpGijutsuGaku As Double
        Dim dblTmpGijutsuGenka As Double
        Dim dblTmpBuhinGaku As Double
        Dim dblTmpBuhinGenka As Double
        Dim dblTmpSonotaGaku As Double
        Dim dblTmpSonotaGenka As Double
        Dim dblTmpZeiHokenGaku As Double
        Dim dblTmpZeiHokenGenka As Double

        ' Slots run from 1 to the upper bound of PubIntMfShohinIdKey, so slot 0 is never summed,
        ' and every other array read in the loop must be at least that long.
        For intLoopCnt = 1 To UBound(PubIntMfShohinIdKey)
            ' A discount row (product key 2000000000) goes only into the discount total. It stays
            ' out of the four group totals and out of the taxable/non-taxable split, whatever its
            ' KazeiKbn.
            If PubIntMfShohinIdKey(intLoopCnt) = 2000000000 Then
                dblTmpNebikiGaku = dblTmpNebikiGaku + PubDblTotalPRICE(intLoopCnt)
            Else
                ' Rows are grouped by the exact Grp1 text; any other text, an empty one included,
                ' falls into the other total.
                Select Case PubStrGrp1(intLoopCnt)
                    Case "技術料"
                        dblTmpGijutsuGaku = dblTmpGijutsuGaku + PubDblTotalPRICE(intLoopCnt)
                        dblTmpGijutsuGenka = dblTmpGijutsuGenka + PubDblTotalGENKA(intLoopCnt)
                    Case "部品"
                        dblTmpBuhinGaku = dblTmpBuhinGaku + PubDblTotalPRICE(intLoopCnt)
                        dblTmpBuhinGenka = dblTmpBuhinGenka + PubDblTotalGENKA(intLoopCnt)
                    Case "税金・保険"
                        dblTmpZeiHokenGaku = dblTmpZeiHokenGaku + PubDblTotalPRICE(intLoopCnt)
                        dblTmpZeiHokenGenka = dblTmpZeiHokenGenka + PubDblTotalGENKA(intLoopCnt)
                    Case Else
                        dblTmpSonotaGaku = dblTmpSonotaGaku + PubDblTotalPRICE(intLoopCnt)
                        dblTmpSonotaGenka = dblTmpSonotaGenka + PubDblTotalGENKA(intLoopCnt)
                End Select
                ' Only KazeiKbn 0 counts as non-taxable; any other value adds to the taxable
                ' amount and its cost.
                If PubMyPrjIntKazeiKbn(intLoopCnt) = 0 Then                '非課税
                    dblTmpGakuHikazei = dblTmpGakuHikazei + PubDblTotalPRICE(intLoopCnt)
                    dblTmpGakuHikazeiGenka = dblTmpGakuHikazeiGenka + PubDblTotalGENKA(intLoopCnt)
                Else
                    dblTmpGakuTaikei = dblTmpGakuTaikei + PubDblTotalPRICE(intLoopCnt)
                    dblTmpGakuTaikeiGenka = dblTmpGakuTaikeiGenka + PubDblTotalGENKA(intLoopCnt)
                End If
            End If
        Next intLoopCnt

        ' The discount total is added as stored, so the taxable base drops only when discount rows
        ' hold negative TotalPRICE. For example, taxable rows of 10,000 and a discount row of
        ' -1,000 give a base of 9,000, and that reduced figure is also what the taxable-amount
        ' label shows.
        dblTmpGakuTaikei = dblTmpGakuTaikei + dblTmpNebikiGaku
        ' The tax is computed once on the whole base rather than per row, with the rate, rounding
        ' and tax mode all passed as strings.
        dblTmpZeiGaku = MjComFunc.P_GetShohizeigaku(CStr(dblTmpGakuTaikei), CStr(PubMyPrjDblZeiritsu), _
                                                    CStr(PubMyPrjIntHasuShori), CStr(PubMyPrjIntZeishori))
        ' Mode 0 adds the tax on top. Any other mode leaves the total as base plus non-taxable, so
        ' the tax label is filled but not added. For example, a base of 9,000, non-taxable 500 and
        ' tax 900 give 10,400 in mode 0 and 9,500 otherwise.
        If PubMyPrjIntZeishori = 0 Then    '外税
            dblTmpGaku = dblTmpGakuTaikei + dblTmpGakuHikazei + dblTmpZeiGaku
        Else                                '内税
            dblTmpGaku = dblTmpGakuTaikei + dblTmpGakuHikazei
        End If

        ' All fifteen labels use the same #,##0 pattern; the discount label shows the discount sum
        ' with its sign as stored.
        frm_Main.lblTotalGijutsu.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGijutsuGaku), "#,##0")
        frm_Main.lblTotalGijutsuGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGijutsuGenka), "#,##0")
        frm_Main.lblTotalBuhin.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpBuhinGaku), "#,##0")
        frm_Main.lblTotalBuhinGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpBuhinGenka), "#,##0")
        frm_Main.lblTotalSonota.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpSonotaGaku), "#,##0")
        frm_Main.lblTotalSonotaGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpSonotaGenka), "#,##0")
        frm_Main.lblTotalNebiki.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpNebikiGaku), "#,##0")
        frm_Main.lblTotalZeiHoken.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpZeiHokenGaku), "#,##0")
        frm_Main.lblTotalZeiHokenGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpZeiHokenGenka), "#,##0")
        frm_Main.lblTotalTaxGaku.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpZeiGaku), "#,##0")
        frm_Main.lblTotalGokeiGaku.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGaku), "#,##0")
        frm_Main.lblTotalKazeiTaishoGaku.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGakuTaikei), "#,##0")
        frm_Main.lblTotalHikazeiTaishoGaku.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGakuHikazei), "#,##0")
        frm_Main.lblTotalKazeiTaishoGakuGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGakuTaikeiGenka), "#,##0")
        frm_Main.lblTotalHikazeiTaishoGakuGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGakuHikazeiGenka), "#,##0")

    End Sub

End Module
