' Holds a company-details header and a bank-transfer block for batch invoice printing, in
' module-level fields, and provides helpers for building those reports. S_SetObjVariableJishaJoho
' fills every one of those fields from a single tab-separated company record. Because nothing else
' here assigns them, that routine must run before the fields are read. P_GetIkkatsuLineMax maps a
' report-type number to a maximum detail-line count and a detail length, reading margine.ini for
' some types. P_MakeTmpRptIkkatusSaledNoneSubMakeSqlSelect returns the SELECT list for a query
' that joins a receivables table to TblMfCustomer.
Option Strict Off
Option Explicit On

Module ComMjMakeTemp

#Region "ｸﾗｽ変数宣言"

    ''' <summary>
    ''' The report-type number is appended to this prefix to form the ini section name, so type 201
    ''' reads section "HAN-MARGINE-201" and key RPT_TYPE.
    ''' </summary>
    Private Const ObjCnAppKeyHaed As String = "HAN-MARGINE-"            '設定読込ｷｰ
    Private Const ObjCnKeyRptType As String = "RPT_TYPE"                '読込ｷｰ(様式)

    '----↓↓----2016/03/17 MOD START 一括請求最適化・振込口座情報----↓↓----
    Private ObjStrFurikomi1 As String                                   '振込口座1
    ''' <summary>
    ''' Only S_SetObjVariableJishaJoho assigns these fields; the first transfer line is a fixed
    ''' heading and the rest come from company-record elements 9 to 14.
    ''' </summary>
    Private ObjStrFurikomi2 As String                                   '振込口座2
    Private ObjStrFurikomi3 As String                                   '振込口座3
    Private ObjStrFurikomi4 As String                                   '振込口座4
    Private ObjStrFurikomi5 As String                                   '振込口座5

    Private ObjStrJishaNm1 As String                                    '自社名1
    Private ObjStrJishaNm2 As String                                    '自社名2
    Private ObjStrJishaPostNo As String                                 '自社郵便番号
    Private ObjStrJishaAdress1 As String                                '自社住所1
    Private ObjStrJishaAdress2 As String                                '自社住所2
    Private ObjStrJishaAdress3 As String                                '自社住所3
    Private ObjStrJishaTelFax As String                                 '自社TEL,FAX
    Private ObjStrUserNmTopInfo As String                               '自社担当者
    '----↑↑----2016/03/17 MOD END 一括請求最適化・振込口座情報----↑↑----

