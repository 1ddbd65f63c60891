' Looks up and checks data behind rows of the FarPoint spreadsheet FpSpread1 and writes the
' results back into that row's cells, using the ObjSpd enum as the column map. The product,
' customer and order-line lookups all go through MjComTranslator and parse tab-separated or array
' replies. Each lookup either fills the row or marks it as failed with a red background, an error
' text and a "1" in a flag column. The product lookup, in incoming mode, sets the unit price
' before it calls S_ReCalcTotalPrice, which multiplies that price by the quantity. The order-line
' lookup passes a found line on to S_SelectedGridAfterSetOrderData through the shared
' ComMjVariable.PubStrTblArg001(1), and the other helpers find a row by branch and ID, add a
' trailing row, and place the first active cell according to ObjintNyuShukoKbn.
Option Strict Off
Option Explicit On

Imports FarPoint.Win

Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
	'=========================================================================================
	'プロジェクト名 : FENNODEX 移動入力（倉店管理）
	'例 外 処 理   :
	'引      数   :
	'機能      　　: 移動元倉庫から移動先倉庫への移動データの入力を行う
	'          　　:
	'履      歴   : V5.0.0  2007/10/20  (ADD)
	'修正履歴      : V5.0.1 2007/10/20  ｵｰﾀﾞｰブランチN0. ｵｰﾀﾞｰNo入力可対応
	'=========================================================================================

