Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' faMain: the car-sale estimate/order data form the main menu opens (Btn1_01 with PubIntCtrl002 = 1, Btn1_02S with 32;
''' ComFrmDtShahanLine opens it with 3, 4, 11 for the deal in PubStrSelectIndex1). It stands nowhere in the source;
''' this is its plainest working form, written from its callers and the files beside it:
''' the car-sale data lives in MjVariable's slot-1 globals (S_WorkInit / S_SetForm_fMainFrmWork / S_WorkSetFrmMainForm /
''' S_ReCalc_fMain), the sub-forms fSalecar, fTradein, fAccessories, fShokeihi, fKappu read and write them, the tables
''' TblDtShahanMain / SubSaleCar / SubNotes hold them, and the reports print them through RptForm.
''' </summary>
Public Class faMain

    '呼び出しモード（PubIntCtrl002 の値）
    Private ObjIntMode As Integer

    '保存する列と MjVariable の変数（表名, 列名, 変数名）
    Private Shared ReadOnly ObjStrSaveMap As String(,) = { _
        {"TblDtShahanMain", "DateEstimate", "PubStr見積日付"}, _
        {"TblDtShahanMain", "DateOrder", "PubStr注文日付"}, _
        {"TblDtShahanMain", "CutomerName", "PubStrW氏名"}, _
        {"TblDtShahanMain", "SharyoHontaiKin", "PubDecSharyoHontaiKin"}, _
        {"TblDtShahanMain", "SharyoHontaiTaxRitsu", "PubDblSharyoHontaiTaxRitsu"}, _
        {"TblDtShahanMain", "SharyoHontaiTaxKin", "PubDecSharyoHontaiTaxKin"}, _
        {"TblDtShahanMain", "SahryoHontaiKazeiTaishoKin", "PubDecSahryoHontaiKazeiTaishoKin"}, _
        {"TblDtShahanMain", "Yobi1Kin", "PubDecYobi1Kin"}, _
        {"TblDtShahanMain", "Yobi2Name", "PubStr予備2"}, _
        {"TblDtShahanMain", "Yobi2Kin", "PubDecYobi2Money"}, _
        {"TblDtShahanMain", "Yobi2TaxKin", "PubDecYobi2TaxKin"}, _
        {"TblDtShahanMain", "Yobi2TaxRitsu", "PubDblYobi2TaxRitsu"}, _
        {"TblDtShahanMain", "FuzokuhinKin", "PubDecFuzokuhinKin"}, _
        {"TblDtShahanMain", "FuzokuhinTaxKin", "PubDecFuzokuhinTaxKin"}, _
        {"TblDtShahanMain", "FuzokuhinTaxRitsu", "PubDblFuzokuhinTaxRitsu"}, _
        {"TblDtShahanMain", "TokubetsuKin", "PubDecTokubetsuKin"}, _
        {"TblDtShahanMain", "TokubetsuTaxKin", "PubDecTokubetsuTaxKin"}, _
        {"TblDtShahanMain", "TokubetsuTaxRitsu", "PubDblTokubetsuTaxRitsu"}, _
        {"TblDtShahanMain", "GenkinHanbaiKakakuKin", "PubDecGenkinHanbaiKakakuKin"}, _
        {"TblDtShahanMain", "ShohiyoKazeiTotalKin", "PubDecShohiyoKazeiTotalKin"}, _
        {"TblDtShahanMain", "ShohiyoKazeiTaxKin", "PubDecShohiyoKazeiTaxKin"}, _
        {"TblDtShahanMain", "ShohiyouKazeiTaxRitsu", "PubDblShohiyouKazeiTaxRitsu"}, _
        {"TblDtShahanMain", "ShohiyoHiKazeiTotalKin", "PubDecShohiyoHikazeiTotalKin"}, _
        {"TblDtShahanMain", "ShohiyouTotalKin", "PubDecShohiyoAllTotalKin"}, _
        {"TblDtShahanMain", "TaxTotalKin", "PubDecTaxAllTotalKin"}, _
        {"TblDtShahanMain", "All_TotalKin", "PubDecSogokeiKin"}, _
        {"TblDtShahanMain", "KazeiJigyoshaShitadorishaTaxKin", "PubDecShitadorishaTaxKin"}, _
        {"TblDtShahanMain", "PayGenKin", "PubDecW現金"}, _
        {"TblDtShahanMain", "PayMoshikomiKin", "PubDecW申込金"}, _
        {"TblDtShahanMain", "PayKappuMotoKin", "PubDecW割賦元金"}, _
        {"TblDtShahanMain", "PayAllKin", "PubDecW支払金合計"}, _
        {"TblDtShahanMain", "ShitadoriKakaku", "PubDecW下取車価格"}, _
        {"TblDtShahanMain", "CustomerYosan", "PubDecWご予算"}, _
        {"TblDtShahanSubSaleCar", "CarName", "PubStr車名"}, _
        {"TblDtShahanSubSaleCar", "CarKindNm", "PubStr車種"}, _
        {"TblDtShahanSubSaleCar", "GradeType", "PubStrグレード"}, _
        {"TblDtShahanSubSaleCar", "BodyColor", "PubStr塗色"}, _
        {"TblDtShahanSubSaleCar", "ShadaiBango", "PubStr車台番号"}, _
        {"TblDtShahanSubSaleCar", "RikuunKyoku", "PubStr陸運局"}, _
        {"TblDtShahanSubSaleCar", "ShinChuKbn", "PubStr新中区分"}, _
        {"TblDtShahanSubSaleCar", "Nenshiki_Keishiki", "PubStrNenshiki_Keishiki"}, _
        {"TblDtShahanSubSaleCar", "SokoKyori", "PubStrSokoKyori"}, _
        {"TblDtShahanSubSaleCar", "DateShaken", "PubStr車検有効期限"}, _
        {"TblDtShahanSubSaleCar", "DateNoki", "PubStr希望納期"}, _
        {"TblDtShahanSubNotes", "Notes", "PubStrNotes"}, _
        {"TblDtShahanSubNotes", "CutomerPostNo", "PubStrCutomerPostNo"}, _
        {"TblDtShahanSubNotes", "CutomerPrefName", "PubStrCutomerPrefName"}, _
        {"TblDtShahanSubNotes", "CutomerCityName", "PubStrCutomerCityName"}, _
        {"TblDtShahanSubNotes", "CutomerTelNo", "PubStrCutomerTelNo"}, _
        {"TblDtShahanSubNotes", "CutomerTel_FaxNo", "PubStrCutomerTel_FaxNo"}}

    Private Sub faMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ObjIntMode = PubIntCtrl002

        '消費税設定を読み、作業領域を初期化
        Call f_SetTax.S_LoadTaxSetting()
        Call S_WorkInit(1)

        Select Case ObjIntMode
            Case 1, 32
                '新規（1:見積, 32:注文）
                PubIntJobMode = 2
                If ObjIntMode = 32 Then PubStr注文日付(1) = MjComStringProc.P_DateFormat(4, Date.Today)
            Case Else
                '変更・参照（選択された№）
                PubIntJobMode = 3
                If P_ShahanRead(Trim(PubStrSelectIndex1 & "")) = False Then
                    MsgBox("車販データが見つかりません。", MsgBoxStyle.Exclamation)
                End If
        End Select

        If ObjIntMode = 32 Or ObjIntMode = 4 Then
            Me.Text = "車販注文データ"
        Else
            Me.Text = "車販見積データ"
        End If

        Call S_SetForm_fMainFrmWork()
        Call S_ShowCaption()

    End Sub

    Private Sub faMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'メニューは開く前に隠れているので、閉じたらメニューに戻る（開いているメニューを表に出す）
        Dim Frm As Form
        For Each Frm In Application.OpenForms.Cast(Of Form)().ToList()
            If TypeOf Frm Is faMainMenu Then Frm.Show()
        Next Frm
        '次に開くときは新しい画面で Load から始める
        Me.Dispose()
    End Sub

    '顧客欄は faMain で直接入力する（作業領域へ写す）
    Private Sub S_CustomerToWork()
        PubStrW氏名(1) = txtCustomerName.Text
        PubStrCutomerPostNo(1) = txtCustomerPostNo.Text
        PubStrCutomerPrefName(1) = txtCustomerAdress1.Text
        PubStrCutomerCityName(1) = txtCustomerAdress2.Text
        PubStrCutomerTelNo(1) = txtCustomerTel.Text
        PubStrCutomerTel_FaxNo(1) = txtCustomerFax.Text
        PubStr車名(1) = txtCarShamei.Text
        PubStr車種(1) = txtCarShashu.Text
    End Sub

    '画面 → 作業領域 → 再計算
    Friend Sub S_FormToWork()
        Call S_WorkSetFrmMainForm()
        Call S_CustomerToWork()
        Call S_ReCalc_fMain(False)
        Call S_WorkSetFrmMainForm()
    End Sub

    Private Sub S_ShowCaption()
        lblCaption.Text = "№ " & PubStr_OrderNo(1) & "　" & Me.Text
    End Sub

    Private Sub CmdSubForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CmdSalecar.Click, CmdTradein.Click, CmdAccessories.Click, CmdShokeihi.Click, CmdKappu.Click

        Call S_FormToWork()
        Select Case CType(sender, Control).Name
            Case CmdSalecar.Name : fSalecar.ShowDialog()
            Case CmdTradein.Name : fTradein.ShowDialog()
            Case CmdAccessories.Name : fAccessories.ShowDialog()
            Case CmdShokeihi.Name : fShokeihi.ShowDialog()
            Case CmdKappu.Name : fKappu.ShowDialog()
        End Select
        '子画面が作業領域を書き換えたので画面に戻す
        Call S_SetForm_fMainFrmWork()
        Call S_ReCalc_fMain(False)
        Me.Activate()
    End Sub

    Private Sub CmdRecalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRecalc.Click
        Call S_FormToWork()
        Call S_SetForm_fMainFrmWork()
    End Sub

    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Call S_FormToWork()
        If P_ShahanSave() = True Then
            Call S_ShowCaption()
            MsgBox("保存しました。（№ " & PubStr_OrderNo(1) & "）", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub CmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CmdPrintEst.Click, CmdPrintEstAE.Click, CmdPrintEstAO.Click, CmdPrintOrd.Click
        Select Case CType(sender, Control).Name
            Case CmdPrintEstAE.Name : Call S_PrintReport(1)
            Case CmdPrintEstAO.Name : Call S_PrintReport(2)
            Case CmdPrintEst.Name : Call S_PrintReport(3)
            Case CmdPrintOrd.Name : Call S_PrintReport(4)
        End Select
    End Sub

    '帳票を RptForm のプレビューで開く（1:見積AE 2:見積AO 3:見積白紙 4:注文書）
    Friend Sub S_PrintReport(ByVal InIntReportType As Integer)
        Call S_FormToWork()
        PubIntReportType = InIntReportType
        My.Forms.RptForm.ShowDialog()
        My.Forms.RptForm.Dispose()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Shared Function P_WorkField(ByVal InStrName As String) As System.Reflection.FieldInfo
        Return GetType(MjVariable).GetField(InStrName)
    End Function

    '車販データの読込（TblDtShahanMain / SubSaleCar / SubNotes → 作業領域の 1 番）
    Friend Function P_ShahanRead(ByVal InStrOrderNo As String) As Boolean
        Dim IntCnt As Integer
        Dim BlnFound As Boolean = False
        Dim StrTable As String

        If IsNumeric(InStrOrderNo) = False Then Return False
        If P_JetMdbOpenDataMDB() = False Then Return False
        Try
            For Each StrTable In New String() {"TblDtShahanMain", "TblDtShahanSubSaleCar", "TblDtShahanSubNotes"}
                Dim Com1 As New OleDbCommand("SELECT * FROM " & StrTable & " WHERE OrderNo = ?", PubCnDat)
                Com1.Parameters.Add(New OleDbParameter("OrderNo", CInt(InStrOrderNo)))
                Dim Dr As OleDbDataReader = Com1.ExecuteReader()
                If Dr.Read() Then
                    If StrTable = "TblDtShahanMain" Then BlnFound = True
                    For IntCnt = 0 To ObjStrSaveMap.GetUpperBound(0)
                        If ObjStrSaveMap(IntCnt, 0) = StrTable Then
                            Dim ObjVal As Object = Dr(ObjStrSaveMap(IntCnt, 1))
                            Dim Fld As System.Reflection.FieldInfo = P_WorkField(ObjStrSaveMap(IntCnt, 2))
                            Dim Ary As Array = CType(Fld.GetValue(Nothing), Array)
                            If IsDBNull(ObjVal) Then
                                If Ary.GetType().GetElementType() Is GetType(String) Then ObjVal = "" Else ObjVal = 0
                            End If
                            Ary.SetValue(Convert.ChangeType(ObjVal, Ary.GetType().GetElementType()), 1)
                        End If
                    Next IntCnt
                End If
                Dr.Close()
            Next StrTable
            If BlnFound Then PubStr_OrderNo(1) = InStrOrderNo
        Finally
            Call S_JetMdbCloseDataMdb()
        End Try
        Return BlnFound
    End Function

    '車販データの保存（№が空なら採番して追加、あれば置き換え）
    Friend Function P_ShahanSave() As Boolean
        Dim IntCnt As Integer
        Dim IntOrderNo As Integer
        Dim StrTable As String

        If P_JetMdbOpenDataMDB() = False Then Return False
        Dim Tran As OleDbTransaction = Nothing
        Try
            If IsNumeric(PubStr_OrderNo(1)) Then
                IntOrderNo = CInt(PubStr_OrderNo(1))
            Else
                Dim ComNo As New OleDbCommand("SELECT MAX(OrderNo) FROM TblDtShahanMain", PubCnDat)
                Dim ObjMax As Object = ComNo.ExecuteScalar()
                If IsDBNull(ObjMax) OrElse ObjMax Is Nothing Then IntOrderNo = 1 Else IntOrderNo = CInt(ObjMax) + 1
            End If

            Tran = PubCnDat.BeginTransaction()
            For Each StrTable In New String() {"TblDtShahanMain", "TblDtShahanSubSaleCar", "TblDtShahanSubNotes"}
                Dim ComDel As New OleDbCommand("DELETE FROM " & StrTable & " WHERE OrderNo = ?", PubCnDat, Tran)
                ComDel.Parameters.Add(New OleDbParameter("OrderNo", IntOrderNo))
                ComDel.ExecuteNonQuery()

                Dim StrCols As String = "OrderNo"
                Dim StrVals As String = "?"
                Dim ComIns As New OleDbCommand()
                ComIns.Parameters.Add(New OleDbParameter("OrderNo", IntOrderNo))
                For IntCnt = 0 To ObjStrSaveMap.GetUpperBound(0)
                    If ObjStrSaveMap(IntCnt, 0) = StrTable Then
                        Dim Ary As Array = CType(P_WorkField(ObjStrSaveMap(IntCnt, 2)).GetValue(Nothing), Array)
                        Dim ObjVal As Object = Ary.GetValue(1)
                        If ObjVal Is Nothing Then ObjVal = ""
                        StrCols = StrCols & ", " & ObjStrSaveMap(IntCnt, 1)
                        StrVals = StrVals & ", ?"
                        ComIns.Parameters.Add(New OleDbParameter(ObjStrSaveMap(IntCnt, 1), ObjVal))
                    End If
                Next IntCnt
                If StrTable = "TblDtShahanMain" Then
                    StrCols = StrCols & ", DeleteFlg, CreateDay, CreateUser, UpdateDay, UpdateUser"
                    StrVals = StrVals & ", '0', ?, ?, ?, ?"
                    ComIns.Parameters.Add(New OleDbParameter("CreateDay", Now))
                    ComIns.Parameters.Add(New OleDbParameter("CreateUser", PubStrUserId & ""))
                    ComIns.Parameters.Add(New OleDbParameter("UpdateDay", Now))
                    ComIns.Parameters.Add(New OleDbParameter("UpdateUser", PubStrUserId & ""))
                End If
                ComIns.CommandText = "INSERT INTO " & StrTable & " (" & StrCols & ") VALUES (" & StrVals & ")"
                ComIns.Connection = PubCnDat
                ComIns.Transaction = Tran
                ComIns.ExecuteNonQuery()
            Next StrTable
            Tran.Commit()
            PubStr_OrderNo(1) = CStr(IntOrderNo)
            Return True
        Catch ex As Exception
            If Not Tran Is Nothing Then Tran.Rollback()
            MsgBox("保存できませんでした。" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Call S_JetMdbCloseDataMdb()
        End Try
    End Function

End Class
