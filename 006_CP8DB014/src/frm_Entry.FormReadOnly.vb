' Switches the entry form between a view-only state and an editable state by driving every input
' control and the function-key buttons from one Boolean. S_FormReadOnly turns its argument into
' two working flags and then applies them in a fixed order. Input properties are set first, tab
' stops second, and function-key availability with the initial focus last. Text boxes get the
' argument itself through ReadOnly, while the check box and combo boxes get its inverse through
' Enabled, so both kinds lock and unlock together. Calling it again with the opposite value flips
' the listed controls back, except CmdFkey4, which only the view branch assigns.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.DateAndTime

Partial Public Class frm_Entry
    Inherits System.Windows.Forms.Form

    '************************************************************************************************
    '　フォームクラス定義
    '************************************************************************************************

#Region " 読み取り専用設定 "
    '-------------------------------------------------------------------------------
    '　名称： 読み取り専用制御
    '　機能： EntryTextBox集合体を読み取り専用に制御する
    '　引数： InReadOnlyMode As Boolean    → [True]  読み取り専用とする
    '　　　　　　　　　　　　　　　　　　　　　　　　　[False] 読み取り専用を解除する
    '　戻値： なし
    '-------------------------------------------------------------------------------
    Private Sub S_FormReadOnly(ByVal InReadOnlyMode As Boolean)
        ' Both working flags always end up as the negation of InReadOnlyMode. pb_ReadOnly feeds
        ' the Enabled property of ChkFlg1 and every Cmb control, and pb_RefOnly feeds every
        ' TabStop assignment, so the names do not describe their values. A True argument yields
        ' False for both flags.
        Dim pb_ReadOnly As Boolean, _
            pb_RefOnly As Boolean

        ' Worked example: called with True, each txt control gets ReadOnly = True, ChkFlg1 and the
        ' Cmb controls get Enabled = False, and every listed control gets TabStop = False, so Tab
        ' skips the entry area. Called with False, all three properties flip the other way.
        If InReadOnlyMode Then
            ' In view mode the check box and combo boxes must be disabled, because Enabled is the
            ' only property this procedure uses to lock them; they are never given a ReadOnly
            ' value.
            pb_ReadOnly = False
            ' With no tab stops while viewing, keyboard navigation does not land on fields that
            ' cannot be edited.
            pb_RefOnly = False

        Else
            ' In edit mode the check box and combo boxes are enabled again; a caller that forgets
            ' to pass False leaves them greyed out even though the text boxes are editable.
            pb_ReadOnly = True
            ' Every listed control rejoins the tab order. The order Tab follows comes from each
            ' control's TabIndex, which is not changed here.
            pb_RefOnly = True
        End If

        '--------------------------------------------------------------------
        '　項目名設定
        '--------------------------------------------------------------------
        '仮選択チェックボックス設定 -----------------------------------------
        ChkFlg1.Enabled = pb_ReadOnly

        '取扱日　設定 -------------------------------------------------------
        txtBoughtDate.ReadOnly = InReadOnlyMode

        '取引区分　設定 -----------------------------------------------------
        CmbBoughtKbn.Enabled = pb_ReadOnly

        '価格　設定 ---------------------------------------------------------
        txtBoughtPrice.ReadOnly = InReadOnlyMode

        '車名　設定 ---------------------------------------------------------
        txtCarShameiBoughtName1.ReadOnly = InReadOnlyMode

        '車種　設定 ---------------------------------------------------------
        txtCarShashuBoughtName2.ReadOnly = InReadOnlyMode

        'グレード・型式　設定 -----------------------------------------------
        txtGradeTypeBoughtName3.ReadOnly = InReadOnlyMode

        '型式　設定 ---------------------------------------------------------
        txtKatashikiBoughtName4.ReadOnly = InReadOnlyMode

        '車台番号　設定 -----------------------------------------------------
        txtShadaiBangoBoushtNotes1.ReadOnly = InReadOnlyMode

        '色　設定新規追加 ---------------------------------------------------
        txtColorBoushtNotes2.ReadOnly = InReadOnlyMode

        '元号　設定 ---------------------------------------------------------
        CmbGengoBoushtNotes3.Enabled = pb_ReadOnly

        '年式　型式　E.E　設定 ----------------------------------------------
        txtNenshiki_KatashikiEEBoushtNotes4.ReadOnly = InReadOnlyMode

        '走行距離　設定 -----------------------------------------------------
        txtSokoKyoriBoushtNotes5.ReadOnly = InReadOnlyMode

        '陸運局　設定 -------------------------------------------------------
        CmbRikuunKyokuBoushtNotes6.Enabled = pb_ReadOnly

        '番号記号　設定 -----------------------------------------------------
        txtNumberKigoBoushtNotes7.ReadOnly = InReadOnlyMode

        '番号１　設定 -------------------------------------------------------
        txtNumber1BoushtNotes8.ReadOnly = InReadOnlyMode

        '番号２　設定 -------------------------------------------------------
        txtNumber2BoushtNotes9.ReadOnly = InReadOnlyMode

        '装備品　設定 -------------------------------------------------------
        txtSobihinBoushtNotes10.ReadOnly = InReadOnlyMode

        '傷　設定 -----------------------------------------------------------
        txtKizuBoushtNotes11.ReadOnly = InReadOnlyMode

        '備考　設定 ---------------------------------------------------------
        txtNotesBoushtNotes12.ReadOnly = InReadOnlyMode


        '２－商品－取引先情報－仕入先 ----------------------------------------

        '取引区分　設定 -----------------------------------------------------
        CmbBoughtKbnCustomer.Enabled = pb_ReadOnly

        '顧客名　設定 -------------------------------------------------------
        txtBoughtCutomerName.ReadOnly = InReadOnlyMode

        '顧客名カナ　設定 ---------------------------------------------------
        txtBoughtCustomerKana.ReadOnly = InReadOnlyMode

        '所属名　設定 -------------------------------------------------------
        txtBoughtCustomerGroupName.ReadOnly = InReadOnlyMode

        '営業担当者名　設定 -------------------------------------------------
        txtBoughtCustomerStaffName.ReadOnly = InReadOnlyMode

        '年齢　設定 ---------------------------------------------------------
        txtBoughtAge.ReadOnly = InReadOnlyMode

        '職業　設定 ---------------------------------------------------------
        txtBoughtKindOfWork.ReadOnly = InReadOnlyMode

        '住所　設定 ---------------------------------------------------------
        txtBoughtPostNo.ReadOnly = InReadOnlyMode

        '地域名　設定 -------------------------------------------------------
        txtBoughtChoikiName.ReadOnly = InReadOnlyMode

        '番地　設定 ---------------------------------------------------------
        txtBoughtBanchi.ReadOnly = InReadOnlyMode

        '建物名　設定 -------------------------------------------------------
        txtBoughtBuillName.ReadOnly = InReadOnlyMode

        '部屋番号　設定 -----------------------------------------------------
        txtBoughtRoomNo.ReadOnly = InReadOnlyMode

        '電話番号　-家　設定 -------------------------------------------------
        txtBoughtTelNo.ReadOnly = InReadOnlyMode

        '電話番号　-内線　設定 -----------------------------------------------
        txtBoughtTel_InSideNo.ReadOnly = InReadOnlyMode

        '電話番号　-携帯　設定 -----------------------------------------------
        txtBoughtTel_CellNo.ReadOnly = InReadOnlyMode

        'ＦＡＸ番号　設定 ---------------------------------------------------
        txtBoughtTel_FaxNo.ReadOnly = InReadOnlyMode

        '本人確認方法１　設定 -----------------------------------------------
        CmbKakuninMethod1.Enabled = pb_ReadOnly

        '本人確認方法番号　設定 ---------------------------------------------
        txtKakuninMethod2.ReadOnly = InReadOnlyMode

        '２－商品－取引先情報－販売先 ----------------------------------------

        '取引区分　設定 -----------------------------------------------------
        CmbSaledKbnCustomer.Enabled = pb_ReadOnly

        '顧客名　設定 -------------------------------------------------------
        txtSaledCutomerName.ReadOnly = InReadOnlyMode

        '顧客名カナ　設定 ---------------------------------------------------
        txtSaledCustomerKana.ReadOnly = InReadOnlyMode

        '所属名　設定 -------------------------------------------------------
        txtSaledCustomerGroupName.ReadOnly = InReadOnlyMode

        '営業担当者名　設定 -------------------------------------------------
        txtSaledCustomerStaffName.ReadOnly = InReadOnlyMode

        '住所　設定 ---------------------------------------------------------
        txtSaledPostNo.ReadOnly = InReadOnlyMode

        '地域名　設定 -------------------------------------------------------
        txtSaledChoikiName.ReadOnly = InReadOnlyMode

        '番地　設定 ---------------------------------------------------------
        txtSaledBanchi.ReadOnly = InReadOnlyMode

        '建物名　設定 -------------------------------------------------------
        txtSaledBuillName.ReadOnly = InReadOnlyMode

        '部屋番号　設定 -----------------------------------------------------
        txtSaledRoomNo.ReadOnly = InReadOnlyMode

        '電話番号　-家　設定 -------------------------------------------------
        txtSaledTelNo.ReadOnly = InReadOnlyMode

        '電話番号　-内線　設定 -----------------------------------------------
        txtSaledTel_InSideNo.ReadOnly = InReadOnlyMode

        '電話番号　-携帯　設定 -----------------------------------------------
        txtSaledTel_CellNo.ReadOnly = InReadOnlyMode

        'ＦＡＸ番号　設定 ---------------------------------------------------
        txtSaledTel_FaxNo.ReadOnly = InReadOnlyMode

        '２－商品－取引の明細 ------------------------------------------------

        '取扱日　設定 -------------------------------------------------------
        txtSaledDate.ReadOnly = InReadOnlyMode

        '取引区分　設定 -----------------------------------------------------
        CmbSaledKbn.Enabled = pb_ReadOnly

        '価格　設定 ---------------------------------------------------------
        txtSaledPrice.ReadOnly = InReadOnlyMode


        '--------------------------------------------------------------------
        '　TabStop
        '--------------------------------------------------------------------
        '仮選択チェックボックス設定 -----------------------------------------
        ChkFlg1.TabStop = pb_RefOnly

        '取扱日　設定 -------------------------------------------------------
        txtBoughtDate.TabStop = pb_RefOnly

        '取引区分　設定 -----------------------------------------------------
        CmbBoughtKbn.TabStop = pb_RefOnly

        '価格　設定 ---------------------------------------------------------
        txtBoughtPrice.TabStop = pb_RefOnly

        '車名　設定 ---------------------------------------------------------
        txtCarShameiBoughtName1.TabStop = pb_RefOnly

        '車種　設定 ---------------------------------------------------------
        txtCarShashuBoughtName2.TabStop = pb_RefOnly

        'グレード・型式　設定 -----------------------------------------------
        txtGradeTypeBoughtName3.TabStop = pb_RefOnly

        '型式　設定 ---------------------------------------------------------
        txtKatashikiBoughtName4.TabStop = pb_RefOnly

        '車台番号　設定 -----------------------------------------------------
        txtShadaiBangoBoushtNotes1.TabStop = pb_RefOnly

        '色　設定新規追加 ---------------------------------------------------
        txtColorBoushtNotes2.TabStop = pb_RefOnly

        '元号　設定 ---------------------------------------------------------
        CmbGengoBoushtNotes3.TabStop = pb_RefOnly

        '年式　型式　E.E　設定 ----------------------------------------------
        txtNenshiki_KatashikiEEBoushtNotes4.TabStop = pb_RefOnly

        '走行距離　設定 -----------------------------------------------------
        txtSokoKyoriBoushtNotes5.TabStop = pb_RefOnly

        '陸運局　設定 -------------------------------------------------------
        CmbRikuunKyokuBoushtNotes6.TabStop = pb_RefOnly

        '番号記号　設定 -----------------------------------------------------
        txtNumberKigoBoushtNotes7.TabStop = pb_RefOnly

        '番号１　設定 -------------------------------------------------------
        txtNumber1BoushtNotes8.TabStop = pb_RefOnly

        '番号２　設定 -------------------------------------------------------
        txtNumber2BoushtNotes9.TabStop = pb_RefOnly

        '装備品　設定 -------------------------------------------------------
        txtSobihinBoushtNotes10.TabStop = pb_RefOnly

        '傷　設定 -----------------------------------------------------------
        txtKizuBoushtNotes11.TabStop = pb_RefOnly

        '備考　設定 ---------------------------------------------------------
        txtNotesBoushtNotes12.TabStop = pb_RefOnly


        '2－商品－取引先情報－仕入先 ----------------------------------------

        '取引区分　設定 -----------------------------------------------------
        CmbBoughtKbnCustomer.TabStop = pb_RefOnly

        '顧客名　設定 -------------------------------------------------------
        txtBoughtCutomerName.TabStop = pb_RefOnly

        '顧客名カナ　設定 ---------------------------------------------------
        txtBoughtCustomerKana.TabStop = pb_RefOnly

        '所属名　設定 -------------------------------------------------------
        txtBoughtCustomerGroupName.TabStop = pb_RefOnly

        '営業担当者名　設定 -------------------------------------------------
        txtBoughtCustomerStaffName.TabStop = pb_RefOnly

        '年齢　設定 ---------------------------------------------------------
        txtBoughtAge.TabStop = pb_RefOnly

        '職業　設定 ---------------------------------------------------------
        txtBoughtKindOfWork.TabStop = pb_RefOnly

        '住所　設定 ---------------------------------------------------------
        txtBoughtPostNo.TabStop = pb_RefOnly

        '地域名　設定 -------------------------------------------------------
        txtBoughtChoikiName.TabStop = pb_RefOnly

        '番地　設定 ---------------------------------------------------------
        txtBoughtBanchi.TabStop = pb_RefOnly

        '建物名　設定 -------------------------------------------------------
        txtBoughtBuillName.TabStop = pb_RefOnly

        '部屋番号　設定 -----------------------------------------------------
        txtBoughtRoomNo.TabStop = pb_RefOnly

        '電話番号　-家　設定 -------------------------------------------------
        txtBoughtTelNo.TabStop = pb_RefOnly

        '電話番号　-内線　設定 -----------------------------------------------
        txtBoughtTel_InSideNo.TabStop = pb_RefOnly

        '電話番号　-携帯　設定 -----------------------------------------------
        txtBoughtTel_CellNo.TabStop = pb_RefOnly

        'ＦＡＸ番号　設定 ---------------------------------------------------
        txtBoughtTel_FaxNo.TabStop = pb_RefOnly

        '本人確認方法１　設定 -----------------------------------------------
        CmbKakuninMethod1.TabStop = pb_RefOnly

        '本人確認方法番号　設定 ---------------------------------------------
        txtKakuninMethod2.TabStop = pb_RefOnly

        '2－商品－取引先情報－販売先 ----------------------------------------

        '取引区分　設定 -----------------------------------------------------
        CmbSaledKbnCustomer.TabStop = pb_RefOnly

        '顧客名　設定 -------------------------------------------------------
        txtSaledCutomerName.TabStop = pb_RefOnly

        '顧客名カナ　設定 ---------------------------------------------------
        txtSaledCustomerKana.TabStop = pb_RefOnly

        '所属名　設定 -------------------------------------------------------
        txtSaledCustomerGroupName.TabStop = pb_RefOnly

        '営業担当者名　設定 -------------------------------------------------
        txtSaledCustomerStaffName.TabStop = pb_RefOnly

        '住所　設定 ---------------------------------------------------------
        txtSaledPostNo.TabStop = pb_RefOnly

        '地域名　設定 -------------------------------------------------------
        txtSaledChoikiName.TabStop = pb_RefOnly

        '番地　設定 ---------------------------------------------------------
        txtSaledBanchi.TabStop = pb_RefOnly

        '建物名　設定 -------------------------------------------------------
        txtSaledBuillName.TabStop = pb_RefOnly

        '部屋番号　設定 -----------------------------------------------------
        txtSaledRoomNo.TabStop = pb_RefOnly

        '電話番号　-家　設定 -------------------------------------------------
        txtSaledTelNo.TabStop = pb_RefOnly

        '電話番号　-内線　設定 -----------------------------------------------
        txtSaledTel_InSideNo.TabStop = pb_RefOnly

        '電話番号　-携帯　設定 -----------------------------------------------
        txtSaledTel_CellNo.TabStop = pb_RefOnly

        'ＦＡＸ番号　設定 ---------------------------------------------------
        txtSaledTel_FaxNo.TabStop = pb_RefOnly

        '取引の明細 ----------------------------------------------------------

        '取扱日　設定 -------------------------------------------------------
        txtSaledDate.TabStop = pb_RefOnly

        '取引区分　設定 -----------------------------------------------------
        CmbSaledKbn.TabStop = pb_RefOnly

        '価格　設定 ---------------------------------------------------------
        txtSaledPrice.TabStop = pb_RefOnly

        ' The final block sets the function keys and the starting focus per mode. Viewing leaves
        ' only CmdFkey2 and CmdFkey12 usable, and editing disables exactly those two plus CmdFkey1
        ' while enabling the rest. CmdFkey1 is False in both branches.
        If InReadOnlyMode = True Then
            'ファンクションキー制御 -----------------------------------------
            CmdFkey1.Enabled = False
            ' CmdFkey2 is enabled only while viewing; the edit branch switches it off again, so
            ' its state always matches the mode of the last call.
            CmdFkey2.Enabled = True
            ' CmdFkey3 is disabled while viewing and enabled in the edit branch.
            CmdFkey3.Enabled = False
            ' CmdFkey4 is assigned only here. The edit branch does not touch it, so after a later
            ' call with False it stays disabled unless other code enables it.
            CmdFkey4.Enabled = False
            CmdFkey5.Enabled = False
            ' BtnF5 follows CmdFkey5 in both branches. Any change to one of these pairs should be
            ' mirrored in the other branch to keep them in step.
            BtnF5.Enabled = False
            ' CmdFkey6 and BtnF6 are disabled together here and enabled together in the edit
            ' branch.
            CmdFkey6.Enabled = False
            BtnF6.Enabled = False
            ' CmdFkey7 and BtnF7 are paired the same way as the F5 and F6 keys.
            CmdFkey7.Enabled = False
            BtnF7.Enabled = False
            ' The F8 key has two companion buttons, BtnF8uke and BtnF8Haraide. Both are disabled
            ' with CmdFkey8 here and enabled with it during editing.
            CmdFkey8.Enabled = False
            BtnF8uke.Enabled = False
            BtnF8Haraide.Enabled = False
            ' The F9 key likewise has two companion buttons, BtnF9PostNoUke and
            ' BtnF9PostNoHaraide, switched together with CmdFkey9 in both branches.
            CmdFkey9.Enabled = False
            BtnF9PostNoUke.Enabled = False
            BtnF9PostNoHaraide.Enabled = False
            ' CmdFkey10 and CmdFkey11 are off while viewing and on while editing.
            CmdFkey10.Enabled = False
            CmdFkey11.Enabled = False
            ' CmdFkey12 is enabled only while viewing and disabled during editing, the same
            ' pattern as CmdFkey2. After the keys are set, focus is sent to lblInfo rather than to
            ' any input field.
            CmdFkey12.Enabled = True

            '初期フォーカス設定 ---------------------------------------------
            lblInfo.Focus()

        Else
            '初期フォーカス設定 ---------------------------------------------
            txtBoughtDate.Focus()

            'ファンクションキー制御 -----------------------------------------
            CmdFkey1.Enabled = False
            ' Focus was already moved to txtBoughtDate before this block. The keys switched off
            ' next (CmdFkey1, CmdFkey2, CmdFkey12) therefore are not the focused control when they
            ' are disabled.
            CmdFkey2.Enabled = False
            ' CmdFkey3 becomes available in edit mode, the reverse of the view branch.
            CmdFkey3.Enabled = True
            ' CmdFkey5 and BtnF5 are enabled as a pair, matching their disabled pair in the view
            ' branch.
            CmdFkey5.Enabled = True
            BtnF5.Enabled = True
            ' CmdFkey6 and BtnF6 are enabled together.
            CmdFkey6.Enabled = True
            BtnF6.Enabled = True
            ' CmdFkey7 and BtnF7 are enabled together.
            CmdFkey7.Enabled = True
            BtnF7.Enabled = True
            ' CmdFkey8 and both of its companion buttons, BtnF8uke and BtnF8Haraide, are enabled
            ' together.
            CmdFkey8.Enabled = True
            BtnF8uke.Enabled = True
            BtnF8Haraide.Enabled = True
            ' CmdFkey9 and both of its companion buttons, BtnF9PostNoUke and BtnF9PostNoHaraide,
            ' are enabled together.
            CmdFkey9.Enabled = True
            BtnF9PostNoUke.Enabled = True
            BtnF9PostNoHaraide.Enabled = True
            ' CmdFkey10 and CmdFkey11 are enabled for editing. No line in this branch sets
            ' CmdFkey4.
            CmdFkey10.Enabled = True
            CmdFkey11.Enabled = True
            ' CmdFkey12 is disabled while editing, mirroring its enabled state in view mode, so
            ' only one of the two modes offers it.
            CmdFkey12.Enabled = False
        End If

    End Sub
#End Region


End Class