#Region "[宣言]各種定数"

    ''' <summary>
    ''' Each member is a zero-based column index passed as the second argument to Cells(row,
    ''' column); EndColumn has no value of its own, so it becomes 36, one past ZaikoKanriKbn, the
    ''' last real column.
    ''' </summary>
    Enum ObjSpd
        ''' <summary>
        ''' P_ObjTransMfCutomer also colours this column red when it is called with any mode other
        ''' than 0.
        ''' </summary>
        DEL_BTN = 0     '行削除ボタン
        ''' <summary>
        ''' The background of this cell is copied back onto other cells as the row's normal colour,
        ''' and P_SearchGridData compares its value as an integer to find a row.
        ''' </summary>
        BlcNo = 1       '通し№
        SEL_BTN1 = 2    'IDボタン
        IdKey = 3       'ID№
        BarCode = 4     'バーコードNo
        BarCodeOLD = 5  'バーコードNo(隠し)
        IdKeyOLD = 6    'ID№(隠し)
        IdKeyView = 7   '名称
        OutBlanchNo = 8  '出元.Ｆ№
        OutSokoNo = 9    '出元.倉庫CD
        OutSokoView = 10 '出元.倉庫名
        ''' <summary>
        ''' Quantity: the product lookup reformats it to the decimal digits of the product, and
        ''' S_ReCalcTotalPrice multiplies it by ShireTanka.
        ''' </summary>
        IdouSu = 11      '移動数量
        InBlanchNo = 12  '入先.Ｆ№
        InSokoNo = 13    '入先.倉庫CD
        KanryoYoteiDay = 14  '完了予定日
        SEL_BTN2 = 15        '得意先検索ボタン
        ShiiresakiCd = 16   '仕入先CD
        OrderNo = 17        '代行-オーダーNo
        OrderBlcNo = 18     '代行-オーダーブランチNo
        ShireNo = 19        '仕入-番号
        ShireBlcNo = 20     '仕入-ブランチNo
        HenpinsakiCd = 21    '返品先CD
        ''' <summary>
        ''' P_ObjTransDtOrderMember writes "0" here when the order number is blank, non-numeric or
        ''' zero.
        ''' </summary>
        AiteCodeOLD = 22    '相手先コード(内部用)
        ''' <summary>
        ''' Counterpart of AiteCodeOLD for the branch number; it gets "0" under the same conditions.
        ''' </summary>
        AiteCodeOLD2 = 23
        AiteView = 24    '相手先
        ''' <summary>
        ''' In incoming mode the product lookup fills this from field 2 of its reply, using the
        ''' "#,##0" mask, or sets "0" if that field is not numeric.
        ''' </summary>
        ShireTanka = 25      '仕入単価(内部用)
        ''' <summary>
        ''' Filled only by S_ReCalcTotalPrice, as IdouSu times ShireTanka.
        ''' </summary>
        ShireKakaku = 26      '仕入価格(原価単価)(内部用)
        Notes = 27           '摘要（備考）
        ErrMsg = 28          'エラー内容
        IdouSuOLD = 29       '移動数量（内部チェック用）'V8.2.2
        ''' <summary>
        ''' Holds the decimal digit count from field 3 of the product reply, which chooses the
        ''' quantity format; every failed lookup resets it to "0".
        ''' </summary>
        MAX_SHOSU = 30        '数量小数点桁数(内部チェック用)
        ''' <summary>
        ''' "1" while the customer or order-line check of the row has failed and "0" after it
        ''' passes; both lookups set "1" before they finish checking.
        ''' </summary>
        AiteCodeErr = 31     '世代相手先コードエラー(内部用)
        HenpinSuryo = 32     '返品済用（販売数量）(内部チェック用)
        HanbaiSuryo = 33     '返品済用（返品済数）(内部チェック用)
        ''' <summary>
        ''' The product lookup sets "0" when it succeeds and "1" on each of its failure branches.
        ''' </summary>
        ErrFlg = 34          'エラーフラグ(内部用)
        ''' <summary>
        ''' Set to "1" when field 4 of the product reply is "1" and to "0" when that field has any
        ''' other value; a reply that is empty or too short leaves it unchanged.
        ''' </summary>
        ZaikoKanriKbn = 35   '在庫管理区分

        '-- INSERT 2006/05/14 列数追加に伴う変更 ----------------start
        EndColumn
        '-- INSERT 2006/05/14 列数追加に伴う変更 ----------------end
    End Enum


#End Region

#Region "フォーム変数の定義"
    '-- 2007/07/27 小数点定義-----------------------------------start
    '-- 2007/07/27 小数点定義-----------------------------------end
#End Region

#Region " 基本情報マスタ照会 "
    '===============================================================================
    '   Name        :   Function    P_ObjTransMfShohin()
    '   Description :   基本情報マスタ照会
    '   Argument    :   InIntRow    : INTEGER   = 行位置
    '           　　 :   Byval   InStrIndex     : String = 販売品CD
    '   Return      :   Boolean     : True  = 該当データ有り        '
    '                                 False = 該当データ無し
    '===============================================================================
    Private Function P_ObjTransMfShohin( _
    ByVal InIntRow As Integer, _
    ByVal InStrIndex As String, _
    ByVal InIntTargetKey As Integer) As Boolean
        Dim ObjBlnEvent As Boolean
        Dim ObjStrArrWork() As String
        Dim objStrArg001 As String

        ' InIntTargetKey 1 looks the product up by the numeric ID in InStrIndex (CInt on it), and
        ' any other value looks it up by barcode; the result is True only on the path where the
        ' reply has at least seven fields and field 4 is "1".
        P_ObjTransMfShohin = False
        '-- INSERT 2007/03/13 マスタIDチェック変更対応（仕入・受入・仕入返品） ----------------start
        If InIntTargetKey = 1 Then
            'IDKeyでの問い合わせ
            objStrArg001 = MjComTranslator.P_GetTransTblMfShohin(CInt(InStrIndex), 7, 0)
        Else
            'BARCODEでの問い合わせ
            objStrArg001 = MjComTranslator.P_GetTransTblMfShohinFrmBarCode(InStrIndex, 7, 0)
        End If
        '-- INSERT 2007/03/13 マスタIDチェック変更対応（仕入・受入・仕入返品） ----------------end

        '--- INSERT 2009/01/24 ----------------------------------------START
        '色変更対象条件変更
        '--- INSERT 2009/01/29_1行目のみSPACEの場合、KEYを変更 ----S
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).BackColor = System.Drawing.Color.Red
        ' Both key cells are painted red before the reply is checked, and only the success branch
        ' puts back the row colour, so every failure path leaves them red.
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BarCode).BackColor = System.Drawing.Color.Red
        '--- INSERT 2009/01/29_1行目のみSPACEの場合、KEYを変更 ----E
        '--- INSERT 2009/01/24 ----------------------------------------END

        If Trim(objStrArg001 & Space(1)) <> "" Then
            '   該当データを画面項目へセット
            ObjStrArrWork = objStrArg001.Split(Chr(9))
            ' The success path reads indexes 0 to 6, so a reply split into seven fields (UBound 6)
            ' is the minimum; a shorter reply is reported as not found.
            If UBound(ObjStrArrWork) >= 6 Then
                ' Fields used on success: 0 is the display name, 2 the unit price, 3 the decimal
                ' digits, 5 the ID and 6 the barcode; any value but "1" in field 4 takes the
                ' not-stock-managed branch below.
                If ObjStrArrWork(4) = "1" Then
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ZaikoKanriKbn).Value = "1"
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrFlg).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKeyView).Value = ObjStrArrWork(0)
                    ' Kept in the row so the digit count stays with the product that was found.
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.MAX_SHOSU).Value = ObjStrArrWork(3)

                    '-- INSERT 2007/02/20 メッセージ不具合の為変更 ----------------start
                    '--- INSERT 2009/01/29_1行目のみSPACEの場合、KEYを変更 ----S
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlcNo).BackColor
                    ' Copying the BlcNo cell's background, rather than a fixed colour, gives the
                    ' key cells the same colour as the rest of the row.
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BarCode).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlcNo).BackColor
                    '--- INSERT 2009/01/29_1行目のみSPACEの場合、KEYを変更 ----E
                    '-- INSERT 2007/02/20 メッセージ不具合の為変更 ----------------end

                    '   移動数量取得
                    objStrArg001 = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value & ""

                    ' An empty or text quantity is turned into "0" so that it can be formatted
                    ' without error.
                    If IsNumeric(objStrArg001) = False Then
                        objStrArg001 = "0"
                    End If

                    ' The digit count picks both the mask and the matching numeric cell type, for
                    ' example "2" gives mask "#,##0.00" with ObjNumCell2 and "3" gives "#,##0.000"
                    ' with ObjNumCell3; "0", blank or any value above 5 falls to the whole-number
                    ' mask and ObjNumCell0.
                    Select Case Trim(ObjStrArrWork(3) & "")
                        Case "1"
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value _
                            = MjComStringProc.P_NumFormatVB(objStrArg001, "#,##0.0")
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).CellType = ObjNumCell1
                        Case "2"
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value _
                            = MjComStringProc.P_NumFormatVB(objStrArg001, "#,##0.00")
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).CellType = ObjNumCell2
                        Case "3"
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value _
                            = MjComStringProc.P_NumFormatVB(objStrArg001, "#,##0.000")
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).CellType = ObjNumCell3
                        Case "4"
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value _
                            = MjComStringProc.P_NumFormatVB(objStrArg001, "#,##0.0000")
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).CellType = ObjNumCell4
                        Case "5"
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value _
                            = MjComStringProc.P_NumFormatVB(objStrArg001, "#,##0.00000")
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).CellType = ObjNumCell5
                        Case Else
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value _
                            = MjComStringProc.P_NumFormatVB(objStrArg001, "#,##0")
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).CellType = ObjNumCell0
                    End Select

                    ' Only mode 1 sets the unit price and recalculates the amount; in every other
                    ' mode ShireTanka and ShireKakaku keep their current values.
                    Select Case ObjintNyuShukoKbn
                        Case 1 '入庫
                            '--- INSERT 2007/02/28 移動単価は、仕入単価とする ----------------START
                            If IsNumeric(Trim(ObjStrArrWork(2) & Space(1))) = True Then
                                ' The price is converted with CDbl and formatted with the
                                ' whole-number mask "#,##0", so any decimals in field 2 are not
                                ' kept.
                                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ShireTanka).Value = MjComStringProc.P_NumFormatVB(CDbl(Trim(ObjStrArrWork(2) & "")).ToString(), "#,##0")
                            Else
                                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ShireTanka).Value = "0"
                            End If
                            '---- INSERT 2007/02/20 移動数量再計算（仕入・仕入返品）----------------start
                            S_ReCalcTotalPrice(InIntRow)
                            '---- INSERT 2007/02/20 移動数量再計算（仕入・仕入返品）----------------end
                            '--- INSERT 2007/02/28 移動単価は、仕入単価とする ----------------end
                    End Select

                    ' Clears an error text left from an earlier failed lookup on this row.
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = ""

                    ' The key that was not typed is filled from the reply: an ID lookup writes the
                    ' barcode (field 6), a barcode lookup writes the ID (field 5), and the hidden
                    ' OLD column receives the same value in both cases.
                    If InIntTargetKey = 1 Then
                        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BarCode).Value = ObjStrArrWork(6)
                        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BarCodeOLD).Value = ObjStrArrWork(6)
                    Else
                        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).Value = ObjStrArrWork(5)
                        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKeyOLD).Value = ObjStrArrWork(5)
                    End If

                    P_ObjTransMfShohin = True
                Else
                    ' The product exists but is not stock-managed: the row is flagged, its name
                    ' and digit count are cleared, the key cells stay red and the result stays
                    ' False.
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ZaikoKanriKbn).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrFlg).Value = "1"
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).BackColor = Color.Red
                    '-- ADD 2007/02/26 摘要入力追加に伴う資材不具合再発行（仕入系・返品系） ----------------start
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "在庫管理対象外の販売品です"
                    '-- ADD 2007/02/26 摘要入力追加に伴う資材不具合再発行（仕入系・返品系） ----------------end
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKeyView).Value = ""
                    '-- ADD 2006/04/27 名称チェック追加 ----------------start 
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.MAX_SHOSU).Value = "0"
                    '-- ADD 2006/04/27 名称チェック追加 ----------------end 
                End If
            Else
                ' A reply with fewer than seven fields gets the same message as an empty reply,
                ' but ZaikoKanriKbn is left as it was.
                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).BackColor = Color.Red
                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "該当の販売品はありません"
                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKeyView).Value = ""
                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.MAX_SHOSU).Value = "0"
                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrFlg).Value = "1"
            End If
        Else
            ' An empty or all-blank reply means no product was found.
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).BackColor = Color.Red
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "該当の販売品はありません"
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKeyView).Value = ""
            '-- ADD 2006/04/27 名称チェック追加 ----------------start 
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.MAX_SHOSU).Value = "0"
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrFlg).Value = "1"
            '-- ADD 2006/04/27 名称チェック追加 ----------------end 
        End If

        Exit Function

    End Function

