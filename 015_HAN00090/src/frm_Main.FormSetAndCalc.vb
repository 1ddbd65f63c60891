' Loads one customer's master record, joined with its billing-history row, into the form, and then
' recalculates the billing adjustment. P_FormSet chooses the billing table by product kind and
' runs a parameterised LEFT JOIN. It fills the display controls and snapshots the amounts into the
' "OLD" labels, using zeros and fallback values when no billing row exists, and then calls
' S_ReCalc. S_ReCalc reads its inputs back from the form controls, not from the database, so the
' labels and text boxes are the state these methods share, and their order matters. P_DataCheck
' validates the entry and runs S_ReCalc again before it passes the adjustment.
Imports System.Data.OleDb

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "フォームセット処理"
    '********************************************************************************
    '機能      : フォームセットの編集を行う
    '
    'PARAM     : INPUT     :   InStrIndex : 得意先CD
    '
    'RETURN    : True  - 画面表示を行う
    '          : False - 画面表示を行わない
    '
    '使用予定関数:
    '********************************************************************************
    Private Function P_FormSet(ByVal InStrIndex As String) As Boolean
        Dim ObjCommand As OleDb.OleDbCommand
        Dim ObjDr As OleDbDataReader
        Dim ObjStrSQL01 As String
        Dim ObjStrSQL02 As String
        Dim ObjStrSQL03 As String
        Dim ObjStrSQL04 As String
        Dim ObjStrSQL As String
        Dim ObjStrTableName As String
        Dim ObjWC As String

        ' ObjIntTaxKbn and ObjIntTaxHasuShori are only read after being passed to P_GetZeiritu, so
        ' they hold that call's results if it sets them and otherwise keep Integer's default 0.
        Dim ObjStrNumFormat As String
        Dim ObjStrNum As String
        Dim ObjDblTaxRitsu As Double
        Dim ObjIntTaxKbn As Integer
        Dim ObjIntTaxHasuShori As Integer

        'Return
        P_FormSet = False

        '取引区分の算出
        If ComMjVariable.PubIntProductOfKind = 2 Then
            ' Product kind 2 selects the Han billing table and any other value selects CP8;
            ' because the name is concatenated straight into the SQL, it must stay one of these
            ' fixed literals.
            ObjStrTableName = "TblDtUrikakeDataHan"
        Else
            ObjStrTableName = "TblDtUrikakeDataCP8"
        End If

        'SQL文の編集
        ObjStrSQL01 = "SELECT "
        ' The billing table's customer code is aliased UrkCustomerCd so it can be told apart from
        ' TblMfCustomer.CustomerCd; through the LEFT JOIN it comes back null when the customer has
        ' no billing row, and that null picks the branch below.
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".CustomerCd as UrkCustomerCd, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiTargetYYYY, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiTargetMM, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiMaeSeikyuKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiNukinKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiKurikoshiKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiOkaiageKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiSeikyuTaxKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiSeikyuKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiTaxRitsu, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiTaxKbn, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiTaxHasuShori, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".KonkaiBillDay, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiTargetYYYY, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiTargetMM, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiMaeSeikyuKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiNukinKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiKurikoshiKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiOkaiageKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiSeikyuTaxKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiSeikyuKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiTaxRitsu, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiTaxKbn, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiTaxHasuShori, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZenkaiBillDay, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiTargetYYYY, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiTargetMM, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiMaeSeikyuKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiNukinKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiKurikoshiKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiOkaiageKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiSeikyuTaxKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiSeikyuKin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiTaxRitsu, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiTaxKbn, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiTaxHasuShori, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".ZzenkaiBillDay, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".StartZankin, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiDbl1 as UrkYobiDbl1, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiDbl2 as UrkYobiDbl2, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiDbl3 as UrkYobiDbl3, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiDbl4 as UrkYobiDbl4, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiDbl5 as UrkYobiDbl5, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiTxt1 as YobiTxt1, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiTxt2 as YobiTxt2, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiTxt3 as YobiTxt3, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiTxt4 as YobiTxt4, "
        ObjStrSQL01 = ObjStrSQL01 + ObjStrTableName + ".YobiTxt5 as YobiTxt5, "
        ObjStrSQL02 = ""
        ' Customer master columns; each one read below is addressed by its column name, so
        ' renaming a column here requires renaming it in the ObjDr(...) lookups too.
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.CustomerCd, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.KbnTraide, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.KbnCustomer, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.BillKubun, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.CutomerName, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.CustomerGroupName, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.CustomerStaffName, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.CityCd, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.PostNo, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.ChoikiName, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.Banchi, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.BuillName, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.RoomNo, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.TelNo, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.Tel_InSideNo, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.Tel_CellNo, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.Tel_FaxNo, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.Tel_CellNo, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.Notes, "
        ObjStrSQL02 = ObjStrSQL02 + "TblMfCustomer.NotesSecret "

        ObjStrSQL03 = ""
        ' The LEFT JOIN keeps the customer row even when no billing row matches; only the first
        ' row returned is read, so with several billing rows per customer the shown one depends on
        ' the database's row order.
        ObjStrSQL03 = ObjStrSQL03 + "FROM TblMfCustomer LEFT JOIN " + ObjStrTableName + " ON "
        ObjStrSQL03 = ObjStrSQL03 + "TblMfCustomer.CustomerCd = " + ObjStrTableName + ".CustomerCd "

        ObjWC = ""
        ' Deleted customers, where DeleteFlg is not '0', are excluded, so for them the reader has
        ' no rows and the function returns False.
        ObjWC = ObjWC + "WHERE (TblMfCustomer.DeleteFlg= '0') AND (TblMfCustomer.CustomerCd=?) "
        ObjStrSQL04 = ";"

        ObjStrSQL = ObjStrSQL01 + ObjStrSQL02 + ObjStrSQL03 + ObjWC + ObjStrSQL04

        'SQL文の設定
        ObjCommand = New OleDb.OleDbCommand(ObjStrSQL, PubCnDat)
        ' OleDb binds parameters by position to the "?" placeholder, so the name "@CustomerCd" is
        ' only a label and the order of AddWithValue calls must match the placeholders.
        ObjCommand.Parameters.AddWithValue("@CustomerCd", InStrIndex)

        'SQL文の実行
        ObjDr = ObjCommand.ExecuteReader()

        ' Errors while reading or filling controls are shown with the SQL text; the function then
        ' returns False, and the reader and command are still closed after the Try.
        Try
            'DBより1行取得
            ObjDr.Read()

            'データは取得できたか？
            If ObjDr.HasRows = True Then

                '表示項目のセット
                txtCustomerCd.Text = InStrIndex                                                             '得意先CD
                ' Raw codes are turned into display text by helper functions with a second
                ' argument of 0; the raw codes are not kept on the form.
                txtKbnTraide.Text = P_GetTransCommonKbnTraide(ObjDr("KbnTraide").ToString, 0)                      '取引区分
                txtKbnCustomer.Text = P_GetTransCommonKbnCustomer(ObjDr("KbnCustomer").ToString, 0)              '得意先区分
                txtBillKubun.Text = P_GetTransCommonBillKubun(ObjDr("BillKubun").ToString, 0)                      '請求区分
                txtCutomerName.Text = ObjDr("CutomerName").ToString                                             '得意先名
                'グループ名・担当者名の値がある場合最終行に書き加える
                If Trim(ObjDr("CustomerGroupName").ToString + Space(1)) <> "" Then
                    txtCutomerName.Text = txtCutomerName.Text + vbCrLf + ObjDr("CustomerGroupName").ToString
                End If
                If Trim(ObjDr("CustomerStaffName").ToString + Space(1)) <> "" Then
                    txtCutomerName.Text = txtCutomerName.Text + vbCrLf + ObjDr("CustomerStaffName").ToString
                End If
                txtPostNo.Text = P_GetPostNoFormat(ObjDr("PostNo").ToString)                                    '郵便番号
                ' The address is built from the translated city code followed by the remaining
                ' parts joined with no separators, so empty parts simply disappear.
                txtAddress.Text = P_GetTransCity(ObjDr("CityCd").ToString, 0) + _
                ObjDr("ChoikiName").ToString + _
                ObjDr("Banchi").ToString + _
                ObjDr("BuillName").ToString + _
                ObjDr("RoomNo").ToString                                                                       '住所
                txtTelNo.Text = ObjDr("TelNo").ToString + ""                                                                     '電話番号
                txtTel_InSideNo.Text = ObjDr("Tel_InSideNo").ToString + ""                                                               '勤務先内線番号
                txtTel_FaxNo.Text = ObjDr("Tel_FaxNo").ToString                                                               'ＦＡＸ
                txtTel_CellNo.Text = ObjDr("Tel_CellNo").ToString                                                               '携帯電話
                txtNotes.Text = ObjDr("Notes").ToString                                                           '備考
                txtNotesSecret.Text = ObjDr("NotesSecret").ToString                                                     '注意事項

                '請求情報
                lblDatePrintSeikyusho.Text = ObjDr("KonkaiBillDay").ToString       '請求書発行年月
                '請求実績の存在を判断
                If Trim(ObjDr("UrkCustomerCd").ToString + "") <> "" Then
                    ' lblUrikakeDatUmu records whether a billing row exists, "1" here and "0" in
                    ' the other branch, for use outside this function.
                    lblUrikakeDatUmu.Text = "1"
                    '前回請求日
                    If Trim(ObjDr("KonkaiBillDay").ToString + "") = "" Then
                        lblSeikyuInfo.Text = "前回請求日：　請求実績はありません。"
                    Else
                        lblSeikyuInfo.Text = "前回請求日：" + ObjDr("KonkaiBillDay").ToString + ""
                    End If
                    '対象年月
                    lblSeikyuInfo.Text = lblSeikyuInfo.Text + "　対象年月：" + ObjDr("KonkaiTargetYYYY").ToString + "/" + ObjDr("KonkaiTargetMM").ToString + ""

                    ' Target year and month come straight from the stored row; the summary line
                    ' above shows them as year/month.
                    lblKonkaiTargetYYYY.Text = ObjDr("KonkaiTargetYYYY").ToString + ""   '対象年
                    lblKonkaiTargetMM.Text = ObjDr("KonkaiTargetMM").ToString + ""       '対象月
                    lblDatePrintSeikyusho.Text = ObjDr("KonkaiBillDay").ToString + ""    '請求書発行日
                    ' Each stored amount is passed to P_NumFormatVB with the pattern "#,##0" for
                    ' display; S_ReCalc later parses these label texts back into numbers.
                    lblMaeSeikyuKin.Text = P_NumFormatVB(ObjDr("KonkaiMaeSeikyuKin").ToString + "", "#,##0")               '前回請求賃
                    lblNukinKin.Text = P_NumFormatVB(ObjDr("KonkaiNukinKin").ToString + "", "#,##0")                 '当月入金額
                    lblKurikoshiKin.Text = P_NumFormatVB(ObjDr("KonkaiKurikoshiKin").ToString + "", "#,##0")              '繰越額
                    lblOkaiageKin.Text = P_NumFormatVB(ObjDr("KonkaiOkaiageKin").ToString + "", "#,##0")               '御買上額
                    lblSeikyuKin.Text = P_NumFormatVB(ObjDr("KonkaiSeikyuKin").ToString + "", "#,##0")                '請求金額
                    lblKonkaiSeikyuTaxKin.Text = P_NumFormatVB(ObjDr("KonkaiSeikyuTaxKin").ToString, "#,##0")         '消費税額
                    ' The OLD labels snapshot the loaded amounts as a baseline: the editable boxes
                    ' are seeded from them below, and manual-mode S_ReCalc measures the adjustment
                    ' against lblSeikyuKinOLD, so they must be set before S_ReCalc runs.
                    lblMaeSeikyuKinOLD.Text = lblMaeSeikyuKin.Text       '前回請求賃(旧)
                    lblNukinKinOLD.Text = lblNukinKin.Text           '当月入金額(旧)
                    lblOkaiageKinOLD.Text = lblOkaiageKin.Text       '御買上額(旧)
                    lblKonkaiSeikyuTaxKinOLD.Text = lblKonkaiSeikyuTaxKin.Text '消費税額(旧)
                    lblKurikoshiKinOLD.Text = lblKurikoshiKin.Text     '繰越金額(旧)
                    lblSeikyuKinOLD.Text = lblSeikyuKin.Text         '請求金額(旧)
                    lblKonkaiTaxKbn.Text = ObjDr("KonkaiTaxKbn").ToString            '(今回)課税区分
                    lblKonkaiTaxRitsu.Text = ObjDr("KonkaiTaxRitsu").ToString        '(今回)消費税率
                    lblKonkaiTaxHasuShori.Text = ObjDr("KonkaiTaxHasuShori").ToString    '(今回)端数処理
                    lblTaxInfo.Text = "本データの税処理は"
                    ' A tax class of "0" is shown as 外税 and any other value as 内税; S_ReCalc
                    ' applies the same test when it decides whether to add tax.
                    If Trim(lblKonkaiTaxKbn.Text + "") = "0" Then
                        lblTaxInfo.Text = lblTaxInfo.Text + "外税"
                    Else
                        lblTaxInfo.Text = lblTaxInfo.Text + "内税"
                    End If
                    lblTaxInfo.Text = lblTaxInfo.Text + "です"


                    ' The helper sums payments for this customer that have not yet been added;
                    ' mode RadioButton1 of S_ReCalc subtracts this sum from the invoice amount.
                    lblNyukinTotalTemp.Text = P_NumFormatVB(P_GetTransDtUrikakeNyukinMikasanSum(InStrIndex), "#,##0")
                    txtYobiTxt1.Text = ""
                Else
                    '前回請求実績が存在しない場合

                    lblUrikakeDatUmu.Text = "0"

                    '前回請求日
                    lblSeikyuInfo.Text = "前回請求情報はありません。"

                    ' With no billing row, the target month starts blank and is filled first from
                    ' the table-wide maximum and then from the previous month.
                    lblKonkaiTargetYYYY.Text = ""
                    lblKonkaiTargetMM.Text = ""
                    '対象年月
                    ObjStrNum = P_GetMaxString(ObjStrTableName, "KonkaiTargetYYYY", "")
                    If ObjStrNum <> "" Then
                        lblKonkaiTargetYYYY.Text = ObjStrNum
                        ' The year read from the table is concatenated into the WHERE text of the
                        ' helper's query rather than bound as a parameter.
                        ObjStrNum = P_GetMaxString(ObjStrTableName, "KonkaiTargetMM", "WHERE(KonkaiTargetYYYY='" + lblKonkaiTargetYYYY.Text + "') ")
                        If ObjStrNum <> "" Then
                            lblKonkaiTargetMM.Text = ObjStrNum
                            If IsDate(lblKonkaiTargetYYYY.Text + "/" + lblKonkaiTargetMM.Text + "/01") = False Then
                                lblKonkaiTargetYYYY.Text = ""
                                lblKonkaiTargetMM.Text = ""
                            End If
                        End If
                    End If

                    If lblKonkaiTargetYYYY.Text = "" Then
                        ' Fallback is one month before today; the year is taken as characters 1–4
                        ' and the month as characters 5–6, so format code 201 must produce a
                        ' string laid out that way.
                        ObjStrNumFormat = P_DateFormat2(P_GetDateAddMonth(-1, P_GetDayOfNow(0)), 201)
                        lblKonkaiTargetYYYY.Text = P_GetStringLeft(ObjStrNumFormat, 4)
                        lblKonkaiTargetMM.Text = P_GetStringMid(ObjStrNumFormat, 5, 2)
                    End If

                    ' A customer without history starts every amount at zero, so the OLD baseline,
                    ' the boxes seeded below and the adjustment all begin at 0.
                    lblMaeSeikyuKin.Text = "0"       '前回請求賃
                    lblNukinKin.Text = "0"           '当月入金額
                    lblKurikoshiKin.Text = "0"       '繰越額
                    lblOkaiageKin.Text = "0"         '御買上額
                    lblSeikyuKin.Text = "0"          '請求金額
                    lblKonkaiSeikyuTaxKin.Text = "0"   '消費税額
                    lblMaeSeikyuKinOLD.Text = lblMaeSeikyuKin.Text       '前回請求賃(旧)
                    lblNukinKinOLD.Text = lblNukinKin.Text           '当月入金額(旧)
                    lblKurikoshiKinOLD.Text = lblKurikoshiKin.Text     '繰越金額(旧)
                    lblOkaiageKinOLD.Text = lblOkaiageKin.Text       '御買上額(旧)
                    lblKonkaiSeikyuTaxKinOLD.Text = lblKonkaiSeikyuTaxKin.Text '消費税額(旧)
                    lblSeikyuKinOLD.Text = lblSeikyuKin.Text         '請求金額(旧)

                    ' The tax rate, tax class and rounding rule come from P_GetZeiritu(1, ...);
                    ' the class is then normalised so that 0 gives "0" and any other value gives
                    ' "1".
                    ObjDblTaxRitsu = P_GetZeiritu(1, ObjIntTaxKbn, ObjIntTaxHasuShori)
                    lblKonkaiTaxKbn.Text = ObjDblTaxRitsu
                    If ObjIntTaxKbn = 0 Then
                        lblKonkaiTaxKbn.Text = "0"
                    Else
                        lblKonkaiTaxKbn.Text = "1"
                    End If
                    ' Numeric values are assigned to Text through VB's implicit conversion to
                    ' String.
                    lblKonkaiTaxRitsu.Text = ObjDblTaxRitsu           '(今回)消費税率
                    lblKonkaiTaxHasuShori.Text = ObjIntTaxHasuShori    '(今回)端数処理

                    lblTaxInfo.Text = "本データの税処理は"
                    If Trim(lblKonkaiTaxKbn.Text + "") = "0" Then
                        lblTaxInfo.Text = lblTaxInfo.Text + "外税"
                    Else
                        lblTaxInfo.Text = lblTaxInfo.Text + "内税"
                    End If
                    lblTaxInfo.Text = lblTaxInfo.Text + "です"

                    ' No billing history means no unapplied payments, so the amount that S_ReCalc
                    ' subtracts is 0.
                    lblNyukinTotalTemp.Text = "0"
                    txtEntryGaku.Text = "0"
                    txtYobiTxt1.Text = ""

                End If

                ' Colon-joined statements seed the editable boxes from the snapshots; txtEntryGaku
                ' starts equal to the invoice amount, so the first adjustment is zero (invoice
                ' "50,000" gives entry "50,000" and adjustment 0).
                txtKonkaiMaeSeikyuKin.Text = lblMaeSeikyuKinOLD.Text _
                    : txtKonkaiNukinKin.Text = lblNukinKinOLD.Text _
                    : txtKonkaiOkaiageKin.Text = lblOkaiageKinOLD.Text _
                    : txtKonkaiSeikyuTaxKin.Text = lblKonkaiSeikyuTaxKinOLD.Text _
                    : txtEntryGaku.Text = lblSeikyuKin.Text
                '請求情報
                '計算
                S_ReCalc()

                ' True only when a customer row was read and every control was filled without an
                ' exception; a missing or deleted customer leaves False.
                P_FormSet = True
            End If

        Catch ex As Exception
            ' The message carries the exception text, the full SQL and the function name; the
            ' second and third arguments are passed through to S_MsgBox unchanged.
            ComMjMsgBox.S_MsgBox(ex.Message.ToString + vbCrLf + "SQL=" + ObjStrSQL + vbCrLf + "P_FormSet ERR", "S", 1)
        End Try

        'リーダークローズ
        ObjDr.Close()

        'コマンドクローズ
        ObjCommand.Dispose()

    End Function

