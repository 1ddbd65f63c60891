' Switches the customer-information form between a view mode and an edit mode through the single
' routine S_FormReadOnly, whose flag drives every setting it makes. Text boxes follow the flag
' directly through ReadOnly, while combo boxes, check boxes and the tab order follow its inverse,
' held in para1 and para2, because a WinForms ComboBox has no ReadOnly property. The numbered
' control arrays ObjChkEtcFlg, ObjtxtDate, ObjtxtDateSta and ObjtxtDateEnd must already be filled
' from index 1 before the call. The routine ends by swapping which function-key buttons and menu
' items are usable and by moving focus, so calling it again with the other flag value flips the
' form back.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 取引先情報全体に対する読取専用属性設定
    ''' </summary>
    ''' <param name="InReadOnlyMode">読取専用にする場合True</param>
    Private Sub S_FormReadOnly(ByVal InReadOnlyMode As Boolean)

        '読取専用モード変数
        Dim para1 As Boolean        '第一パラメータ可変用
        ' Both helpers are set to the opposite of InReadOnlyMode below, so para1 drives Enabled
        ' and para2 drives TabStop for every control handled here.
        Dim para2 As Boolean        '第二パラメータ可変用

        If InReadOnlyMode = True Then   '読み取り専用モードの場合
            '汎用的に使用する値の設定を行います
            para1 = False
            para2 = False
            ' The city-code change and import menu items are usable only in view mode, and are
            ' turned off as soon as editing starts.
            TSM_22CityCdChange.Enabled = True
            TSM_23Inport.Enabled = True

        Else                             '通常入力モードの場合
            '汎用的に使用する値の設定を行います
            para1 = True
            para2 = True
            TSM_22CityCdChange.Enabled = False
            TSM_23Inport.Enabled = False

        End If


        '↓ここから項目個別の設定----------------------------------
        '取引先名
        txtCutomerName.ReadOnly = InReadOnlyMode
        '取引先グループ名
        txtCustomerGroupName.ReadOnly = InReadOnlyMode
        '取引先E-MAIL1
        txtE_Mail1.ReadOnly = InReadOnlyMode
        '取引先E-MAIL2
        txtE_Mail2.ReadOnly = InReadOnlyMode

        '取引先カナ
        txtCustomerKana.ReadOnly = InReadOnlyMode
        '郵便番号
        txtPostNo.ReadOnly = InReadOnlyMode
        '地域名称
        txtChoikiName.ReadOnly = InReadOnlyMode
        '番地
        txtBanchi.ReadOnly = InReadOnlyMode
        '建物名
        txtBuillName.ReadOnly = InReadOnlyMode
        '部屋番号
        txtRoomNo.ReadOnly = InReadOnlyMode
        'TEL番号
        txtTelNo.ReadOnly = InReadOnlyMode
        'FAX番号
        txtTel_FaxNo.ReadOnly = InReadOnlyMode
        '社内メモ
        txtNotesSecret.ReadOnly = InReadOnlyMode
        '連絡事項（旧.取引先メモに相当）
        txtNotes.ReadOnly = InReadOnlyMode
        '経理コード
        txtKeiriCd.ReadOnly = InReadOnlyMode
        '取引区分
        CmbKbnTraide.Enabled = para1
        '取引先名
        txtCutomerName.TabStop = para2
        'グループ企業
        txtCustomerGroupName.TabStop = para2
        'E-MAIL1
        txtE_Mail1.TabStop = para2
        'E-MAIL2
        txtE_Mail2.TabStop = para2
        '取引先カナ
        txtCustomerKana.TabStop = para2
        '郵便番号
        txtPostNo.TabStop = para2
        '地域名称
        txtChoikiName.TabStop = para2
        '番地
        txtBanchi.TabStop = para2
        '建物名
        txtBuillName.TabStop = para2
        '部屋番号
        txtRoomNo.TabStop = para2
        'TEL番号
        txtTelNo.TabStop = para2
        'FAX番号
        txtTel_FaxNo.TabStop = para2
        '社内メモ
        txtNotesSecret.TabStop = para2
        '連絡事項（旧.取引先メモに相当）
        txtNotes.TabStop = para2
        '経理コード
        txtKeiriCd.TabStop = para2
        '取引区分
        CmbKbnTraide.TabStop = para2


        '■プロファイル情報

        '顧客区分
        CmbKbnCustomer.Enabled = para1
        '担当者名
        txtCustomerStaffName.ReadOnly = InReadOnlyMode
        '担当者生年月日
        txtCustomerBD.ReadOnly = InReadOnlyMode
        '内線
        txtTel_InSideNo.ReadOnly = InReadOnlyMode
        '携帯電話
        txtTel_CellNo.ReadOnly = InReadOnlyMode
        '勤務先
        txtWorkCompany.ReadOnly = InReadOnlyMode
        '所属
        txtWorkPlace.ReadOnly = InReadOnlyMode
        '勤務先電話番号
        txtWorkTel.ReadOnly = InReadOnlyMode

        'メール区分
        CmbE_MailKbn.Enabled = para1
        'メール区分（携帯用）
        CmbE_MailCellKbn.Enabled = para1
        'メールアドレス（携帯用）1
        txtE_MailCell1.ReadOnly = InReadOnlyMode
        'メールアドレス（携帯用）2
        txtE_MailCell2.ReadOnly = InReadOnlyMode

        '宛先区分1
        CmbAtenaKbn1.Enabled = para1
        '年賀状区分
        CmbAtenaNenga.Enabled = para1
        '暑中見舞い区分
        CmbAtenaShochu.Enabled = para1
        'イベント招待区分
        CmbAtenaEvent.Enabled = para1


        '請求区分
        CmbBillKubun.Enabled = para1
        '担当支店
        CmbBlanch.Enabled = para1
        '担当営業名
        CmbStaff.Enabled = para1

        '～～～～～～～
        '顧客区分
        CmbKbnCustomer.TabStop = para2
        '担当者名
        txtCustomerStaffName.TabStop = para2
        '担当者生年月日
        txtCustomerBD.TabStop = para2
        '内線
        txtTel_InSideNo.TabStop = para2
        '携帯電話
        txtTel_CellNo.TabStop = para2
        '勤務先
        txtWorkCompany.TabStop = para2
        '所属
        txtWorkPlace.TabStop = para2
        '勤務先電話番号
        txtWorkTel.TabStop = para2

        'メール区分
        CmbE_MailKbn.TabStop = para2
        'メール区分（携帯用）
        CmbE_MailCellKbn.TabStop = para2
        'メールアドレス（携帯用）1
        txtE_MailCell1.TabStop = para2
        ' メールアドレス（携帯用）2
        txtE_MailCell2.TabStop = para2

        '宛先区分1
        CmbAtenaKbn1.TabStop = para2
        '年賀状区分
        CmbAtenaNenga.TabStop = para2
        '暑中見舞い
        CmbAtenaShochu.TabStop = para2
        'イベント招待
        CmbAtenaEvent.TabStop = para2

        '請求区分
        CmbBillKubun.TabStop = para2

        '締日
        If P_GetCodeFrmComboBox9(CmbBillKubun.Text) = 2 Then
            ' The closing-day combo is editable only when P_GetCodeFrmComboBox9 returns 2 for the
            ' billing category's text; with any other billing category it stays disabled and out
            ' of the tab order, even in edit mode.
            CmbBillShimeDay.Enabled = para1
            CmbBillShimeDay.TabStop = para2
        Else
            CmbBillShimeDay.Enabled = False
            CmbBillShimeDay.TabStop = False
        End If

        '担当支店
        CmbBlanch.TabStop = para2
        '担当営業名
        CmbStaff.TabStop = para2
        '入金サイト
        CmbNyukinKbn.TabStop = para2
        ' The payment-site combo has its Enabled set here, next to its TabStop, rather than in the
        ' earlier block with the other combos.
        CmbNyukinKbn.Enabled = para1


        'その他フラグ（項目数分ループ）
        Dim i As Integer
        ' The control arrays are walked from index 1 to UBound, so element 0 is never touched, and
        ' an array holding only index 0 makes the loop run zero times.
        For i = 1 To UBound(ObjChkEtcFlg)
            ObjChkEtcFlg(i).Enabled = para1
            ObjChkEtcFlg(i).TabStop = para2
        Next

        '日付区分（項目数分ループ）
        For i = 1 To UBound(ObjtxtDate)
            ' A ReadOnly text box stays enabled, so in view mode the date boxes can still be
            ' clicked and copied from but are skipped by the Tab key.
            ObjtxtDate(i).ReadOnly = InReadOnlyMode
            ObjtxtDate(i).TabStop = para2
        Next

        '開始月－終了月（項目数分ループ）
        For i = 1 To UBound(ObjtxtDateSta)
            ' The start-month array's bound also indexes ObjtxtDateEnd, so the end-month array
            ' must have at least as many elements, or the loop raises an index error.
            ObjtxtDateSta(i).ReadOnly = InReadOnlyMode
            ObjtxtDateSta(i).TabStop = para2
            ObjtxtDateEnd(i).ReadOnly = InReadOnlyMode
            ObjtxtDateEnd(i).TabStop = para2
        Next


        ' Function keys 4 and 6 are not changed here; in view mode keys 1, 2, 3, 8 and 12 are
        ' enabled and keys 5, 9, 10 and 11 are disabled, and edit mode sets the exact opposite.
        If InReadOnlyMode = True Then                   '読み取り専用モードの場合

            'Fキーの制御
            CmdFkey1.Enabled = True
            CmdFkey2.Enabled = True
            CmdFkey3.Enabled = True
            CmdFkey5.Enabled = False
            ' Appending a space before trimming turns a Nothing caption into an empty string, so
            ' key 7 is switched only when it shows a caption and is otherwise left as it was.
            If Trim(CmdFkey7.Text & Space(1)) <> "" Then
                CmdFkey7.Enabled = False
            End If
            CmdFkey8.Enabled = True
            CmdFkey9.Enabled = False
            CmdFkey10.Enabled = False
            CmdFkey11.Enabled = False
            CmdFkey12.Enabled = True

            '情報ラベルにフォーカス設定

            lblInfo.Focus()

        Else                                            '通常入力モードの場合

            '取引区分コンボにフォーカス設定
            CmbKbnTraide.Focus()

            'Fキーの制御
            CmdFkey1.Enabled = False
            ' Focus moves to the trade-category combo before the keys change; that combo was
            ' enabled just above through para1, so it can receive focus.
            CmdFkey2.Enabled = False
            CmdFkey3.Enabled = False
            CmdFkey5.Enabled = True
            ' The same blank-caption check as in view mode means that a key 7 with no caption is
            ' never enabled.
            If Trim(CmdFkey7.Text & Space(1)) <> "" Then
                CmdFkey7.Enabled = True
            End If
            CmdFkey8.Enabled = False
            CmdFkey9.Enabled = True
            CmdFkey10.Enabled = True
            CmdFkey11.Enabled = True
            CmdFkey12.Enabled = False

        End If


    End Sub

End Class