#End Region

#Region " 得意先マスタ照会 "
    '===============================================================================
    '   Name        :   Function    P_ObjTransMfCutomer()
    '   Description :   得意先マスタ照会
    '   Argument    :      ：
    '           　　 :      ：
    '   Return      :   Boolean     : True  = 該当データ有り        '
    '                                 False = 該当データ無し
    '===============================================================================
    Private Function P_ObjTransMfCutomer( _
    ByVal InIntRow As Integer, _
    ByVal InIntMode As Integer, _
    ByVal InStrIndex As String _
      ) As Boolean
        ' InIntMode chooses which cell shows the red mark: mode 0 uses ShiiresakiCd and every
        ' other mode uses DEL_BTN.
        Dim ObjIntColNo As Integer
        Dim ObjBlnEvent As Boolean
        Dim objStrArg001 As String

        ' The result becomes True only when the customer lookup returns a non-blank string.
        P_ObjTransMfCutomer = False

        Select Case InIntMode
            Case 0
                ObjIntColNo = ObjSpd.ShiiresakiCd
            Case Else
                ObjIntColNo = ObjSpd.DEL_BTN
        End Select

        '   マスタ存在チェック
        objStrArg001 = MjComTranslator.P_GetTransCustomer(InStrIndex, 3)

        '-- INSERT 2007/02/20 メッセージ不具合の為変更 ----------------start
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjIntColNo).BackColor = Color.Red
        ' The row starts as failed and is cleared only when the lookup succeeds, so a blank reply
        ' leaves the red mark, AiteCodeErr "1" and the previous AiteView text.
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.AiteCodeErr).Value = "1"
        '-- INSERT 2007/02/20 メッセージ不具合の為変更 ----------------end

        If Trim(objStrArg001 & Space(1)) <> "" Then
            ' The whole reply string is shown as the partner name without being split.
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.AiteView).Value = objStrArg001

            '-- INSERT 2007/02/20 メッセージ不具合の為変更 ----------------start
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjIntColNo).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlcNo).BackColor
            '-- INSERT 2007/02/20 メッセージ不具合の為変更 ----------------end
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.AiteCodeErr).Value = "0"
            ' Success puts back the row colour on the marked cell and resets the error flag before
            ' returning True.
            P_ObjTransMfCutomer = True
        End If

        Exit Function

    End Function

