' Fills and clears a customer maintenance form from one row of TblMfCustomer. P_FormSet looks up a
' customer code with a parameterised query on the shared connection PubCnDat. It copies each
' column into text boxes, combo boxes and the date and checkbox control arrays, and keeps the
' loaded post code, customer kind index, bill kubun and bill closing day as baseline values.
' S_FormClear resets the same controls, either fully or only the few common fields. On a full
' clear it then applies stored tab-separated default indexes to a fixed list of combos. Both
' methods expect ObjtxtDate, ObjChkEtcFlg, ObjtxtDateSta and ObjtxtDateEnd to hold their controls
' before they run.
Option Strict Off
Option Explicit On

Imports System.Drawing.SystemIcons

Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
	
	
	'************************************************************************************************
	'* メソッド名     　 : P_FormSet
	'*
	'* 　機能説明　　     : 客先マスターテーブルを読み込み、画面にセットする
	'* 　返り値　　       :
	'* 　引数　　       : IN  InStrIndex　　　検索キーワード
	'*
	'* 　備考　　　       :
	'************************************************************************************************
    Private Function P_FormSet(ByVal InStrIndex As String) As Boolean

        ' Becomes True only after a row has been found and copied. A missing row, or an error
        ' before the end of the copy, returns False.
        Dim CndChk As Boolean = False

        Dim SqlString As String
        Dim SqlString1 As String
        Dim SqlString2 As String
        Dim A___Com_Command As System.Data.OleDb.OleDbCommand 'SELECT
        Dim A___Com_dataReader As System.Data.OleDb.OleDbDataReader 'SELECT
        Dim i As Integer
        Dim timBgn As DateTime = Date.Now

        '****SQL文の作成 ********************************************
        SqlString = "SELECT TblMfCustomer.* "
        SqlString1 = "FROM TblMfCustomer "
        SqlString2 = "WHERE ("

        '******** CustomerCd

        SqlString2 += "TblMfCustomer.CustomerCd=?"

        SqlString2 += ") "

        ' Builds "SELECT TblMfCustomer.* FROM TblMfCustomer WHERE (TblMfCustomer.CustomerCd=?) ",
        ' with one positional placeholder.
        SqlString = SqlString & SqlString1 & SqlString2

        '**** SQL文の実行　READ OUTするレコードがなくなるまで ****

        A___Com_Command = New System.Data.OleDb.OleDbCommand(SqlString, PubCnDat)
        ' OleDb binds parameters by position, so the name given here does not matter. CLng throws
        ' on non-numeric input, and it runs before the Try, so the caller gets that error.
        A___Com_Command.Parameters.AddWithValue("@CustomerCd", CLng(InStrIndex))

        A___Com_dataReader = A___Com_Command.ExecuteReader()

        Try
            ' The result of Read is ignored and HasRows decides instead, so only the first
            ' matching row is ever used.
            A___Com_dataReader.Read()

            If A___Com_dataReader.HasRows Then

                ' Concatenating with "" turns a DBNull column into an empty string. Every column
                ' read below repeats this.
                txtCustomerCd.Text = A___Com_dataReader("CustomerCd") & ""

                '２４時間対応　－開始－

                CmbKbnTraide.SelectedIndex = P_SearchComboCode(A___Com_dataReader("KbnTraide"), CmbKbnTraide)
                CmbKbnCustomer.SelectedIndex = P_SearchComboCode(A___Com_dataReader("KbnCustomer"), CmbKbnCustomer)
                ' The index loaded from the record is kept as the baseline for this field.
                ' S_FormClear resets it the same way.
                ObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex
                '２４時間対応　－終了－
                txtCutomerName.Text = A___Com_dataReader("CutomerName") & ""
                txtCustomerKana.Text = A___Com_dataReader("CustomerKana") & ""
                txtCustomerGroupName.Text = A___Com_dataReader("CustomerGroupName") & ""
                txtCustomerStaffName.Text = A___Com_dataReader("CustomerStaffName") & ""

                txtCustomerBD.Text = MjComStringProc.P_DateFormatFrmYYYYMMDD(A___Com_dataReader("CustomerBD") & "")

                txtPostNo.Text = A___Com_dataReader("PostNo") & ""
                ObjstrOldPOST_NO = A___Com_dataReader("PostNo") & ""
                ' Appending a space before Trim turns a null or blank CityCd into "". That case is
                ' then shown as "0", the same value S_FormClear sets.
                If Trim(A___Com_dataReader("CityCd") & Space(1)) = "" Then
                    txtCityCd.Text = "0"
                Else
                    txtCityCd.Text = A___Com_dataReader("CityCd") & ""
                End If

                'トランスレート  '郵便情報ワークテーブルより参照するため######################
                Dim PstrPrefnm As String

                ' The lookup returns tab-separated text: the first part fills the prefecture name
                ' and the second the city name. For example, "A<TAB>B" gives "A" and "B", while a
                ' result with no tab fills only the prefecture and blanks the city.
                PstrPrefnm = P_GetTransPostNoPrefCityNm(txtPostNo.Text & "", txtCityCd.Text & "", 6)
                Dim Ary() As String = Split(PstrPrefnm, vbTab)
                If UBound(Ary) >= 0 Then
                    txtPrefName.Text = Ary(0)
                Else
                    txtPrefName.Text = ""
                End If

                If UBound(Ary) >= 1 Then
                    txtCityName.Text = Ary(1)
                Else
                    txtCityName.Text = ""
                End If

                txtChoikiName.Text = A___Com_dataReader("ChoikiName") & ""
                txtBanchi.Text = A___Com_dataReader("Banchi") & ""
                txtBuillName.Text = A___Com_dataReader("BuillName") & ""
                txtRoomNo.Text = A___Com_dataReader("RoomNo") & ""

                txtTelNo.Text = A___Com_dataReader("TelNo") & ""

                txtTel_InSideNo.Text = A___Com_dataReader("Tel_InSideNo") & ""
                txtTel_CellNo.Text = A___Com_dataReader("Tel_CellNo") & ""
                txtTel_FaxNo.Text = A___Com_dataReader("Tel_FaxNo") & ""
                txtE_Mail1.Text = A___Com_dataReader("E_Mail1") & ""
                txtE_Mail2.Text = A___Com_dataReader("E_Mail2") & ""
                CmbE_MailKbn.SelectedIndex = P_SearchComboCode(A___Com_dataReader("E_MailKbn") & "", CmbE_MailKbn)
                txtE_MailCell1.Text = A___Com_dataReader("E_MailCell1") & ""
                txtE_MailCell2.Text = A___Com_dataReader("E_MailCell2") & ""
                CmbE_MailCellKbn.SelectedIndex = P_SearchComboCode(A___Com_dataReader("E_MailCellKbn") & "", CmbE_MailCellKbn)
                txtWorkCompany.Text = A___Com_dataReader("WorkCompany") & ""
                txtWorkPlace.Text = A___Com_dataReader("WorkPlace") & ""
                txtWorkTel.Text = A___Com_dataReader("WorkTel") & ""
                CmbAtenaKbn1.SelectedIndex = P_SearchComboCode(A___Com_dataReader("AtenaKbn1") & "", CmbAtenaKbn1)
                CmbAtenaNenga.SelectedIndex = P_SearchComboCode(A___Com_dataReader("AtenaNenga") & "", CmbAtenaNenga)
                CmbAtenaShochu.SelectedIndex = P_SearchComboCode(A___Com_dataReader("AtenaShochu") & "", CmbAtenaShochu)
                CmbAtenaEvent.SelectedIndex = P_SearchComboCode(A___Com_dataReader("AtenaEvent") & "", CmbAtenaEvent)


                ' Drops any tooltip left from a previous record. Only the closing-day case further
                ' down sets a new one.
                ToolTip1.SetToolTip(lblBillKubun2Nm, Nothing)

                ' A BillKubun of "0" or empty is treated as kubun 1. The baseline becomes "1", and
                ' the billing code, name and kubun labels end up as "0", "" and "".
                If Trim(A___Com_dataReader("BillKubun") & "") = "0" Or Trim(A___Com_dataReader("BillKubun") & "") = "" Then
                    CmbBillKubun.SelectedIndex = P_SearchComboCode(1, CmbBillKubun)
                    lblBillingNameALL.Text = P_GetTransCustomer("1", 3)
                    ObjStrBillKubunOLD = "1"
                    lblBillingCd.Text = "0"
                    lblBillingNameALL.Text = ""
                    lblBillKubun2Nm.Text = ""
                Else
                    CmbBillKubun.SelectedIndex = P_SearchComboCode(A___Com_dataReader("BillKubun") & "", CmbBillKubun)
                    ' The baseline takes the raw column value rather than the combo's code.
                    ObjStrBillKubunOLD = A___Com_dataReader("BillKubun")

                    lblBillingCd.Text = A___Com_dataReader("BillingCd") & ""

                    '請求先名取得
                    If Trim(lblBillingCd.Text & Space(1)) <> "0" Then
                        lblBillingNameALL.Text = P_GetTransCustomer(A___Com_dataReader("BillingCd") & "", 3)

                        '請求区分名
                        Dim strA As String
                        ' Mode 6 is checked first. If it gives "0" or empty, the label shows kubun
                        ' 1's name. Otherwise mode 8 is split on tabs: the first part names the
                        ' kubun, and the second is the closing day.
                        strA = P_GetTransCustomer(A___Com_dataReader("BillingCd") & "", 6)
                        If strA = "0" Or strA = "" Then
                            lblBillKubun2Nm.Text = P_GetTransBillKubun(1)
                        Else
                            strA = P_GetTransCustomer(A___Com_dataReader("BillingCd") & "", 8)
                            ' Ary is reused here, overwriting the address parts already shown.
                            Ary = Split(strA, vbTab)
                            If UBound(Ary) >= 0 Then
                                lblBillKubun2Nm.Text = P_GetTransBillKubun(Ary(0))
                            End If
                            Dim strORG As String
                            strORG = Trim(lblBillKubun2Nm.Text & "")
                            ' For example, mode 8 returning "2<TAB>20" sets the tooltip to
                            ' "締日:20", but only when the kubun name equals
                            ' P_GetBillKubnFrmConst("2").
                            If strORG = P_GetBillKubnFrmConst("2") Then
                                If UBound(Ary) >= 1 Then
                                    '締日
                                    ToolTip1.SetToolTip(lblBillKubun2Nm, "締日:" & Ary(1))
                                End If
                            End If
                        End If
                    Else
                        '請求先名取得
                        lblBillingNameALL.Text = ""
                        lblBillKubun2Nm.Text = ""
                    End If

                End If

                txtNotes.Text = A___Com_dataReader("Notes") & ""

                txtNotesSecret.Text = A___Com_dataReader("NotesSecret") & ""
                txtKeiriCd.Text = A___Com_dataReader("KeiriCd") & ""
                CmbBlanch.SelectedIndex = P_SearchComboCode(A___Com_dataReader("BlanchNo") & "", CmbBlanch)
                CmbStaff.SelectedIndex = P_SearchComboCode(A___Com_dataReader("StaffCd") & "", CmbStaff)
                txtDeleteFlg.Text = A___Com_dataReader("DeleteFlg") & ""

                ' Only numeric TextYobi1 text is looked up. Null or other text selects the first
                ' entry.
                If IsNumeric(Trim(A___Com_dataReader("TextYobi1").ToString() & "")) = True Then

                    CmbNyukinKbn.SelectedIndex = P_SearchComboCode(A___Com_dataReader("TextYobi1").ToString(), CmbNyukinKbn)
                Else
                    CmbNyukinKbn.SelectedIndex = 0
                End If

                ' Null audit columns concatenate as empty, leaving the label with nothing after
                ' it.
                txtCreateInfo.Text = " 作成者:" & A___Com_dataReader("CreateUser") _
                                    & " 作成日時:" & A___Com_dataReader("CreateDay") _
                                    & " 更新者:" & A___Com_dataReader("UpdateUser") _
                                    & " 更新日時:" & A___Com_dataReader("UpdateDay")

                ' The stored day number is used directly as the item index, so the combo's items
                ' must be ordered by day. For example, 20 selects item 20, while a number past the
                ' last item throws and falls back to index 0.
                Try

                    If IsNumeric(Trim(A___Com_dataReader("BillShimeDay") & "")) = True Then

                        CmbBillShimeDay.SelectedIndex = A___Com_dataReader("BillShimeDay")
                    Else
                        CmbBillShimeDay.SelectedIndex = 0
                    End If
                Catch ex As Exception
                    CmbBillShimeDay.SelectedIndex = 0
                End Try
                ' Kept as the baseline closing-day index after any fallback above.
                ObjIntOldBillShimeDay = CmbBillShimeDay.SelectedIndex
                ' Column names are built from i: Date1, Date2 and so on without padding, but
                ' EtcFlg01, DateSta01 and DateEnd01 with two-digit padding. Element 0 of each
                ' array is never read. Any error, such as a missing column, stops the remaining
                ' loops, is only printed to Debug, and the record still counts as loaded.
                Try
                    '    ********* Dateの読み込み   31個分
                    For i = 1 To UBound(ObjtxtDate)

                        ' A null or non-date value leaves the box empty instead of raising an
                        ' error.
                        If IsDate(Trim(A___Com_dataReader("Date" & i) & "")) = True Then
                            ObjtxtDate(i).Text = P_DateFormat2(Trim(A___Com_dataReader("Date" & i) & ""), 0)
                        Else
                            ObjtxtDate(i).Text = ""
                        End If

                    Next i
                    '********* EtcFlgの読込み
                    For i = 1 To UBound(ObjChkEtcFlg)

                        ' Only the exact text "1" checks the box. Null, "0" or any other value
                        ' unchecks it.
                        If Trim(A___Com_dataReader("EtcFlg" & P_NumFormatVB(i, "00")) & "") = "1" Then
                            ObjChkEtcFlg(i).Checked = True
                        Else
                            ObjChkEtcFlg(i).Checked = False
                        End If

                    Next i
                    ' ********* DateStaの読み込み　    ８個分
                    For i = 1 To UBound(ObjtxtDateSta)

                        If IsDate(Trim(A___Com_dataReader("DateSta" & P_NumFormatVB(i, "00")) & "")) = True Then
                            ObjtxtDateSta(i).Text = P_DateFormat2(Trim(A___Com_dataReader("DateSta" & P_NumFormatVB(i, "00")) & ""), 0)

                        Else
                            ObjtxtDateSta(i).Text = ""
                        End If

                    Next i
                    ' ********* DateEndの読込み    ８個分
                    For i = 1 To UBound(ObjtxtDateEnd)

                        If IsDate(Trim(A___Com_dataReader("DateEnd" & P_NumFormatVB(i, "00")) & "")) = True Then
                            ObjtxtDateEnd(i).Text = P_DateFormat2(Trim(A___Com_dataReader("DateEnd" & P_NumFormatVB(i, "00")) & ""), 0)
                        Else
                            ObjtxtDateEnd(i).Text = ""
                        End If

                    Next i

                Catch ex As Exception
                    Debug.Print(ex.Message.ToString)

                End Try

                CndChk = True

            End If


        Catch ex As Exception
            ' Any error while copying is shown to the user and the method returns False.
            ComMjMsgBox.S_MsgBox(ex.Message.ToString() + vbCrLf, "S", 1)
        End Try

        ' The reader is closed after the Try, so the shared connection is released whether or not
        ' copying failed.
        A___Com_dataReader.Close()
        A___Com_Command.Dispose()

        Return CndChk

    End Function

	'************************************************************************************************
	'* メソッド名     　 : S_FormClear
	'*
	'* 　機能説明　　     : 客先マスターテーブル内容をクリア
	'* 　引数　　       : InClearMode：TRUE 完全クリア
	'*                              ：FALSE 郵便番号による部分クリア　
	'*
	'* 　備考　　　       :
	'************************************************************************************************
	Private Sub S_FormClear(ByVal InClearMode As Boolean)

        '***** 共通コントロールクリア

        txtCustomerCd.Text = "0"
        ' The customer code, create info, delete flag and lblInfo are reset in both modes.
        ' Everything else is reset only when InClearMode is True.
        txtCreateInfo.Text = ""
        txtDeleteFlg.Text = "0"
        If InClearMode = True Then '** FULL CLEAR

			txtPrefName.Text = ""
            txtCutomerName.Text = ""
            txtCustomerGroupName.Text = ""
            txtCustomerStaffName.Text = ""


            txtCustomerKana.Text = ""

            '２４時間対応　－追加－ mixは 00
            txtPostNo.Text = ""
            ' The post code baseline is cleared together with the post code itself.
            ObjstrOldPOST_NO = ""
            ' "0" matches what P_FormSet shows for an empty CityCd.
            txtCityCd.Text = "0"
            txtCityName.Text = ""


            txtChoikiName.Text = ""
            txtBanchi.Text = ""
            txtBuillName.Text = ""

            txtRoomNo.Text = ""

            txtTelNo.Text = ""
            txtTel_FaxNo.Text = ""
            txtE_Mail1.Text = ""
            txtE_Mail2.Text = ""
            txtNotes.Text = ""
            txtNotesSecret.Text = ""
            txtKeiriCd.Text = ""


            'FIXED LENGTH COMBO 0にするのを忘れた
            CmbKbnTraide.SelectedIndex = 0
            CmbKbnCustomer.SelectedIndex = 0
            ObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex
            txtCustomerBD.Text = ""
            txtTel_InSideNo.Text = ""

            txtTel_CellNo.Text = ""

            txtWorkCompany.Text = ""
            txtWorkPlace.Text = ""
            txtWorkTel.Text = ""
            ' The two e-mail kind combos default to index 1, while the other combos go to 0.
            CmbE_MailKbn.SelectedIndex = 1
            CmbE_MailCellKbn.SelectedIndex = 1
            txtE_MailCell1.Text = ""
            txtE_MailCell2.Text = ""
            CmbAtenaKbn1.SelectedIndex = 0
            CmbAtenaNenga.SelectedIndex = 0
            CmbAtenaShochu.SelectedIndex = 0
            CmbAtenaEvent.SelectedIndex = 0
            CmbBillKubun.SelectedIndex = 0
            CmbBillShimeDay.SelectedIndex = 0
            ObjIntOldBillShimeDay = CmbBillShimeDay.SelectedIndex

            ' The bill kubun baseline is read back from the text of the combo's first item.
            ' P_FormSet instead uses "1" for an empty kubun.
            ObjStrBillKubunOLD = P_GetCodeFrmComboBox9(CmbBillKubun.Text)
            lblBillingCd.Text = "0"
            lblBillingNameALL.Text = ""
            lblBillKubun2Nm.Text = ""

            CmbBlanch.SelectedIndex = 0
            CmbStaff.SelectedIndex = 0
            CmbNyukinKbn.SelectedIndex = 0

            Dim i As Integer
            For i = 1 To UBound(ObjChkEtcFlg)
                ObjChkEtcFlg(i).Checked = False
            Next i

            For i = 1 To UBound(ObjtxtDate)
                ObjtxtDate(i).Text = ""
            Next i

            ' ObjtxtDateEnd uses the bounds of ObjtxtDateSta, so it needs at least as many
            ' elements.
            For i = 1 To UBound(ObjtxtDateSta)

                ObjtxtDateSta(i).Text = ""
                ObjtxtDateEnd(i).Text = ""
            Next i
            'ADD START トレール対応
            Dim coLnypre() As System.Windows.Forms.ComboBox = {CmbKbnTraide, CmbKbnCustomer, CmbE_MailKbn, CmbE_MailCellKbn, CmbAtenaKbn1,
                             CmbAtenaNenga, CmbAtenaShochu, CmbAtenaEvent, CmbBillKubun, CmbBillShimeDay, CmbNyukinKbn, CmbStaff}
            Dim aryVal() As String
            Dim intInput As Integer
            ' Position n of the stored tab-separated string sets the index of coLnypre(n), in the
            ' order listed above. For example, "2<TAB>0<TAB>x" selects index 2 in CmbKbnTraide and
            ' 0 in CmbKbnCustomer, and leaves CmbE_MailKbn unchanged. An empty string keeps the
            ' hard-coded defaults.
            Dim strInput As String = MjMyPrj.P_GetCTM00010InitialValue("CTM00010INITAIL", "frmSetInitail")

            If Not strInput = "" Then
                aryVal = Split(strInput, vbTab)
                For intInput = 0 To UBound(aryVal)
                    ' A value is applied only if it is numeric and not above the last item index.
                    ' Int truncates, so "1.7" selects 1. These defaults override the resets above,
                    ' but the baselines captured earlier keep the hard-coded values.
                    If IsNumeric(aryVal(intInput)) AndAlso coLnypre(intInput).Items.Count - 1 >= Int(aryVal(intInput)) Then
                        coLnypre(intInput).SelectedIndex = Int(aryVal(intInput))
                    End If
                Next
            End If
            'ADD END トレール対応
        End If
        '***** 共通ラベルクリア
        lblInfo.Text = ""

    End Sub

End Class
