' Event handlers for an ActiveReports listing of purchased vehicles. ReportStart opens a Jet
' connection through OLE DB, runs the SQL held in PubStrCtrl002 and binds the resulting reader as
' the report's data source. It then sets A4 landscape margins, maps hidden text boxes to result
' columns, builds the title from the sort code in PubStrCtrl001 and copies the column mode from
' PubIntCtrl002 into the field ObjIntNoteOutPut. For each record, Detail_Format reads the bound
' text boxes and writes formatted strings into the visible labels. Its last columns follow the
' mode chosen in ReportStart, so ReportStart must run first. PageHeader_Format prints the user
' names and the current time on every page.
Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports Microsoft.VisualBasic

Partial Public Class ComRptDtZaikoCarMfLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private Sub ComRptDtZaikoCarMfLine_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Me.ReportStart

        ' データベース(JET) オープン
        Dim obj_m_cnn_Str As String
        ' The connection string comes from P_JetMdbGetConnectString. The connection is kept in the
        ' class field Obj_m_cnn rather than a local, so it outlives this handler.
        obj_m_cnn_Str = P_JetMdbGetConnectString()

        Dim obj_m_cmd As OleDb.OleDbCommand
        Dim obj_m_rd As OleDb.OleDbDataReader

        Obj_m_cnn = New OleDb.OleDbConnection(obj_m_cnn_Str)
        obj_m_cmd = New OleDb.OleDbCommand(PubStrCtrl002, Obj_m_cnn)

        Obj_m_cnn.Open()
        ' The reader is left open on purpose. The report pulls rows from it after ReportStart
        ' returns, so closing the reader or Obj_m_cnn here would leave the detail section without
        ' data.
        obj_m_rd = obj_m_cmd.ExecuteReader

        Me.DataSource = obj_m_rd

        '用紙サイズの設定
        Me.PageSettings.Margins.Top = 0.3937    'Top(1.0cm ≒ 0.3937inc)
        Me.PageSettings.Margins.Bottom = 0.19685 'Bottom(0.5cm ≒ 0.19685inc)
        Me.PageSettings.Margins.Left = 0.7874   'Left (2.0cm ≒ 0.7874inc)
        Me.PageSettings.Margins.Right = 0.19685 'Right (0.5cm ≒ 0.19685inc)
        Me.PageSettings.PaperKind = Printing.PaperKind.Custom
        ' PaperKind is assigned twice, so the second assignment (A4) is the one that takes effect.
        Me.PageSettings.PaperKind = Printing.PaperKind.A4
        Me.PageSettings.Orientation = PageOrientation.Landscape

        ' Each DataField must match a column name in the result of the PubStrCtrl002 query. A
        ' field bound to an absent column gets no value, and the matching label is then left blank
        ' by the Trim checks in Detail_Format.
        txtCustCarIdKey.DataField = "CustCarIdKey"          '{明細} 車両ID    
        txtOrderNo.DataField = "OrderNo"
        txtDateShiire.DataField = "DateShiire"                  '{明細} 仕入日付
        txtShireKbn.DataField = "ShireKbn"                     '{明細} 仕入区分
        txtSalePrice.DataField = "SalePrice"            '{明細} 車販金額
        txtSalePrice2.DataField = "SalePrice2"        '{明細} 車販消費税
        txtShirePrice.DataField = "ShirePrice"        '{明細} 仕入価格

        txtShireTax.DataField = "ShireTax"        '明細】仕入価格消費税

        txtDateOrder.DataField = "DateOrder"
        txtCarName.DataField = "CarName"                '{車両} 車型名称
        txtCarKindNm.DataField = "CarKindNm"                '{車両] 車種名称
        txtGradeType.DataField = "GradeType"                '{車両} グレード
        txtBodyColor.DataField = "BodyColor"                '{車両} ボディカラー
        txtKatashiki.DataField = "Katashiki"               '{車両} 型式
        txtGendokiKatashiki.DataField = "GendokiKatashiki"        '{車両} 原動機型式
        txtSoHaikiryo1.DataField = "SoHaikiryo1"             '{車両} 排気量
        txtSoHaikiryoView1.DataField = "SoHaikiryoView1"             '{車両} 排気量(表示)
        txtHaikiryoUnit1.DataField = "HaikiryoUnit1"             '{車両} 排気量単位
        txtSoHaikiryo2.DataField = "SoHaikiryo2"             '{車両} 排気量
        txtSoHaikiryoView2.DataField = "SoHaikiryoView2"             '{車両} 排気量(表示)
        txtHaikiryoUnit2.DataField = "HaikiryoUnit2"             '{車両} 排気量単位
        txtHensokuki.DataField = "Hensokuki"              '{車両} 変則機
        txtShonenGengo.DataField = "ShonenGengo"              '{車両} 初年月(年号)
        txtShonenNen.DataField = "ShonenNen"                     '{車両} 初年月(年)
        txtShonenTuki.DataField = "ShonenTuki"                     '{車両} 初年月(月)
        txtShadaiBango.DataField = "ShadaiBango"              '{車両} 車台番号
        txtDateShaken.DataField = "DateShaken"                     '{車両} 車検満了日
        txtSokoKyori.DataField = "SokoKyori"                           '{明細} 走行距離
        txtSokoKyoriShiire.DataField = "SokoKyoriShiire"          '{明細} 走行距離(仕入時)
        txtShireKbn.DataField = "ShireKbn"                        '{明細} 仕入区分
        txtNotes.DataField = "Notes"                        '{明細} 備考
        txtDateEstimate.DataField = "DateEstimate"           '{見積MF} 見積日付

        '### 2009.09.08 追加開始(車販消費税) -----------------------------------------------------
        txtAll_TotalKin.DataField = "All_TotalKin"                '{本体} 車販金額
        txtTaxTotalKin.DataField = "TaxTotalKin"                  '{本体} 車販消費税
        '### 2009.09.08 追加終了(車販消費税) -----------------------------------------------------


        '### 2010.12.06 追加開始 --------------------------------------------------------------------
        '初期化処理
        m_iRow = 0
        '帳票用にタイトルを変更
        lblTitle.Text = "仕入車両一覧"

        'ソート順によってタイトルを変える
        Select Case PubStrCtrl001
            ' Sort codes 2 to 5 add a suffix describing the order. Any other value of
            ' PubStrCtrl001 leaves the plain title.
            Case "2"
                lblTitle.Text = lblTitle.Text & "(仕入日付 新しい順)"
            Case "3"
                lblTitle.Text = lblTitle.Text & "(仕入日付 古い順)"
            Case "4"
                lblTitle.Text = lblTitle.Text & "(車台番号の昇順)"
            Case "5"
                lblTitle.Text = lblTitle.Text & "(車名・車種、仕入日付の昇順)"
        End Select

        'デモデータなのかチェック
        If PubBlnDemo Then
            lblDemo.Visible = True
            ' When demo data is flagged, the demo label is shown and resized to 10.5 by 0.4 report
            ' units (inches, going by the margin comments).
            lblDemo.Width = 10.5
            lblDemo.Height = 0.4

        Else
            lblDemo.Visible = False
        End If
        '### 2010.12.06 追加終了 --------------------------------------------------------------------

        '### 20080608 追加処理開始 (走行距離,車検満了時表示処理) ----------------------
        ObjIntNoteOutPut = PubIntCtrl002
        ' Mode 1 labels the last three columns as mileage, inspection expiry and notes. Any other
        ' value reuses the same three labels for the sale total, sale date and sale information,
        ' and shows a note explaining which date is used. Detail_Format switches on the same
        ' field, so the headings and values stay in step.
        Select Case ObjIntNoteOutPut
            Case 1
                lblSokoKyoriPH.Text = "走行距離(仕入時)"
                lblDateShakenPH.Text = "車検満了日"
                lblNotesPH.Text = "備　　　考"
                lblDateInfo.Visible = False

            Case Else
                lblSokoKyoriPH.Text = "車販税込額(税額)"         ' 車販金額
                lblDateShakenPH.Text = "車販日付"
                lblNotesPH.Text = "車 販 情 報"
                lblDateInfo.Visible = True
                lblDateInfo.Text = "<※車販日付：注文データ時は注文日付、見積データ時は見積日付>"

        End Select
        '### 20080608 追加処理終了 (走行距離,車検満了時表示処理) ----------------------

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Detail.BeforePrint
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Detail.Format

        '###0070 統合に伴う修正 2006.05.11 ----------------------------------------------------------------------------------------
        '仕入日付
        If P_IsDate(Trim(txtDateShiire.Value & "")) = True Then
            lblDateShiire.Text = P_DateFormat2(Trim(txtDateShiire.Value & ""), 0)
        Else
            lblDateShiire.Text = ""
        End If
        '車名 + 車種 2007.08.20
        If Trim(txtCarName.Value & "") <> "" Then
            If Trim(txtCarKindNm.Value & "") <> "" Then
                lblCarName.Text = Trim(txtCarName.Value & "") & Space(1) & Trim(txtCarKindNm.Value & "")
            Else
                lblCarName.Text = Trim(txtCarName.Value & "")
            End If
        Else
            If Trim(txtCarKindNm.Value & "") <> "" Then
                lblCarName.Text = Trim(txtCarKindNm.Value & "")
            Else
                lblCarName.Text = ""
            End If
        End If
        '型式
        lblKatashiki.Text = Trim(txtKatashiki.Value & "")
        '原動機型式
        lblGendokiKatashiki.Text = Trim(txtGendokiKatashiki.Value & "")
        '車台番号
        lblShadaiBango.Text = Trim(txtShadaiBango.Value & "")
        '仕入価格
        If IsNumeric(Trim(txtShirePrice.Value & "")) = True Then
            ' The amount is prefixed with ten spaces and cut by P_GetStringRight with a width of
            ' 10, which pads short figures to a fixed width. The bracketed part uses the same
            ' width, so the columns line up.
            lblShirePrice.Text = P_GetStringRight(Space(10) & _
                                 P_NumFormatVB((Trim(txtShirePrice.Value & "")), "#,###"), 10)
            '消費税
            If IsNumeric(Trim(txtShireTax.Value & "")) = True Then
                lblShirePrice.Text = lblShirePrice.Text & _
                                "(" & P_GetStringRight(Space(10) & _
                                 P_NumFormatVB(CStr((Trim(txtShirePrice.Value & "")) - (Trim(txtShireTax.Value & ""))), "#,###"), 10) & ")"
            Else
                ' If the tax is not numeric, an empty bracket of ten spaces keeps the width the
                ' same as a filled one.
                lblShirePrice.Text = lblShirePrice.Text & "(" & Space(10) & ")"
            End If
        Else
            lblShirePrice.Text = ""
        End If
        '車両ＩＤキー項目　※必要な項目のため追加 05.11.07 -------
        lblCustCarIdKey.Text = txtCustCarIdKey.Value
        '----------------------------------------------------------------
        'ボディカラー
        lblBodyColor.Text = Trim(txtBodyColor.Value & "")
        '変速機
        lblHensokuki.Text = Trim(txtHensokuki.Value & "")
        'グレード 2009.11.27 追加
        lblGradeType.Text = Trim(txtGradeType.Value & "")

        '排気量（変更）###0070 --------------------------------------------------------------------------------------
        lblHaikiryo.Text = ""
        ' The second displacement is added in brackets only when the first is present. For
        ' example, "1500" with "cc" and "1.5" with "L" give "1500cc(1.5L)".
        If Trim(txtSoHaikiryoView1.Value & "") <> "" Then
            lblHaikiryo.Text = Trim(txtSoHaikiryoView1.Value & "") & Trim(txtHaikiryoUnit1.Value & "")
            If Trim(txtSoHaikiryoView2.Value & "") <> "" Then
                lblHaikiryo.Text = lblHaikiryo.Text & "(" & Trim(txtSoHaikiryoView2.Value & "") & Trim(txtHaikiryoUnit2.Value & "") & ")"
            End If
        End If
        '初年月（変更）###0070 -------------------------------------------------------------------------------------
        If Trim(txtShonenNen.Value & "") <> "" Then
            ' The era value goes through CSng and back to a string, so a value such as "01"
            ' reaches P_TransComboConst_Gengo as "1". The month is appended only when it is
            ' present, and nothing is shown without a year.
            lblHatsuToroku.Text = P_TransComboConst_Gengo(CStr(CSng(Trim(txtShonenGengo.Value & ""))), 1) & _
                                  Trim(txtShonenNen.Value & "") & "年"
            If Trim(txtShonenTuki.Value & "") <> "" Then
                lblHatsuToroku.Text = lblHatsuToroku.Text & Trim(txtShonenTuki.Value & "") & "月"
            End If
        Else
            lblHatsuToroku.Text = ""
        End If
        '###0070 統合に伴う修正 2006.05.31 ----------------------------------------------------------------------------------------

        '車販金額
        If IsNumeric(Trim(txtSalePrice.Value & "")) = True Then
            ' Unlike the purchase price, the bracket here shows the second sale amount as it
            ' stands, not a difference.
            lblSalePrice.Text = P_GetStringRight(Space(10) & _
                                P_NumFormatVB((Trim(txtSalePrice.Value & "")), "#,###"), 10)
            '消費税
            If IsNumeric(Trim(txtSalePrice2.Value & "")) = True Then
                lblSalePrice.Text = lblSalePrice.Text & _
                                    "(" & P_GetStringRight(Space(10) & _
                                    P_NumFormatVB((Trim(txtSalePrice2.Value & "")), "#,###"), 10) & ")"
            Else
                lblSalePrice.Text = lblSalePrice.Text & "(" & Space(10) & ")"
            End If
        Else
            lblSalePrice.Text = ""
        End If


        ' This must agree with the headings chosen in ReportStart. In mode 1, notes are flattened
        ' by replacing CR+LF and tab with spaces so each row stays on one line.
        Select Case ObjIntNoteOutPut
            Case 1
                '走行距離
                If IsNumeric(Trim(txtSokoKyori.Value & "")) = True Then
                    lblSokoKyori.Text = P_GetStringRight(Space(10) & _
                                        P_NumFormatVB((Trim(txtSokoKyori.Value & "")), "#,###"), 10)


                    ' 2009.12.02 走行距離(仕入時)データ追加

                    '走行距離(仕入時)
                    If IsNumeric(Trim(txtSokoKyoriShiire.Value & "")) = True Then
                        ' The mileage at purchase is shown in brackets only when the current
                        ' mileage is numeric. Otherwise the whole cell is blank.
                        lblSokoKyori.Text = lblSokoKyori.Text & _
                                            "(" & P_GetStringRight(Space(10) & _
                                            P_NumFormatVB((Trim(txtSokoKyoriShiire.Value & "")), "#,###"), 10) & ")"
                    Else
                        lblSokoKyori.Text = lblSokoKyori.Text & "(" & Space(10) & ")"
                    End If

                Else
                    lblSokoKyori.Text = ""
                End If

                '車検満了日
                If P_IsDate((Trim(txtDateShaken.Value & ""))) = True Then
                    lblDateShaken.Text = P_DateFormat(4, Trim(txtDateShaken.Value & ""))
                Else
                    lblDateShaken.Text = ""
                End If
                '備考
                lblNotes.Text = Replace(Replace(Trim(txtNotes.Value & ""), vbCrLf, " "), vbTab, " ")
            Case Else
                ' All three cells are cleared first, so rows without an order number print blank
                ' sales columns.
                lblSokoKyori.Text = ""
                lblDateShaken.Text = ""
                lblNotes.Text = ""
                If Trim(txtOrderNo.Value & "") <> "" Then
                    If IsNumeric(Trim(txtAll_TotalKin.Value & "")) = True Then
                        If IsNumeric(Trim(txtTaxTotalKin.Value & "")) = True Then
                            ' The total is the body amount plus the tax, computed as Double. For
                            ' example, 1000000 and 100000 give "1,100,000" followed by
                            ' "(100,000)". The tax part is cut to nine characters, not ten.
                            lblSokoKyori.Text = P_GetStringRight(Space(10) &
                                                 P_NumFormatVB((CDbl(Trim(txtAll_TotalKin.Value & "")) + CDbl(Trim(txtTaxTotalKin.Value & ""))).ToString(), "#,###"), 10)
                            lblSokoKyori.Text = lblSokoKyori.Text & _
                                                "(" & P_GetStringRight(Space(9) & P_NumFormatVB(Trim(txtTaxTotalKin.Value & ""), "#,###"), 9) & ")"
                        Else
                            lblSokoKyori.Text = P_GetStringRight(Space(10) & _
                                                P_NumFormatVB(CDbl(Trim(txtAll_TotalKin.Value & "")).ToString(), "#,###"), 10)
                            ' A non-numeric tax still prints the body amount, followed by an empty
                            ' nine-space bracket.
                            lblSokoKyori.Text = lblSokoKyori.Text & "(" & Space(9) & ")"
                        End If
                    Else
                        lblSokoKyori.Text = ""
                    End If

                    ' An order date takes precedence over an estimate date. The notes text names
                    ' the kind of data and the order number, which matches the explanation shown
                    ' in lblDateInfo.
                    If Trim(txtDateOrder.Value & "") <> "" Then
                        If P_IsDate(Trim(txtDateOrder.Value & "")) = True Then
                            lblDateShaken.Text = P_DateFormat(4, Trim(txtDateOrder.Value & ""))
                        Else
                            lblDateShaken.Text = ""
                        End If
                        lblNotes.Text = "注文データ:車販データCD=" & Trim(txtOrderNo.Value & "")
                    ElseIf Trim(txtDateEstimate.Value & "") <> "" Then
                        If P_IsDate(Trim(txtDateEstimate.Value & "")) = True Then
                            lblDateShaken.Text = P_DateFormat(4, Trim(txtDateEstimate.Value & ""))
                        Else
                            lblDateShaken.Text = ""
                        End If
                        lblNotes.Text = "見積データ:車販データCD=" & Trim(txtOrderNo.Value & "")
                    Else
                        ' With neither date present, the amount cell keeps its value while the
                        ' date and notes cells stay empty.
                        lblNotes.Text = ""
                    End If
                End If

        End Select


    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles PageHeader.Format
        ' The header joins the two user name parts with one space, adds five spaces, then appends
        ' the current time formatted by P_DateFormat2 with code 120.
        lblPages.Text = PubStr_UserName1 & Space(1) & PubStr_UserName2 & Space(5) & P_DateFormat2(CStr(Now), 120)
    End Sub

End Class