#End Region

#Region " 売上伝票明細データの該当データ取得 "
    '===============================================================================
    '   Name        :   Function    P_ObjTransDtOrderMember()
    '   Description :   明細データの該当データ取得
    '   Argument    :   InIntRow    : INTEGER = 行位置
    '           　　 :   InStrOrderNo   : String = オーダーNO
    '                    InStrBlcNo  : String = オーダーブランチＮｏ
    '   Return      :   Boolean     : True  = 該当データ有り        '
    '                                 False = 該当データ無し
    '===============================================================================
    Private Function P_ObjTransDtOrderMember( _
    ByVal InIntRow As Integer, _
    ByVal InStrOrderNo As String, _
    ByVal InStrBlcNo As String _
        ) As Boolean
        Dim ObjStrArrWork() As String
        Dim objStrArg002() As String
        Dim ObjStrArrWork2() As String
        Dim ObjStrWork As String
        Dim ObjStrJanFlg As String

        ' Looks up one sales-order line by order number and branch number, checks that its product
        ' can be returned and is not fully returned yet, and passes the line on through
        ' ComMjVariable.PubStrTblArg001(1); every failure goes to JUMP_SET.
        P_ObjTransDtOrderMember = False

        ' Both order cells get the row colour first, so a red mark from an earlier check
        ' disappears before this check runs.
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderNo).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlcNo).BackColor
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderBlcNo).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlcNo).BackColor

        '-->  2006.02.08  エラーメッセージクリア ----------------start
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = ""
        ' Error text goes back to black here, and JUMP_SET turns it red again on failure.
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).ForeColor = Color.Black
        '<--  2006.02.08  エラーメッセージクリア ----------------end

        '-->  2006.02.16  エラーフラグクリア ----------------start
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.AiteCodeErr).Value = "0"
        '<--  2006.02.16  エラーフラグクリア ----------------end

        '-->  2006.02.20  オーダーブランチNoが入力されない場合の考慮
        If Trim(InStrOrderNo & Space(1)) = "" Then
            ' A blank order number is treated as 0.
            InStrOrderNo = "0"
        End If

        ' A non-numeric order number such as "A12" is also treated as "0".
        If IsNumeric(Trim(InStrOrderNo & Space(1))) = True Then
        Else
            InStrOrderNo = "0"
        End If

        ' The branch number follows the same rules: blank or non-numeric becomes "0".
        If Trim(InStrBlcNo & Space(1)) = "" Then
            InStrBlcNo = "0"
        End If

        If IsNumeric(Trim(InStrBlcNo & Space(1))) = True Then
        Else
            InStrBlcNo = "0"
        End If

        ' A zero order number is written back into the visible and hidden order columns so that
        ' the row shows the value that was actually used.
        If Trim(InStrOrderNo & Space(1)) = "0" Then
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderNo).Value = Trim(InStrOrderNo & Space(1))
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.AiteCodeOLD).Value = Trim(InStrOrderNo & Space(1))
        End If

        If Trim(InStrBlcNo & Space(1)) = "0" Then
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderBlcNo).Value = Trim(InStrBlcNo & Space(1))
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.AiteCodeOLD2).Value = Trim(InStrBlcNo & Space(1))
        End If

        ' If either number is zero, the function returns at once with no lookup and no error
        ' marking, so an incomplete entry does not turn the row red.
        If Trim(InStrOrderNo & Space(1)) = "0" Or Trim(InStrBlcNo & Space(1)) = "0" Then
            Exit Function
        End If
        '<-- 2006.02.20  オーダーブランチNoが入力されない場合の考慮

        '-->  2006.02.09  オーダーNoがすべての条件となる ----------------start
        ReDim objStrArg002(0)
        ' A True result means a matching line was found; the code then reads fields of
        ' objStrArg002 up to index 27, where 2 is the product ID, 7 the registration number, 15
        ' the quantity sold and 27 the quantity returned.
        If MjComTranslator.P_GetTransDtOrderMemberAllSelBlcNo(CInt(InStrOrderNo), CInt(InStrBlcNo), objStrArg002) = True Then

            ' A product ID of "0" or a non-numeric ID goes to the not-stock-managed message that
            ' shows CD=0.
            If Trim(objStrArg002(2) & "") <> "0" And IsNumeric(Trim(objStrArg002(2) & "")) Then

                '-- 2006.08.26 返品済みチェック追加 ----------------START
                ObjStrJanFlg = ""
                '-- 2006.08.26 ＣＤ存在時チェック ----------------START
                ObjStrWork = MjComTranslator.P_GetTransTblMfShohin(CInt(Trim(objStrArg002(2))), 4, 0)
                ' An empty product-master reply makes the order line supply the values itself:
                ' field 26 for the flag and field 22, or "0" if it is not numeric, for the
                ' returned-state value.
                If ObjStrWork = "" Then
                    If Trim(objStrArg002(26) & "") = "1" Then
                        ObjStrJanFlg = "1"
                    Else
                        ObjStrJanFlg = "0"
                    End If
                    If IsNumeric(objStrArg002(22)) = False Then
                        ObjStrWork = "0"
                    Else
                        ObjStrWork = Trim(objStrArg002(22))
                    End If
                    '-- 2006.08.26 ＣＤ存在時チェック ----------------END
                Else
                    '-- 2006.08.26 ＣＤ存在時チェック ----------------START
                    ObjStrArrWork2 = ObjStrWork.Split(Chr(9))
                    ' A non-empty reply is split on tabs: field 0 is the flag and field 1, forced
                    ' to "0" if not numeric, is the returned-state value.
                    ObjStrJanFlg = ObjStrArrWork2(0)
                    If IsNumeric(ObjStrArrWork2(1)) = False Then
                        ObjStrArrWork2(1) = "0"
                    End If
                    ObjStrWork = ObjStrArrWork2(1)
                    '-- 2006.08.26 ＣＤ存在時チェック ----------------END
                End If

                '-- 2006.08.26 ＣＤ存在時チェック ----------------START
                If ObjStrJanFlg = "1" Or ObjStrJanFlg = "0" Then
                Else
                    ' Any flag other than "1" or "0" is treated as "0", which leads to the
                    ' not-stock-managed message.
                    ObjStrJanFlg = "0"
                End If

                ' Only flag "1" goes on to the quantity checks.
                If ObjStrJanFlg = "1" Then
                    '返品可能な場合
                    If IsNumeric(Trim(objStrArg002(27) & "")) = False Then
                        ' A returned quantity that is not numeric counts as 0, so the subtraction
                        ' below can run.
                        objStrArg002(27) = "0"
                    Else
                        objStrArg002(27) = Trim(objStrArg002(27) & "")
                    End If

                    '-- ADD 2006/12/07 入数表示項目追加対応 ----------------START
                    If IsNumeric(Trim(objStrArg002(15) & "")) Then
                        objStrArg002(15) = Trim(objStrArg002(15) & "")
                        '-- ADD 2006/12/07 入数表示項目追加対応 ----------------END

                        If CDbl(objStrArg002(15)) <> 0 Then
                            ' Remaining quantity = sold - returned: sold 10 and returned 10 gives
                            ' 0, so the line is reported as already returned, while sold 10 and
                            ' returned 4 gives 6 and the line is accepted.
                            If CDbl(objStrArg002(15)) - CDbl(objStrArg002(27)) <= 0 Then
                                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "返品済データです(*販売数=" & Trim(objStrArg002(15) & "") & "返品数=" & Trim(objStrArg002(27) & "") & "<" & Trim(objStrArg002(7) & "") & ">)"
                                GoTo JUMP_SET
                            Else
                                '-- INSERT 2006/10/11  「２次導入要件」 ----------------start
                                ReDim ComMjVariable.PubStrTblArg001(1)
                                ' The hand-off record is twelve tab-separated fields in this
                                ' order: order number, branch, product ID, name, registration
                                ' number, sold, returned, remaining, unit, pack quantity, supplier
                                ' code and returned-state value. The last field has no tab after
                                ' it, and the ReDim just above drops any earlier record, so index
                                ' 1 holds only this line.
                                ComMjVariable.PubStrTblArg001(1) = InStrOrderNo & vbTab                                                           'SK_オーダーNo
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & InStrBlcNo & vbTab                            'SK_ブランチNo
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & Trim(objStrArg002(2)) & vbTab                 '商品ID
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & Trim(objStrArg002(9)) & vbTab                 '商品名
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & Trim(objStrArg002(7)) & vbTab                 '登録№
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & Trim(objStrArg002(15)) & vbTab                'SM_数量
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & Trim(objStrArg002(27)) & vbTab                '返品数量
                                ' For sold 10 and returned 4 this field is "6".
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & CStr(CDbl(Trim(objStrArg002(15))) - CDbl(Trim(objStrArg002(27)))) & vbTab           'SM_本体
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & Trim(objStrArg002(11)) & vbTab                '単位
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & Trim(objStrArg002(14)) & vbTab                '入数
                                ' The supplier code comes from the order header through
                                ' P_GetTransDtOrderMain with the order number and field number 52.
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & MjComTranslator.P_GetTransDtOrderMain(CInt(InStrOrderNo), 52) & vbTab    '仕入先CD
                                ComMjVariable.PubStrTblArg001(1) = ComMjVariable.PubStrTblArg001(1) & ObjStrWork                                    '返品済判定
                                ' The record must be fully built before this call, because the
                                ' routine receives only the row number and finds the data in the
                                ' shared variable.
                                S_SelectedGridAfterSetOrderData(InIntRow)
                                '-- INSERT 2006/10/11  「２次導入要件」 ----------------end
                            End If
                        Else
                            ' A sold quantity of 0 cannot be returned, so the row is rejected with
                            ' the quantity and registration number in the message.
                            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "販売数量が０のデータです(*数=" & Trim(objStrArg002(15) & "") & "<" & Trim(objStrArg002(7) & "") & ">)"
                            GoTo JUMP_SET
                        End If
                    Else
                        ' The message shows the raw field 15 so that the bad value can be seen.
                        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "販売数量が不正です(*数=" & Trim(objStrArg002(15) & "") & "<" & Trim(objStrArg002(7) & "") & ">)"
                        GoTo JUMP_SET
                    End If

                Else
                    ' Flag "0" means the product is not stock-managed, and the message shows the
                    ' product ID and registration number.
                    FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "在庫管理対象外データです(*CD=" & Trim(objStrArg002(2) & "") & "<" & Trim(objStrArg002(7) & "") & ">)"
                    GoTo JUMP_SET
                End If
                '-- 2006.08.26 返品済みチェック追加 ----------------END
            Else
                FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "在庫管理対象外データです(*CD=0<" & Trim(objStrArg002(7) & "") & ">)"
                GoTo JUMP_SET
            End If
        Else
            ' No order line matched the order number and branch.
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = "入力番号の販売データはありません"
            GoTo JUMP_SET
        End If
        '<-- 2006.02.09  オーダーNoがすべての条件となる ----------------end
        Exit Function

