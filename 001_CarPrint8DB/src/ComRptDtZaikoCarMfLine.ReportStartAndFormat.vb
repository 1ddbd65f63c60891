Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class ComRptDtZaikoCarMfLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Landscape A4 list of purchased stock vehicles. The reader is handed to the report as its
    ''' data source, so the connection has to stay open while the report reads its rows.
    ''' </summary>
    Private Sub ComRptDtZaikoCarMfLine_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim SmCnStrCarP8 As String
        Dim SmComCarP8 As OleDbCommand
        Dim SmRdCarP8 As OleDbDataReader

        ' The connection goes into the field Obj_m_cnn rather than a local, so it stays reachable
        ' after this handler returns while the report is still reading rows.
        SmCnStrCarP8 = P_JetMdbGetConnectString()
        Obj_m_cnn = New OleDbConnection(SmCnStrCarP8)

        ' The query text comes from ComMjVariable.PubStrCtrl002; its column names must match the
        ' DataField names set below.
        SmComCarP8 = New OleDbCommand(ComMjVariable.PubStrCtrl002, Obj_m_cnn)

        'コネクションを開く
        Obj_m_cnn.Open()

        'データリーダーにデータを取り出し
        SmRdCarP8 = SmComCarP8.ExecuteReader()

        'データリーダーの内容を Reportオブジェクトに渡す
        Me.DataSource = SmRdCarP8

        '-------------------------
        '帳票サイズ（A4）の設定
        '-------------------------
        PageSettings.Margins.Top = 0.3937
        ' Margins are in inches: 0.3937 is 1 cm at the top, 0.19685 is 0.5 cm at the bottom and
        ' right, and 0.7874 is 2 cm at the left.
        PageSettings.Margins.Bottom = 0.19685
        PageSettings.Margins.Left = 0.7874
        PageSettings.Margins.Right = 0.19685
        '12.5.2009 A4幅は21cmである。
        '7.95cmを8cmにしてしまうと幅足らなくなるから、カスタム設定で設定を戻す
        PageSettings.PaperKind = Printing.PaperKind.Custom
        ' The later assignment is the one that remains, so the page ends up as A4.
        PageSettings.PaperKind = Printing.PaperKind.A4

        ' Landscape puts the 29.7 cm side across the page, which leaves 29.7 − 2 − 0.5 = 27.2 cm
        ' between the left and right margins for the columns.
        PageSettings.Orientation = PageOrientation.Landscape

        '-------------------------
        'フィールドの設定
        '-------------------------
        Me.txtCustCarIdKey.DataField = "CustCarIdKey"
        ' The bound text boxes only carry the raw values; Detail_Format builds the printed text
        ' into the matching labels.
        Me.txtOrderNo.DataField = "OrderNo"

        ' DateShiire feeds the purchase date column, and ShirePrice with ShireTax and SalePrice
        ' with SalePrice2 feed the two bracketed price columns in Detail_Format.
        Me.txtDateShiire.DataField = "DateShiire"
        Me.txtShireKbn.DataField = "ShireKbn"
        Me.txtSalePrice.DataField = "SalePrice"
        Me.txtSalePrice2.DataField = "SalePrice2"
        Me.txtShirePrice.DataField = "ShirePrice"
        Me.txtShireTax.DataField = "ShireTax"

        ' DateOrder and DateEstimate are read only when the note mode is not 1, and whichever is
        ' present becomes the sale date.
        Me.txtDateOrder.DataField = "DateOrder"
        Me.txtCarName.DataField = "CarName"
        Me.txtCarKindNm.DataField = "CarKindNm"
        Me.txtGradeType.DataField = "GradeType"
        Me.txtBodyColor.DataField = "BodyColor"
        Me.txtKatashiki.DataField = "Katashiki"
        Me.txtGendokiKatashiki.DataField = "GendokiKatashiki"
        ' Detail_Format prints the displacement from the View columns joined to their unit
        ' columns.
        Me.txtSoHaikiryo1.DataField = "SoHaikiryo1"
        Me.txtSoHaikiryoView1.DataField = "SoHaikiryoView1"
        Me.txtHaikiryoUnit1.DataField = "HaikiryoUnit1"
        Me.txtSoHaikiryo2.DataField = "SoHaikiryo2"
        Me.txtSoHaikiryoView2.DataField = "SoHaikiryoView2"
        Me.txtHaikiryoUnit2.DataField = "HaikiryoUnit2"
        Me.txtHensokuki.DataField = "Hensokuki"
        ' Detail_Format combines era, year and month into one first-registration label.
        Me.txtShonenGengo.DataField = "ShonenGengo"
        Me.txtShonenNen.DataField = "ShonenNen"
        Me.txtShonenTuki.DataField = "ShonenTuki"
        Me.txtShadaiBango.DataField = "ShadaiBango"

        ' Mileage, inspection date and notes are read only in note mode 1.
        Me.txtDateShaken.DataField = "DateShaken"
        Me.txtSokoKyori.DataField = "SokoKyori"
        Me.txtSokoKyoriShiire.DataField = "SokoKyoriShiire"

        Me.txtShireKbn.DataField = "ShireKbn"
        Me.txtNotes.DataField = "Notes"

        Me.txtDateEstimate.DataField = "DateEstimate"


        '@160609
        Me.txtAll_TotalKin.DataField = "All_TotalKin"
        ' Both totals are read only outside note mode 1, where they print as the tax-inclusive
        ' sale amount with its tax in brackets.
        Me.txtTaxTotalKin.DataField = "TaxTotalKin"

        '-------------------------
        '変数の初期化
        '-------------------------
        m_iRow = 0
        ' The base title is set first and the sort suffix is appended to it. Example: mode "2"
        ' gives "仕入車両一覧(仕入日付 新しい順)".
        Me.lblTitle.Text = "仕入車両一覧"
        ' Only the title changes here; the order of the rows comes from the query. Any other value
        ' leaves the plain title.
        Select Case ComMjVariable.PubStrCtrl001
            Case "2"
                Me.lblTitle.Text = Me.lblTitle.Text & "(仕入日付 新しい順)"
            Case "3"
                Me.lblTitle.Text = Me.lblTitle.Text & "(仕入日付 古い順)"
            Case "4"
                Me.lblTitle.Text = Me.lblTitle.Text & "(車台番号の昇順)"
            Case "5"
                Me.lblTitle.Text = Me.lblTitle.Text & "(車名・車種、仕入日付の昇順)"
        End Select

        '------------------------------
        'Update No.13(No.3 PDF対応)
        '-------------------------------
        If PubBlnDemo = True Then
            ' The demo label is shown only in demo mode, resized to 10.5 by 0.4 inches.
            Me.lblDemo.Visible = True
            Me.lblDemo.Width = 10.5
            Me.lblDemo.Height = 0.4
        Else
            Me.lblDemo.Visible = False
        End If

        ' Kept in a field so Detail_Format formats every row in the same mode as the headings set
        ' here: 1 gives mileage, inspection date and notes; any other value gives the linked order
        ' or estimate.
        ObjIntNoteOutPut = ComMjVariable.PubIntCtrl002

        Select Case ObjIntNoteOutPut
            ' The same three page-header labels serve both modes, because the columns under them
            ' print different data in each mode and only their captions change.
            Case 1

                Me.lblSokoKyoriPH.Text = "走行距離(仕入時)"
                Me.lblDateShakenPH.Text = "車検満了日"
                Me.lblNotesPH.Text = "備　　　考"

                Me.lblDateInfo.Visible = False
            Case Else

                Me.lblSokoKyoriPH.Text = "車販税込額(税額)"
                Me.lblDateShakenPH.Text = "車販日付"
                Me.lblNotesPH.Text = "車 販 情 報"

                ' The footnote appears only in this mode, where the date column can hold either an
                ' order date or an estimate date.
                Me.lblDateInfo.Visible = True
                Me.lblDateInfo.Text = "<※車販日付：注文データ時は注文日付、見積データ時は見積日付>"

        End Select


    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

    End Sub

    ''' <summary>
    ''' Runs for each detail row once its bound text boxes hold that row's values, and builds the
    ''' printed labels from them. Every label is set on every path, so none keeps text from the row
    ''' before.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' Appending "" lets a null field read as an empty string, so a missing date prints blank.
        If P_IsDate(Trim(CStr(Me.txtDateShiire.Value & ""))) = True Then
            Me.lblDateShiire.Text = P_DateFormat2(Trim(CStr(Me.txtDateShiire.Value & "")), 0)
        Else
            Me.lblDateShiire.Text = ""
        End If

        '-----'------------
        '車名編集
        '------'-------------
        If Trim(CStr(Me.txtCarName.Value & "")) <> "" Then
            If Trim(CStr(Me.txtCarKindNm.Value & "")) <> "" Then

                ' Example: name "A" with kind "B" prints "A B"; when one of them is blank only the
                ' other prints, with no stray space.
                Me.lblCarName.Text = Trim(CStr(Me.txtCarName.Value & "")) & Space(1) & Trim(CStr(Me.txtCarKindNm.Value & ""))
            Else
                Me.lblCarName.Text = Trim(CStr(Me.txtCarName.Value & ""))
            End If
        Else
            If Trim(CStr(Me.txtCarKindNm.Value & "")) <> "" Then

                Me.lblCarName.Text = Trim(CStr(Me.txtCarKindNm.Value & ""))
            Else
                Me.lblCarName.Text = ""
            End If
        End If

        Me.lblKatashiki.Text = Trim(CStr(Me.txtKatashiki.Value & ""))

        Me.lblGendokiKatashiki.Text = Trim(CStr(Me.txtGendokiKatashiki.Value & ""))


        '23.11.2008 追加
        Me.lblShadaiBango.Text = Trim(CStr(Me.txtShadaiBango.Value & ""))

        ' A blank or non-numeric purchase price blanks the whole column, including the bracketed
        ' part.
        If IsNumeric(Trim(CStr(Me.txtShirePrice.Value & ""))) = True Then

            ' Padding with 10 spaces and keeping the right 10 characters right-aligns the amount,
            ' so 1500000 becomes " 1,500,000".
            Me.lblShirePrice.Text = P_GetStringRight(Space(10) & P_NumFormatVB(Trim(CStr(Me.txtShirePrice.Value & "")), "#,###"), 10)


            ' The net figure is computed only when both values are numeric, so CDbl never receives
            ' text here.
            If IsNumeric(Trim(CStr(Me.txtShireTax.Value & ""))) = True Then
                ' The bracketed figure is price minus tax. Example: 1100000 with tax 100000 prints
                ' " 1,100,000( 1,000,000)".
                Me.lblShirePrice.Text = Me.lblShirePrice.Text & "(" & P_GetStringRight(Space(10) & P_NumFormatVB(CStr(CDbl(Trim(CStr(Me.txtShirePrice.Value & ""))) - CDbl(Trim(CStr(Me.txtShireTax.Value & "")))), "#,###"), 10) & ")"
            Else
                ' Blank brackets keep the same width when the tax is not numeric, so the columns
                ' still line up.
                Me.lblShirePrice.Text = Me.lblShirePrice.Text & "(" & Space(10) & ")"
            End If
        Else
            Me.lblShirePrice.Text = ""
        End If


        Me.lblCustCarIdKey.Text = Me.txtCustCarIdKey.Value

        Me.lblBodyColor.Text = Trim(CStr(Me.txtBodyColor.Value & ""))

        Me.lblHensokuki.Text = Trim(CStr(Me.txtHensokuki.Value & ""))

        Me.lblGradeType.Text = Trim(CStr(Me.txtGradeType.Value & ""))


        '排気量１と２
        Me.lblHaikiryo.Text = ""
        ' The second displacement is only shown, in brackets, when a first one exists.
        If Trim(CStr(Me.txtSoHaikiryoView1.Value & "")) <> "" Then

            ' Example: view "1500" with unit "cc" and a second "660" with "cc" give
            ' "1500cc(660cc)"; a second value on its own prints nothing.
            Me.lblHaikiryo.Text = Trim(CStr(Me.txtSoHaikiryoView1.Value & "")) & Trim(CStr(Me.txtHaikiryoUnit1.Value & ""))
            If Trim(CStr(Me.txtSoHaikiryoView2.Value & "")) <> "" Then
                Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & "(" & Trim(CStr(Me.txtSoHaikiryoView2.Value & "")) & Trim(CStr(Me.txtHaikiryoUnit2.Value & "")) & ")"
            End If
        End If


        '初年登録
        If Trim(CStr(Me.txtShonenNen.Value & "")) <> "" Then
            ' CSng requires the era field to be numeric whenever a year is present.
            Me.lblHatsuToroku.Text = P_TransComboConst_Gengo(CSng(Trim(CStr(Me.txtShonenGengo.Value & ""))), 1) & Trim(CStr(Me.txtShonenNen.Value & "")) & "年"

            ' The month is added only after a year. A year of 5 with month 3 ends in "5年3月", after
            ' the era text from P_TransComboConst_Gengo.
            If Trim(CStr(Me.txtShonenTuki.Value & "")) <> "" Then
                Me.lblHatsuToroku.Text = Me.lblHatsuToroku.Text & Trim(CStr(Me.txtShonenTuki.Value & "")) & "月"
            End If

        Else
            Me.lblHatsuToroku.Text = ""
        End If


        '-----'------------
        '価格数字か判定
        '------- '-------------

        If IsNumeric(Trim(CStr(Me.txtSalePrice.Value & ""))) = True Then

            ' Uses the same right-aligned 10-character layout as the purchase price, with
            ' SalePrice2 in brackets; text wider than 10 characters keeps only its rightmost 10.
            Me.lblSalePrice.Text = P_GetStringRight(Space(10) & P_NumFormatVB(Trim(CStr(Me.txtSalePrice.Value & "")), "#,###"), 10)

            If IsNumeric(Trim(CStr(Me.txtSalePrice2.Value & ""))) = True Then
                Me.lblSalePrice.Text = Me.lblSalePrice.Text & "(" & P_GetStringRight(Space(10) & P_NumFormatVB(Trim(CStr(Me.txtSalePrice2.Value & "")), "#,###"), 10) & ")"

            Else
                Me.lblSalePrice.Text = Me.lblSalePrice.Text & "(" & Space(10) & ")"
            End If

        Else
            Me.lblSalePrice.Text = ""

        End If

        ' Uses the mode saved at ReportStart, so each row's data matches the headings chosen
        ' there.
        Select Case ObjIntNoteOutPut
            Case 1

                '====================================
                '275_2.txt　　走行距離(仕入時)、仕入金額追加対応
                '=====================================

                '-----'------------
                '走行距離編集
                '------- '-------------
                If IsNumeric(Trim(CStr(Me.txtSokoKyori.Value & ""))) = True Then

                    ' Current mileage, with the mileage at purchase in brackets.
                    Me.lblSokoKyori.Text = P_GetStringRight(Space(10) & P_NumFormatVB(Trim(CStr(Me.txtSokoKyori.Value & "")), "#,###"), 10)
                    If IsNumeric(Trim(CStr(Me.txtSokoKyoriShiire.Value & ""))) = True Then
                        Me.lblSokoKyori.Text = Me.lblSokoKyori.Text & "(" & P_GetStringRight(Space(10) & P_NumFormatVB(Trim(CStr(Me.txtSokoKyoriShiire.Value & "")), "#,###"), 10) & ")"

                    Else
                        Me.lblSokoKyori.Text = Me.lblSokoKyori.Text & "(" & Space(10) & ")"
                    End If

                Else
                    Me.lblSokoKyori.Text = ""

                End If

                '-----'------------
                '車検満了日編集
                '------- '-------------
                If P_IsDate(Trim(CStr(Me.txtDateShaken.Value & ""))) = True Then
                    ' P_DateFormat with 4 formats every date in this column, whether it is the
                    ' inspection, order or estimate date.
                    Me.lblDateShaken.Text = P_DateFormat(4, Trim(CStr(Me.txtDateShaken.Value & "")))
                Else
                    Me.lblDateShaken.Text = ""
                End If

                '-----'------------
                '改行・タブを空白に置換
                '------- '-------------
                Me.lblNotes.Text = Replace(Replace(Trim(CStr(Me.txtNotes.Value & "")), vbCrLf, " "), vbTab, " ")

            Case Else

                '-----'------------
                'スペースクリア　2021 車販日付に変更
                '------- '-------------
                Me.lblSokoKyori.Text = ""
                ' The three columns are cleared first, so a row without an OrderNo prints them
                ' blank instead of keeping text from an earlier row.
                Me.lblDateShaken.Text = ""
                Me.lblNotes.Text = ""

                ''数字なら仕入金額と消費税額を連結
                If Trim(CStr(Me.txtOrderNo.Value & "")) <> "" Then

                    ' A non-numeric total leaves the amount column blank but the date and note are
                    ' still filled.
                    If IsNumeric(Trim(CStr(Me.txtAll_TotalKin.Value & ""))) <> False Then

                        '数字なら連結
                        If IsNumeric(Trim(CStr(Me.txtTaxTotalKin.Value & ""))) <> False Then
                            ' Shows the tax-inclusive total with the tax alone in a 9-character
                            ' field. Example: 1000000 and 100000 print as " 1,100,000(  100,000)".
                            Me.lblSokoKyori.Text = P_GetStringRight(Space(10) & P_NumFormatVB((CDbl(Trim(CStr(Me.txtAll_TotalKin.Value & ""))) + CDbl(Trim(CStr(Me.txtTaxTotalKin.Value & "")))).ToString, "#,###"), 10)

                            Me.lblSokoKyori.Text = Me.lblSokoKyori.Text & "(" & P_GetStringRight(Space(9) & P_NumFormatVB(Trim(CStr(Me.txtTaxTotalKin.Value & "")), "#,###"), 9) & ")"
                        Else

                            ' With no numeric tax the total prints alone. Example: 1000000 gives "
                            ' 1,000,000(         )" with nine spaces inside the brackets.
                            Me.lblSokoKyori.Text = P_GetStringRight(Space(10) & P_NumFormatVB(CDbl(Trim(CStr(Me.txtAll_TotalKin.Value & ""))).ToString, "#,###"), 10)

                            Me.lblSokoKyori.Text = Me.lblSokoKyori.Text & "(" & Space(9) & ")"

                        End If
                    Else
                        Me.lblSokoKyori.Text = ""
                    End If


                    '-----'------------
                    '車販日付編集(注文時には注文日付、見積時には見積日付を採用)
                    '------- '-------------

                    If Trim(CStr(Me.txtDateOrder.Value & "")) <> "" Then

                        ' The order date takes precedence when present. An order date that is not
                        ' a valid date leaves the date blank, but the row is still labelled as
                        ' order data.
                        If P_IsDate(Trim(CStr(Me.txtDateOrder.Value & ""))) = True Then
                            Me.lblDateShaken.Text = P_DateFormat(4, Trim(CStr(Me.txtDateOrder.Value & "")))
                        Else
                            Me.lblDateShaken.Text = ""
                        End If
                        ' Both kinds of note show OrderNo, and only the prefix tells order rows
                        ' from estimate rows.
                        Me.lblNotes.Text = "注文データ:車販データCD=" & Trim(CStr(Me.txtOrderNo.Value & ""))
                    ElseIf Trim(CStr(Me.txtDateEstimate.Value & "")) <> "" Then
                        If P_IsDate(Trim(CStr(Me.txtDateEstimate.Value & ""))) = True Then
                            Me.lblDateShaken.Text = P_DateFormat(4, Trim(CStr(Me.txtDateEstimate.Value & "")))
                        Else
                            Me.lblDateShaken.Text = ""
                        End If
                        Me.lblNotes.Text = "見積データ:車販データCD=" & Trim(CStr(Me.txtOrderNo.Value & ""))
                    Else
                        ' With neither date present the note stays blank, though the amount above
                        ' may still print.
                        Me.lblNotes.Text = ""
                    End If
                End If
        End Select

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' This is rebuilt for every page header, so the time shown is when that page was
        ' formatted; P_DateFormat2 with 120 sets its layout.
        Me.lblPages.Text = PubStr_UserName1 & Space(1) & PubStr_UserName2 & Space(5) & P_DateFormat2(CStr(Date.Now), 120)

    End Sub

End Class
