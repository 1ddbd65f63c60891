' Handles every menu click on frm_SubMember by matching the clicked item's name. Maintenance and
' link items are handed to ComMjMenuCtrl.P_GlobalMenuControlStart. The estimate items open modal
' dialogs and write what those dialogs return into the active sheet of FpSpread1. Data passes to
' and from the dialogs only through shared Pub* variables, which are cleared or filled before
' ShowDialog and read after it, so the order set, show, read has to be kept. The tax and insurance
' items call P_SetGetMfShohin with a fixed code, put an amount in column 7 and a suffix in column
' 6 of the active row, then run S_ReCalc. The template items either pack the sheet rows into
' PubStrArgTable1 or take a template number back in PubStrArg5 and expand it with P_FormSetTeikei;
' Option Strict Off allows the implicit string and number conversions and the late-bound
' sender.Name used throughout.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System
Imports System.Windows.Forms

Imports Microsoft.VisualBasic

Partial Public Class frm_SubMember
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all the listed menu items. The Select Case below picks the branch by
    ''' comparing the clicked item's Name with each control's Name, so a branch keeps matching as
    ''' long as its Case refers to that control.
    ''' </summary>
    Private Sub menu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    mSetItem.Click, mSetUnit.Click, mSetHanKanGrp1.Click, mSetHanKanGrp2.Click, mSetEtcCustomerMente.Click, _
    hRecycle.Click, hHelpOffLineHAN.Click, _
    mLinkWS_SyriVanTop.Click, mLinkWS_Supply.Click, mLinkWS_CaPrint.Click, mLinkWS_HanKan.Click, mLinkWS_Question.Click, _
    mLinkWS_OnlineHelpCP8DBHAN.Click, _
    menuT_A.Click, _
    menuH_A_JibaisekiHokenItitan.Click, _
    menuH_BJidoshaZeiItiran.Click, _
    menuH_CCarHanbaiData.Click, _
    menuH_D_JuryoZei.Click, _
    menu_TM_A.Click, _
    menu_TM_B.Click

        Dim Index As Integer
        Dim TmpArray() As String
        ' strMessage is reused: most branches put dialog text in it, the unit branch uses it for a
        ' cell's text inside its loop, and the sales-data branch uses it for the translated
        ' result.
        Dim strMessage As String
        Dim intRowCnt As Integer

        ' The cast assumes sender is a ToolStripMenuItem; a name that matches no Case ends the
        ' handler without doing anything.
        Select Case CType(sender, ToolStripMenuItem).Name

            Case menuT_A.Name       ''定型見積ラインの取得   
                ' The entry check runs only when PubIntJobMode is 2 or 3 and ObjIntJobMode is 1
                ' through 6; with any other pair, such as PubIntJobMode 1, the branch goes
                ' straight on. A False from P_DataCheckMemberEntry stops the whole click before
                ' any dialog opens.
                If (PubIntJobMode = 2 Or PubIntJobMode = 3) And _
                (ObjIntJobMode = 1 Or _
                 ObjIntJobMode = 2 Or _
                 ObjIntJobMode = 3 Or _
                 ObjIntJobMode = 4 Or _
                 ObjIntJobMode = 5 Or _
                 ObjIntJobMode = 6) Then
                    If P_DataCheckMemberEntry() = False Then
                        ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                        Exit Sub
                    End If

                End If

                '定型見積の商品を選択する 

                PubStrArg0 = "1"
                ' PubStrArg5 is cleared so that a value after the dialog can only come from it.
                ' PubStrArg0 is "1" here, against "0" for menu_TM_A and "2" for menu_TM_B, which
                ' open the same dialog.
                PubStrArg5 = ""         '定型見積を指定する為、ゼロ以上の数を取得
                PubStrArg4 = ""         '定型見積の名前
                ' PubIntArg1 carries PubIntProductOfKind into the dialog, as in both template
                ' branches below.
                PubIntArg1 = PubIntProductOfKind    '商品種類
                PubIntArg5 = 1          '区分
                ' ShowDialog blocks until the dialog closes; the dummy dialog is then shown and
                ' Me.Activate returns focus to this form, the same close-out used after every
                ' dialog in this handler.
                ComFrmMfHanTeikeiMemLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()
                ' An empty PubStrArg5 means the dialog gave back no template, and the sheet is
                ' left unchanged. A returned value must be numeric, because Int then CInt turn it
                ' into the template number, for example "12" into 12.
                If PubStrArg5 <> "" Then

                    '現在の明細数を取得し、０件の場合、入り替えのメッセージは表示しない
                    If P_GetYukoMeisaiCnt() = 0 Then
                        '定型見積。品種/項目設定実行
                        If P_FormSetTeikei(CInt(Int(PubStrArg5)), 0, PubIntArg5.ToString) = False Then
                            ComMjMsgBox.S_MsgBox("定型明細の展開に失敗しました。", "S", 1)
                        End If
                    Else

                        ' When detail rows already exist the user must choose. The code calls
                        ' P_FormSetTeikei with 0 on result 0, calls it with 1 on result 2, and
                        ' leaves on result 1, in line with the three choices described in the
                        ' message.
                        Select Case ComMjMsgBox.P_MsgYorN2("選択した定型明細「" & PubStrArg4 & "」を展開します。" & vbCrLf & _
                        "今の明細をクリアして選択した定型明細と入替えますか？" & vbCrLf & vbCrLf & _
                        "「はい」：今の明細をクリアして選択した定型明細に入れ替える" & vbCrLf & _
                        "「別処理」：今の明細をクリアしないで最終行から追加する" & vbCrLf & _
                        "「キャンセル」：定型明細の展開を中止する", 1, 2, 1)
                            ' Result 0 passes the same second argument 0 as the path taken when
                            ' the sheet holds no details.
                            Case 0

                                '定型見積。品種/項目設定実行
                                If P_FormSetTeikei(CInt(Int(PubStrArg5)), 0, PubIntArg5.ToString) = False Then
                                    ComMjMsgBox.S_MsgBox("定型明細の展開に失敗しました。", "S", 1)
                                End If

                            ' Result 2 is the only path that passes 1 as the second argument to
                            ' P_FormSetTeikei.
                            Case 2

                                '定型見積。品種/項目設定実行
                                If P_FormSetTeikei(CInt(Int(PubStrArg5)), 1, PubIntArg5.ToString) = False Then
                                    ComMjMsgBox.S_MsgBox("定型明細の展開に失敗しました。", "S", 1)
                                End If

                            Case 1

                                ' Result 1 leaves without touching the sheet.
                                Exit Sub

                        End Select

                    End If

                End If

            Case menuH_A_JibaisekiHokenItitan.Name   ''自賠責保険料一覧
                ' Same job-mode gate as the template line branch.
                If (PubIntJobMode = 2 Or PubIntJobMode = 3) And _
                (ObjIntJobMode = 1 Or _
                 ObjIntJobMode = 2 Or _
                 ObjIntJobMode = 3 Or _
                 ObjIntJobMode = 4 Or _
                 ObjIntJobMode = 5 Or _
                 ObjIntJobMode = 6) Then
                    If P_DataCheckMemberEntry() = False Then
                        ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                        Exit Sub
                    End If

                End If

                '選択行が０未満にならない
                If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 Then
                    '商品名。コードが空白でない場合ダイヤログを表示する 14.10.07追加
                    If Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & Space(1)) <> "" Then
                        ' Column 6 holds the row's name text. Appending a space before Trim turns
                        ' an empty cell (Nothing) into a string, so an empty row skips this
                        ' question while a filled row needs a Yes before it is overwritten.
                        strMessage = "自賠責保険料を設定する行には既に" & vbCrLf & _
                                    Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & Space(1)) & vbCrLf & _
                                    "が設定されています。" & vbCrLf & _
                                    "自賠責保険料を選択するとこの行のデータは消えて自賠責保険料に変わりますが宜しいですか？"
                        If ComMjMsgBox.P_MsgYorN(strMessage, 1, 1) = False Then
                            Exit Sub
                        End If
                    End If
                    ' Both result slots are cleared so a value afterward can only come from the
                    ' dialog: PubStrSelectIndex1 is the amount and PubStrSelectIndex2 the number
                    ' shown before ケ月.
                    PubStrSelectIndex1 = ""
                    PubStrSelectIndex2 = ""

                    '車両情報を引き渡す
                    PubStrCtrl001 = "1"
                    ' PubStrCtrl001 and PubIntCtrl001 are set before S_MakeTargetCarInfotString
                    ' and the dialog, so they are already in place when those run.
                    PubIntCtrl001 = 2
                    S_MakeTargetCarInfotString()
                    ComFrmJibasekiHokenryo.ShowInTaskbar = False        ''自賠責最表示したら非表示
                    ComFrmJibasekiHokenryo.ShowDialog()
                    ComFrmMsgDummy.ShowDialog()
                    Me.Activate()

                    ' The row is rebuilt in a fixed order. P_SetGetMfShohin first loads the fixed
                    ' code; CStr(Int(2000000001)) is simply "2000000001". Column 7 then gets the
                    ' amount, and column 6 gets a suffix added to whatever that call left there:
                    ' PubStrSelectIndex2 "24" adds "(24ケ月)".
                    If PubStrSelectIndex1 <> "" Then
                        '商品コードを文字型に変換する 
                        P_SetGetMfShohin(CStr(Int(2000000001)), FpSpread1.ActiveSheet.ActiveRowIndex, 0, "")
                        ' The & "" makes the value a string before the test, and an amount that is
                        ' not numeric is written as "0" instead of being formatted with #,##0.
                        If IsNumeric(PubStrSelectIndex1 & "") Then
                            FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 7).Value = P_NumFormatVB(PubStrSelectIndex1, "#,##0")
                        Else
                            FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 7).Value = "0"
                        End If
                        FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value = FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & "(" & PubStrSelectIndex2 & "ケ月)"

                        ' S_ReCalc runs last so the totals include the amount just written to
                        ' column 7.
                        S_ReCalc()         ''再集計処理
                    End If
                Else
                    ' Reached when no row is active, that is when ActiveRowIndex is below 0.
                    ComMjMsgBox.S_MsgBox("設定する行を指定して下さい。", "S", 1)
                End If

            Case menuH_BJidoshaZeiItiran.Name   ''自動車税一覧
                If (PubIntJobMode = 2 Or PubIntJobMode = 3) And _
                (ObjIntJobMode = 1 Or _
                 ObjIntJobMode = 2 Or _
                 ObjIntJobMode = 3 Or _
                 ObjIntJobMode = 4 Or _
                 ObjIntJobMode = 5 Or _
                 ObjIntJobMode = 6) Then
                    If P_DataCheckMemberEntry() = False Then
                        ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                        Exit Sub
                    End If

                End If
                '選択行が０未満にならない
                If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 Then
                    '商品名。コードが空白でない場合ダイヤログを表示する 14.10.07追加
                    If Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & Space(1)) <> "" Then
                        strMessage = "自動車税を設定する行には既に" & vbCrLf & _
                                    Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & Space(1)) & vbCrLf & _
                                    "が設定されています。" & vbCrLf & _
                                    "自動車税を選択するとこの行のデータは消えて自動車税に変わりますが宜しいですか？"
                        If ComMjMsgBox.P_MsgYorN(strMessage, 1, 1) = False Then
                            Exit Sub
                        End If
                    End If
                    ' Same flow as the insurance branch, except that PubStrCtrl010 gets a caption
                    ' and PubIntCtrl001 is not set here.
                    PubStrSelectIndex1 = ""
                    PubStrSelectIndex2 = ""
                    PubStrCtrl001 = "1"
                    S_MakeTargetCarInfotString()
                    PubStrCtrl010 = "自動車税選択"
                    ComFrmJidoshaZei.ShowInTaskbar = False      ''自動車税各地域の表示をしたらタスクバー非表示
                    ComFrmJidoshaZei.ShowDialog()
                    ComFrmMsgDummy.ShowDialog()
                    Me.Activate()


                    If PubStrSelectIndex1 <> "" Then
                        '商品コードを文字型に変換する 
                        P_SetGetMfShohin(CStr(Int(2000000002)), FpSpread1.ActiveSheet.ActiveRowIndex, 0, "")
                        If IsNumeric(PubStrSelectIndex1 & "") Then
                            FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 7).Value = P_NumFormatVB(PubStrSelectIndex1, "#,##0")
                        Else
                            FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 7).Value = "0"
                        End If
                        FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value = FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & "　(登録月" & PubStrSelectIndex2 & "月)"
                        S_ReCalc()         ''再集計処理
                    End If
                Else
                    ComMjMsgBox.S_MsgBox("設定する行を指定して下さい。", "S", 1)
                End If

            Case menuH_D_JuryoZei.Name   ''自動車重量税
                If (PubIntJobMode = 2 Or PubIntJobMode = 3) And _
                (ObjIntJobMode = 1 Or _
                 ObjIntJobMode = 2 Or _
                 ObjIntJobMode = 3 Or _
                 ObjIntJobMode = 4 Or _
                 ObjIntJobMode = 5 Or _
                 ObjIntJobMode = 6) Then
                    If P_DataCheckMemberEntry() = False Then
                        ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                        Exit Sub
                    End If

                End If
                '選択行が０未満にならない
                If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 Then
                    '商品名。コードが空白でない場合ダイヤログを表示する 14.10.07追加
                    If Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & Space(1)) <> "" Then
                        strMessage = "自動車重量税を設定する行には既に" & vbCrLf & _
                                    Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & Space(1)) & vbCrLf & _
                                    "が設定されています。" & vbCrLf & _
                                    "自動車重量税を選択するとこの行のデータは消えて自動車重量税に変わりますが宜しいですか？"
                        If ComMjMsgBox.P_MsgYorN(strMessage, 1, 1) = False Then
                            Exit Sub
                        End If
                    End If
                    '車重量税の場合、車販データの取得も行う
                    PubStrArg0 = "" '車販車名を越えす為、初期化する
                    PubStrArg1 = "1"
                    '車重量税の車情報が存在するフラッグ
                    PubStrSelectIndex1 = ""
                    ' This branch uses three result slots. PubStrSelectIndex1 is the tax amount,
                    ' and PubStrSelectIndex2 and PubStrSelectIndex3 are the texts shown in the
                    ' confirmation and appended to the label.
                    PubStrSelectIndex2 = ""
                    PubStrSelectIndex3 = ""
                    '車情報のセッティング
                    S_MakeTargetCarInfotString()
                    ComFrmJuryoZei.ShowInTaskbar = False        ''重量税した情報を表示したら非表示
                    ComFrmJuryoZei.ShowDialog()               '車重量税フォーム表示
                    ComFrmMsgDummy.ShowDialog()
                    Me.Activate()

                    If PubStrSelectIndex1 <> "" Then
                        ' Unlike the other tax branches, a second Yes/No confirms the returned
                        ' amount before the row is touched. Answering No leaves the row as it was,
                        ' even after the overwrite question was accepted.
                        strMessage = PubStrSelectIndex2 & Space(1) & PubStrSelectIndex3 & " の" & vbCrLf & vbCrLf & _
                                            "重量税額=" & PubStrSelectIndex1 & _
                                             vbCrLf & vbCrLf & "を設定してよろしいですか？"
                        If ComMjMsgBox.P_MsgYorN(strMessage, 0, 1) = False Then
                            Exit Sub
                        End If
                        '商品コードを文字型に変換する 
                        P_SetGetMfShohin(CStr(Int(2000000012)), FpSpread1.ActiveSheet.ActiveRowIndex, 0, "")
                        ' The row has first received code "2000000012" through P_SetGetMfShohin;
                        ' the amount rule is the same as in the other branches.
                        If IsNumeric(PubStrSelectIndex1 & "") Then
                            FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 7).Value = P_NumFormatVB(PubStrSelectIndex1, "#,##0")
                        Else
                            FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 7).Value = "0"
                        End If
                        ' Column 6 gets a space, PubStrSelectIndex2, another space and
                        ' PubStrSelectIndex3 appended, so "A" and "B" add " A B" to the loaded
                        ' name.
                        FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value = FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & Space(1) & _
                                                PubStrSelectIndex2 & Space(1) & _
                                                PubStrSelectIndex3
                        S_ReCalc()         ''再集計処理
                    End If
                Else
                    ComMjMsgBox.S_MsgBox("設定する行を指定して下さい。", "S", 1)
                End If

            Case menuH_CCarHanbaiData.Name          ''車販データ参照
                If (PubIntJobMode = 2 Or PubIntJobMode = 3) And _
                (ObjIntJobMode = 1 Or _
                 ObjIntJobMode = 2 Or _
                 ObjIntJobMode = 3 Or _
                 ObjIntJobMode = 4 Or _
                 ObjIntJobMode = 5 Or _
                 ObjIntJobMode = 6) Then
                    If P_DataCheckMemberEntry() = False Then
                        ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                        Exit Sub
                    End If

                End If
                ' Only PubStrSelectIndex1 is cleared here. It returns the dialog's selection,
                ' which P_GetTransDtShahan converts into text together with PubMyPrjIntZeishori.
                PubStrSelectIndex1 = ""
                PubIntCtrl002 = 5
                ComFrmDtShahanLine.ShowInTaskbar = False      ''車販データを表示したらタスクバー非表示
                ComFrmDtShahanLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()

                If PubStrSelectIndex1 <> "" Then
                    ' A blank translation, checked with the same space-and-Trim test, shows the
                    ' failure message instead of calling P_FormSetShahanData.
                    strMessage = MjComTranslator.P_GetTransDtShahan(PubStrSelectIndex1, 1, PubMyPrjIntZeishori)
                    If Trim(strMessage & Space(1)) <> "" Then
                        '車販データ
                        If P_FormSetShahanData(strMessage) = False Then
                        End If
                    Else
                        ComMjMsgBox.S_MsgBox("車販データの取得に失敗しました。" & vbCrLf & "menuH_BCarHanbaiData", "S", 1)
                    End If
                End If

            Case mSetEtcCustomerMente.Name          ''得意先マスタメンテナンス

                ' Maintenance and link items pass the menu's own Name and this form to
                ' ComMjMenuCtrl.P_GlobalMenuControlStart; sender.Name is late-bound, which Option
                ' Strict Off permits.
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            Case mSetItem.Name                      ''品種マスタメンテナンス


                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            Case mSetUnit.Name      '単位メンテナンス

                ' The unit item is the only one where a True result leads to further work. The
                ' data database is closed and reopened, and if the reopen fails this form is
                ' closed.
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                    'データベース関連に戻すためにクローズする
                    S_JetMdbCloseDataMdb()

                    If P_JetMdbOpenDataMDB() = False Then
                        ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
                        Me.Close()
                        Exit Sub
                    Else
                        ' The list comes back as one tab-separated string, so splitting on vbTab
                        ' gives the items: "A" & vbTab & "B" yields two.
                        TmpArray = P_SetComboBox_TblMfCarEtcForSpread(9, 5, 0, 0).Split(CChar(vbTab))
                        ObjComboType.MaxDrop = 20
                        ObjComboType.Items = TmpArray
                        ' Every row's column 10 gets the refreshed combo type. Each cell's text is
                        ' read before the type is assigned and written back afterward, so every
                        ' row keeps its value.
                        For Index = 0 To FpSpread1.ActiveSheet.RowCount - 1 Step 1
                            strMessage = FpSpread1.ActiveSheet.Cells(Index, 10).Value & ""
                            FpSpread1.ActiveSheet.Cells(Index, 10).CellType = ObjComboType
                            FpSpread1.ActiveSheet.Cells(Index, 10).Value = strMessage
                        Next Index
                    End If

                End If

            Case mSetHanKanGrp1.Name      '販管表グループテーブル1領域の設定
                ' The two group items pass fixed names rather than the sender's Name.
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcSetHanKanGroup1", Me) = True Then

                End If

            Case mSetHanKanGrp2.Name      '販管表グループテーブル2領域の設定
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcSetHanKanGroup2", Me) = True Then

                End If

            Case menu_TM_A.Name ''定型明細書登録
                ' Same job-mode gate as the other editing branches.
                If (PubIntJobMode = 2 Or PubIntJobMode = 3) And _
                (ObjIntJobMode = 1 Or _
                 ObjIntJobMode = 2 Or _
                 ObjIntJobMode = 3 Or _
                 ObjIntJobMode = 4 Or _
                 ObjIntJobMode = 5 Or _
                 ObjIntJobMode = 6) Then
                    If P_DataCheckMemberEntry() = False Then
                        ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                        Exit Sub
                    End If

                End If
                'データの存在チェック
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    ComMjMsgBox.S_MsgBox("登録する明細データが存在していません。", "S", 1)
                    Exit Sub
                End If
                '対象データの件数チエック
                intRowCnt = 0
                With FpSpread1.ActiveSheet
                    ' Counts rows whose column 6 is not blank. Trim runs before the tab
                    ' replacement, so a cell holding only a tab turns into a single space and
                    ' still counts. The count only decides whether registration may go on; all
                    ' rows are packed below, blank or not.
                    For Index = 0 To FpSpread1.ActiveSheet.RowCount - 1 Step 1
                        If Trim(.Cells(Index, 6).Value & Space(1)).Replace(vbTab, Space(1)) <> "" Then
                            intRowCnt = intRowCnt + 1
                        End If
                    Next Index
                End With
                If intRowCnt <= 0 Then
                    ComMjMsgBox.S_MsgBox("登録対象の明細データが存在していません。", "S", 1)
                    Exit Sub
                End If
                ' The settings reach the dialog as shared values. PubStrArg1 takes the unit-price
                ' decimals index from frm_Main, which is converted to a string implicitly.
                PubStrArg0 = "0"                                        '通常見積書
                PubStrArg2 = PubMyPrjIntZeishori
                PubStrArg1 = frm_Main.CmbMeisaiTankaShosu.SelectedIndex   '単価小数位
                PubStrArg4 = PubMyPrjDblZeiritsu
                PubStrArg3 = PubMyPrjIntHasuShori
                '商品種類
                PubIntArg1 = PubIntProductOfKind
                With FpSpread1.ActiveSheet
                    ' PubStrArgTable1 is rebuilt from index 0, which stays empty. Row Index lands
                    ' at Index + 1, so 3 rows fill indices 1 to 3 of an array of length 4.
                    ReDim PubStrArgTable1(0)
                    For Index = 0 To FpSpread1.ActiveSheet.RowCount - 1 Step 1
                        ' ReDim Preserve grows the array by one on each pass while keeping the
                        ' rows already stored.
                        ReDim Preserve PubStrArgTable1(Index + 1)
                        ' Each entry holds 32 tab-separated fields: columns 2, 4, 5, 6, 7, then 9
                        ' through 32, then 8, 35 and 36. Tabs inside a cell become spaces so they
                        ' cannot add fields, and any reader must split in this same order.
                        PubStrArgTable1(Index + 1) = Trim(.Cells(Index, 2).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 4).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 5).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 6).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 7).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 9).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 10).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 11).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 12).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 13).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 14).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 15).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 16).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 17).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 18).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 19).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 20).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 21).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 22).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 23).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 24).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 25).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 26).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 27).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 28).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 29).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 30).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 31).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 32).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 8).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 35).Value & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                        Trim(.Cells(Index, 36).Value & Space(1)).Replace(vbTab, Space(1))
                    Next Index
                End With
                ' Opened with PubStrArg0 set to "0" and the packed table in place, and both have
                ' to be set before this call.
                ComFrmMfHanTeikeiMemLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()

            Case menu_TM_B.Name ''定型明細書更新
                ' Update opens the same dialog with PubStrArg0 set to "2". Unlike registration, it
                ' skips the job-mode check and packs no row data.
                PubStrArg0 = "2"
                '商品種類
                PubIntArg1 = PubIntProductOfKind
                ComFrmMfHanTeikeiMemLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()

            Case hRecycle.Name      'ごみ箱の設定
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            ' Like the maintenance items, each remaining link and help item passes its own Name to
            ' P_GlobalMenuControlStart and does nothing further in this handler.
            Case mLinkWS_SyriVanTop.Name   'SyriVanに移動
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            Case mLinkWS_Supply.Name   '用品名マスタメンテナンスに移動
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            Case mLinkWS_CaPrint.Name   '車コードマスタメンテナンスに移動
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            Case mLinkWS_Question.Name   'よくあるご質問に移動
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            Case hHelpOffLineHAN.Name   'オフラインマニュアル(HAN)に移動
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            Case mLinkWS_OnlineHelpCP8DBHAN.Name    'オンライン・マニュアルサイトに移動
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If

            Case mLinkWS_HanKan.Name   '販管表(HAN00040)に移動
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then

                End If


        End Select

    End Sub

  
End Class