' Common failure exit, reached only through GoTo because the success path returns earlier: the
' order cells turn red, the partner name is cleared, the error text turns red and AiteCodeErr
' becomes "1".
JUMP_SET:
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderNo).BackColor = Color.Red
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderBlcNo).BackColor = Color.Red
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.AiteView).Value = ""
        '--> 2006.02.08  エラー発生時赤で表示 ----------------start
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).ForeColor = Color.Red
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.AiteCodeErr).Value = "1"
        '<-- 2006.02.08  エラー発生時赤で表示 ----------------end

        '-->  2006.02.08  とりあえず、初期化 ----------------start
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).Value = "0"
        ' The ID and its hidden copy are reset to "0" and the ID cell is unlocked for typing,
        ' while the name, quantity and digit count are cleared.
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).Locked = False
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKeyOLD).Value = "0"
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKeyView).Value = ""
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value = "0"
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.MAX_SHOSU).Value = "0"
        '<-- 2006.02.08  とりあえず、初期化 ----------------end

    End Function
#End Region

#Region " 金額の再計算 "
    '===============================================================================
    '   Name        :   Function    S_ReCalcTotalPrice()
    '   Description :   金額の再計算
    '   Argument    :   InIntRow    : Integer   = 行番号
    '   Return      :   Sub
    '===============================================================================
    Private Sub S_ReCalcTotalPrice( _
    ByVal InIntRow As Integer _
        )
        '   数量チェック
        '※ABEND対応 2008.03.26 Change Start
        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value & "")) Then
            ' ShireKakaku = IdouSu × ShireTanka with the whole-number mask; for example quantity 3
            ' at price 150 gives "450". A non-numeric quantity skips the step and leaves the old
            ' amount in place.
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ShireKakaku).Value = MjComStringProc.P_NumFormatVB((CDbl(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdouSu).Value & "")) * CDbl(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ShireTanka).Value & ""))).ToString(), "#,##0")
        End If
        '※ABEND対応 2008.03.26 Change End

    End Sub
