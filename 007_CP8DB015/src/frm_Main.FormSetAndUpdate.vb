Option Strict Off
Option Explicit On

'------------------------------------------------------------------------------
' frm_Main の追加部分（元のファイルには無い）
' 呼び出し元（Load, F2, F10, F11）が名指しする表示・更新の手続き。
' 対象は TblDtShahanMain の受注１件（OrderNo）。
'------------------------------------------------------------------------------
Partial Public Class frm_Main

    '-------------------------------------------------------------------------------
    '   フォームのクリア
    '-------------------------------------------------------------------------------
    Private Sub S_FormClear()
        ' Every field is blanked, including the OLD snapshots and the FLG markers. While the FLG
        ' markers are blank, S_FormReadOnly keeps all three date fields read-only until P_FormSet
        ' sets the markers again. If P_FormSet then fails, the form stays empty.
        txtOrderNo.Text = ""
        txtDateOrder.Text = ""
        txtCustomerName.Text = ""
        txtCustomerPostNo.Text = ""
        txtCustomerAdress1.Text = ""
        txtCustomerAdress2.Text = ""
        txtCustomerTel.Text = ""
        txtCustomerFax.Text = ""
        txtCarShamei.Text = ""
        txtCarShashu.Text = ""
        txtShadaiBango.Text = ""
        txtTradeinCarNm.Text = ""
        lblInfo.Text = ""
        txtPayGenkin.Text = ""
        txtPayShitadoriCarKin.Text = ""
        lblPayKappuKin.Text = ""
        lblPayTotalKin.Text = ""
        lblPayAtamaKin.Text = ""
        txtPayMousikomiKin.Text = ""
        txtDatePayMoshikomi.Text = ""
        txtDateGenkinNyukin.Text = ""
        txtDateShitadoriHikitori.Text = ""
        txtDateKapuNyukin.Text = ""
        lblDateNyukinComplete.Text = ""
        txtDateGenkinNyukinOLD.Text = ""
        txtDateShitadoriHikitoriOLD.Text = ""
        txtDateKapuNyukinOLD.Text = ""
        lblDateNyukinCompleteOLD.Text = ""
        txtPayGenkinFLG.Text = ""
        txtPayShitadoriCarKinFLG.Text = ""
        txtPayKappuKinFLG.Text = ""
    End Sub

    '-------------------------------------------------------------------------------
    '   フォームの入力コントロールのＲＯ設定（入力できるのは３つの日付だけ）
    '-------------------------------------------------------------------------------
    Private Sub S_FormReadOnly(ByVal InBlnReadOnly As Boolean)
        ' 支払のない区分（FLG が "1" でない）の日付は入力させない
        txtDateGenkinNyukin.ReadOnly = InBlnReadOnly Or Trim(txtPayGenkinFLG.Text & "") <> "1"
        ' A date field opens for input only when editing and its payment has an amount. For
        ' example, with PayGenKin 0 the cash flag is blank, so txtDateGenkinNyukin stays read-only
        ' even in ChgMode.
        txtDateShitadoriHikitori.ReadOnly = InBlnReadOnly Or Trim(txtPayShitadoriCarKinFLG.Text & "") <> "1"
        txtDateKapuNyukin.ReadOnly = InBlnReadOnly Or Trim(txtPayKappuKinFLG.Text & "") <> "1"
        ' F2 is enabled only while read-only, and F10 and F11 only while editing. After a failed
        ' load this re-enables F2, but the ReadMode check in the click handler still makes it do
        ' nothing.
        CmdFkey2.Enabled = InBlnReadOnly
        CmdFkey10.Enabled = Not InBlnReadOnly
        CmdFkey11.Enabled = Not InBlnReadOnly
    End Sub

    '-------------------------------------------------------------------------------
    '   画面表示（受注番号の１件を読む。顧客の住所・電話と下取車名は TblDtShahanSubNotes、車名・車種・車台番号は
    '   TblDtShahanSubSaleCar にある）
    '-------------------------------------------------------------------------------
    Private Function P_FormSet(ByVal InStrOrderNo As String) As Boolean
        ' The result stays False unless every step below succeeds. A blank or non-numeric order
        ' number returns False before any query runs.
        P_FormSet = False
        If Not IsNumeric(InStrOrderNo) Then Exit Function

        ' The LEFT JOINs let the main row be found even without sub-table rows, and those columns
        ' then come back as DBNull. Rows whose DeleteFlg is '1' are excluded, and a NULL flag
        ' counts as not deleted.
        Dim cmd As New OleDb.OleDbCommand("SELECT TblDtShahanMain.*, S.CarName, S.CarKindNm, S.ShadaiBango, N.ShitadoriCarName, N.CutomerPostNo, N.CutomerPrefName, N.CutomerCityName, N.CutomerChoikiName, N.CutomerBanchi, N.CutomerBuillName, N.CutomerRoomNo, N.CutomerTelNo, N.CutomerTel_FaxNo " & _
            "FROM (TblDtShahanMain LEFT JOIN TblDtShahanSubSaleCar AS S ON TblDtShahanMain.OrderNo = S.OrderNo) LEFT JOIN TblDtShahanSubNotes AS N ON TblDtShahanMain.OrderNo = N.OrderNo " & _
            "WHERE TblDtShahanMain.OrderNo = ? AND (TblDtShahanMain.DeleteFlg IS NULL OR TblDtShahanMain.DeleteFlg <> '1')", PubCnDat)
        ' OleDb binds parameters by position, so this value fills the single ? and its name is not
        ' used for matching.
        cmd.Parameters.AddWithValue("OrderNo", CInt(InStrOrderNo))
        ' The reader is opened before Try, so an exception here leaves P_FormSet without a result
        ' and passes on to the caller.
        Dim rd As OleDb.OleDbDataReader = cmd.ExecuteReader()
        Try
            ' Exit Function inside Try still runs Finally to close the reader. It returns False
            ' and leaves the fields as S_FormClear left them. Only the first row is read.
            If Not rd.Read() Then Exit Function
            ' DBNull.ToString gives an empty string, so missing values show as blank fields.
            txtOrderNo.Text = rd("OrderNo").ToString()
            txtDateOrder.Text = rd("DateOrder").ToString()
            txtCustomerName.Text = rd("CutomerName").ToString()
            txtCustomerPostNo.Text = rd("CutomerPostNo").ToString()
            ' 住所は見積書・注文書と同じく 都道府県～番地 と ビル名・部屋番号 の２行
            txtCustomerAdress1.Text = rd("CutomerPrefName").ToString() & rd("CutomerCityName").ToString() & rd("CutomerChoikiName").ToString() & rd("CutomerBanchi").ToString()
            txtCustomerAdress2.Text = rd("CutomerBuillName").ToString() & rd("CutomerRoomNo").ToString()
            txtCustomerTel.Text = rd("CutomerTelNo").ToString()
            txtCustomerFax.Text = rd("CutomerTel_FaxNo").ToString()
            txtCarShamei.Text = rd("CarName").ToString()
            txtCarShashu.Text = rd("CarKindNm").ToString()
            txtShadaiBango.Text = rd("ShadaiBango").ToString()
            txtTradeinCarNm.Text = rd("ShitadoriCarName").ToString()
            txtPayGenkin.Text = rd("PayGenKin").ToString()
            txtPayShitadoriCarKin.Text = rd("ShitadoriKakaku").ToString()
            lblPayKappuKin.Text = rd("PayKappuMotoKin").ToString()
            lblPayTotalKin.Text = rd("PayAllKin").ToString()
            lblPayAtamaKin.Text = rd("PayAtamaKinTotal").ToString()
            txtPayMousikomiKin.Text = rd("PayMoshikomiKin").ToString()
            txtDatePayMoshikomi.Text = rd("DatePayMoshikomi").ToString()
            txtDateGenkinNyukin.Text = rd("DateGenkinNyukin").ToString()
            txtDateShitadoriHikitori.Text = rd("DateShitadoriHikitori").ToString()
            txtDateKapuNyukin.Text = rd("DateKapuNyukin").ToString()
            lblDateNyukinComplete.Text = rd("DateNyukinComplete").ToString()
            ' 読んだ値を OLD に控える（F10 の変更有無・完了メッセージの判定に使う）
            txtDateGenkinNyukinOLD.Text = txtDateGenkinNyukin.Text
            txtDateShitadoriHikitoriOLD.Text = txtDateShitadoriHikitori.Text
            txtDateKapuNyukinOLD.Text = txtDateKapuNyukin.Text
            lblDateNyukinCompleteOLD.Text = lblDateNyukinComplete.Text
            ' 金額のある支払区分だけ日付を求める
            txtPayGenkinFLG.Text = IIf(Val(txtPayGenkin.Text) <> 0, "1", "")
            txtPayShitadoriCarKinFLG.Text = IIf(Val(txtPayShitadoriCarKin.Text) <> 0, "1", "")
            txtPayKappuKinFLG.Text = IIf(Val(lblPayKappuKin.Text) <> 0, "1", "")
        Finally
            rd.Close()
        End Try
        ' The read-only title is set only after a successful read. Failure paths keep the title
        ' the caller set.
        Me.Text = ObjStrFrmTitle & " 照会 モード"
        P_FormSet = True
    End Function

    '-------------------------------------------------------------------------------
    '   更新（３つの日付と入金完了日）
    '-------------------------------------------------------------------------------
    Private Function P_Update(ByVal InStrOrderNo As String) As Boolean
        ' The result stays False unless the update changes exactly one row.
        P_Update = False
        ' The ? placeholders are filled in the order the parameters are added below, so the two
        ' lists must stay aligned.
        Dim cmd As New OleDb.OleDbCommand("UPDATE TblDtShahanMain SET DateGenkinNyukin = ?, DateShitadoriHikitori = ?, DateKapuNyukin = ?, DateNyukinComplete = ?, UpdateDay = ?, UpdateUser = ? WHERE OrderNo = ?", PubCnDat)
        ' The dates are stored as trimmed text, and a blank field is written as an empty string
        ' rather than NULL.
        cmd.Parameters.AddWithValue("DateGenkinNyukin", Trim(txtDateGenkinNyukin.Text & ""))
        cmd.Parameters.AddWithValue("DateShitadoriHikitori", Trim(txtDateShitadoriHikitori.Text & ""))
        cmd.Parameters.AddWithValue("DateKapuNyukin", Trim(txtDateKapuNyukin.Text & ""))
        cmd.Parameters.AddWithValue("DateNyukinComplete", Trim(lblDateNyukinComplete.Text & ""))
        cmd.Parameters.AddWithValue("UpdateDay", Now)
        cmd.Parameters.AddWithValue("UpdateUser", PubStrUserId & "")
        ' The order number comes from txtOrderNo, which P_FormSet filled. CInt needs it to be
        ' numeric.
        cmd.Parameters.AddWithValue("OrderNo", CInt(InStrOrderNo))
        ' The row is matched only by OrderNo. Zero matching rows, or more than one, returns False.
        If cmd.ExecuteNonQuery() <> 1 Then Exit Function
        P_Update = True
    End Function

End Class
