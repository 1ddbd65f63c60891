' Lets the user set the stock-management flag ZikoKanriKbn in bulk on the master table named by
' frm_Main.ObjStrTargetMaster. Load fills the two group combos and sets the defaults. The Go
' button runs P_DataCheck and then S_GoUpdate. S_GoUpdate builds one WHERE clause from the group
' combos, the name text and its match mode, counts the matching rows, asks for confirmation
' showing that count, and runs a single UPDATE inside a transaction on ComMjOLE.PubCnDat. Option
' Compare Text makes the VB string comparisons here, such as the empty-text checks and the
' button-name Select Case, ignore case.
Option Compare Text

Public Class frmChangeZaikoKbn
    Private Sub frmChangeZaikoKbn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.KeyPreview = True    'キー制御
        'ラベル説明
        Me.lblInfo.Text = "在庫管理区分を一括変換します。" & vbCrLf & vbCrLf & _
                              "1)対象データの条件を設定します。" & vbCrLf & _
                              "　※何も設定しないと全てのデータが対象になります。" & vbCrLf & vbCrLf & _
                              "2)変換後の在庫区分(在庫管理:する、しない)を設定します。" & vbCrLf & vbCrLf & _
                              "3)[開始]ボタンをクリックすると対象データの在庫管理区分を一括変換します。"

        'コンボボックス初期設定
        Call ComMjComboBox.S_SetComboBox_TblMfGrp(Me.CmbGrp1, 1, 5, 0)
        ' Both group lists are filled the same way, and index 0 is treated everywhere below as no
        ' condition, so selecting it keeps that group out of the filter.
        Call ComMjComboBox.S_SetComboBox_TblMfGrp(Me.CmbGrp2, 2, 5, 0)

        Me.CmbGrp1.SelectedIndex = 0
        Me.CmbGrp2.SelectedIndex = 0

        '各クリア
        Me.txtHINMEI.Text = ""

        ' With neither RbtnSelect0 nor RbtnSelect1 checked, name matching falls to the contains
        ' branch of S_GoUpdate, and the default target value is 1 (manage stock).
        Me.RbtnSelect2.Checked = True

        Me.RbtnZikoKanriKbn1.Checked = True

        '吹き出し文字設定
        ToolTip1.SetToolTip(Me.BtnHelp, "オンラインヘルプ　オンラインヘルプサイトを" & vbCrLf & "既定のインターネットブラウザーで開きます。" & vbCrLf & "インターネット接続環境下で利用できます。")
        ToolTip1.SetToolTip(Me.BtnGo, "在庫管理区分一括変換処理を開始します。")
        ToolTip1.SetToolTip(Me.BtnExit, "前画面に戻ります。")

    End Sub

    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGo.Click, BtnExit.Click
        ' Dispatches by control name, and under Option Compare Text the match ignores case.
        Select Case CType(sender, Button).Name
            Case Me.BtnGo.Name
                '処理開始
                If P_DataCheck() = False Then
                    Exit Sub
                End If

                ' The wait cursor covers the whole update, including its confirmation dialogs.
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                '在庫管理区分一括変換処理
                Call S_GoUpdate()

                Cursor.Current = System.Windows.Forms.Cursors.Default

            Case Me.BtnExit.Name
                '終了

                Me.Close()
        End Select
    End Sub

    ''' <summary>オンラインヘルプ起動</summary>
    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call ComMjMenuCtrl.S_OpenInterNetURL("cp8dbhelp0001-16.html")
    End Sub

    ''' <summary>
    ''' データチェック
    ''' </summary>
    ''' <returns>True:エラーなし　False:エラーあり</returns>
    ''' <remarks></remarks>
    Private Function P_DataCheck() As Boolean
        ' Starts False, so declining the prompt makes Exit Function return False.
        Dim ReEnd As Boolean = False

        '対象データ条件が全て未設定
        If Me.CmbGrp1.SelectedIndex = 0 And _
           Me.CmbGrp2.SelectedIndex = 0 And _
           Trim(Me.txtHINMEI.Text & "") = "" Then
            ' With no condition at all, every non-deleted row qualifies, so the user must confirm,
            ' and answering No cancels the run.
            If Not ComMjMsgBox.P_MsgYorN("対象データの条件が未設定です。" & vbCrLf & _
                                         "全データが対象になりますが宜しいですか？", 1, 1) Then
                Exit Function
            End If
        End If

        ReEnd = True

        P_DataCheck = ReEnd

    End Function

    ''' <summary>
    ''' 在庫管理区分一括変換処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_GoUpdate()
        ' Only chooses the wording of the final prompt, and the WHERE clause is built the same way
        ' either way.
        Dim i_AllFlg As Boolean = False

        '対象データ条件が全て未設定
        If Me.CmbGrp1.SelectedIndex = 0 And _
           Me.CmbGrp2.SelectedIndex = 0 And _
           Trim(Me.txtHINMEI.Text & "") = "" Then

            i_AllFlg = True

            ' The all-rows prompt is asked again here, and declining either prompt stops before
            ' any count or update.
            If Not ComMjMsgBox.P_MsgYorN("対象データの抽出条件が未設定です。" & vbCrLf & _
                                         "全てのデータが対象になりますが、" & vbCrLf & _
                                         "よろしいですか？", 1, 1) Then
                Exit Sub
            End If
        End If

        Dim i_ZikoKanriKbn As Boolean
        Dim i_Datacnt As Integer

        ' RbtnZikoKanriKbn0 means set 0 (no stock management), and any other state sets 1.
        If Me.RbtnZikoKanriKbn0.Checked Then
            i_ZikoKanriKbn = False
        Else
            i_ZikoKanriKbn = True
        End If

        '****************
        'データ件数チェック
        '****************
        Dim i_StrWhere As String
        '更新対象外:ZikoKanriKbnの更新元の対象は未設定、「在庫管理する」、「在庫管理しない」
        '           →「在庫管理する」→更新には意味ナシ 
        i_StrWhere = "WHERE (DeleteFlg = '0') "
        ' Rows are picked only when their flag differs from the target or is Null, so rows already
        ' at the target value are neither counted nor rewritten; for example, target 0 matches
        ' rows holding 1 or Null.
        If i_ZikoKanriKbn = False Then
            '「在庫管理する」→「在庫管理しない」
            i_StrWhere = i_StrWhere & " AND ((" & frm_Main.ObjStrTargetMaster & ".ZikoKanriKbn = 1) OR (" & frm_Main.ObjStrTargetMaster & ".ZikoKanriKbn Is Null)) "
        Else
            '「在庫管理しない」→「在庫管理する」
            i_StrWhere = i_StrWhere & " AND ((" & frm_Main.ObjStrTargetMaster & ".ZikoKanriKbn = 0) OR (" & frm_Main.ObjStrTargetMaster & ".ZikoKanriKbn Is Null)) "
        End If
        If Me.CmbGrp1.SelectedIndex > 0 Then
            ' The combo text goes through P_GetForDbSetString before being placed inside single
            ' quotes, and the name text below is handled the same way.
            i_StrWhere = i_StrWhere & "AND (" & frm_Main.ObjStrTargetMaster & ".Grp1 = '" & MjComStringProc.P_GetForDbSetString(Trim(Me.CmbGrp1.Text & Space(1))) & "') "
        End If
        If Me.CmbGrp2.SelectedIndex > 0 Then
            i_StrWhere = i_StrWhere & "AND (" & frm_Main.ObjStrTargetMaster & ".Grp2 = '" & MjComStringProc.P_GetForDbSetString(Trim(Me.CmbGrp2.Text & Space(1))) & "') "
        End If

        Dim i_HINMEI As String

        If Trim(Me.txtHINMEI.Text & "") <> "" Then
            i_HINMEI = MjComStringProc.P_GetForDbSetString(Trim(Me.txtHINMEI.Text & ""))

            ' StrComp with compare mode 0 is binary, so this is an exact, case-sensitive match on
            ' HINMEI.
            If Me.RbtnSelect0.Checked = True Then

                i_StrWhere = i_StrWhere & "AND (StrComp(" & frm_Main.ObjStrTargetMaster & _
                                     ".HINMEI,'" & i_HINMEI & "',0)=0) "

            ElseIf Me.RbtnSelect1.Checked = True Then

                ' For a prefix match, HINMEI is padded with as many spaces as the search text is
                ' long, cut to that length, then searched; for example, searching 'AB' on 'ABCD'
                ' gives Left('ABCD  ',2)='AB', a match, while on 'A' it gives 'A ', no match.
                i_StrWhere = i_StrWhere & "AND (InStr(1,Left(" & frm_Main.ObjStrTargetMaster & _
                                     ".HINMEI & Space$(" & Len(i_HINMEI) & ")," & Len(i_HINMEI) & _
                                     "),'" & i_HINMEI & "',0)>0) "
            Else
                ' Otherwise HINMEI only has to contain the text somewhere, still compared as
                ' binary.
                i_StrWhere = i_StrWhere & "AND (InStr(1," & frm_Main.ObjStrTargetMaster & _
                                     ".HINMEI,'" & i_HINMEI & "',0)>0) "
            End If
        End If

        Debug.Print(i_StrWhere)

        ' The same WHERE string later drives the UPDATE, so this count is what the prompt and the
        ' final message report.
        i_Datacnt = ComMjOLE.P_GetRecCount(frm_Main.ObjStrTargetMaster, i_StrWhere)

        ' When nothing matches, the user is informed and the routine stops before any transaction
        ' is opened.
        If i_Datacnt = 0 Then
            Call ComMjMsgBox.S_MsgBox("対象データは ０ 件です。", "I", 1)

            Exit Sub
        End If

        '******************
        'データ更新処理
        '******************
        Dim i_OutStr As String
        Dim i_SqlStr1 As String
        Dim i_SqlStr2 As String
        Dim i_SqlStrDat As String

        If i_AllFlg = True Then
            i_OutStr = "全てのデータ"
        Else
            i_OutStr = "対象データ"
        End If

        i_OutStr = i_OutStr & " ( " & i_Datacnt & " ) 件の 在庫管理区分を" & vbCrLf

        If i_ZikoKanriKbn = False Then
            i_OutStr = i_OutStr & "[在庫管理しない]"
        Else
            i_OutStr = i_OutStr & "[在庫管理する]"
        End If

        i_OutStr = i_OutStr & vbCrLf & "に変更します。" & vbCrLf & vbCrLf

        i_OutStr = i_OutStr & "よろしいですか？" & vbCrLf & vbCrLf
        i_OutStr = i_OutStr & "[はい]：変更を [開始] します。" & vbCrLf & vbCrLf
        i_OutStr = i_OutStr & "[いいえ]：変更を [中止] します。" & vbCrLf

        ' This is the last chance to cancel, and only Yes reaches the UPDATE.
        If Not ComMjMsgBox.P_MsgYorN(i_OutStr, 1, 1) Then
            Exit Sub


        End If

        i_SqlStr1 = "UPDATE " & frm_Main.ObjStrTargetMaster & " SET " & frm_Main.ObjStrTargetMaster & ".ZikoKanriKbn = "
        If i_ZikoKanriKbn = False Then
            i_SqlStr2 = "0 "
        Else
            i_SqlStr2 = "1 "
        End If
        ' For example, with target 1 this gives UPDATE T SET T.ZikoKanriKbn = 1 WHERE (DeleteFlg =
        ' '0') AND ((T.ZikoKanriKbn = 0) OR (T.ZikoKanriKbn Is Null)), where T is the target table
        ' name.
        i_SqlStrDat = i_SqlStr1 & i_SqlStr2 & i_StrWhere

        Dim objTrn As OleDb.OleDbTransaction
        objTrn = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        Try
            Dim cmdMdb1 As New OleDb.OleDbCommand(i_SqlStrDat, ComMjOLE.PubCnDat)
            ' OleDb requires a command on a connection with a pending transaction to carry that
            ' transaction, or the execute call throws.
            cmdMdb1.Transaction = objTrn
            cmdMdb1.ExecuteNonQuery()
            cmdMdb1.Dispose()
            objTrn.Commit()

            ' Reports the earlier count, not the row count returned by ExecuteNonQuery.
            Call ComMjMsgBox.S_MsgBox(i_Datacnt & " 件 変換しました。", "I", 1)

        Catch ex As System.Exception
            ' Any failure rolls back the single UPDATE so that no row is changed, and the message
            ' shows the SQL text.
            objTrn.Rollback()

            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                      "S_GorUpdate 2 Error cmdMdb1" & vbCrLf & _
                                      "変換に失敗しました。" & vbCrLf & _
                                      i_SqlStrDat, "S", 1)
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "S_GorUpdate 2 Error cmdMdb1" & vbCrLf & _
                                                    i_SqlStrDat)
        End Try
        ' Reached after either the commit or the rollback.
        objTrn.Dispose()


    End Sub

End Class