#End Region

#Region " スプレッド上の指定ID№検索 "
    '===============================================================================
    '   Name        :   Function    P_SearchGridData()
    '   Description :   スプレッドに表示されている指定データを検索
    '   Argument    :   InStrBlcNo   : String   = ブランチNo
    '               :   InStrIdKey   : String   = ID№
    '   Return      :
    '===============================================================================
    Private Function P_SearchGridData( _
    ByVal InStrBlcNo As String, _
    ByVal InStrIdKey As String _
        ) As Integer
        Dim i As Integer
        Dim RtnAnswer As Integer

        ' -1 means no row matched; otherwise the result is the zero-based row index.
        P_SearchGridData = -1
        RtnAnswer = 0

        ' Every row is scanned, and a row whose BlcNo or IdKey is not numeric is skipped.
        For i = 0 To FpSpread1.ActiveSheet.RowCount - 1
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(i, ObjSpd.BlcNo).Value & Space(1))) Then
                ' Both values are compared as integers after CInt, so "007" in the grid matches an
                ' argument of "7".
                If CInt(Trim(FpSpread1.ActiveSheet.Cells(i, ObjSpd.BlcNo).Value & Space(1))) = CInt(InStrBlcNo) Then
                    '-- changed 2006.06.19 ----------------START
                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(i, ObjSpd.IdKey).Value & Space(1))) Then
                        If CInt(Trim(FpSpread1.ActiveSheet.Cells(i, ObjSpd.IdKey).Value & Space(1))) = CInt(InStrIdKey) Then
                            '-- changed 2006.06.19 ----------------END
                            P_SearchGridData = i
                            ' Setting the counter to RowCount ends the loop at the next step, so
                            ' the first matching row is the one returned.
                            i = FpSpread1.ActiveSheet.RowCount
                        End If
                    End If
                End If
            End If
        Next

        Exit Function

    End Function