#End Region

#Region "計算処理"

    ''' <summary>
    ''' Two modes. With RadioButton1 checked, balance = invoice − unapplied payments, adjustment =
    ''' entered amount − invoice, and adjusted balance = balance + adjustment: for 50,000, 20,000
    ''' and 45,000 that gives a balance of 30,000, an adjustment of −5,000 and an adjusted balance
    ''' of 25,000. Otherwise the invoice is rebuilt from its edited parts and compared with the OLD
    ''' baseline.
    ''' </summary>
    Private Sub S_ReCalc()

        Dim ObjDblMaeSeikyuKin As Double '前回請求金額
        Dim ObjDblKonkaiSeikyuKin As Double '今回請求金額
        Dim ObjDblKonkaiSeikyuChoseiKin As Double '調整額
        Dim ObjDblEntryGaku As Double '調整後請求金額
        Dim ObjDblKurikoshi As Double '基本繰越額
        Dim ObjDblKonkaiZandaka As Double '今回残高

        Dim ObjDblMaeNukin As Double '前回入金額
        Dim ObjDblKonkaiMaeSeikyuKin As Double ' 前回請求賃
        Dim ObjDblNyuukinYoteiKin As Double ' 今回入金予定額
        Dim ObjDblOkaiageKin As Double ' 御買上額
        Dim ObjDblSeikyuTaxKin As Double ' 消費税額

        '再計算は一回でも行っていますか？
        If ObjBlnFirst = True Then
            ' While ObjBlnFirst is True nothing is recalculated and every label keeps the text it
            ' last had.
            Exit Sub
        End If

        If RadioButton1.Checked = True Then
            ' Label text is checked with IsNumeric before CDbl; blank or non-numeric text counts
            ' as 0 instead of throwing.
            If IsNumeric(Trim(lblSeikyuKin.Text + "")) = True Then
                ObjDblKonkaiSeikyuKin = CDbl(lblSeikyuKin.Text)
            Else
                ObjDblKonkaiSeikyuKin = 0
            End If
            If IsNumeric(Trim(lblNyukinTotalTemp.Text + "")) = True Then
                ObjDblMaeNukin = CDbl(lblNyukinTotalTemp.Text)
            Else
                ObjDblMaeNukin = 0
            End If
            ObjDblKonkaiZandaka = ObjDblKonkaiSeikyuKin - ObjDblMaeNukin
            lblZanTotalTemp.Text = P_NumFormatVB(ObjDblKonkaiZandaka.ToString, "#,##0")
            If IsNumeric(Trim(txtEntryGaku.Text + "")) = True Then
                ObjDblEntryGaku = CDbl(txtEntryGaku.Text)
            Else
                ObjDblEntryGaku = 0
            End If
            ' The adjustment is measured against the loaded invoice amount, so entering exactly
            ' that amount gives 0, which P_DataCheck rejects.
            ObjDblKonkaiSeikyuChoseiKin = ObjDblEntryGaku - ObjDblKonkaiSeikyuKin
            lblChoseiGaku.Text = P_NumFormatVB(ObjDblKonkaiSeikyuChoseiKin.ToString, "#,##0")
            lblChoseigoTemp.Text = P_NumFormatVB(ObjDblKonkaiSeikyuKin - ObjDblMaeNukin + ObjDblKonkaiSeikyuChoseiKin, "#,##0")
        Else
            ' Invalid boxes are reset to "0" on screen first, so the implicit String-to-Double
            ' assignments below do not fail on user input.
            If IsNumeric(Trim(txtKonkaiMaeSeikyuKin.Text + "")) = False Then txtKonkaiMaeSeikyuKin.Text = "0"
            If IsNumeric(Trim(txtKonkaiNukinKin.Text + "")) = False Then txtKonkaiNukinKin.Text = "0"
            If IsNumeric(Trim(txtKonkaiOkaiageKin.Text + "")) = False Then txtKonkaiOkaiageKin.Text = "0"
            If IsNumeric(Trim(txtKonkaiSeikyuTaxKin.Text + "")) = False Then txtKonkaiSeikyuTaxKin.Text = "0"
            '前回請求額
            If IsNumeric(Trim(lblSeikyuKinOLD.Text + "")) = False Then
                ObjDblMaeSeikyuKin = 0
            Else
                ' Assigning the trimmed text to a Double relies on implicit conversion; IsNumeric
                ' has already screened this label.
                ObjDblMaeSeikyuKin = Trim(lblSeikyuKinOLD.Text + "")
            End If
            ObjDblKonkaiMaeSeikyuKin = Trim(txtKonkaiMaeSeikyuKin.Text + "") '前回請求賃

            ObjDblNyuukinYoteiKin = Trim(txtKonkaiNukinKin.Text + "") '当月入金額
            ObjDblOkaiageKin = Trim(txtKonkaiOkaiageKin.Text + "") '御買上額
            ObjDblSeikyuTaxKin = Trim(txtKonkaiSeikyuTaxKin.Text + "") '消費税額

            ' Carry-over = previous invoice − payment this month; for example, 30,000 − 10,000
            ' gives 20,000.
            ObjDblKurikoshi = ObjDblKonkaiMaeSeikyuKin - ObjDblNyuukinYoteiKin

            ' With tax class "0", tax is added on top: 20,000 carry-over + 8,000 purchases + 800
            ' tax = 28,800. Otherwise the tax is treated as included: 20,000 + 8,000 = 28,000.
            If Trim(lblKonkaiTaxKbn.Text + "") = "0" Then
                '外税の場合
                ObjDblKonkaiSeikyuKin = ObjDblKurikoshi + ObjDblOkaiageKin + ObjDblSeikyuTaxKin '今回請求額
            Else
                '内税の場合
                ObjDblKonkaiSeikyuKin = ObjDblKurikoshi + ObjDblOkaiageKin
            End If

            ' The adjustment is the rebuilt invoice minus the loaded baseline, so an unchanged set
            ' of parts yields 0.
            ObjDblKonkaiSeikyuChoseiKin = ObjDblKonkaiSeikyuKin - ObjDblMaeSeikyuKin

            lblChoseiGaku.Text = P_NumFormatVB(ObjDblKonkaiSeikyuChoseiKin.ToString, "#,##0") '今回請求額（実額）

            ' In this branch ObjDblMaeNukin is never assigned and stays 0, so the adjusted balance
            ' shown equals the rebuilt invoice.
            lblChoseigoTemp.Text = P_NumFormatVB(ObjDblKonkaiSeikyuKin - ObjDblMaeNukin, "#,##0")
            ' The components are written back as formatted labels and lblSeikyuKin is overwritten,
            ' but the OLD labels stay fixed, so repeated recalculations always compare against the
            ' loaded values.
            lblMaeSeikyuKin.Text = P_NumFormatVB(ObjDblKonkaiMaeSeikyuKin.ToString, "#,##0")
            lblNukinKin.Text = P_NumFormatVB(ObjDblNyuukinYoteiKin.ToString, "#,##0")
            lblKurikoshiKin.Text = P_NumFormatVB(ObjDblKurikoshi.ToString, "#,##0")
            lblOkaiageKin.Text = P_NumFormatVB(ObjDblOkaiageKin.ToString, "#,##0")
            lblKonkaiSeikyuTaxKin.Text = P_NumFormatVB(ObjDblSeikyuTaxKin.ToString, "#,##0")
            lblSeikyuKin.Text = P_NumFormatVB(ObjDblKonkaiSeikyuKin.ToString, "#,##0")
        End If
    End Sub

    '********************************************************************************
    'データチェック処理
    '
    'PARAM     : INPUT     :   なし
    '
    'RETURN    : TRUE  - OK
    '          : FALSE - NG
    '   
    '********************************************************************************
    Private Function P_DataCheck() As Boolean

        ' ObjCurrent is declared as Object, so .text and .focus are resolved late-bound at run
        ' time on whichever control it holds.
        Dim ObjCurrent As Object
        Dim ObjStrMsg As String

        '初期値 False (エラー)
        P_DataCheck = False

        '前後スペースカット
        ObjCurrent = txtEntryGaku : ObjCurrent.text = Trim(ObjCurrent.text & Space(1))
        ObjCurrent = txtEntryGaku : ObjCurrent.text = Trim(ObjCurrent.text & Space(1))

        '入金額
        If P_CheckNumericWithName("入金額", ObjCurrent.text, 999999999, -999999999, 0, 1, "") = False Then
            ' The numeric check is given the field name 入金額 and the bounds 999999999 and
            ' -999999999; on failure focus returns to the amount box and the result stays False.
            ObjCurrent.focus()
            Exit Function
        End If
        '備考
        ObjCurrent = txtYobiTxt1 : ObjCurrent.text = Trim(ObjCurrent.text & Space(1))
        ' The note is checked with the field name 備考 and 20 passed to P_CheckString; on failure
        ' focus moves to the note box and the result stays False.
        If P_CheckString(ObjCurrent.text, 1, "備考", 20, False) = False Then
            ObjCurrent.focus()
            Exit Function
        End If

        ' This zero-adjustment test reads lblChoseiGaku as the last recalculation left it, before
        ' the check recalculation below; non-numeric text skips the test.
        If IsNumeric(Trim(lblChoseiGaku.Text + "")) = True Then
            If CDbl(lblChoseiGaku.Text) = 0 Then
                '調整額が0円の場合は警告
                ObjStrMsg = "調整金額が ０ 円です。" + vbCrLf + "調整しない場合は　中止([F11:中止])して下さい。"
                Call ComMjMsgBox.S_MsgBox(ObjStrMsg, "S", 1)
                txtEntryGaku.Focus()

                Exit Function
            End If
        End If

        '検算
        S_ReCalc()

        '調整後の現在の計算残高(③＋調整額)がマイナスの場合は警告
        If IsNumeric(Trim(lblChoseigoTemp.Text + "")) = True Then
            ' After the check recalculation, a negative adjusted balance needs confirmation, for
            ' example an adjusted balance of −3,000; answering no returns False and puts focus on
            ' the amount box.
            If CDbl(Trim(lblChoseigoTemp.Text + "")) < 0 Then
                If P_MsgYorN("調整後の現在の計算残高(③＋調整額)が" & vbCrLf & "マイナスになります。" & vbCrLf & "このまま設定してよろしいですか？", 1, 1) = False Then
                    txtEntryGaku.Focus()
                    Exit Function
                End If
            End If
        End If

        'OK
        P_DataCheck = True

    End Function

#End Region

End Class
