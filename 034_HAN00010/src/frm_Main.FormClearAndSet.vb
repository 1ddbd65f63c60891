Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' 販売データ画面：画面クリア・表示・入力可否・登録(F10)・キー操作・終了処理
''' </summary>
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '処理モード (PubIntJobMode)
    '  P_Update は 2:更新 3:追加 4:削除 のときだけ書き込む。Load は照会時に 1 を設定する。
    Private Const ModeNO_INIT As Integer = 0        '初期状態
    ''' <summary>
    ''' Mode 1 is the state S_CmdF10KeyRun switches to after a successful save, just before it
    ''' reloads the slip and locks the screen.
    ''' </summary>
    Private Const ModeNO_TEIGI As Integer = 1       '照会(表示のみ)
    Private Const ModeNO_HENSYU As Integer = 2      '変更
    ''' <summary>
    ''' S_CmdF10KeyRun, the Ctrl+F5 case in KeyDown and FormClosing treat only 2 and 3 as editing
    ''' states; mode 4 gets none of that handling here.
    ''' </summary>
    Private Const ModeNO_SHINKI As Integer = 3      '新規
    Private Const ModeNO_SAKUJO As Integer = 4      '削除

    '----------------------------------------------------------------------------------------------------
    '機能      : 画面の内容をクリアする
    '引数      : InClearMode : True = 全項目クリア / False = 顧客・請求先情報を残して伝票部分をクリア
    '----------------------------------------------------------------------------------------------------
    Private Sub S_FormClear(ByVal InClearMode As Boolean)

        '消費税情報をシステム設定から取得
        PubMyPrjDblZeiritsu = P_GetZeiritu(1, PubMyPrjIntZeishori, PubMyPrjIntHasuShori)

        '伝票部
        txtOrderNo.Text = "0"
        ' The order number and delete flag are reset to "0" rather than left empty, so later
        ' numeric reads of these boxes see zero.
        txtDeleteFlg.Text = "0"
        txtCreateInfo.Text = ""
        txtNyukinCnt.Text = "0"

        ' Each OLD box is cleared together with its current box, so both start empty until
        ' P_FormSet fills them with the same loaded value.
        txtDateEstimate.Text = ""
        txtDatePrintEstimate.Text = ""
        txtDateNoki.Text = ""
        txtDateOrder.Text = ""
        txtDateOrderOLD.Text = ""
        txtDateSaled.Text = ""
        txtDateSaledOLD.Text = ""
        txtDatePrintSeikyusho.Text = ""
        txtDatePrintSeikyushoOLD.Text = ""
        txtDatePrintNohinsho.Text = ""
        txtDateNyukinYotei.Text = ""
        txtDateNyukinKanryo.Text = ""
        txtDateNyukinKanryoOLD.Text = ""

        txtNotes.Text = ""
        txtNotesSecret.Text = ""
        txtMeisaiHeaderString.Text = ""

        '合計部
        lblTotalGijutsu.Text = "0"
        ' Only the labels are zeroed here; the detail and payment work behind them is cleared by
        ' the next two calls.
        lblTotalGijutsuGenka.Text = "0"
        lblTotalBuhin.Text = "0"
        lblTotalBuhinGenka.Text = "0"
        lblTotalSonota.Text = "0"
        lblTotalSonotaGenka.Text = "0"
        lblTotalZeiHoken.Text = "0"
        lblTotalZeiHokenGenka.Text = "0"
        lblTotalNebiki.Text = "0"
        lblTotalKazeiTaishoGaku.Text = "0"
        lblTotalHikazeiTaishoGaku.Text = "0"
        lblTotalKazeiTaishoGakuGenka.Text = "0"
        lblTotalHikazeiTaishoGakuGenka.Text = "0"
        lblTotalTaxGaku.Text = "0"
        lblTotalGokeiGaku.Text = "0"
        lblTotalNyukinGaku.Text = "0"

        '明細・入金ワーク
        Call MjMyPrj.S_ClearMeisaiWork(True)
        ' Both works are emptied on every clear, even when customer and billing data are kept, so
        ' a kept customer never carries over the previous slip's lines or payments.
        Call MjMyPrj.S_ClearNyukinWork()

        '車両情報
        PubStr車名 = "" : PubStr車種 = "" : PubStr型式 = "" : PubStr陸運局 = ""
        PubStr番号1 = "" : PubStr記号 = "" : PubStr番号2 = "" : PubStr車台番号 = ""
        PubStrSokoKyori = "" : PubStrKatashikiNo = "" : PubStrRuibetsuNo = ""
        PubStrShonenGengo = "" : PubStrShonenNen = "" : PubStrShonenTuki = ""
        PubStrDateShaken = "" : PubStrGendokiKatashiki = "" : PubStrDateToroku = ""
        ' The car id is reset to "0" while every other vehicle value becomes empty.
        PubStrCustomerCarId = "0"
        PubStrJikaJigyoKbn = "" : PubStrJidoshaShubetsu = "" : PubStrYouto = "" : PubStrShataiKeijoCD = ""
        ' The car display is refreshed only after all vehicle variables have been blanked, so it
        ' is built from empty values.
        Call S_FormSetInfoCar()

        '区分コンボ
        If CmbNyukinKbn.Items.Count > 0 Then CmbNyukinKbn.SelectedIndex = 0
        ' Each combo is moved to its first entry only when it has items; setting index 0 on an
        ' empty ComboBox throws ArgumentOutOfRangeException.
        If CmbReportType.Items.Count > 0 Then CmbReportType.SelectedIndex = 0
        If CmbHanbaiKbn.Items.Count > 0 Then CmbHanbaiKbn.SelectedIndex = 0
        If CmbUriageKbnNum3.Items.Count > 0 Then CmbUriageKbnNum3.SelectedIndex = 0
        If CmbMeisaiTankaShosu.Items.Count > 0 Then CmbMeisaiTankaShosu.SelectedIndex = 0

        ' With False, the customer, billing, branch and staff fields keep their values and only
        ' the slip, totals, works and vehicle data are reset.
        If InClearMode = True Then
            '顧客部
            txtCustomerCd.Text = "0"
            txtCutomerName.Text = ""
            txtCustomerKana.Text = ""
            txtCustomerGroupName.Text = ""
            txtCustomerStaffName.Text = ""
            txtCityCd.Text = "0"
            txtPostNo.Text = ""
            ObjstrOldPOST_NO = ""
            txtPrefName.Text = ""
            txtCityName.Text = ""
            txtChoikiName.Text = ""
            txtBanchi.Text = ""
            txtBuillName.Text = ""
            txtRoomNo.Text = ""
            txtTelNo.Text = ""
            txtTel_InSideNo.Text = ""
            txtTel_CellNo.Text = ""
            txtCustomerTel_FaxNo.Text = ""
            txtKbnCustomer.Text = "1"
            ' The customer-kind combo moves to its second entry only when it has at least two
            ' items. With fewer, it keeps whatever it already had, and that index is what gets
            ' saved as the previous index on the next line.
            If CmbKbnCustomer.Items.Count > 1 Then CmbKbnCustomer.SelectedIndex = 1
            PubObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex

            '請求先部
            txtBillKubun.Text = "1"
            txtBillKubunV.Text = ""
            txtBillKubun2YobiNum1.Text = "0"
            txtBillingKbnCustomerYobiNum2.Text = "0"
            lblBillKubunV2.Text = ""
            lblBillingCd.Text = "0"
            lblBillingNameALL.Text = ""
            txtBillShimeDay.Text = "0"
            txtBillingName.Text = ""
            txtBillingrKana.Text = ""
            txtBillingGroupName.Text = ""
            txtBillingStaffName.Text = ""
            txtBillingCityCd.Text = "0"
            txtBillingPostNo.Text = ""
            txtBillingPrefName.Text = ""
            txtBillingCityName.Text = ""
            txtBillingChoikiName.Text = ""
            txtBillingBanchi.Text = ""
            txtBillingBuillName.Text = ""
            txtBillingRoomNo.Text = ""
            txtBillingTelNo.Text = ""
            txtBillingTel_InSideNo.Text = ""
            txtBillingTel_CellNo.Text = ""
            txtTel_FaxNo.Text = ""

            ' Branch and staff are reset only in a full clear, so a partial clear keeps the last
            ' branch and staff chosen.
            If CmbBlanch.Items.Count > 0 Then CmbBlanch.SelectedIndex = 0
            If CmbStaff.Items.Count > 0 Then CmbStaff.SelectedIndex = 0
        End If

        ' The tax display runs after the rate, tax mode and rounding were read from the system
        ' setting at the start, so a cleared screen shows those and not the last slip's settings.
        Call S_FormSetInfoTax()
        lblInfo.Text = ""

    End Sub

    '----------------------------------------------------------------------------------------------------
    '機能      : 指定された伝票(整理№)をデータベースから読み込み画面と明細・入金ワークに設定する
    '返り値    : True = 表示成功 / False = 該当なし又はエラー
    '----------------------------------------------------------------------------------------------------
    Private Function P_FormSet(ByVal InStrIndex As String) As Boolean

        Dim ObjCmd As OleDbCommand
        Dim ObjDr As OleDbDataReader
        Dim StrWork() As String
        Dim IntIdx As Integer

        ' The result starts as False, so every early exit, the catch branch included, reports
        ' failure.
        P_FormSet = False

        ' Appending a space and trimming turns a Nothing argument into "", which fails IsNumeric.
        ' IsNumeric also accepts decimals, which CInt then rounds, so "7.5" queries OrderNo 8.
        If Not IsNumeric(Trim(InStrIndex & Space(1))) Then Exit Function

        Try
            '----- ヘッダー -----
            ObjCmd = New OleDbCommand("SELECT * FROM " & ObjStrTargetDataMain & " WHERE OrderNo = ?", ComMjOLE.PubCnDat)
            ' OleDb binds parameters by position to the ? placeholders; the name "OrderNo" is not
            ' what links the value to the query.
            ObjCmd.Parameters.Add(New OleDbParameter("OrderNo", CInt(Trim(InStrIndex & Space(1)))))
            ObjDr = ObjCmd.ExecuteReader()
            ' When no header row exists, nothing on the screen has been changed yet, so the caller
            ' still sees the previous contents along with False.
            If ObjDr.Read() = False Then
                ObjDr.Close()
                ObjCmd.Dispose()
                Exit Function
            End If

            txtOrderNo.Text = ObjDr("OrderNo").ToString()
            ' A missing or blank delete flag becomes "0", the same value S_FormClear sets.
            txtDeleteFlg.Text = Trim(ObjDr("DeleteFlg").ToString() & Space(1))
            If txtDeleteFlg.Text = "" Then txtDeleteFlg.Text = "0"

            txtDateEstimate.Text = ObjDr("DateEstimate").ToString()
            txtDatePrintEstimate.Text = ObjDr("DatePrintEstimate").ToString()
            txtDateOrder.Text = ObjDr("DateOrder").ToString()
            ' Each OLD box receives the value just loaded, keeping the date as read while the
            ' current box can be edited.
            txtDateOrderOLD.Text = txtDateOrder.Text
            txtDateSaled.Text = ObjDr("DateSaled").ToString()
            txtDateSaledOLD.Text = txtDateSaled.Text
            txtDatePrintNohinsho.Text = ObjDr("DatePrintNohinsho").ToString()
            txtDatePrintSeikyusho.Text = ObjDr("DatePrintSeikyusho").ToString()
            txtDatePrintSeikyushoOLD.Text = txtDatePrintSeikyusho.Text
            txtDateNyukinYotei.Text = ObjDr("DateNyukinYotei").ToString()
            txtDateNyukinKanryo.Text = ObjDr("DateNyukinKanryo").ToString()
            txtDateNyukinKanryoOLD.Text = txtDateNyukinKanryo.Text
            txtDateNoki.Text = ObjDr("DateNoki").ToString()

            ' The indexes found here are assigned as returned, unlike the staff combo below, which
            ' falls back to its first entry.
            CmbNyukinKbn.SelectedIndex = P_SearchComboCode(CInt(Val(ObjDr("NyukinKbn").ToString())), CmbNyukinKbn)
            CmbReportType.SelectedIndex = P_SearchComboCode(CInt(Val(ObjDr("ReportType").ToString())), CmbReportType)

            '合計部
            lblTotalNyukinGaku.Text = P_NumFormatVB(Val(ObjDr("TotalNyukinGaku").ToString()).ToString(), "#,##0")
            ' The stored header totals are shown as saved and are not recomputed from the detail
            ' rows; a DBNull column gives "" and Val turns that into 0.
            lblTotalGokeiGaku.Text = P_NumFormatVB(Val(ObjDr("TotalGokeiGaku").ToString()).ToString(), "#,##0")
            lblTotalKazeiTaishoGaku.Text = P_NumFormatVB(Val(ObjDr("TotalKazeiTaishoGaku").ToString()).ToString(), "#,##0")
            lblTotalHikazeiTaishoGaku.Text = P_NumFormatVB(Val(ObjDr("TotalHikazeiTaishoGaku").ToString()).ToString(), "#,##0")
            lblTotalKazeiTaishoGakuGenka.Text = P_NumFormatVB(Val(ObjDr("TotalKazeiTaishoGakuGenka").ToString()).ToString(), "#,##0")
            lblTotalHikazeiTaishoGakuGenka.Text = P_NumFormatVB(Val(ObjDr("TotalHikazeiTaishoGakuGenka").ToString()).ToString(), "#,##0")
            lblTotalTaxGaku.Text = P_NumFormatVB(Val(ObjDr("TotalTaxGaku").ToString()).ToString(), "#,##0")
            lblTotalGijutsu.Text = P_NumFormatVB(Val(ObjDr("TotalGijutsu").ToString()).ToString(), "#,##0")
            lblTotalBuhin.Text = P_NumFormatVB(Val(ObjDr("TotalBuhin").ToString()).ToString(), "#,##0")
            lblTotalSonota.Text = P_NumFormatVB(Val(ObjDr("TotalSonota").ToString()).ToString(), "#,##0")
            lblTotalZeiHoken.Text = P_NumFormatVB(Val(ObjDr("TotalZeiHoken").ToString()).ToString(), "#,##0")
            lblTotalNebiki.Text = P_NumFormatVB(Val(ObjDr("TotalNebiki").ToString()).ToString(), "#,##0")
            lblTotalGijutsuGenka.Text = P_NumFormatVB(Val(ObjDr("TotalGijutsuGenka").ToString()).ToString(), "#,##0")
            lblTotalBuhinGenka.Text = P_NumFormatVB(Val(ObjDr("TotalBuhinGenka").ToString()).ToString(), "#,##0")
            lblTotalSonotaGenka.Text = P_NumFormatVB(Val(ObjDr("TotalSonotaGenka").ToString()).ToString(), "#,##0")
            lblTotalZeiHokenGenka.Text = P_NumFormatVB(Val(ObjDr("TotalZeiHokenGenka").ToString()).ToString(), "#,##0")

            '伝票の税処理
            PubMyPrjDblZeiritsu = Val(ObjDr("TaxRitsu").ToString())
            ' The slip's own rate, tax mode and rounding overwrite the system values read in
            ' S_FormClear, so the tax display at the end shows the settings the slip was saved
            ' with.
            PubMyPrjIntZeishori = CInt(Val(ObjDr("TaxKbn").ToString()))
            PubMyPrjIntHasuShori = CInt(Val(ObjDr("TaxHasuShori").ToString()))

            '車両
            PubStr車名 = ObjDr("CarName").ToString()
            PubStr車種 = ObjDr("CarKindNm").ToString()
            PubStr型式 = ObjDr("Katashiki").ToString()
            PubStr陸運局 = ObjDr("RikuunKyoku").ToString()
            PubStr番号1 = ObjDr("NumPlateNum1").ToString()
            PubStr記号 = ObjDr("NumPlateKigo").ToString()
            PubStr番号2 = ObjDr("NumPlateNum2").ToString()
            PubStr車台番号 = ObjDr("ShadaiBango").ToString()
            PubStrSokoKyori = ObjDr("SokoKyori").ToString()
            PubStrKatashikiNo = ObjDr("KatashikiNo").ToString()
            PubStrRuibetsuNo = ObjDr("RuibetsuNo").ToString()
            PubStrShonenGengo = ObjDr("ShonenGengo").ToString()
            PubStrShonenNen = ObjDr("ShonenNen").ToString()
            PubStrShonenTuki = ObjDr("ShonenTuki").ToString()
            PubStrDateShaken = ObjDr("DateShaken").ToString()
            PubStrGendokiKatashiki = ObjDr("GendokiKatashiki").ToString()
            PubStrDateToroku = ObjDr("DateToroku").ToString()
            PubStrCustomerCarId = ObjDr("CustomerCarId").ToString()
            ' These four values are blanked on every load, so for a product kind other than 4, or
            ' a short YobiText2, none of them is left over from the previous slip.
            PubStrJikaJigyoKbn = "" : PubStrJidoshaShubetsu = "" : PubStrYouto = "" : PubStrShataiKeijoCD = ""
            If PubIntProductOfKind = 4 Then
                '予備文字２ = 自家用事業用区分 TAB 自動車種別 TAB 用途 TAB 車体形状
                StrWork = (ObjDr("YobiText2").ToString() & "").Split(ControlChars.Tab)
                ' Split always returns at least one element, so the first field is always taken
                ' and the others only when present. For example, "A" & Tab & "B" gives an upper
                ' bound of 1, which fills the first two and leaves Youto and the body-shape code
                ' empty.
                If UBound(StrWork) >= 0 Then PubStrJikaJigyoKbn = StrWork(0)
                If UBound(StrWork) >= 1 Then PubStrJidoshaShubetsu = StrWork(1)
                If UBound(StrWork) >= 2 Then PubStrYouto = StrWork(2)
                If UBound(StrWork) >= 3 Then PubStrShataiKeijoCD = StrWork(3)
            End If

            '顧客
            txtCustomerCd.Text = ObjDr("CustomerCd").ToString()
            txtCutomerName.Text = ObjDr("CutomerName").ToString()
            txtCustomerKana.Text = ObjDr("CustomerKana").ToString()
            txtCustomerGroupName.Text = ObjDr("CustomerGroupName").ToString()
            txtCustomerStaffName.Text = ObjDr("CustomerStaffName").ToString()
            txtCityCd.Text = ObjDr("CutomerCityCd").ToString()
            txtPostNo.Text = ObjDr("CutomerPostNo").ToString()
            ' The loaded postal code is also kept, trimmed, in ObjstrOldPOST_NO, the field
            ' S_FormClear empties in a full clear.
            ObjstrOldPOST_NO = Trim(txtPostNo.Text & Space(1))
            txtPrefName.Text = ObjDr("CutomerPrefName").ToString()
            txtCityName.Text = ObjDr("CutomerCityName").ToString()
            txtChoikiName.Text = ObjDr("CutomerChoikiName").ToString()
            txtBanchi.Text = ObjDr("CutomerBanchi").ToString()
            txtBuillName.Text = ObjDr("CutomerBuillName").ToString()
            txtRoomNo.Text = ObjDr("CutomerRoomNo").ToString()
            txtTelNo.Text = ObjDr("CutomerTelNo").ToString()
            txtTel_InSideNo.Text = ObjDr("CutomerTel_InSideNo").ToString()
            txtTel_CellNo.Text = ObjDr("CutomerTel_CellNo").ToString()
            txtCustomerTel_FaxNo.Text = ObjDr("CutomerTel_FaxNo").ToString()

            txtNotes.Text = ObjDr("Notes").ToString()
            txtNotesSecret.Text = ObjDr("NotesSecret").ToString()
            IntIdx = P_SearchComboCode(CInt(Val(ObjDr("StaffCd").ToString())), CmbStaff)
            ' A staff code that is not found (negative index) falls back to the first entry when
            ' the list has any; with an empty list, -1 is assigned and clears the selection.
            If IntIdx < 0 And CmbStaff.Items.Count > 0 Then IntIdx = 0
            CmbStaff.SelectedIndex = IntIdx

            '請求先
            txtBillKubun.Text = ObjDr("BillKubun").ToString()
            txtBillKubunV.Text = MjComTranslator.P_GetTransCommon("12", txtBillKubun.Text, 0)
            lblBillingCd.Text = ObjDr("BillingCd").ToString()
            txtBillingName.Text = ObjDr("BillingName").ToString()
            txtBillingrKana.Text = ObjDr("BillingrKana").ToString()
            txtBillingGroupName.Text = ObjDr("BillingGroupName").ToString()
            txtBillingStaffName.Text = ObjDr("BillingStaffName").ToString()
            txtBillingCityCd.Text = ObjDr("BillingCityCd").ToString()
            txtBillingPostNo.Text = ObjDr("BillingPostNo").ToString()
            txtBillingPrefName.Text = ObjDr("BillingPrefName").ToString()
            txtBillingCityName.Text = ObjDr("BillingCityName").ToString()
            txtBillingChoikiName.Text = ObjDr("BillingChoikiName").ToString()
            txtBillingBanchi.Text = ObjDr("BillingBanchi").ToString()
            txtBillingBuillName.Text = ObjDr("BillingBuillName").ToString()
            txtBillingRoomNo.Text = ObjDr("BillingRoomNo").ToString()
            txtBillingTelNo.Text = ObjDr("BillingTelNo").ToString()
            txtBillingTel_InSideNo.Text = ObjDr("BillingTel_InSideNo").ToString()
            txtBillingTel_CellNo.Text = ObjDr("BillingTel_CellNo").ToString()
            txtTel_FaxNo.Text = ObjDr("Tel_FaxNo").ToString()
            txtBillShimeDay.Text = ObjDr("BillShimeDay").ToString()
            txtBillKubun2YobiNum1.Text = ObjDr("YobiNum1").ToString()
            ' The combined billing label is built only when a billing name exists, joining name,
            ' group and staff with single spaces; an empty group gives two spaces in a row.
            If Trim(txtBillingName.Text & Space(1)) <> "" Then
                lblBillKubunV2.Text = MjComTranslator.P_GetTransCommon("12", txtBillKubun2YobiNum1.Text, 0)
                lblBillingNameALL.Text = txtBillingName.Text & Space(1) & txtBillingGroupName.Text & Space(1) & txtBillingStaffName.Text
            Else
                lblBillKubunV2.Text = ""
                lblBillingNameALL.Text = ""
            End If

            '区分
            CmbMeisaiTankaShosu.SelectedIndex = P_GetIndexInRange(ObjDr("MeisaiTankaShosu").ToString(), CmbMeisaiTankaShosu)
            ' These columns hold combo positions rather than codes, so they go through
            ' P_GetIndexInRange instead of a code search.
            CmbHanbaiKbn.SelectedIndex = P_GetIndexInRange(ObjDr("HanbaiKbn").ToString(), CmbHanbaiKbn)
            CmbUriageKbnNum3.SelectedIndex = P_GetIndexInRange(ObjDr("YobiNum3").ToString(), CmbUriageKbnNum3)
            txtMeisaiHeaderString.Text = ObjDr("YobiText1").ToString()
            txtKbnCustomer.Text = ObjDr("KbnCustomer").ToString()
            IntIdx = P_SearchComboCode(CInt(Val(txtKbnCustomer.Text)), CmbKbnCustomer)
            ' When the customer kind code is not found, the combo keeps its previous selection,
            ' and that selection is what the next line records as the previous index.
            If IntIdx >= 0 Then CmbKbnCustomer.SelectedIndex = IntIdx
            PubObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex

            ' The create/update line is display text only, built from the four audit columns.
            txtCreateInfo.Text = "作成:" & ObjDr("CreateDay").ToString() & Space(1) & ObjDr("CreateUser").ToString() _
                               & "  更新:" & ObjDr("UpdateDay").ToString() & Space(1) & ObjDr("UpdateUser").ToString()

            ' The header reader is closed before the next command runs on the same connection.
            ObjDr.Close()
            ObjCmd.Dispose()

            '----- 明細 -----
            Call MjMyPrj.S_ClearMeisaiWork(True)
            ' Rows are read in BlcNo order, so the detail work is filled in block order.
            ObjCmd = New OleDbCommand("SELECT * FROM " & ObjStrTargetDataMember & " WHERE OrderNo = ? ORDER BY BlcNo", ComMjOLE.PubCnDat)
            ObjCmd.Parameters.Add(New OleDbParameter("OrderNo", CInt(Trim(InStrIndex & Space(1)))))
            ObjDr = ObjCmd.ExecuteReader()
            Do While ObjDr.Read()
                ' Each row is appended first and then written at PubIntMemberMax, so the append
                ' must leave that index pointing at the new slot.
                Call MjMyPrj.S_AppendMeisaiWork(True)
                PubIntMfShohinIdKey(PubIntMemberMax) = CInt(Val(ObjDr("MfShohinIdKey").ToString()))
                PubStrGrp1(PubIntMemberMax) = ObjDr("Grp1").ToString()
                PubStrGrp2(PubIntMemberMax) = ObjDr("Grp2").ToString()
                PubStrGrp3(PubIntMemberMax) = ObjDr("Grp3").ToString()
                PubStrGrp4(PubIntMemberMax) = ObjDr("Grp4").ToString()
                PubStrHINMEI(PubIntMemberMax) = ObjDr("HINMEI").ToString()
                PubStrHINMEI_KANA(PubIntMemberMax) = ObjDr("HINMEI_KANA").ToString()
                PubStrHINMEI_HIDE(PubIntMemberMax) = ObjDr("HINMEI_HIDE").ToString()
                PubStrHINMEI_NOTE(PubIntMemberMax) = ObjDr("HINMEI_NOTE").ToString()
                PubDblPRICE(PubIntMemberMax) = Val(ObjDr("PRICE").ToString())
                PubDblSP_PRICE1(PubIntMemberMax) = Val(ObjDr("SP_PRICE1").ToString())
                PubDblSP_PRICE2(PubIntMemberMax) = Val(ObjDr("SP_PRICE2").ToString())
                PubDblGENKA(PubIntMemberMax) = Val(ObjDr("GENKA").ToString())
                PubDblSuryo(PubIntMemberMax) = Val(ObjDr("Suryo").ToString())
                PubDblTotalPRICE(PubIntMemberMax) = Val(ObjDr("TotalPRICE").ToString())
                PubDblTotalSP_PRICE1(PubIntMemberMax) = Val(ObjDr("TotalSP_PRICE1").ToString())
                PubDblTotalSP_PRICE2(PubIntMemberMax) = Val(ObjDr("TotalSP_PRICE2").ToString())
                PubDblTotalGENKA(PubIntMemberMax) = Val(ObjDr("TotalGENKA").ToString())
                PubStrUNIT_NM(PubIntMemberMax) = ObjDr("UNIT_NM").ToString()
                PubDblMIN_UNIT(PubIntMemberMax) = Val(ObjDr("MIN_UNIT").ToString())
                PubIntMAX_SHOSU(PubIntMemberMax) = CInt(Val(ObjDr("MAX_SHOSU").ToString()))
                PubMyPrjIntKazeiKbn(PubIntMemberMax) = CInt(Val(ObjDr("KazeiKbn").ToString()))
                PubMyPrjIntTaxHoho(PubIntMemberMax) = CInt(Val(ObjDr("TaxHoho").ToString()))
                PubMyPrjDblTaxRitsu(PubIntMemberMax) = Val(ObjDr("TaxRitsu").ToString())
                PubIntZaikoKanriKbn(PubIntMemberMax) = CInt(Val(ObjDr("ZaikoKanriKbn").ToString()))
                PubDblYobiNum1(PubIntMemberMax) = Val(ObjDr("YobiNum1").ToString())
                PubDblYobiNum2(PubIntMemberMax) = Val(ObjDr("YobiNum2").ToString())
                PubDblYobiNum3(PubIntMemberMax) = Val(ObjDr("YobiNum3").ToString())
                PubStrYobiText1(PubIntMemberMax) = ObjDr("YobiText1").ToString()
                PubStrYobiText2(PubIntMemberMax) = ObjDr("YobiText2").ToString()
                PubStrYobiText3(PubIntMemberMax) = ObjDr("YobiText3").ToString()

                '変更前の明細(在庫移動の戻し用)
                PubIntMfShohinIdKeyOLD(UBound(PubIntMfShohinIdKeyOLD)) = PubIntMfShohinIdKey(PubIntMemberMax)
                ' The OLD arrays are written at their own upper bound rather than at
                ' PubIntMemberMax, so they stay in step only if each append grows them by one as
                ' well.
                PubDblSuryoOLD(UBound(PubDblSuryoOLD)) = PubDblSuryo(PubIntMemberMax)
                PubIntZaikoKanriKbnOLD(UBound(PubIntZaikoKanriKbnOLD)) = PubIntZaikoKanriKbn(PubIntMemberMax)
            Loop
            ObjDr.Close()
            ObjCmd.Dispose()

            '----- 入金 -----
            Call MjMyPrj.S_ClearNyukinWork()
            ' The payment history is loaded with the same order number and BlcNo ordering as the
            ' detail rows.
            ObjCmd = New OleDbCommand("SELECT * FROM " & ObjStrTargetDataNyukin & " WHERE OrderNo = ? ORDER BY BlcNo", ComMjOLE.PubCnDat)
            ObjCmd.Parameters.Add(New OleDbParameter("OrderNo", CInt(Trim(InStrIndex & Space(1)))))
            ObjDr = ObjCmd.ExecuteReader()
            Do While ObjDr.Read()
                Call MjMyPrj.S_AppendNyukinWork()
                PubStrDateNyukin(PubIntNyuKinRirekiMax) = ObjDr("DateNyukin").ToString()
                PubDblNyukinGaku(PubIntNyuKinRirekiMax) = Val(ObjDr("NyukinGaku").ToString())
                PubIntNyukinKbn(PubIntNyuKinRirekiMax) = CInt(Val(ObjDr("NyukinKbn").ToString()))
                PubIntNyukinBlcNo(PubIntNyuKinRirekiMax) = CInt(Val(ObjDr("BlcNo").ToString()))
                PubStrCreateDay(PubIntNyuKinRirekiMax) = ObjDr("CreateDay").ToString()
                PubStrCreateUser(PubIntNyuKinRirekiMax) = ObjDr("CreateUser").ToString()
            Loop
            ObjDr.Close()
            ObjCmd.Dispose()
            ' The payment count box shows PubIntNyuKinRirekiMax as it stands after the loop.
            txtNyukinCnt.Text = CStr(PubIntNyuKinRirekiMax)

        Catch ex As Exception
            ' On any exception the function returns False with the error flag and log text set.
            ' Fields assigned before the failure keep their new values, and the car and tax
            ' displays below are skipped.
            ComMjVariable.PubStrCtrl001 = "ER"
            ComMjVariable.PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " P_FormSet"
            Exit Function
        End Try

        ' The car and tax displays are refreshed only after all three reads succeed, from the
        ' vehicle and tax variables just loaded.
        Call S_FormSetInfoCar()
        Call S_FormSetInfoTax()

        P_FormSet = True

    End Function

    ''' <summary>
    ''' 保存されている SelectedIndex をコンボの範囲に収める(範囲外は 0)
    ''' </summary>
    Private Function P_GetIndexInRange(ByVal InStrValue As String, ByVal InCmb As ComboBox) As Integer
        Dim IntIdx As Integer
        ' A non-numeric or empty value gives 0 through Val.
        IntIdx = CInt(Val(InStrValue & ""))
        ' An index outside the list falls back to 0, or to -1 when the combo is empty. For
        ' example, a stored "5" on a three-item combo selects the first item.
        If IntIdx < 0 Or IntIdx > InCmb.Items.Count - 1 Then
            IntIdx = If(InCmb.Items.Count > 0, 0, -1)
        End If
        Return IntIdx
    End Function

    '----------------------------------------------------------------------------------------------------
    '機能      : フォーム部品の入力可否設定を行う
    '引数      : InReadOnlyMode（True : 読込のみ、False : 更新あり）
    '----------------------------------------------------------------------------------------------------
    Private Sub S_FormReadOnly(ByVal InReadOnlyMode As Boolean)

        Dim WvarEnabled As Boolean
        Dim ObjTxt As TextBox
        Dim ObjCmb As ComboBox

        ' One flag drives everything below: it is True when editing is allowed.
        WvarEnabled = Not InReadOnlyMode

        '入力項目
        For Each ObjTxt In New TextBox() {txtDateEstimate, txtDateNoki, txtDateOrder, txtDateSaled, txtDateNyukinYotei, _
                                          txtCutomerName, txtCustomerKana, txtCustomerGroupName, txtCustomerStaffName, _
                                          txtPostNo, txtChoikiName, txtBanchi, txtBuillName, txtRoomNo, _
                                          txtTelNo, txtTel_InSideNo, txtCustomerTel_FaxNo, txtTel_CellNo, _
                                          txtMeisaiHeaderString, txtNotes, txtNotesSecret, txtDatePrintSeikyusho}
            ' Text boxes are made ReadOnly instead of disabled, so their contents stay selectable
            ' while locked, and TabStop is turned off so Tab skips them.
            ObjTxt.ReadOnly = InReadOnlyMode
            ObjTxt.TabStop = WvarEnabled
        Next

        For Each ObjCmb In New ComboBox() {CmbNyukinKbn, CmbReportType, CmbHanbaiKbn, CmbUriageKbnNum3, CmbKbnCustomer, _
                                           CmbBlanch, CmbStaff, CmbMeisaiTankaShosu}
            ' ComboBox has no ReadOnly property, so combos are disabled instead.
            ObjCmb.Enabled = WvarEnabled
            ObjCmb.TabStop = WvarEnabled
        Next

        '入金完了日は入金入力で設定する
        txtDateNyukinKanryo.ReadOnly = True
        ' The payment-completed date is locked in both modes.
        txtDateNyukinKanryo.TabStop = False

        '内部項目は常に入力不可
        txtOrderNo.ReadOnly = True
        ' These boxes are locked in both modes but keep their TabStop setting.
        txtCustomerCd.ReadOnly = True
        txtPrefName.ReadOnly = True
        txtCityName.ReadOnly = True

        '個人の場合は所属名・担当者名を入力不可
        If WvarEnabled And Trim(P_GetTextFrmComboBox(CmbKbnCustomer.Text & Space(1)) & Space(1)) = "個人" Then
            ' Group and staff names are disabled only while editing and only when the customer
            ' kind text is 個人; in read-only mode or for any other kind they are enabled again, and
            ' the loop above has already made them ReadOnly there.
            txtCustomerGroupName.Enabled = False
            txtCustomerStaffName.Enabled = False
        Else
            txtCustomerGroupName.Enabled = True
            txtCustomerStaffName.Enabled = True
        End If

        '編集用ボタン
        CmdGetCustomerMf.Enabled = WvarEnabled
        CmdSetCarF6.Enabled = WvarEnabled
        CmdSetNebikiF8.Enabled = WvarEnabled
        CmdBtnCtrlF5PostNo.Enabled = WvarEnabled
        ' The payment and detail buttons stay enabled even in read-only mode.
        CmdSetNyukinF8.Enabled = True
        CmdSetMeisaiF7.Enabled = True

        'ファンクションキー
        CmdFkey2.Enabled = InReadOnlyMode
        ' F2 and F9 work only in read-only mode, and F5, F10 and F11 only while editing, so the
        ' two groups are never available together.
        CmdFkey5.Enabled = WvarEnabled
        CmdFkey9.Enabled = InReadOnlyMode
        CmdFkey10.Enabled = WvarEnabled
        CmdFkey11.Enabled = WvarEnabled

        If WvarEnabled Then
            ' Focus moves to the estimate date only when editing is allowed.
            txtDateEstimate.Focus()
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------
    '機能      : 【F10】登録(新規・変更)
    '----------------------------------------------------------------------------------------------------
    Private Sub S_CmdF10KeyRun()

        Dim DispText As String

        ' Nothing runs when F10 is disabled, hidden or has a blank caption, so the key press does
        ' nothing outside editing.
        If Me.CmdFkey10.Enabled = False Or Me.CmdFkey10.Visible = False Or Trim(Me.CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If

        ' Only new (3) and change (2) modes can save; delete mode does not pass this check.
        If PubIntJobMode <> ModeNO_HENSYU And PubIntJobMode <> ModeNO_SHINKI Then
            Exit Sub
        End If

        '----- 入力チェック -----
        If Trim(txtCutomerName.Text & Space(1)) = "" Then
            ' The customer name is the only required field checked before saving; an empty or
            ' all-space name stops the save and puts focus on it.
            ComMjMsgBox.S_MsgBox("顧客名を入力して下さい。", "S", 1)
            S_SetInfoLabel("顧客名を入力して下さい", Color.Red, True)
            txtCutomerName.Focus()
            Exit Sub
        End If

        '----- データベース登録 -----
        If P_Update() = False Then
            ' On a failed save the mode and screen stay as they are, so the user can press F10
            ' again or stop with F11.
            DispText = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            ComMjMsgBox.S_MsgBox(DispText, "S", 1)
            S_SetInfoLabel(DispText, Color.Red, True)
            Exit Sub
        End If

        ' The message is chosen before the mode changes below, because the mode is what tells a
        ' new slip from a changed one.
        If PubIntJobMode = ModeNO_SHINKI Then
            DispText = "追加 しました。"
        Else
            DispText = "更新 しました。"
        End If

        '----- 登録後の再表示(照会モード) -----
        PubIntJobMode = ModeNO_TEIGI
        ' The slip is read back from the database using the number in txtOrderNo. If the read
        ' fails, only a message is shown, and the screen is still locked and the success message
        ' still follows.
        If P_FormSet(Trim(txtOrderNo.Text & Space(1))) = False Then
            ComMjMsgBox.S_MsgBox("データ表示失敗", "S", 1)
        End If
        Me.Text = ObjstrFrmTitla & " 照会 モード"
        S_FormReadOnly(True)
        ' The F3 caption is switched back only when PubInJobCtrlHAN00010 is 1.
        If PubInJobCtrlHAN00010 = 1 Then
            CmdFkey3.Text = ObjCnStrF3Shinki
        End If

        ComMjMsgBox.S_MsgBox(DispText, "I", 1)
        S_SetInfoLabel(DispText, Color.Blue, False)

    End Sub

    ''' <summary>
    ''' ファンクションキー(F1～F12, CTRL+F5)を各ボタンの処理へ振り分ける
    ''' </summary>
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Only F-keys pressed alone are dispatched; other keys leave without setting Handled, so
        ' they reach the focused control as usual.
        If e.Modifiers = Keys.None Then
            Select Case e.KeyCode
                Case Keys.F1 : Call CmdFkey_Click(CmdFkey1, e)
                Case Keys.F2 : Call CmdFkey_Click(CmdFkey2, e)
                Case Keys.F3 : Call CmdFkey_Click(CmdFkey3, e)
                Case Keys.F4 : Call CmdFkey_Click(CmdFkey4, e)
                Case Keys.F5 : Call CmdFkey_Click(CmdFkey5, e)
                Case Keys.F6 : Call CmdFkey_Click(CmdFkey6, e)
                Case Keys.F7 : Call CmdFkey_Click(CmdFkey7, e)
                Case Keys.F8 : Call CmdFkey_Click(CmdFkey8, e)
                Case Keys.F9 : Call CmdFkey_Click(CmdFkey9, e)
                Case Keys.F10 : Call CmdFkey_Click(CmdFkey10, e)
                Case Keys.F11 : Call CmdFkey_Click(CmdFkey11, e)
                Case Keys.F12 : Call CmdFkey_Click(CmdFkey12, e)
                Case Else : Exit Sub
            End Select
            ' Handled is set after dispatch, so the F-key is not processed further by the control.
            e.Handled = True
        ElseIf e.Modifiers = Keys.Control Then
            Select Case e.KeyCode
                Case Keys.F5
                    '〒辞書
                    If PubIntJobMode = ModeNO_HENSYU Or PubIntJobMode = ModeNO_SHINKI Then
                        ' Ctrl+F5 reaches its handler only in change or new mode, but the next
                        ' line marks it handled in every mode.
                        Call CmdFkey_ClickCTRL(CmdFkey5, e)
                    End If
                    e.Handled = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' F10 はメニューの起動に使われるため、ここで登録処理へ回す
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' keyData carries the modifier keys, so only plain F10 is caught here; Ctrl+F10 or
        ' Shift+F10 go to the base class.
        If keyData = Keys.F10 Then
            Call CmdFkey_Click(CmdFkey10, EventArgs.Empty)
            ' Returning True marks the key as processed, so the menu activation that F10 triggers
            ' by default does not happen.
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' 入力中(新規・変更)は[F11:中止]で中止するまで閉じない
    ''' </summary>
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user is checked; closes for any other reason are not
        ' stopped.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        If PubIntJobMode = ModeNO_HENSYU Or PubIntJobMode = ModeNO_SHINKI Then
            ' Answering No cancels the close and keeps the entered data on screen.
            If ComMjMsgBox.P_MsgYorN("入力中のデータは保存されません。" & vbCrLf & "終了しますか？", 1, 1) = False Then
                e.Cancel = True
                Exit Sub
            End If
            ' The mode is reset after the user agrees, so the unsaved-data check does not run
            ' again for this close.
            PubIntJobMode = ModeNO_INIT
        End If
    End Sub

    ''' <summary>
    ''' 終了処理：次回の表示で Load から作り直すため破棄する
    ''' </summary>
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'ShowDialog が戻った後で破棄する(Load 中の Close から直接破棄すると ShowDialog が破棄済み例外になる)
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Dispose))
    End Sub

End Class
