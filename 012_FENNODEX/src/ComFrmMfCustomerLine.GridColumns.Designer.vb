Partial Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    Public Enum ObjSpd
        Sel_Btn                             '//選択ボタン
        CustomerCd                          '//顧客コード
        CutomerName                         '//顧客名
        CustomerGroupName                   '//顧客グループ名
        CustomerStaffName                   '//顧客担当
        BtnMap                              '//マップ
        CustoemrAddress                     '//顧客住所
        TelNo                               '//顧客TEL
        Tel_FaxNo                           '//顧客FAX
        Tel_CellNo                          '//顧客携帯TEL
        StaffCd                             '//社員コード
        Name1                               '//自社担当者
        BlanchNo                            '//自社拠点コード
        BlanchNameS                         '//自社拠点

        KeiriCd                             '//経理コード
        BillKubunName                       '//請求区分名
        BillingCd                           '//請求先コード
        BillCutomerName                     '//請求先名

        BillKubunNameBillingCd              '//請求先コード
        AtenaKbn1Name                       '//宛・敬称区分
        AtenaNengaName                      '//宛・年賀
        AtenaShochuName                     '//宛・暑中
        AtenaEventName                      '//宛・その他
        E_MailKbnName                       '//基本メール
        E_MailCellKbnName                   '//携帯メール
        CustomerKana                        '//顧客カナ
        CustomerBD                          '//顧客生年月日
        CityCd                              '//都市コード
        PostNo                              '//郵便番号
        PrefName                            '  //都道府県名
        CityName                            '   //市区町村
        ChoikiName                          '//町域内住所１
        Banchi                              '//番地
        BuillName                           '//ビル名
        RoomNo                              '//号室
        Tel_InSideNo                        '//内線電話
        WorkCompany                         '//勤務先
        WorkPlace                           '//勤務先電話
        WorkTel                             '//直通電話
        E_Mail                              '//E-mailアドレス
        E_MailCell                          '//携帯メール
        Notes                               '//顧客備考（社内のみ）
        NotesSecret                         '//覚書（SECRET)
        KbnTraideName                       '  //取引区分
        KbnCustomerName                     '  //顧客区分

        PnlSubSta                           '//リース販売契約日
        Date1                               '//契約日
        Date2                               '//入居日
        Date3                               '//解約日
        Date4                               '//退去日
        Date5                               '//掛日
        EtcFlg01                            '//再構築オーナー
        EtcFlg02                            '//再構築シニア層
        EtcFlg03                            '//再構築猫チーム
        EtcFlg04                            '//サーバー管理
        EtcFlg05                            '//ホームページクリエイター登録者
        EtcFlg06                            '//再構築オーナー承認NO
        EtcFlg07                            '//再構築シニア層承認NO
        EtcFlg08                            '//再構築猫チーム承認NO
        EtcFlg09                            '//サーバー管理承認NO
        EtcFlg10                            '//ホームページクリエイター登録者承認NO
        DateSta01                           '//再構築オーナー：開始
        DateEnd01                           '//再構築オーナー：解除
        DateSta02                           '//再構築シニア層：開始
        DateEnd02                           '//再構築シニア層：解除
        DateSta03                           '//再構築猫チーム：開始
        DateEnd03                           '//再構築猫チーム：解除
        DateSta04                           '//サーバー管理：開始
        DateEnd04                           '//サーバー管理：解除
        DateSta05                           '//ホームページクリエイター登録者：開始
        DateEnd05                           '//ホームページクリエイター登録者：解除
        DateSta06                           '//飲食業：開始
        DateEnd06                           '//飲食業：解除
        DateSta07                           '//研修会の主催/開催者：開始
        DateEnd07                           '//研修会の主催/開催者：解除
        DateSta08                           '//場貸しを行っている：開始
        DateEnd08                           '//場貸しを行っている：解除
        PnlSubend                           '//完了

        DeleteFlg                           '//顧客削除フラグ
        DeleteFlgView                       '//顧客中止表示
        BillShimeDayV                       '//自動更新日付
        BillShimeDay                        '//自動締め日

        ColumnEnd                           '//ダミー(終端)---------------------
    End Enum

End Class
