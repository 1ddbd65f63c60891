' Produces a landscape A4 list of purchase and sale records and pads it with blank rows so that
' every page holds ten lines. ReportStart picks a printer, sets the page layout, works out the
' page count from PubIntCtrl003, opens an OLE DB reader on the query in PubStrArg0, binds it, and
' maps each S-suffixed text box to a column. FetchData then keeps supplying rows until ten per
' page have been produced. Once the real record count is passed, it blanks the non-S text boxes
' and clears ObjBlnDetailPrint. Detail_Format reads that flag to decide whether to call
' S_SetDetailData, and it shades alternate rows through shpDetailBack1.
Option Strict Off
Option Explicit On

#Region "参照定義"
Imports System.IO                                       'File I/O
Imports System.Drawing                                  'Font Style/Color
Imports System.Data.OleDb                               'OLE DB Data Acess
Imports System.Drawing.Printing                         'for Papersize

Imports System.Data.SqlClient                           ' SQL Server 固有

Imports System.Runtime.InteropServices                  'API
#End Region

Partial Public Class RptCP8DB014Rpt
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "ActiveReport Designer generated code"
    ''' <summary>
    ''' Background shape of the detail band, recoloured for every row by Detail_Format so that lines
    ''' alternate between white and light gray.
    ''' </summary>
    Private WithEvents shpDetailBack1 As DataDynamics.ActiveReports.Shape
#End Region

#Region ""
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

#End Region


    Private Sub RptCP8DB014Rpt_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        ' Adds a field named Price to the report's Fields collection when data initialization
        ' starts, so the field exists before any row is fetched.
        Fields.Add("Price")

    End Sub

#Region ""
    Private Sub RptCP8DB014Rpt_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData
        ' lngFetchCnt counts the rows handed to the report over the whole run, and the limit is
        ' ten rows per page times m_Pages. For example, 23 records give m_Pages 3, so 30 rows are
        ' produced and rows 24 to 30 are padding.
        If lngFetchCnt < 10 * m_Pages Then
            lngFetchCnt = lngFetchCnt + 1
            ' Rows past m_RecCnt are padding, so the non-S detail boxes are emptied and
            ' ObjBlnDetailPrint is cleared to stop Detail_Format from calling S_SetDetailData. The
            ' counter only grows, so the flag stays False for the rest of the run.
            If lngFetchCnt > m_RecCnt Then
                Me.txtBoughtDate.Value = "" '通版を購入した日付
                Me.txtBoughtKbn.Value = "" '購入した時の区分
                Me.txtBoughtName1.Value = "" '入手時の本人のお名前
                Me.txtBoughtName1.Text = "" '誰から
                Me.txtBoushtNotes1.Text = "" '購入した通版の摘要
                Me.txtSuryo.Value = "" '購入数量
                Me.txtBoughtPrice.Value = "" '購入した価格
                Me.txtKakuninMethod.Value = "" '購入の時の状態
                Me.txtBoughtCutomerAdrs.Value = "" '購入した人の住所
                Me.txtBoughtCutomerName.Value = "" '購入した人の名前
                Me.txtBoughtAge.Value = "" '購入した人の年齢
                Me.txtBoughtKindOfWork.Value = "" '購入した人の職業
                Me.txtSaledDate.Value = "" '販売した時の日付
                Me.txtSaledKbn.Value = "" '販売した時の区分
                Me.txtSaledPrice.Value = "" '販売した時の価格
                Me.txtSaledCutomerAdrs.Value = "" '販売した人の住所
                Me.txtSaledCutomerName.Value = "" '販売した人の名前
                Me.ObjBlnDetailPrint = False
            End If
            ' EOF False asks the engine for another row, and EOF True in the other branch ends the
            ' detail section once the page quota is reached.
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If

    End Sub
#End Region
#Region "RptCP8DB014Rpt_ReportEnd"

    Private Sub RptCP8DB014Rpt_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd

    End Sub
#End Region

