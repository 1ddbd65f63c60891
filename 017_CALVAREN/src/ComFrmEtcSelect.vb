' Shows one reusable radio-button choice dialog whose content depends on the shared value
' PubIntCtrl001. The choices are print, output and CSV types (modes 1–6), a default start-date
' offset (1000–2000), an on/off setting (2100) and a vehicle-sales output type (2110). Load copies
' the mode into ObjIntJobMode, hides every button in the two arrays, then labels, shows and
' preselects the ones the mode needs from PubStrCtrl002 or PubIntCtrl002. F10, as a key or a
' click, runs S_CmdF10KeyRun, which writes the choice into shared Pub variables or passes it to
' P_IniWrite or S_UpdateTblMfCarEtc, then closes the form; F12 only closes it. Callers set the
' shared inputs before showing the form and read the outputs after it closes, since closing
' disposes it.
Option Strict Off
Option Explicit On

Public Class ComFrmEtcSelect
    '
    '   機能      : 汎用選択入力画面
    '
    '   留意事項  :
    '       １．印刷種類の選択    ( 1) ｺﾝﾄﾛｰﾙ ID= 1
    '       ２．出力種類の選択    ( 2) ｺﾝﾄﾛｰﾙ ID= 2
    '       ２．出力種類の選択    ( 3) ｺﾝﾄﾛｰﾙ ID= 3
    '       ４．出力種類の選択    ( 4) ｺﾝﾄﾛｰﾙ ID= 4
    '       ５．ＣＳＶ種類の選択  ( 5) ｺﾝﾄﾛｰﾙ ID= 5
    '       ６．仕入車両一覧表の種類の選択  ( 6) ｺﾝﾄﾛｰﾙ ID= 6
    '
    '
    '   作成      :  2012/08/10
    '

    Private ObjIntJobMode As Integer    ' ｺﾝﾄﾛｰﾙ ID
    ''' <summary>
    ''' Twelve main choice buttons, stored in index order Rbtn0 to RbtnB; on F10 the index + 1 of
    ''' the first checked one becomes the result code for modes 1–6 and 2110.
    ''' </summary>
    Private ObjRbtnTbl As RadioButton()  ' ロケーション格納用配列
    ''' <summary>
    ''' Six buttons of the second group box, used only by modes 6 and 2110; in both, a result is the
    ''' index + 1 of the first button that is both visible and checked.
    ''' </summary>
    Private ObjRbtnTbl2 As RadioButton() ' ロケーション格納用配列
    ''' <summary>
    ''' Set from PubStrCtrl001 in modes 1000–2000 at Load and passed with the next two as the first
    ''' three arguments of P_IniWrite, so the write does not depend on the shared variables at F10
    ''' time.
    ''' </summary>
    Private ObjStrIndex1 As String      ' 指定区分(初回)
    Private ObjStrIndex2 As String      ' 指定区分(2回目)
    Private ObjStrIndex3 As String      ' 指定区分(3回目)

    ''' <summary>
    ''' Disposing on close means this instance cannot be shown again, so results must be read from
    ''' the shared Pub variables rather than from its controls.
    ''' </summary>
    Private Sub ComFrmEtcSelect_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Call Me.Dispose()

    End Sub

    ''' <summary>
    ''' Runs before the focused control sees the key because Load sets KeyPreview; acts only on
    ''' unmodified F10 and F12, each only while its button is enabled.
    ''' </summary>
    Private Sub ComFrmEtcSelect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim ShiftF As Short
        Dim CtrlF As Short                                  ' Shift,Ctrl,Alt Key
        Dim Key As Short

        Key = CShort(e.KeyCode)
        ' KeyData carries the Shift, Ctrl and Alt flags in bits above 0xFFFF, so dividing by 65536
        ' is nonzero when any modifier is held; e.g. Shift+F12 is 0x1007B, and 0x1007B \ 65536 =
        ' 1, so the key is ignored.
        ShiftF = CShort(e.KeyData \ 65536)
        ' Ctrl alone sets CtrlF; any combination with Ctrl already makes ShiftF nonzero, so both
        ' tests exclude modified keys.
        If e.Modifiers = Windows.Forms.Keys.Control Then
            CtrlF = 1
        Else
            CtrlF = 0
        End If

        If CtrlF = 0 AndAlso ShiftF = 0 Then
            Select Case Key
                ' Plain F10 is also trapped in ProcessCmdKey, which calls the same routine and
                ' returns True.
                Case System.Windows.Forms.Keys.F10

                    If CmdFkey10.Enabled = True Then  ' F10キー押下時
                        Call S_CmdF10KeyRun()
                    End If

                Case System.Windows.Forms.Keys.F12

                    If CmdFkey12.Enabled = True Then  ' F12キー押下時
                        ' F12 reuses the click handler with the button as sender, so it goes
                        ' through the same Name dispatch, including the mode 1 and 5 reset of
                        ' PubStrCtrl001.
                        Call CmdFkey_Click(CmdFkey12, e)
                    End If

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Works in two stages: every button in both arrays is blanked and hidden, then the branch for
    ''' ObjIntJobMode labels and shows only the ones it needs. A mode that matches no Case leaves
    ''' every choice hidden.
    ''' </summary>
    Private Sub ComFrmEtcSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '------------------------------------------------------------------------------------
        '   処理説明 : 初期処理
        '       1.コントロール初期化
        '       2.データセット
        '------------------------------------------------------------------------------------
        Dim WStr As String
        '------------------------------------------------------------------------------------
        '   処理開始
        '------------------------------------------------------------------------------------
        '=================================================================================
        '===  コントロールの初期処理
        '=================================================================================
        Me.KeyPreview = True

        '---------------
        ' ロケーション
        '---------------
        '配列生成
        ReDim ObjRbtnTbl(11)
        '控え領域へ格納
        ObjRbtnTbl(0) = Rbtn0
        ObjRbtnTbl(1) = Rbtn1
        ObjRbtnTbl(2) = Rbtn2
        ObjRbtnTbl(3) = Rbtn3
        ObjRbtnTbl(4) = Rbtn4
        ObjRbtnTbl(5) = Rbtn5
        ObjRbtnTbl(6) = Rbtn6
        ObjRbtnTbl(7) = Rbtn7
        ObjRbtnTbl(8) = Rbtn8
        ObjRbtnTbl(9) = Rbtn9
        ObjRbtnTbl(10) = RbtnA
        ObjRbtnTbl(11) = RbtnB
        Dim i As Integer
        For i = 0 To UBound(ObjRbtnTbl)
            ObjRbtnTbl(i).Text = ""
            ObjRbtnTbl(i).Visible = False
        Next

        '---------------
        ' ロケーション
        '---------------
        '配列生成
        ReDim ObjRbtnTbl2(5)
        '控え領域へ格納
        ObjRbtnTbl2(0) = RbtnGrp2_0
        ObjRbtnTbl2(1) = RbtnGrp2_1
        ObjRbtnTbl2(2) = RbtnGrp2_2
        ObjRbtnTbl2(3) = RbtnGrp2_3
        ObjRbtnTbl2(4) = RbtnGrp2_4
        ObjRbtnTbl2(5) = RbtnGrp2_5
        For i = 0 To UBound(ObjRbtnTbl2)
            ObjRbtnTbl2(i).Text = ""
            ObjRbtnTbl2(i).Visible = False
        Next
        ' The second group stays hidden unless mode 6 or 2110 turns it on; mode 2110 shows
        ' GroupBox2 but leaves this label hidden.
        lblGrpBox2.Visible = False
        GroupBox2.Visible = False

        '=================================================================================
        '===  コントロールにデータをセットする
        '=================================================================================
        ObjIntJobMode = PubIntCtrl001

        Select Case ObjIntJobMode

            '//////////////////////////////////////////////////////////////////////////////
            '//  印刷種類選択
            '//////////////////////////////////////////////////////////////////////////////
            Case 1
                ' Each mode prefixes the window caption with P_GetVersion(0) and sets its own
                ' title, hint text and F10/F12 captions.
                Text = P_GetVersion(0) & " 印刷種類選択"
                lblTitle.Text = "印刷種類選択"
                lblInfo.Text = "印刷物の種類を選択して「F10:OK」を押下して下さい。" & vbCrLf & _
                                "印刷を中止する場合は「F12:中止」"
                CmdFkey10.Text = "F10:ＯＫ"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(0).Text = "一覧表"
                ObjRbtnTbl(0).Visible = True

                ObjRbtnTbl(1).Text = "宛名シール(A4 2列×6) かな順"
                ObjRbtnTbl(1).Visible = True

                ObjRbtnTbl(2).Text = "宛名シール(A4 2列×6) コード順"
                ObjRbtnTbl(2).Visible = True

                ObjRbtnTbl(3).Text = "葉書(宛先を上半分に横書き出力) かな順"
                ObjRbtnTbl(3).Visible = True

                ObjRbtnTbl(4).Text = "葉書(宛先を上半分に横書き出力) コード順"
                ObjRbtnTbl(4).Visible = True

                ObjRbtnTbl(5).Text = "葉書(縦書き) かな順"
                ObjRbtnTbl(5).Visible = True

                ObjRbtnTbl(6).Text = "葉書(縦書き) コード順"
                ObjRbtnTbl(6).Visible = True

                ' Modes 1, 2, 4, 5 and 6 share one preselection rule: code "n" checks button n -
                ' 1, the same value F10 writes to PubStrCtrl001. For example, "3" checks
                ' ObjRbtnTbl(2), and OK writes "3" back. Unknown codes fall to the first button,
                ' and a blank code checks nothing here. The & "" turns Nothing into "" before
                ' Trim.
                If Trim(PubStrCtrl002 & "") <> "" Then
                    Select Case Trim(PubStrCtrl002 & "")
                        Case "2"
                            ObjRbtnTbl(1).Checked = True

                        Case "3"
                            ObjRbtnTbl(2).Checked = True

                        Case "4"
                            ObjRbtnTbl(3).Checked = True

                        Case "5"
                            ObjRbtnTbl(4).Checked = True

                        Case "6"
                            ObjRbtnTbl(5).Checked = True

                        Case "7"
                            ObjRbtnTbl(6).Checked = True

                        Case Else
                            ObjRbtnTbl(0).Checked = True

                    End Select
                End If

                '//////////////////////////////////////////////////////////////////////////////
                '//  出力種類選択 「顧客」
                '//////////////////////////////////////////////////////////////////////////////
            Case 2
                Text = P_GetVersion(0) & " 出力種類選択"
                lblTitle.Text = "出力種類選択"
                lblInfo.Text = "出力する種類を選択して「F10:OK」を押下して下さい。" & vbCrLf & _
                                "出力を中止する場合は「F12:中止」"
                CmdFkey10.Text = "F10:ＯＫ"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(0).Text = "テキストファイル"
                ObjRbtnTbl(0).Visible = True

                ObjRbtnTbl(1).Text = "宛名シール(A4 2列×6) 顧客名かな順(車名 4桁ナンバー出力)"
                ObjRbtnTbl(1).Visible = True

                ObjRbtnTbl(2).Text = "宛名シール(A4 2列×6) 顧客コード順(車名 4桁ナンバー出力)"
                ObjRbtnTbl(2).Visible = True

                ObjRbtnTbl(3).Text = "宛名シール(A4 2列×6) 顧客名かな順(重複顧客コード統合)"
                ObjRbtnTbl(3).Visible = True

                ObjRbtnTbl(4).Text = "宛名シール(A4 2列×6) 顧客コード順(重複顧客コード統合)"
                ObjRbtnTbl(4).Visible = True

                ObjRbtnTbl(5).Text = "顧客車両一覧表"
                ObjRbtnTbl(5).Visible = True

                ObjRbtnTbl(6).Text = "テキストファイル(CarPrint8DB取込可能レイアウト)"
                ObjRbtnTbl(6).Visible = True

                If Trim(PubStrCtrl002 & "") <> "" Then
                    Select Case Trim(PubStrCtrl002 & "")
                        Case "2"
                            ObjRbtnTbl(1).Checked = True

                        Case "3"
                            ObjRbtnTbl(2).Checked = True

                        Case "4"
                            ObjRbtnTbl(3).Checked = True

                        Case "5"
                            ObjRbtnTbl(4).Checked = True

                        Case "6"
                            ObjRbtnTbl(5).Checked = True

                        Case "7"
                            ObjRbtnTbl(6).Checked = True

                        Case Else
                            ObjRbtnTbl(0).Checked = True

                    End Select
                End If

                '//////////////////////////////////////////////////////////////////////////////
                '//  出力種類選択 「車両ＵＰ」
                '//////////////////////////////////////////////////////////////////////////////
            Case 3
                Text = P_GetVersion(0) & " 出力種類選択"
                lblTitle.Text = "出力種類選択"
                lblInfo.Text = "出力する種類を選択して「F10:OK」を押下して下さい。" & vbCrLf & _
                                "出力を中止する場合は「F12:中止」"
                CmdFkey10.Text = "F10:ＯＫ"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(1).Text = "バーコード(A4 30枚 3列×10枚) "
                ObjRbtnTbl(1).Visible = True

                ObjRbtnTbl(2).Text = "バーコード(A4 24枚 2列×12枚) "
                ObjRbtnTbl(2).Visible = True

                ObjRbtnTbl(3).Text = "バーコード(A4 14枚 2列×7枚) "
                ObjRbtnTbl(3).Visible = True

                ObjRbtnTbl(4).Text = "バーコード(A4 12枚 2列×6枚) "
                ObjRbtnTbl(4).Visible = True

                ObjRbtnTbl(5).Text = "TAB区切りテキストファイル(分類1名称:画像無)"
                ObjRbtnTbl(5).Visible = True

                ObjRbtnTbl(6).Text = "TAB区切りテキストファイル(分類1名称:画像コピー)"
                ObjRbtnTbl(6).Visible = True

                ObjRbtnTbl(7).Text = "TAB区切りテキストファイル(分類1CD:画像無)"
                ObjRbtnTbl(7).Visible = True

                ObjRbtnTbl(8).Text = "TAB区切りテキストファイル(分類1CD:画像コピー)"
                ObjRbtnTbl(8).Visible = True

                ' Mode 3 leaves ObjRbtnTbl(0) hidden. Codes "2" to "9" still map to button n - 1,
                ' but an unknown code falls back to the first shown button, ObjRbtnTbl(1).
                If Trim(PubStrCtrl002 & "") <> "" Then
                    Select Case Trim(PubStrCtrl002 & "")
                        Case "2"
                            ObjRbtnTbl(1).Checked = True

                        Case "3"
                            ObjRbtnTbl(2).Checked = True

                        Case "4"
                            ObjRbtnTbl(3).Checked = True

                        Case "5"
                            ObjRbtnTbl(4).Checked = True

                        Case "6"
                            ObjRbtnTbl(5).Checked = True

                        Case "7"
                            ObjRbtnTbl(6).Checked = True

                        Case "8"
                            ObjRbtnTbl(7).Checked = True


                        Case "9"
                            ObjRbtnTbl(8).Checked = True

                        Case Else
                            ObjRbtnTbl(1).Checked = True

                    End Select
                End If

                '//////////////////////////////////////////////////////////////////////////////
                '//  出力種類選択「販売」
                '//////////////////////////////////////////////////////////////////////////////
            Case 4
                Text = P_GetVersion(0) & " 出力種類選択"
                lblTitle.Text = "出力種類選択"
                lblInfo.Text = "出力種類選を選択して「F10:OK」を押下して下さい。" & vbCrLf & _
                                "印刷を中止する場合は「F12:中止」"
                CmdFkey10.Text = "F10:ＯＫ"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(0).Text = "テキストファイル"
                ObjRbtnTbl(0).Visible = True

                ObjRbtnTbl(1).Text = "販売データ一覧表Ⅰ型(伝票別 売上・原価)"
                ObjRbtnTbl(1).Visible = True

                ObjRbtnTbl(2).Text = "販売データ一覧表Ⅱ型(伝票別 売上・原価)顧客名代表明細出力"
                ObjRbtnTbl(2).Visible = True

                If Trim(PubStrCtrl002 & "") <> "" Then
                    Select Case Trim(PubStrCtrl002 & "")
                        Case "2"
                            ObjRbtnTbl(1).Checked = True

                        Case "3"
                            ObjRbtnTbl(2).Checked = True

                        Case "4"
                            ObjRbtnTbl(3).Checked = True

                        Case "5"
                            ObjRbtnTbl(4).Checked = True

                        Case "6"
                            ObjRbtnTbl(5).Checked = True

                        Case "7"
                            ObjRbtnTbl(6).Checked = True

                        Case Else
                            ObjRbtnTbl(0).Checked = True

                    End Select
                End If

                '//////////////////////////////////////////////////////////////////////////////
                '//  CSVファイル種類選択
                '//////////////////////////////////////////////////////////////////////////////
            Case 5

                '　CSVファイル種類選択
                Text = P_GetVersion(0) & " CSVファイル種類選択"
                lblTitle.Text = "CSVファイル種類選択"
                lblInfo.Text = "出力するCSVファイル種類を選択して「F10:OK」を押下して下さい。" & vbCrLf & _
                                "中止する場合は「F12:中止」"
                CmdFkey10.Text = "F10:ＯＫ"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(0).Text = "概要(従来型)"
                ObjRbtnTbl(0).Visible = True

                ObjRbtnTbl(1).Text = "システムインポート用"
                ObjRbtnTbl(1).Visible = True

                If Trim(PubStrCtrl002 & "") <> "" Then
                    Select Case Trim(PubStrCtrl002 & "")
                        Case "2"
                            ObjRbtnTbl(1).Checked = True

                        Case Else
                            ObjRbtnTbl(0).Checked = True

                    End Select
                End If

                '//////////////////////////////////////////////////////////////////////////////
                '//  出力種類選択「仕入」
                '//////////////////////////////////////////////////////////////////////////////
            Case 6
                Text = P_GetVersion(0) & " 出力種類選択"
                lblTitle.Text = "出力種類選択"
                lblInfo.Text = "出力する種類を選択して「F10:OK」を押下して下さい。" & vbCrLf & _
                                "出力を中止する場合は「F12:中止」"
                CmdFkey10.Text = "F10:ＯＫ"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(0).Text = "テキストファイル"
                ObjRbtnTbl(0).Visible = True

                ObjRbtnTbl(1).Text = "仕入車両一覧表 (仕入日付 新しい順)"
                ObjRbtnTbl(1).Visible = True

                ObjRbtnTbl(2).Text = "仕入車両一覧表 (仕入日付 古い順)"
                ObjRbtnTbl(2).Visible = True

                ObjRbtnTbl(3).Text = "仕入車両一覧表 (車台番号の昇順)"
                ObjRbtnTbl(3).Visible = True

                ObjRbtnTbl(4).Text = "仕入車両一覧表 (車名・車種、仕入日付の昇順)"
                ObjRbtnTbl(4).Visible = True

                If Trim(PubStrCtrl002 & "") <> "" Then
                    Select Case Trim(PubStrCtrl002 & "")
                        Case "2"
                            ObjRbtnTbl(1).Checked = True

                        Case "3"
                            ObjRbtnTbl(2).Checked = True

                        Case "4"
                            ObjRbtnTbl(3).Checked = True

                        Case "5"
                            ObjRbtnTbl(4).Checked = True

                        Case Else
                            ObjRbtnTbl(0).Checked = True

                    End Select
                End If

                '　グルーピングボックス制御
                ObjRbtnTbl2(0) = RbtnGrp2_0
                ObjRbtnTbl2(1) = RbtnGrp2_1
                ObjRbtnTbl2(2) = RbtnGrp2_2
                ObjRbtnTbl2(3) = RbtnGrp2_3
                ObjRbtnTbl2(4) = RbtnGrp2_4
                ObjRbtnTbl2(5) = RbtnGrp2_5
                ' Repeats the fill and reset done earlier in Load, so the group starts blank
                ' before its two choices are labelled and shown.
                For i = 0 To UBound(ObjRbtnTbl2)
                    ObjRbtnTbl2(i).Text = ""
                    ObjRbtnTbl2(i).Visible = False
                Next

                GroupBox2.Visible = True
                lblGrpBox2.Visible = True
                '　主タイトル
                lblGrpBox2.Text = "仕入車両一覧表の種類"

                '  タイトル= 1 については、検索対象が 0 :仕入ﾃﾞｰﾀ (Default)
                ObjRbtnTbl2(0).Text = "備考,走行Km,車検満了日 出力"
                ObjRbtnTbl2(0).Visible = True

                ObjRbtnTbl2(1).Text = "車販情報 出力"
                ObjRbtnTbl2(1).Visible = True

                ' Value 1 checks the first group button and any other value checks the second. F10
                ' writes index + 1 back, so 1 and 2 round-trip; e.g. choosing "車販情報 出力" returns
                ' PubIntCtrl002 = 2.
                Select Case PubIntCtrl002  '検索対象
                    Case 1
                        ObjRbtnTbl2(0).Checked = True
                    Case Else
                        ObjRbtnTbl2(1).Checked = True
                End Select

                '//////////////////////////////////////////////////////////////////////////////
                '//  開始日初期値設定
                '//////////////////////////////////////////////////////////////////////////////
            Case 1000 To 2000

                ' Modes 1000–2000 reuse PubStrCtrl001–003 as inputs naming where the setting is
                ' written; the F10 branch uses these copies, not the shared variables.
                ObjStrIndex1 = PubStrCtrl001
                ObjStrIndex2 = PubStrCtrl002
                ObjStrIndex3 = PubStrCtrl003

                Text = P_GetVersion(0) & " 開始日付初期値設定"
                ' Codes in the range that are not listed here leave lblTitle with whatever text it
                ' already held; the caption, hint and buttons are still set for every code.
                Select Case ObjIntJobMode
                    Case 1000
                        lblTitle.Text = "新規作成COPY 開始日初期値"
                    Case 1001
                        lblTitle.Text = "新規作成 開始日初期値"
                    Case 1002
                        lblTitle.Text = "見積変更 開始日初期値"
                    Case 1003
                        lblTitle.Text = "受注入力 開始日初期値"
                    Case 1004
                        lblTitle.Text = "受注変更 開始日初期値"
                    Case 1005
                        lblTitle.Text = "売上入力 開始日初期値"
                    Case 1006
                        lblTitle.Text = "売上変更 開始日初期値"
                    Case 1007
                        lblTitle.Text = "入金入力 開始日初期値"
                    Case 1008
                        lblTitle.Text = "入金変更 開始日初期値"

                    Case 1010
                        lblTitle.Text = "受注作成COPY 開始日初期値"
                    Case 1011
                        lblTitle.Text = "売上作成COPY 開始日初期値"

                    Case 1101
                        lblTitle.Text = "見積書随時 開始日初期値"
                    Case 1102
                        lblTitle.Text = "請求書随時1部 開始日初期値"
                    Case 1103
                        lblTitle.Text = "請求書随時2部 開始日初期値"
                    Case 1104
                        lblTitle.Text = "納品書随時 開始日初期値"
                    Case 1105
                        lblTitle.Text = "請求1部納品 随時 開始日初期値"
                    Case 1106
                        lblTitle.Text = "請求2部納品 随時 開始日初期値"

                    Case 1121
                        lblTitle.Text = "見積書 開始日初期値"
                    Case 1122
                        lblTitle.Text = "請求書随時 開始日初期値"
                    Case 1124
                        lblTitle.Text = "納品書随時 開始日初期値"
                    Case 1125
                        lblTitle.Text = "請求書納品書随時 開始日初期値"

                    Case 1401
                        lblTitle.Text = "随時請求取消 開始日初期値"
                    Case 1402
                        lblTitle.Text = "一括請求取消 開始日初期値"

                    Case 1501
                        lblTitle.Text = "データ照会1 開始日初期値"
                    Case 1505
                        lblTitle.Text = "データ照会2 開始日初期値"
                    Case 1506
                        lblTitle.Text = "データ照会3 開始日初期値"
                    Case 1511
                        lblTitle.Text = "データ照会 開始日初期値"
                    Case 1515
                        lblTitle.Text = "データ照会2 開始日初期値"
                End Select
                lblInfo.Text = "出力する種類を選択して「F10:OK」を押下して下さい。" & vbCrLf & _
                                "出力を中止する場合は「F12:中止」"
                CmdFkey10.Text = "F10:ＯＫ"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(0).Text = "1週間前"
                ObjRbtnTbl(0).Visible = True

                ObjRbtnTbl(1).Text = "10日前"
                ObjRbtnTbl(1).Visible = True

                ObjRbtnTbl(2).Text = "20日前"
                ObjRbtnTbl(2).Visible = True

                ObjRbtnTbl(3).Text = "1ケ月前"
                ObjRbtnTbl(3).Visible = True

                ObjRbtnTbl(4).Text = "2ケ月前"
                ObjRbtnTbl(4).Visible = True

                ObjRbtnTbl(5).Text = "3ケ月前"
                ObjRbtnTbl(5).Visible = True

                ObjRbtnTbl(6).Text = "半年前"
                ObjRbtnTbl(6).Visible = True

                ObjRbtnTbl(7).Text = "1年前"
                ObjRbtnTbl(7).Visible = True

                ' PubIntCtrl002 holds the current offset in days and is compared as text with the
                ' eight offsets. Each match checks the button whose F10 value is the same number,
                ' so a stored value round-trips; e.g. 180 checks "半年前", and OK writes "180".
                WStr = Trim(CStr(PubIntCtrl002) & "")
                Select Case WStr
                    Case "7"
                        ObjRbtnTbl(0).Checked = True
                    Case "10"
                        ObjRbtnTbl(1).Checked = True
                    Case "20"
                        ObjRbtnTbl(2).Checked = True
                    Case "30"
                        ObjRbtnTbl(3).Checked = True
                    Case "60"
                        ObjRbtnTbl(4).Checked = True
                    Case "90"
                        ObjRbtnTbl(5).Checked = True
                    Case "180"
                        ObjRbtnTbl(6).Checked = True
                    Case "360"
                        ObjRbtnTbl(7).Checked = True
                    ' Any other day count, 0 included, falls back to 360 days for codes 1501 to
                    ' 1515 and to 90 days for all other codes. For example, 45 in mode 1003 checks
                    ' ObjRbtnTbl(5), and OK would store 90.
                    Case Else
                        '2013/10/7 一部特殊処理追加 By 作成中 -----------------start
                        If ObjIntJobMode >= 1501 And ObjIntJobMode <= 1515 Then
                            ObjRbtnTbl(7).Checked = True
                        Else
                            ObjRbtnTbl(5).Checked = True
                        End If
                        '2013/10/7 一部特殊処理追加 By 作成中 -----------------end
                End Select

            ' Only two buttons are shown, and the F10 caption reads "設定" instead of "ＯＫ".
            Case 2100

                Text = P_GetVersion(0) & " 補助排気量使用選択"
                lblTitle.Text = "補助排気量使用選択"
                lblInfo.Text = "補助排気量を利用するかしないかを選択して「F10:設定」を押下して下さい。"
                CmdFkey10.Text = "F10:設定"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(0).Text = "使用する"
                ObjRbtnTbl(0).Visible = True

                ObjRbtnTbl(1).Text = "使用しない"
                ObjRbtnTbl(1).Visible = True

                ' Only a value of "1" read with keys 4010, 1, 0 preselects "使用する"; any other
                ' value, empty included, preselects "使用しない". F10 writes back with the same three
                ' keys.
                If P_GetTransTblMfCarEtc(4010, 1, 0) <> "1" Then
                    ObjRbtnTbl(1).Checked = True
                Else
                    ObjRbtnTbl(0).Checked = True
                End If

                '//////////////////////////////////////////////////////////////////////////////
                '//  車販データ出力スケジュール 出力範囲 By 作成中 2013/03/09
                '//////////////////////////////////////////////////////////////////////////////
            Case 2110
                ' Caption, title and hint are assigned twice in this branch; the second set of
                ' assignments is the one that shows.
                Text = P_GetVersion(0) & " 車販データ出力 出力範囲"
                lblTitle.Text = "車販データ出力 出力範囲選択"
                lblInfo.Text = "車販データ出力 出力範囲を選択して「F10:出力」を押下して下さい。"
                '------------------------------------------------------------

                Text = P_GetVersion(0) & " 車販データ出力 出力種類選択"
                lblTitle.Text = "車販データ出力 出力種類選択"
                lblInfo.Text = "車販データ出力 出力種類を選択して「F10:出力」を押下して下さい。"
                CmdFkey10.Text = "F10:出力"
                CmdFkey12.Text = "F12:中止"

                ObjRbtnTbl(0).Text = "(1)Ⅰ型 仕入車両価格まで"
                ObjRbtnTbl(0).Visible = True

                ObjRbtnTbl(1).Text = "(2)Ⅱ型 ALL(含税込仕入車両詳細価格)"
                ObjRbtnTbl(1).Visible = True

                ObjRbtnTbl(2).Text = "(3)一覧表 (担当者↑、注文日↓順)"
                ObjRbtnTbl(2).Visible = True

                ObjRbtnTbl(3).Text = "(4)一覧表 (担当者↑、注文日↑順)"
                ObjRbtnTbl(3).Visible = True

                ObjRbtnTbl(4).Text = "(5)一覧表 (担当者↑、見積日↓順)"
                ObjRbtnTbl(4).Visible = True

                ObjRbtnTbl(5).Text = "(6)一覧表 (担当者↑、見積日↑順)"
                ObjRbtnTbl(5).Visible = True

                ObjRbtnTbl(6).Text = "(7)一覧表 (注文日↓、担当者↑順)"
                ObjRbtnTbl(6).Visible = True

                ObjRbtnTbl(7).Text = "(8)一覧表 (注文日↑、担当者↑順)"
                ObjRbtnTbl(7).Visible = True

                ObjRbtnTbl(8).Text = "(9)一覧表 (見積日↓、担当者↑順)"
                ObjRbtnTbl(8).Visible = True

                ObjRbtnTbl(9).Text = "(10)一覧表 (見積日↑、担当者↑順)"
                ObjRbtnTbl(9).Visible = True

                ObjRbtnTbl(10).Text = "(11)一覧表 (車台番号の昇順)"
                ObjRbtnTbl(10).Visible = True


                ' The default output type is (3), ObjRbtnTbl(2), whatever the shared inputs hold.
                ObjRbtnTbl(2).Checked = True

                '------------------------------------------------------------------
                GroupBox2.Visible = True
                ObjRbtnTbl2(0).Text = "担当者小計出力する" & "※(3),(4),(5),(6)で有効"
                ObjRbtnTbl2(2).Text = "担当者小計出力しない"
                ObjRbtnTbl2(0).Checked = True
                ObjRbtnTbl2(0).Visible = True
                ObjRbtnTbl2(2).Visible = True


        End Select

    End Sub

    ''' <summary>
    ''' Handles clicks on both buttons and the F12 call from KeyDown, and tells them apart by the
    ''' sender's Name.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey10.Click
        '-------------------------------------------------------------------------------
        '   処理説明 : 各ボタン押下時の処理
        '       1.ボタンの名称により処理分け
        '-------------------------------------------------------------------------------
        Select Case ObjIntJobMode
            ' In modes 1 and 5, PubStrCtrl001 is set to "0" before either button acts, so F12
            ' leaves "0"; an F10 click overwrites it when a choice is checked. The F10 key path
            ' goes through ProcessCmdKey straight to S_CmdF10KeyRun and skips this reset.
            Case 1, 5
                PubStrCtrl001 = "0"
        End Select
        ' DirectCast needs a Button sender, which holds for both click sources and for the KeyDown
        ' call passing CmdFkey12.
        Select Case DirectCast(sender, System.Windows.Forms.Button).Name
            '=================================================================================
            '===  処理選択ボタン
            '=================================================================================
            '---------------------------------------------------------------------------------
            '      実施ボタン（F10)
            '---------------------------------------------------------------------------------
            Case CmdFkey10.Name
                If CmdFkey10.Enabled = True Then        ' F10／実施ボタン押下
                    Call S_CmdF10KeyRun()
                End If
            Case CmdFkey12.Name
                ' Closing raises FormClosed, which disposes the form; apart from the mode 1 and 5
                ' reset, F12 writes no shared result.
                Call Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Single OK routine, reached from ProcessCmdKey, KeyDown and the F10 click. Each branch stores
    ''' the choice for its mode and closes the form, except when the mode 4 folder prompt is
    ''' cancelled.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '-------------------------------------------------------------------------------
        '   処理説明 : F10／実施ボタン押下処理
        '-------------------------------------------------------------------------------
        Dim WIntCnt As Integer

        '---------------------------------------------------------------------------------
        '　実施ボタン押下処理
        '---------------------------------------------------------------------------------
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Then
            Exit Sub
        End If
        ' Together with the test above, this lets a mode switch F10 off by disabling, hiding or
        ' blanking its button. ProcessCmdKey calls this routine without checking the button, so
        ' these guards are what keep the key inert then.
        If Trim(CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If
        '---------------------------------------------------------------------------------
        Select Case ObjIntJobMode

            Case 1, 2, 3, 4, 5, 6     '1: 印刷種類選択 & 2:出力種類選択 & 3:出力種類選択

                Dim IntCnt As Integer

                ' In mode 4 the text-file choice first asks for an output folder and returns its
                ' path in PubStrCtrl002. Cancelling gives "", which exits before PubStrCtrl001 is
                ' set and leaves the form open for another try.
                If ObjIntJobMode = 4 Then
                    If ObjRbtnTbl(0).Checked = True Then
                        '出力先選択
                        PubStrCtrl002 = ""
                        PubStrCtrl002 = P_GetFolderName()
                        If PubStrCtrl002 = "" Then
                            Exit Sub
                        End If
                    End If
                End If

                '2013.08.19 by 作成中 START
                If ObjIntJobMode = 6 Then
                    ' Mode 6 reports its group choice in PubIntCtrl002 as index + 1 of the first
                    ' visible checked group button, or 1 when none qualifies.
                    PubIntCtrl002 = 1
                    For IntCnt = 0 To UBound(ObjRbtnTbl2)
                        If ObjRbtnTbl2(IntCnt).Visible = True And ObjRbtnTbl2(IntCnt).Checked = True Then
                            PubIntCtrl002 = IntCnt + 1
                            Exit For
                        End If
                    Next
                End If
                '2013.08.21 by 作成中 END

                For IntCnt = 0 To UBound(ObjRbtnTbl)
                    ' PubStrCtrl001 gets the 1-based index of the first checked button as text;
                    ' e.g. ObjRbtnTbl(4) gives "5". If none is checked, it keeps its earlier
                    ' value.
                    If ObjRbtnTbl(IntCnt).Checked = True Then
                        PubStrCtrl001 = CStr(IntCnt + 1)
                        Exit For
                    End If
                Next IntCnt

                ' Errors from SendKeys.Send are ignored so that Close still runs; error handling
                ' is restored at once so later failures are not skipped silently.
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0

                Call Me.Close()

                '------------------------------------------------------------------------------
                '  開始日初期値設定 2013/10/7 一部特殊処理追加 By 作成中 
                '------------------------------------------------------------------------------
            Case 1000 To 2000

                ' Turns the checked button back into its day count, the inverse of the Load
                ' mapping; button 7, or no checked button at all, yields 360.
                Dim WIntDate As Integer

                If ObjRbtnTbl(0).Checked = True Then
                    WIntDate = 7
                ElseIf ObjRbtnTbl(1).Checked = True Then
                    WIntDate = 10
                ElseIf ObjRbtnTbl(2).Checked = True Then
                    WIntDate = 20
                ElseIf ObjRbtnTbl(3).Checked = True Then
                    WIntDate = 30
                ElseIf ObjRbtnTbl(4).Checked = True Then
                    WIntDate = 60
                ElseIf ObjRbtnTbl(5).Checked = True Then
                    WIntDate = 90
                ElseIf ObjRbtnTbl(6).Checked = True Then
                    WIntDate = 180
                Else
                    WIntDate = 360
                End If

                ' Passes the three values captured at Load and the day count as text; e.g.
                ' choosing "1ケ月前" passes "30".
                Call P_IniWrite(ObjStrIndex1, ObjStrIndex2, ObjStrIndex3, CStr(WIntDate))

                Call Me.Close()

            Case 2100

                ' ObjRbtnTbl(0) sends "1" and sets PubBlnHaikiryo2 to True; anything else sends
                ' "0" and False. These are the same keys Load reads, so the next opening shows
                ' this choice.
                If ObjRbtnTbl(0).Checked = True Then
                    Call S_UpdateTblMfCarEtc(4010, 1, 0, "1")
                    PubBlnHaikiryo2 = True
                Else
                    Call S_UpdateTblMfCarEtc(4010, 1, 0, "0")
                    PubBlnHaikiryo2 = False
                End If

                Call Me.Close()

                '//////////////////////////////////////////////////////////////////////////////
                '//  車販データ出力スケジュール 出力範囲
                '//////////////////////////////////////////////////////////////////////////////
            Case 2110

                '　車販データ出力スケジュール 出力範囲
                PubIntCtrl002 = 1
                ' PubBlnCtrl002 is True only when group button 0, the subtotal option, is checked;
                ' PubIntCtrl002 is set to 1 every time in this mode.
                If ObjRbtnTbl2(0).Checked = True Then
                    PubBlnCtrl002 = True
                Else
                    PubBlnCtrl002 = False
                End If
                For WIntCnt = 0 To UBound(ObjRbtnTbl2)
                    If ObjRbtnTbl2(WIntCnt).Visible = True And ObjRbtnTbl2(WIntCnt).Checked = True Then
                        PubIntCtrl003 = WIntCnt + 1
                        Exit For
                    End If
                Next

                '　車販データ出力スケジュール 出力種類
                For WIntCnt = 0 To UBound(ObjRbtnTbl)
                    ' This loop runs after the group loop and writes the same PubIntCtrl003, so
                    ' its value is the one kept when an output type is checked; with the default
                    ' (3) that is 3.
                    If ObjRbtnTbl(WIntCnt).Checked = True Then
                        PubIntCtrl003 = WIntCnt + 1
                        Exit For


                    End If

                Next WIntCnt

                Call Me.Close()


        End Select

    End Sub

    ''' <summary>
    ''' Sees keys before the focused control and before KeyDown. Only plain F10 matches, because
    ''' keyData includes the modifier bits, so Shift+F10 falls through to the base class. Returning
    ''' True marks the key as handled so it goes no further.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        '-------------------------------------------------------------------------------
        '   処理説明 : ファンクションキー動作制御
        '   　1.[F10]実行処理
        '-------------------------------------------------------------------------------
        If keyData = System.Windows.Forms.Keys.F10 Then  ' F10 マスター処理実行
            Call S_CmdF10KeyRun()
            '動作終了
            Return True
        End If
        '親メソッド呼び出し
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Shows FolderBrowserDialog1 and returns the chosen path, or "" when the dialog is not closed
    ''' with OK; the mode 4 caller treats "" as a cancel.
    ''' </summary>
    Private Function P_GetFolderName() As String
        Dim WStrFolder As String
        Dim WStrFolderName As String
        Dim WIntRoot As Integer
        Dim WBoolNew As Boolean

        WStrFolderName = ""

        ' Mode 4 shows the new-folder button and uses one root; every other mode uses a different
        ' root and hides that button.
        Select Case ObjIntJobMode

            '//////////////////////////////////////////////////////////////////////////////
            '//  出力種類選択 「販売」
            '//////////////////////////////////////////////////////////////////////////////
            Case 4
                WStrFolder = "出力先フォルダ指定"
                WIntRoot = 0
                WBoolNew = True

            Case Else
                WStrFolder = "出力先フォルダ指定"
                WIntRoot = 5
                WBoolNew = False

        End Select

        With FolderBrowserDialog1
            .Description = WStrFolder
            ' With Option Strict Off, the integer converts implicitly to the
            ' Environment.SpecialFolder value RootFolder expects.
            .RootFolder = WIntRoot
            .ShowNewFolderButton = WBoolNew
            ' SelectedPath is read only on OK, so any other result leaves the "" set at the start.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                WStrFolderName = .SelectedPath
            End If
        End With

        Return WStrFolderName
    End Function
End Class