#End Region

    '----------------------------------------------------------------------'
    '
    '       変数宣言
    '
    '----------------------------------------------------------------------'

    '一括請求売上
    '       機能        : 売掛情報と得意先情報を取得するためのSQL文(SELECT句)を作成
    '
    '       引数        : InStrTargetUrikakeTbl　売掛Table名
    '
    '       戻り値      : SQL文
    '
    '---------------------------------------------------------------------------------------
    Private Function P_MakeTmpRptIkkatusSaledNoneSubMakeSqlSelect(ByVal InstrTargetUrikakeTbl As String) As String
        Dim StrSql As String

        '変数初期化
        P_MakeTmpRptIkkatusSaledNoneSubMakeSqlSelect = ""
        ' Only the SELECT clause is built, so the caller must supply a FROM clause that joins the
        ' passed receivables table with TblMfCustomer. Receivables columns are qualified with the
        ' passed name, so "TblX" yields "SELECT TblX.CustomerCd,TblX.KonkaiTargetYYYY, ...".
        StrSql = "SELECT "
        StrSql = StrSql & InstrTargetUrikakeTbl & ".CustomerCd,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiTargetYYYY, "
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiTargetMM, "
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiMaeSeikyuKin,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiNukinKin,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiKurikoshiKin,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiOkaiageKin,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiSeikyuTaxKin,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiSeikyuKin,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiTaxRitsu,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiTaxKbn,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiTaxHasuShori,"
        StrSql = StrSql & InstrTargetUrikakeTbl & ".KonkaiBillDay, "
        StrSql = StrSql & "TblMfCustomer.BillShimeDay, "
        StrSql = StrSql & "TblMfCustomer.KbnTraide, "
        StrSql = StrSql & "TblMfCustomer.KbnCustomer, "
        StrSql = StrSql & "TblMfCustomer.CutomerName, "
        StrSql = StrSql & "TblMfCustomer.CustomerKana, "
        StrSql = StrSql & "TblMfCustomer.CustomerGroupName, "
        StrSql = StrSql & "TblMfCustomer.CustomerStaffName, "
        StrSql = StrSql & "TblMfCustomer.CityCd, "
        StrSql = StrSql & "TblMfCustomer.PostNo, "
        StrSql = StrSql & "TblMfCustomer.ChoikiName, "
        StrSql = StrSql & "TblMfCustomer.Banchi, "
        StrSql = StrSql & "TblMfCustomer.BuillName, "
        StrSql = StrSql & "TblMfCustomer.RoomNo, "
        StrSql = StrSql & "TblMfCustomer.PrefName, "
        ' The last column ends with a space and no comma, so a FROM clause can be appended
        ' directly.
        StrSql = StrSql & "TblMfCustomer.CityName "

        P_MakeTmpRptIkkatusSaledNoneSubMakeSqlSelect = StrSql

    End Function

    '--------------------------------------------------------------------------------
    '   機能:                       行数を得る
    '   引数:   InIntReportType     帳票様式
    '           OutMaisaiLength     明細の長さ
    '   戻値:                       行数
    '   備考:
    '--------------------------------------------------------------------------------
    Private Function P_GetIkkatsuLineMax(ByVal InIntReportType As Integer, ByRef OutDblMaisaiLength As Double) As Integer

        Dim StrRpt_Type As String
        Dim IntMaxLine As Integer

        ' Both results stay 0 for any report type not listed below, and callers receive that zero
        ' line count.
        IntMaxLine = 0
        OutDblMaisaiLength = 0

        '帳票様式の判別
        Select Case InIntReportType
            Case 201, 202               '請求書（ショート）
                ' If the key is missing, the default "0" selects 33 lines; any other stored value
                ' selects 28. For example, RPT_TYPE=1 in HAN-MARGINE-201 gives 28 lines and a
                ' length of 410.
                StrRpt_Type = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & InIntReportType.ToString(), ObjCnKeyRptType, "0")
                If StrRpt_Type = "0" Then
                    IntMaxLine = 33
                Else
                    IntMaxLine = 28
                End If
                OutDblMaisaiLength = 410
            Case 203, 204            '請求書(ロング)
                StrRpt_Type = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & InIntReportType.ToString(), ObjCnKeyRptType, "0")
                If StrRpt_Type = "0" Then
                    IntMaxLine = 33
                Else
                    IntMaxLine = 28
                End If
                OutDblMaisaiLength = 410
                '----↓↓----2016/01/17 MOD START 一括請求最適化・帳票様式を見直し----↓↓----
            Case 221, 222, 224
                ' These types read nothing from the ini file and always give 41 lines and a length
                ' of 372.
                IntMaxLine = 41
                OutDblMaisaiLength = 372
                '----↑↑----2016/01/17 MOD END 一括請求最適化・帳票様式を見直し----↑↑----
        End Select

        P_GetIkkatsuLineMax = IntMaxLine
    End Function

    '--------------------------------------------------------------------------------
    '       機能        : 自社情報をオブジェクト変数へ読込む
    '
    '       備考        :
    '--------------------------------------------------------------------------------
    Private Sub S_SetObjVariableJishaJoho()
        Dim StrJishaJoho As String
        Dim StrJishaJohoArray() As String

        '自社情報を取得する
        StrJishaJoho = MjComTranslator.P_JishaJohoRead()
        ' The record is split on tab characters. Elements 0 to 14 and 16 are read below, so a
        ' record with fewer than 17 fields raises an index error.
        StrJishaJohoArray = StrJishaJoho.Split(Chr(&H9))

        ObjStrFurikomi1 = "(お振込先)"
        ObjStrFurikomi2 = StrJishaJohoArray(9) & Space(1) & StrJishaJohoArray(10)
        ObjStrFurikomi3 = StrJishaJohoArray(14) & Space(1) & StrJishaJohoArray(11)
        ObjStrFurikomi4 = StrJishaJohoArray(12)
        ObjStrFurikomi5 = StrJishaJohoArray(13)


        ObjStrJishaNm1 = StrJishaJohoArray(0)
        ObjStrJishaNm2 = StrJishaJohoArray(1)
        ObjStrJishaPostNo = "〒" & StrJishaJohoArray(2)
        ' Address parts 3 to 6 are joined and wrapped to fit a 24-character limit, counted in
        ' characters. If all four fit, they use one line. Otherwise the code tries parts 3 to 5 on
        ' the first line. If those still do not fit, the parts are split 3+4, 5 and 6, with no
        ' further length check.
        StrJishaJoho = StrJishaJohoArray(3) & StrJishaJohoArray(4) & StrJishaJohoArray(5) & StrJishaJohoArray(6)
        If StrJishaJoho.Length <= 24 Then
            ObjStrJishaAdress1 = StrJishaJoho
            ObjStrJishaAdress2 = ""
            ObjStrJishaAdress3 = ""
        Else
            StrJishaJoho = StrJishaJohoArray(3) & StrJishaJohoArray(4) & StrJishaJohoArray(5)
            If StrJishaJoho.Length <= 24 Then
                ObjStrJishaAdress1 = StrJishaJoho
                ' Part 6 is prefixed with 24 full-width spaces (StrConv with vbWide) and passed to
                ' P_GetStringRight with a width of 23.
                ObjStrJishaAdress2 = MjComStringProc.P_GetStringRight(StrConv(Space(24), vbWide) & StrJishaJohoArray(6), 23)
                ObjStrJishaAdress3 = ""
            Else
                ObjStrJishaAdress1 = StrJishaJohoArray(3) & StrJishaJohoArray(4)
                ObjStrJishaAdress2 = StrJishaJohoArray(5)
                ObjStrJishaAdress3 = StrJishaJohoArray(6)
            End If
        End If
        ' Telephone and fax come from elements 7 and 8, joined by one half-width space.
        ObjStrJishaTelFax = StrJishaJohoArray(7) & Space(1) & StrJishaJohoArray(8)

        ' This value comes from element 16; element 15 is not read anywhere in this routine.
        ObjStrUserNmTopInfo = StrJishaJohoArray(16)

    End Sub
    '----↑↑----2016/03/17 MOD END 一括請求最適化・振込口座情報----↑↑----

End Module