#Region "RptCP8DB014Rpt_ReportStart"
    Private Sub RptCP8DB014Rpt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim MyReader As OleDbDataReader
        Dim DblForPrinter As Double
        Dim DblBinNo As Double

        ' Looks up the printer for the value 63 and also fills DblForPrinter, DblBinNo and
        ' ObjblnTopStringUmu. An empty name means no printer switch is attempted.
        PubStrUsingPrinter = MjComPrinter.P_PrinterGetOfPaper(63, DblForPrinter, DblBinNo, ObjblnTopStringUmu)
        If PubStrUsingPrinter <> "" Then
            ' The current default printer is kept in PubStrDefaultPrinter before the switch is
            ' tried.
            PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing 'デフォルトプリンタの取得
            If MjComPrinter.P_PrinterSetUsing(PubStrUsingPrinter) = False Then
                S_MsgBox("プリンタ設定失敗" & vbNewLine &
                         "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbNewLine &
                         "通常使うプリンタで処理を継続します。", "S", 1)
                ' Clearing the name after a failed switch records that the default printer is
                ' still in use, which matches what the message tells the user.
                PubStrUsingPrinter = ""
            End If
        End If

        '*******************************************************************************************
        '*                                                                                         *
        '*                                                                                         *
        '*   余白の設定                                                                            *
        '*                                                                                         *
        '*                                                                                         *
        '*******************************************************************************************
        Me.PageSettings.Margins.Top = 0.90551
        ' Margins are in inches, so 0.19685 is 5 mm, 0.31496 is 8 mm and the top margin of 0.90551
        ' is 23 mm.
        Me.PageSettings.Margins.Bottom = 0.19685
        Me.PageSettings.Margins.Left = 0.31496
        Me.PageSettings.Margins.Right = 0.19685
        Me.PageSettings.PaperKind = PaperKind.Custom
        ' The later assignment wins, so the page ends up A4, and the next line turns it to
        ' landscape.
        Me.PageSettings.PaperKind = PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape


        m_RecCnt = PubIntCtrl003
        m_Pages = 1
        ' m_Pages is the ceiling of m_RecCnt / 10 with a minimum of one page. For example, 0 to 10
        ' records give 1 page, 20 records give 2, and 21 records give 3 through the remainder
        ' test.
        If m_RecCnt > 10 Then
            m_Pages = m_RecCnt \ 10
            If m_RecCnt Mod 10 <> 0 Then
                m_Pages = m_Pages + 1
            End If
        End If

        Dim StrConnect As String
        ' The connection is kept in Obj_m_cnn and left open, because the data reader bound below
        ' reads from it while the report runs.
        StrConnect = ComMjOLE.P_JetMdbGetConnectStringPrtData

        'select
        Obj_m_cnn = New OleDbConnection(StrConnect)
        Dim cmm As System.Data.OleDb.OleDbCommand

        ' PubStrArg0 holds the whole query text, and its result columns must carry the names
        ' assigned as DataField below.
        cmm = New System.Data.OleDb.OleDbCommand(PubStrArg0, Obj_m_cnn)
        Obj_m_cnn.Open()

        MyReader = cmm.ExecuteReader

        ' Binding the reader makes the report pull records from it. Only the S-suffixed boxes
        ' below are bound, plus txtBoughtKindOfWork, which shares the BoughtKindOfWork column with
        ' txtBoughtKindOfWorkS.
        Me.DataSource = MyReader

        Me.txtIdKey.DataField = "IdKey"
        Me.txtBoughtDateS.DataField = "BoughtDate" '通版を購入した日付
        Me.txtBoughtKbnS.DataField = "BoughtKbn" '購入した時の区分
        Me.txtBoughtName1S.DataField = "BoughtName1" '入手時の本人のお名前
        Me.txtBoughtName2S.DataField = "BoughtName2" '入手時の本人のお名前
        Me.txtBoughtName3S.DataField = "BoughtName3" '入手時の本人のお名前
        Me.txtBoughtName4S.DataField = "BoughtName4" '入手時の本人のお名前
        Me.txtBoushtNotes1S.DataField = "BoushtNotes1" '購入した通版の摘要
        Me.txtBoushtNotes2S.DataField = "BoushtNotes2" '購入した通版の摘要
        Me.txtBoushtNotes3S.DataField = "BoushtNotes3" '購入した通版の摘要
        Me.txtBoushtNotes4S.DataField = "BoushtNotes4" '購入した通版の摘要
        Me.txtBoushtNotes5S.DataField = "BoushtNotes5" '購入した通版の摘要
        Me.txtBoushtNotes6S.DataField = "BoushtNotes6" '購入した通版の摘要
        Me.txtBoushtNotes7S.DataField = "BoushtNotes7" '購入した通版の摘要
        Me.txtBoushtNotes8S.DataField = "BoushtNotes8" '購入した通版の摘要
        Me.txtBoushtNotes9S.DataField = "BoushtNotes9" '購入した通版の摘要
        Me.txtBoushtNotes10S.DataField = "BoushtNotes10" '購入した通版の摘要
        Me.txtBoushtNotes11S.DataField = "BoushtNotes11" '購入した通版の摘要
        Me.txtBoushtNotes12S.DataField = "BoushtNotes12" '購入した通版の摘要
        Me.txtSuryoS.DataField = "Suryo" '購入数量
        Me.txtBoughtPriceS.DataField = "BoughtPrice" '購入した価格
        Me.txtKakuninMethod1S.DataField = "KakuninMethod1" '購入の時の状態
        Me.txtKakuninMethod2S.DataField = "KakuninMethod2" '購入の時の状態
        Me.txtBoughtCustomerCd.DataField = "BoughtCustomerCd" '顧客コード
        Me.txtBoughtKbnCustomer.DataField = "BoughtKbnCustomer" '区分
        Me.txtBoughtCutomerNameS.DataField = "BoughtCutomerName" 'お名前
        Me.txtBoughtCustomerGroupNameS.DataField = "BoughtCustomerGroupName" 'グループ名
        Me.txtBoughtCustomerStaffNameS.DataField = "BoughtCustomerStaffName" '担当社員名
        Me.txtBoughtPostNoS.DataField = "BoughtPostNo" '郵便番号
        Me.txtBoughtPrefNameS.DataField = "BoughtPrefName" '都道府県名
        Me.txtBoughtCityNameS.DataField = "BoughtCityName" '市区郡名
        Me.txtBoughtChoikiNameS.DataField = "BoughtChoikiName" '町域名
        Me.txtBoughtBanchiS.DataField = "BoughtBanchi" '番地・住居数字
        Me.txtBoughtBuillNameS.DataField = "BoughtBuillName" '建物名
        Me.txtBoughtRoomNoS.DataField = "BoughtRoomNo" '部屋番号
        Me.txtBoughtTelNoS.DataField = "BoughtTelNo" '電話番号
        Me.txtBoughtTel_InSideNoS.DataField = "BoughtTel_InSideNo" '内線電話番号
        Me.txtBoughtTel_CellNoS.DataField = "BoughtTel_CellNo" '携帯
        Me.txtBoughtTel_FaxNoS.DataField = "BoughtTel_FaxNo" 'FAX番号
        Me.txtBoughtKindOfWorkS.DataField = "BoughtKindOfWork" '職種１
        Me.txtBoughtKindOfWork.DataField = "BoughtKindOfWork" '職種2 
        Me.txtBoughtAgeS.DataField = "BoughtAge" '年代
        Me.txtSaledDateS.DataField = "SaledDate" '売って時の日付
        Me.txtSaledKbnS.DataField = "SaledKbn" '売って時の区分
        Me.txtSaledPriceS.DataField = "SaledPrice" '売って時の価格
        Me.txtSaledCustomerCdS.DataField = "SaledCustomerCd" '顧客コード
        Me.txtSaledKbnCustomerS.DataField = "SaledKbnCustomer" '区分
        Me.txtSaledCutomerNameS.DataField = "SaledCutomerName" 'お名前
        Me.txtSaledCustomerGroupNameS.DataField = "SaledCustomerGroupName" 'グループ名
        Me.txtSaledCustomerStaffNameS.DataField = "SaledCustomerStaffName" '担当社員名
        Me.txtSaledPostNoS.DataField = "SaledPostNo" '郵便番号
        Me.txtSaledPrefNameS.DataField = "SaledPrefName" '都道府県名
        Me.txtSaledCityNameS.DataField = "SaledCityName" '市区郡名
        Me.txtSaledChoikiNameS.DataField = "SaledChoikiName" '町域名
        Me.txtSaledBanchiS.DataField = "SaledBanchi" '番地・住居数字
        Me.txtSaledBuillNameS.DataField = "SaledBuillName" '建物名
        Me.txtSaledRoomNoS.DataField = "SaledRoomNo" '部屋番号
        Me.txtSaledTelNoS.DataField = "SaledTelNo" '電話番号
        Me.txtSaledTel_InSideNoS.DataField = "SaledTel_InSideNo" '内線電話番号
        Me.txtSaledTel_CellNoS.DataField = "SaledTel_CellNo" '携帯
        Me.txtSaledTel_FaxNoS.DataField = "SaledTel_FaxNo" 'FAX番号

        'パフォーマンス処理=Print処理か？
        ObjBlnDetailPrint = True

    End Sub
#End Region

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        '作成日
        lblInfo.Text = MjComStringProc.P_DateFormat2(Date.Now, 120)

        ' The date column headings are split over two lines with vbCrLf.
        lblBoughtDate.Text = "年" & vbCrLf & "月日"
        lblSaledDate.Text = "年" & vbCrLf & "月日"

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Only real records are formatted by S_SetDetailData, while padding rows keep the empty
        ' values set in FetchData.
        If ObjBlnDetailPrint = True Then
            S_SetDetailData()
        End If

        ' intStep counts detail rows, padding included, and wraps back to 1 after CnIntMaxLine.
        ' Odd steps are white and even steps light gray, so steps 1, 2 and 3 give white, gray and
        ' white.
        intStep = intStep + 1
        If intStep > CnIntMaxLine Then
            intStep = 1
        End If
        If intStep Mod 2 <> 0 Then
            shpDetailBack1.BackColor = Color.White
        Else
            shpDetailBack1.BackColor = Color.LightGray
        End If
    End Sub
End Class
