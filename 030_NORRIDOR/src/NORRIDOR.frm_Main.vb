' Routes every menu button on the main form's tabs through one click handler, picking the action
' by comparing the clicked button's Name with the fixed close buttons and with entries of the
' ObjCmdBtn1, ObjCmdBtnN2, ObjCmdBtn2, ObjCmdBtn3 and ObjCmdBtn6 arrays. Most actions build a
' tab-separated argument string from shared public values, add case-specific fields, and start an
' external executable from PubStrCurrentPath through S_OtherExeStartWait. Others set shared
' variables such as PubIntCtrl001, PubStrArg0 or PubIntArg0 and then show a shared dialog form
' modally, or hand a menu key to P_GlobalMenuControlStart. The rest confirm with P_MsgYorN before
' doing database maintenance or showing information.
Option Strict Off
Option Explicit On

Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
	
	'********************************************************************************
	'機能：  メインボタン処理（ｸﾘｯｸｲﾍﾞﾝﾄ）
	'
	'更新履歴:
	'　001　2003/11/17　コメント等の整備
	'
	'********************************************************************************
    Private Sub Button_Click(ByVal sender As Object, ByVal EventArgsButton_Click As System.EventArgs) Handles Btn1_01.Click, Btn1_02.Click, Btn1_03.Click, Btn1_04.Click, Btn1_05.Click, Btn1_06.Click, Btn1_07.Click, Btn1_08.Click, Btn1_09.Click, Btn1_10.Click, Btn1_11.Click, Btn1_11S.Click, Btn1_10S.Click, Btn1_09S.Click, Btn1_08S.Click, Btn1_07S.Click, Btn1_06S.Click, Btn1_05S.Click, Btn1_04S.Click, Btn1_03S.Click, Btn1_02S.Click, Btn1_01S.Click, Btn1_12.Click, Btn2_01.Click, Btn2_02.Click, Btn2_03.Click, Btn2_04.Click, Btn2_05.Click, Btn2_06.Click, Btn2_07.Click, Btn2_08.Click, Btn2_09.Click, Btn2_10.Click, Btn2_11.Click, Btn2_11S.Click, Btn2_10S.Click, Btn2_09S.Click, Btn2_08S.Click, Btn2_07S.Click, Btn2_06S.Click, Btn2_05S.Click, Btn2_04S.Click, Btn2_03S.Click, Btn2_02S.Click, Btn2_01S.Click, Btn2_12.Click, Btn3_01.Click, Btn3_02.Click, Btn3_03.Click, Btn3_04.Click, Btn3_05.Click, Btn3_06.Click, Btn3_07.Click, Btn3_08.Click, Btn3_09.Click, Btn3_10.Click, Btn3_11.Click, Btn3_11S.Click, Btn3_10S.Click, Btn3_09S.Click, Btn3_08S.Click, Btn3_07S.Click, Btn3_06S.Click, Btn3_05S.Click, Btn3_04S.Click, Btn3_03S.Click, Btn3_02S.Click, Btn3_01S.Click, Btn3_12.Click, Btn6_01.Click, Btn6_02.Click, Btn6_03.Click, Btn6_04.Click, Btn6_05.Click, Btn6_06.Click, Btn6_07.Click, Btn6_08.Click, Btn6_09.Click, Btn6_10.Click, Btn6_11.Click, Btn6_11S.Click, Btn6_10S.Click, Btn6_09S.Click, Btn6_08S.Click, Btn6_07S.Click, Btn6_06S.Click, Btn6_05S.Click, Btn6_04S.Click, Btn6_03S.Click, Btn6_02S.Click, Btn6_01S.Click, Btn6_12.Click, BtnN2_01S.Click, BtnN2_02S.Click, BtnN2_03S.Click, BtnN2_04.Click, BtnN2_04S.Click, BtnN2_05.Click, BtnN2_05S.Click, BtnN2_06.Click, BtnN2_06S.Click, BtnN2_07.Click, BtnN2_07S.Click, BtnN2_08.Click, BtnN2_08S.Click, BtnN2_09.Click, BtnN2_09S.Click, BtnN2_10.Click, BtnN2_10S.Click, BtnN2_11.Click, BtnN2_11S.Click, BtnN2_12.Click, BtnN2_01.Click, BtnN2_02.Click, BtnN2_03.Click
		
        ' Holds the tab-separated argument string for the child programs, but several cases
        ' overwrite it with message text for a confirmation or information box, so its content
        ' depends on the branch taken.
        Dim StrBnNm As String

        ' Appending a space before Trim makes a Nothing caption and an all-space caption both
        ' reduce to "", so buttons with no visible caption are ignored.
        If Trim(CType(sender, System.Windows.Forms.Button).Text & Space(1)) = "" Then Exit Sub
        
        ' A button that is disabled ends the handler here, before any argument string is built or
        ' any action starts.
        If CType(sender, System.Windows.Forms.Button).Enabled = False Then Exit Sub

        ' 印刷条件画面（HAN00010）へのパラメータの文字列設定を行う
        StrBnNm = PubStr_ProductID & vbTab
        StrBnNm = StrBnNm & PubStr_UserName1 & vbTab
        StrBnNm = StrBnNm & PubStr_UserName2 & vbTab
        StrBnNm = StrBnNm & PubStr_PostNo & vbTab
        StrBnNm = StrBnNm & PubStr_Pref & vbTab
        StrBnNm = StrBnNm & PubStr_City & vbTab
        ' The Boolean is joined as text, so the child program receives "True" or "False" in this
        ' field.
        StrBnNm = StrBnNm & PubBlnDemo & vbTab
        StrBnNm = StrBnNm & PubStrUserId & vbTab
        ' The data path is the last base field; the cases that open dialogs or show messages never
        ' use the string built so far.
        StrBnNm = StrBnNm & PubStrDataPath

        ' Select Case runs only the first Case whose name matches. Each button name must therefore
        ' appear in only one clause, and a name that matches no clause falls through with no
        ' action.
        Select Case CType(sender, System.Windows.Forms.Button).Name     ' 押されたﾎﾞﾀﾝで処理分け
            ' Each tab has its own close button; all of them share this branch, and the form
            ' closes only when the user answers yes.
            Case Btn1_12.Name, BtnN2_12.Name, Btn2_12.Name, Btn3_12.Name, Btn6_12.Name
                If P_MsgYorN("終了しますか？", 0, 1) = True Then
                    Me.Close()
                End If
            ' Every HAN00010 launch appends the same three fields: a numeric selector for the
            ' screen (here "1"), PubStrLimitMaxDate, and "2". Only the selector differs between
            ' these master cases.
            Case ObjCmdBtn1(0).Name         'マスタ：社員マスタボタンの場合
                StrBnNm = StrBnNm & vbTab & "1"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                ' The program path is formed by plain concatenation, so PubStrCurrentPath must
                ' already end with a path separator.
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(1).Name         'マスタ：得意先マスタボタンの場合
                StrBnNm = StrBnNm & vbTab & "2"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(2).Name         'マスタ：担当者マスタボタンの場合
                StrBnNm = StrBnNm & vbTab & "24"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(3).Name         'マスタ：部門関連マスタボタンの場合
                StrBnNm = StrBnNm & vbTab & "4"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(4).Name         'マスタ：支所マスタボタンの場合
                StrBnNm = StrBnNm & vbTab & "34"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(5).Name         'マスタ：請求先の設定のボタンの場合
                StrBnNm = StrBnNm & vbTab & "6"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(6).Name         'マスタ：仕入先の設定のボタンの場合
                StrBnNm = StrBnNm & vbTab & "7"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(7).Name         'マスタ：倉庫マスタボタンの場合
                StrBnNm = StrBnNm & vbTab & "8"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(8).Name         'マスタ：自社の登録ボタンの場合
                StrBnNm = StrBnNm & vbTab & "0"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(9).Name         'マスタ：消費税マスタボタンの場合
                ' Cases like this one match the button but return at once, so clicking it does
                ' nothing.
                Exit Sub
            Case ObjCmdBtn1(10).Name         'マスタ：加工先の登録のボタンの場合
                StrBnNm = StrBnNm & vbTab & "23"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(11).Name         '２次店マスタボタンの場合
                StrBnNm = StrBnNm & vbTab & "25"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(12).Name         '仕入先・得意先同一マスタボタン
                StrBnNm = StrBnNm & vbTab & "33"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(13).Name         '自社他支所マスタボタンの場合
                StrBnNm = StrBnNm & vbTab & "35"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            ' HAN00050 receives only the nine base fields plus one selector field, with no limit
            ' date and no trailing "2".
            Case ObjCmdBtn1(14).Name    'マスタ一括：得意先の設定の場合
                StrBnNm = StrBnNm & vbTab & "1"     '引渡データ：区分 1は得意先
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00050.exe", StrBnNm, Me)
            Case ObjCmdBtn1(15).Name    'マスタ一括：仕入先の設定の場合
                StrBnNm = StrBnNm & vbTab & "3"     '引渡データ：区分 3は仕入先
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00050.exe", StrBnNm, Me)
            Case ObjCmdBtn1(16).Name    '単価マスタ一括のボタンの場合(HAN00010を呼び出し)
                ' Uses the same HAN00010 layout as the master cases, with "511" as the selector
                ' field.
                StrBnNm = StrBnNm & vbTab & "511"
                StrBnNm = StrBnNm & vbTab & PubStrLimitMaxDate
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00010.exe", StrBnNm, Me)
            Case ObjCmdBtn1(17).Name    '仕切書マスタその２の登録ボタンの場合
                Exit Sub
            Case ObjCmdBtn1(18).Name    '運送会社の設定
                ' PubStrArg0 is a shared variable set just before the carrier dialog is shown
                ' modally.
                PubStrArg0 = "0"
                ComFrmPostLine.ShowDialog()
            Case ObjCmdBtn1(19).Name    'マスタ：ホームページに質問
                ' P_GlobalMenuControlStart receives a menu key and this form. Nothing follows the
                ' Select, so the handler ends whether it returns True or False.
                If P_GlobalMenuControlStart("mLinkWS_Question", Me) = True Then Exit Sub
            Case ObjCmdBtn1(20).Name    'ヘルプ：ヘルプオフライン
                If P_GlobalMenuControlStart("hHelpOffLineHAN", Me) = True Then Exit Sub
            Case ObjCmdBtn1(21).Name    'ヘルプ：ホームページ（はんかん）
                If P_GlobalMenuControlStart("mLinkWS_HanKan", Me) = True Then Exit Sub

            Case ObjCmdBtnN2(0).Name    '請求書作成（一括請求）
                ' CALVAREN and HAN00070 get a single trailing field, while HAN00080, HAN00090 and
                ' FENNODEX get two.
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "CALVAREN.exe", StrBnNm, Me)
            Case ObjCmdBtnN2(1).Name    '請求書作成（一括請求）その２（元帳）
                Exit Sub
            Case ObjCmdBtnN2(2).Name    'リストと伝票
                ' HAN00080 gets two fields after the base: "1" then "2", so eleven fields in all.
                StrBnNm = StrBnNm & vbTab & "1"
                StrBnNm = StrBnNm & vbTab & "2"
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00080.exe", StrBnNm, Me)
            Case ObjCmdBtnN2(3).Name    '一括請求下請け作成
                Exit Sub
            Case ObjCmdBtnN2(4).Name    '請求リスト
                Exit Sub
            Case ObjCmdBtnN2(5).Name    '変更一覧
                Exit Sub
            Case ObjCmdBtnN2(7).Name    '変更一覧
                Exit Sub
            Case ObjCmdBtnN2(8).Name    '変更一覧
                StrBnNm = StrBnNm & vbTab & "2"
                ' Of the two preceding 変更一覧 entries and this one, only ObjCmdBtnN2(8) starts a
                ' program, HAN00070, with the single trailing "2".
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00070.exe", StrBnNm, Me)
            Case ObjCmdBtnN2(9).Name                '入金予定作成
                Exit Sub
            Case ObjCmdBtnN2(10).Name     '区分別集計・売上げ
                StrBnNm = StrBnNm & vbTab & "1"
                StrBnNm = StrBnNm & vbTab & "2"
                ' HAN00090 follows the same eleven-field layout as HAN00080.
                S_OtherExeStartWait(PubStrCurrentPath & "HAN00090.exe", StrBnNm, Me)
            Case ObjCmdBtnN2(11).Name    '集計表
                Exit Sub
            Case ObjCmdBtnN2(12).Name    '一括請求書発行（統一伝票）
                Exit Sub
            Case ObjCmdBtnN2(13).Name
                Exit Sub
            Case ObjCmdBtnN2(14).Name
                Exit Sub
            Case ObjCmdBtnN2(15).Name
                Exit Sub
            Case ObjCmdBtnN2(16).Name         '入金データ入力(標準)
                ' The entry mode is set in shared PubIntCtrl001 before the dialog opens.
                ' ShowInTaskbar is cleared so the modal dialog does not add its own taskbar
                ' button.
                PubIntCtrl001 = 1 '入金データ入力区分を設定
                ComFrmDtUrikakeLine.ShowInTaskbar = False
                ComFrmDtUrikakeLine.ShowDialog()
            Case ObjCmdBtnN2(17).Name     '入金データ一覧表
                Exit Sub
            Case ObjCmdBtnN2(18).Name     '一括請求入金明細作成
                '（一括請求用）（随時請求の販売データの支払区分を（一括）に修正したものと一括請求未請求分で構成するデータ）
                PubIntCtrl001 = 0 '入金データ入力区分を設定
                ' The shared flag is reset before each opening so a value left by an earlier use
                ' of the dialog does not carry into this one.
                PubBlnCtrl001 = False '初期値を設定
                ComFrmDtUrikakeNrkLine.ShowInTaskbar = False
                ComFrmDtUrikakeNrkLine.ShowDialog()
            Case ObjCmdBtnN2(19).Name     '一括請求支払明細作成
                Exit Sub
            Case ObjCmdBtnN2(20).Name
                Exit Sub
            Case ObjCmdBtnN2(21).Name
                Exit Sub
            Case ObjCmdBtn2(0).Name
                Exit Sub
            Case ObjCmdBtn2(2).Name         '出荷帳票（トタン屋　品種記号　品名　形状　サイズ）
                StrBnNm = StrBnNm & vbTab & "1"
                StrBnNm = StrBnNm & vbTab & "2"
                ' FENNODEX takes the same "1" and "2" trailing fields as HAN00080.
                S_OtherExeStartWait(PubStrCurrentPath & "FENNODEX.exe", StrBnNm, Me)
            Case ObjCmdBtn2(3).Name         '出荷帳票
                Exit Sub
            Case ObjCmdBtn2(4).Name        '一般出荷帳票
                Exit Sub
            Case ObjCmdBtn2(8).Name        '出荷商品明細表（出荷ランプ対応）（使わない）
                Exit Sub
            Case ObjCmdBtn2(10).Name        '在庫入力
                ' Mode 2 is placed in the shared PubIntCtrl001 before the stock entry dialog is
                ' opened modally.
                PubIntCtrl001 = 2 '在庫データ入力区分を設定
                ComFrmDtZaikoLine.ShowInTaskbar = False
                ComFrmDtZaikoLine.ShowDialog()
            Case ObjCmdBtn2(12).Name        '在庫移動入力
                ComFrmDtZaikoIdouLine.ShowInTaskbar = False
                ComFrmDtZaikoIdouLine.ShowDialog()
            Case ObjCmdBtn2(14).Name        '在庫データ一覧表
                Exit Sub
            Case ObjCmdBtn2(16).Name        ' 在庫予定表（商品コード順）（使わない）
                Exit Sub
            Case ObjCmdBtn2(17).Name        '在庫払出・移動帳票
                Exit Sub
            Case ObjCmdBtn2(18).Name        '電卓
                ' Any error raised by SendKeys is ignored here, and On Error GoTo 0 restores
                ' normal error handling right after it. The Escape key is sent to whichever window
                ' is active.
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            Case ObjCmdBtn2(19).Name        '移動履歴表
                Exit Sub
            Case ObjCmdBtn2(20).Name        'マスタを手書式に印刷
                Exit Sub
            Case ObjCmdBtn3(0).Name         '印刷位置調整表示（印刷位置の補正機能を追加）
                ' The product kind is copied into the shared PubIntArg0 before the margin dialog
                ' opens, so the dialog is shown for that kind.
                PubIntArg0 = PubIntProductOfKind ' 出荷帳票：品名 1:丈二鋼板、3:建機管
                ComFrmSetMargine.ShowDialog()
            Case ObjCmdBtn3(2).Name         '印刷設定
                Comfrm_SetPrintImgPre.ShowDialog()
            Case ObjCmdBtn3(3).Name         '表示設定（放棄）
                Exit Sub
            Case ObjCmdBtn3(4).Name         '直接印刷指定（放棄）
                Exit Sub
            Case ObjCmdBtn3(5).Name         '請求リストの詳細行（行数と送り行の幅）（放棄）
                Exit Sub
            Case ObjCmdBtn3(6).Name         'プリンタ出力先選択（放棄）
                Exit Sub
            Case ObjCmdBtn3(7).Name         '茨テープ　印字行数設定（放棄）
                Exit Sub
            Case ObjCmdBtn3(12).Name        '表示する品種の設定
                ' These settings buttons differ only in the menu key passed to
                ' P_GlobalMenuControlStart.
                If P_GlobalMenuControlStart("mSetItem", Me) = True Then Exit Sub
            Case ObjCmdBtn3(14).Name        'その他設定：登録区分選択
                If P_GlobalMenuControlStart("mSetEtcCustomerMente", Me) = True Then Exit Sub
            Case ObjCmdBtn3(16).Name        'その他設定：半間割付出力設定１
                If P_GlobalMenuControlStart("mSetEtcSetHanKanGroup1", Me) = True Then Exit Sub
            Case ObjCmdBtn3(17).Name        'その他設定：半間割付出力設定２
                If P_GlobalMenuControlStart("mSetEtcSetHanKanGroup2", Me) = True Then Exit Sub
            Case ObjCmdBtn3(18).Name    '単位設定（入数・端数計算・在庫数量最小設定）
                If P_GlobalMenuControlStart("mSetUnit", Me) = True Then Exit Sub
            Case ObjCmdBtn3(19).Name    'デフォルト　担当者名
                If P_GlobalMenuControlStart("mSetEtcStaff", Me) = True Then Exit Sub
            Case ObjCmdBtn3(20).Name        '印字する自社名の登録
                If P_GlobalMenuControlStart("mSetEtcMyName", Me) = True Then Exit Sub
            Case ObjCmdBtn3(21).Name        '消費税設定
                ComFrmSetTax.ShowDialog()
                ' Focus is returned to the main form after the modal tax dialog closes.
                Me.Focus()

            Case ObjCmdBtn6(0).Name     'バージョンアップ
                ' Dir returns an empty string when the file is absent, so the user is told the
                ' update program is missing and nothing is started.
                If Dir(PubStrCurrentPath & "WiseVeUp.exe") = "" Then
                    S_MsgBox("バージョンアッププログラム" & vbCrLf & _
                             "(" & PubStrCurrentPath & "WiseVeUp.exe" & ")" & vbCrLf & _
                             "がありません。処理を中止します。", "S", 1)
                    Exit Sub
                Else
                    If P_MsgYorN("バージョンアッププログラムを起動しますか？" & vbCrLf & _
                                  PubStrSeihinNmJ1 & " を終了しバージョンアッププログラムを起動します。", 1, 1) = False Then
                        Exit Sub
                    Else                 ' バージョンアッププログラムが存在する場合
                        ' Only after a yes answer is the update program started with the product
                        ' kind as its argument, converted to text. The main form then closes.
                        S_OtherExeStartOnly(PubStrCurrentPath & "WiseVeUp.exe", CType(PubIntProductOfKind, String))
                        Me.Close()
                        Exit Sub
                    End If
                End If

            Case ObjCmdBtn6(1).Name     'プロダクトＩＤのライセンス登録
                ' PubIntCtrl001 chooses which job the shared file-select dialog performs: 1
                ' licence registration, 2 product ID deletion, 3 user ID registration, 4 backup, 5
                ' restore, 17 old-data deletion.
                PubIntCtrl001 = 1
                ComFrmFileSelect.ShowDialog()
            Case ObjCmdBtn6(2).Name     '代理店の登録（放棄）
                Exit Sub
            Case ObjCmdBtn6(8).Name     '本システムに関して
                ' The argument string is replaced with the About text. This uses the *_2 licence
                ' fields rather than the base fields sent to child programs, and formats the start
                ' and end dates through P_DateFormatFrmYYYYMMDD.
                StrBnNm = "(ライセンス先)" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & Space(5) & PubStr_UserName1_2 & vbCrLf
                StrBnNm = StrBnNm & Space(5) & PubStr_UserName2_2 & vbCrLf
                StrBnNm = StrBnNm & Space(5) & PubStr_PostNo_2 & vbCrLf
                StrBnNm = StrBnNm & Space(5) & PubStr_Pref_2 & PubStr_City_2 & vbCrLf & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "(ライセンス期間)" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & Space(5) & P_DateFormatFrmYYYYMMDD(PubStr_UseStart_2) & "～" & _
                                    P_DateFormatFrmYYYYMMDD(PubStr_UseFinish_2) & vbCrLf & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "(プロダクトID)" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & Space(5) & PubStr_ProductID & vbCrLf & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "(製品名)" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & Space(5) & PubStrSeihinNmJ1 & vbCrLf & Space(5) & PubStrSeihinNmJ2 & vbCrLf & Space(5) & "(" & PubStrSeihinNmE1 & ")" & vbCrLf & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "(開発・販売・著作)" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & Space(5) & "ワイズソフト有限会社" & vbCrLf & Space(5) & "SyriVan Limited Company" & vbCrLf & vbCrLf & vbCrLf
                S_MsgBox(StrBnNm, "I", 1)
            Case ObjCmdBtn6(9).Name     'プロダクトＩＤ削除
                PubIntCtrl001 = 2
                ComFrmFileSelect.ShowDialog()
            Case ObjCmdBtn6(12).Name    'データベースバックアップ
                StrBnNm = "データベースバックアップを実施しますか？" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "他のユーザが本システムを利用しているとバックアップはできません。" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "他のユーザが本システムを利用していない事を確認してから" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "[はい]を押下して下さい。"
                ' A no answer leaves before PubIntCtrl001 is changed, so the dialog never opens in
                ' backup mode without confirmation.
                If P_MsgYorN(StrBnNm, 1, 1) = False Then Exit Sub
                PubIntCtrl001 = 4 ' データベースバックアップ区分を設定
                ComFrmFileSelect.ShowDialog()
            Case ObjCmdBtn6(13).Name    'バックアップデータベース戻し
                StrBnNm = "バックアップデータベース戻しを実施しますか？" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "※　ご　注　意　※" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "バックアップデータベース戻し（リストア）を実施すると、" & vbCrLf
                StrBnNm = StrBnNm & "バックアップ実施から今までに入力したデータは消えてしまいます。" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "他のユーザが本システムを利用しているとバックアップはできません。" & vbCrLf
                StrBnNm = StrBnNm & "他のユーザが本システムを利用していない事を確認してから" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "[はい]を押下して戻す（リストアする）バックアップファイル指定画面を表示して下さい。"
                ' Restore uses the same pattern: confirmation first, then mode 5 and the dialog.
                If P_MsgYorN(StrBnNm, 1, 1) = False Then Exit Sub
                PubIntCtrl001 = 5 ' バックアップ戻し区分を設定
                ComFrmFileSelect.ShowDialog()
            Case ObjCmdBtn6(15).Name    '旧データ削除
                StrBnNm = "旧データ削除を実施しますか？" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "※　処　理　概　要　※" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "古くなって変更の必要が無くなったデータをテキストファイルに出力後に削除します。" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "※　削除対象データ　※" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "　・販売データ(随時請求)：入金完了日付が入力日付以前のデータ" & vbCrLf
                StrBnNm = StrBnNm & "　・販売データ(一括請求)：請求書出力日が入力日付以前のデータ" & vbCrLf
                StrBnNm = StrBnNm & "　・削除した販売データ：論理削除状態の削除データを物理削除します" & vbCrLf
                StrBnNm = StrBnNm & "　・入金データ(随時請求)：入金対象の販売データ(随時請求)が削除されるデータ" & vbCrLf
                StrBnNm = StrBnNm & "　・入金データ(一括請求)：入金完了日付が入力日付以前のデータ" & vbCrLf
                StrBnNm = StrBnNm & "　・在庫移動データ：入出庫（移動）日付が入力日付以前のデータ" & vbCrLf
                StrBnNm = StrBnNm & "　・バックアップ記録：バックアップ日付が入力日付以前のデータ" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "※　削除したデータは復旧できません。　※" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "※　削除前に[データベースバックアップ]の実施をお勧めします。　※" & vbCrLf & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "[はい]を押下して　旧データ削除　画面を表示して下さい。"
                If P_MsgYorN(StrBnNm, 1, 1) = False Then Exit Sub
                ' Both shared arguments are cleared first, so only values set by this showing of
                ' the dialog can trigger deletion. Both must come back non-empty for
                ' P_DeleteOldDataMain to run; if the dialog is closed leaving either empty,
                ' nothing is deleted.
                PubStrArg0 = ""
                PubStrArg1 = ""
                PubIntCtrl001 = 17 '旧データ削除区分を設定
                ComFrmFileSelect.ShowInTaskbar = False
                ComFrmFileSelect.ShowDialog()
                If PubStrArg0 <> "" And PubStrArg1 <> "" Then
                    Call P_DeleteOldDataMain(PubStrArg0, PubStrArg1)
                End If
                Exit Sub
            Case ObjCmdBtn6(16).Name    'データベース最適化
                ' Holds three results, indexes 0 to 2, one for each database file compacted below.
                Dim arrBlnCnt(2) As Boolean
                StrBnNm = "データベース最適化を実施しますか？" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "他のユーザが本システムを利用していると最適化はできません。" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "他のユーザが本システムを利用していない事を確認してから" & vbCrLf & vbCrLf
                StrBnNm = StrBnNm & "[はい]を押下して下さい。"
                If P_MsgYorN(StrBnNm, 1, 1) = False Then Exit Sub
                ' The wait cursor is shown while the three databases are compacted and restored
                ' after the result message.
                Cursor.Current = Cursors.WaitCursor
                '最適化処理を行う
                arrBlnCnt(0) = P_MdbCompress(PubStrDataPath & "AllData.mdb")
                arrBlnCnt(1) = P_MdbCompress(PubStrDataPath & "PrtData.mdb")
                arrBlnCnt(2) = P_MdbCompress(PubStrDataPath & "ZdataLog.mdb")
                If arrBlnCnt(0) = True And arrBlnCnt(1) = True And arrBlnCnt(2) = True Then
                    S_MsgBox("データベース最適化に成功しました。", "I", 1)
                Else
                    S_MsgBox("データベース最適化に失敗しました。" & vbCrLf & _
                             "他のユーザが本システムを利用していると最適化はできません。", "S", 1)
                End If
                Cursor.Current = Cursors.Default
                Exit Sub
            Case ObjCmdBtn6(18).Name   '電卓
                On Error Resume Next
                ' Same guarded Escape keystroke as the stock tab's calculator button.
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            Case ObjCmdBtn6(19).Name        '消費税（放棄）
                Exit Sub
            Case ObjCmdBtn6(20).Name        '消費税（放棄）
                Exit Sub
            Case ObjCmdBtn6(21).Name    'ユーザーID登録
                ' Mode 3 makes the shared file-select dialog perform user ID registration.
                PubIntCtrl001 = 3 ' ユーザーID登録区分を設定
                ComFrmFileSelect.ShowDialog()
        End Select
    End Sub
End Class