#End Region

#Region "予約行を作る"

    '===============================================================================
    '   Name        :   Sub   S_SetYohakuLine()
    '   Description :   予約行を作る処理
    '   Argument    :   なし
    '   Return      :   Sub
    '===============================================================================
    Private Sub S_SetYohakuLine()

        ' Only the last row is checked: a numeric BlcNo there leads to a new row at index
        ' RowCount, after it, while a blank or non-numeric value leaves the grid unchanged.
        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.RowCount - 1, ObjSpd.BlcNo).Value & Space(1))) = True Then
            ' A value that passed IsNumeric cannot be empty after Trim, so this test is false for
            ' numeric input and the Else branch adds the row.
            If Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.RowCount - 1, ObjSpd.BlcNo).Value & Space(1)) = "" And CDbl(Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.RowCount - 1, ObjSpd.BlcNo).Value & Space(1))) = 0 Then
            Else
                ' S_SpdAddRow receives the current row count, which is the index just past the
                ' last row.
                S_SpdAddRow(FpSpread1.ActiveSheet.RowCount)
            End If
        End If

        Exit Sub
    End Sub


#End Region

#Region " 初期状態のカレントセルを設定 "
    '===============================================================================
    '   Name        :   Function    S_SetInitCurrentCell()
    '   Description :   初期状態のカレントセルを設定
    '   Argument    :   InIntInitRow   : Integer   = 初期位置行
    '               :
    '   Return      :   Sub
    '===============================================================================
    Private Sub S_SetInitCurrentCell( _
    ByVal InIntInitRow As Integer _
        )

        '   カレントをグリッドに移す
        FpSpread1.Focus()

        '   初期位置のカレントポジション設定
        Select Case ObjintNyuShukoKbn
            ' Mode 0 hides the grid instead of placing a cell, even though Focus was already
            ' called on it.
            Case 0
                FpSpread1.Visible = False
            Case 3
                ' Mode 3 starts on the order number column, because that mode's rows are keyed by
                ' order number and branch.
                FpSpread1.ActiveSheet.SetActiveCell(InIntInitRow, ObjSpd.OrderNo)
            Case Else
                '--- INSERT 2007/02/09 ID変更対応 ----------------start
                If ObjIntJobMode = C_JOBADO Then
                    If RbtnIdKey.Checked = True Then
                        FpSpread1.ActiveSheet.SetActiveCell(InIntInitRow, ObjSpd.IdKey)
                    Else
                        FpSpread1.ActiveSheet.SetActiveCell(InIntInitRow, ObjSpd.BarCode)
                    End If
                    FpSpread1.EditModeReplace = True
                Else
                    If RbtnIdKey.Checked = True Then
                        FpSpread1.ActiveSheet.SetActiveCell(InIntInitRow, ObjSpd.IdKey)
                    Else
                        FpSpread1.ActiveSheet.SetActiveCell(InIntInitRow, ObjSpd.BarCode)
                    End If
                    FpSpread1.EditModeReplace = True
                End If
                '--- INSERT 2007/02/09 ID変更対応 ----------------end
        End Select

    End Sub

#End Region


    ''' <summary>
    ''' Bound to the form's RegionChanged event; the body is empty, so a region change does nothing
    ''' here.
    ''' </summary>
    Private Sub frm_Main_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RegionChanged

    End Sub
End Class
