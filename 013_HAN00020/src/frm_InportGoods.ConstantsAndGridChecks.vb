' Classifies the rows of an import grid by the background colour of column 2, which acts as each
' row's status: normal, out of range, matching existing data, or duplicated within the imported
' data. Prv_GetFileName lets the user pick a file and keeps its name and an open stream in form
' fields. S_SetDblCodeOnSpread recolours later duplicate rows, writes messages into column 0 and
' counts each status. S_GetMaxIdKeyOnSpread then reads only normal rows. S_SetFinalJudge and
' S_SetOutPutCheckBox turn colours and radio-button choices into FinalJudge codes "0" to "3", and
' the second also sets and locks the check boxes, so their results depend on whether duplicate
' marking has already run.
Imports System.data.SqlClient
Imports System.IO
Imports FarPoint.Win.Spread

Imports System.Management
Imports System.Security.Cryptography

Partial Public Class frm_InportGoods
    Inherits System.Windows.Forms.Form

#Region "定数定義"
    ''' <summary>
    ''' Members start at 0, so each value is a zero-based grid column index; ConvertMemo, ChkBox and
    ''' IdKey are columns 0, 1 and 2, the literal indexes used below for messages, the check box and
    ''' the status colour.
    ''' </summary>
    Enum ObjSpd As Integer
        ConvertMemo
        ChkBox
        IdKey
        Grp1V
        Grp2
        HINMEI
        HINMEI_KANA
        HINMEI_HIDE
        HINMEI_NOTE
        PRICE
        GENKA
        UNIT_NM
        MIN_UNIT
        MAX_SHOSU
        KazeiKbn
        TaxHoho
        ZikoKanriKbn
        SortId
        PictureName1
        PictureName2
        PictureName3
        PictureName4
        PictureName5
        BarCode
        Grp1CD
        ShoriKbn
        IdKeyOriginal
        ''' <summary>
        ''' Holds a string code: "0" means not imported, and "1", "2" or "3" are set from the row
        ''' colour and the radio buttons.
        ''' </summary>
        FinalJudge
    End Enum
#End Region

#Region "クラス内変数定義"

#Region "個数設定"
#End Region

#End Region

#Region "関数定義"
    ''' <summary>
    ''' oFileDlg表示関数
    ''' </summary>
    ''' <param name="InIntExtMode">
    ''' 0:デフォルト
    ''' 1:CSV等テキスト
    ''' 2:郵便番号辞書ファイル
    ''' 3:全てのファイル 
    ''' 4:TXTファイル 
    ''' </param>
    Private Function Prv_GetFileName(ByVal InIntExtMode As Integer, ByVal InStrDefaultDir As String) As Boolean
        '-----------------------------------------------------------------------------------------------
        'プロシージャ名：Prv_GetFileName
        '機能　　　　　：oFileDlg表示関数
        '引数　　　　　：InIntExtMode ' 0:デフォルト/1:CSV等テキスト/2:郵便番号辞書ファイル/3:全てのファイル/4:TXTファイル 
        '修正履歴　　　：初版
        '-----------------------------------------------------------------------------------------------
        Dim oFileDlg As New OpenFileDialog()
        Dim oErr As Exception
        Dim BolRetVal As Boolean = False

        ' Appending "" turns Nothing into an empty string, so both a null and a blank argument
        ' fall back to ObjStrDefaultDir.
        If Trim(InStrDefaultDir & "") = "" Then
            InStrDefaultDir = ObjStrDefaultDir
        End If


        With oFileDlg
            '初期表示設定

            Try
                ' Dir with vbDirectory returns "" when the path is not found, and any exception
                ' also ends in the "c:\" fallback.
                If Dir(MjComStringProc.P_GetPathNameChange(InStrDefaultDir, 0), vbDirectory) <> "" Then
                    .InitialDirectory = MjComStringProc.P_GetPathNameChange(InStrDefaultDir, 1)
                Else
                    .InitialDirectory = "c:\"
                End If
            Catch oErr
                Debug.Print(oErr.Message)
                .InitialDirectory = "c:\"
            End Try
            'デフォルト
            Select Case InIntExtMode
                Case 1 'CSV等テキスト
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case 2 '郵便番号辞書ファイル
                    .Filter = "郵便番号辞書更新ファイル (PostNo.mdb)|PostNo.mdb"
                Case 3 '全てのファイル  
                    .Filter = "All files (*.*)|*.*|csv files (*.csv)|*.csv|txt files (*.txt)|*.txt"
                Case 4 'テキスト
                    .Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case Else
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"
            End Select
            ' Index 1 is the first entry of each filter string, so csv is the default for modes 0
            ' and 1, and "All files" for mode 3.
            .FilterIndex = 1
            .RestoreDirectory = True

            If oFileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ObjStrFileName = oFileDlg.FileName
                ' The opened stream is kept in ObjIoStream and is not closed here.
                ObjIoStream = oFileDlg.OpenFile()
                BolRetVal = True
            End If
        End With

        ' Returns False on cancel, and ObjStrFileName and ObjIoStream then keep their earlier
        ' values.
        Return BolRetVal
    End Function
    ''' <summary>
    ''' 重複CD・範囲外CDをスプレッド上に設定する
    ''' </summary>
    Private Sub S_SetDblCodeOnSpread()

        ' The counters are reset on each call, so running the check again does not add to earlier
        ' totals.
        ObjIntNormalCnt = 0 '正商品
        ObjIntDblIndexOutCnt = 0 '範囲外
        ObjIntDblIndexCnt = 0 '既存重複
        ObjIntDblIndexCntImpData = 0 '取込み重複
        ObjIntDblAndKizonIndexCntImpData = 0  '既存＋取込み重複

        Dim intRowCnt1 As Integer
        Dim intRowCnt2 As Integer
        ' Each row is compared only with the rows after it, so the first occurrence of a key keeps
        ' its colour and later copies are recoloured. For example, with normal rows 0, 3 and 5
        ' sharing a key, row 0 marks rows 3 and 5 and adds 2 to the count; rows 3 and 5 are then
        ' no longer normal and start no scan of their own.
        For intRowCnt1 = 0 To FpSpread1.ActiveSheet.RowCount - 1


            '正常？

            If FpSpread1.ActiveSheet.Cells(intRowCnt1, 2).BackColor = lblCode1Ok.BackColor Then '正常行
                '重複確認
                If intRowCnt1 < FpSpread1.ActiveSheet.RowCount - 1 Then
                    For intRowCnt2 = intRowCnt1 + 1 To FpSpread1.ActiveSheet.RowCount - 1
                        ' The colour test keeps rows that are already out of range, already
                        ' matching existing data or already marked from being recoloured or
                        ' counted again.
                        If FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.IdKeyOriginal).Value = FpSpread1.ActiveSheet.Cells(intRowCnt2, ObjSpd.IdKeyOriginal).Value And _
                           FpSpread1.ActiveSheet.Cells(intRowCnt2, 2).BackColor = lblCode1Ok.BackColor Then 'IdKey重複
                            FpSpread1.ActiveSheet.Cells(intRowCnt2, 2).BackColor = lblCode4DblImpData.BackColor
                            ' A yellow cell already carries this message, so the text is prepended
                            ' only once, even across repeated runs.
                            If FpSpread1.ActiveSheet.Cells(intRowCnt2, 0).BackColor <> Color.Yellow Then
                                FpSpread1.ActiveSheet.Cells(intRowCnt2, 0).Value = "取込データ中に重複CDが有るので追加出来ません。(1)" & vbCrLf & FpSpread1.ActiveSheet.Cells(intRowCnt2, 0).Value
                                FpSpread1.ActiveSheet.Cells(intRowCnt2, 0).BackColor = Color.Yellow
                            End If
                            ObjIntDblIndexCntImpData = ObjIntDblIndexCntImpData + 1
                        End If
                    Next
                End If

            ElseIf FpSpread1.ActiveSheet.Cells(intRowCnt1, 2).BackColor = lblCode3DblMf.BackColor Then '重複
                ' A row that matches existing data is counted, messaged and shaded salmon, then it
                ' marks later rows with the same key.
                ObjIntDblIndexCnt = ObjIntDblIndexCnt + 1
                FpSpread1.ActiveSheet.Cells(intRowCnt1, 0).Value = "取込データ中の販売品CDに同一CDの既存データが存在してます。" & vbCrLf & FpSpread1.ActiveSheet.Cells(intRowCnt1, 0).Value
                FpSpread1.ActiveSheet.Cells(intRowCnt1, 0).BackColor = Color.Salmon
                '重複確認
                If intRowCnt1 < FpSpread1.ActiveSheet.RowCount - 1 Then
                    ' Later rows that are normal or also match existing data become in-import
                    ' duplicates. A later existing-data row recoloured here is not counted again
                    ' in ObjIntDblIndexCnt when the outer loop reaches it.
                    For intRowCnt2 = intRowCnt1 + 1 To FpSpread1.ActiveSheet.RowCount - 1
                        If FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.IdKeyOriginal).Value = FpSpread1.ActiveSheet.Cells(intRowCnt2, ObjSpd.IdKeyOriginal).Value And _
                           (FpSpread1.ActiveSheet.Cells(intRowCnt2, 2).BackColor = lblCode1Ok.BackColor Or _
                           FpSpread1.ActiveSheet.Cells(intRowCnt2, 2).BackColor = lblCode3DblMf.BackColor) Then  'IdKey in 重複
                            FpSpread1.ActiveSheet.Cells(intRowCnt2, 2).BackColor = lblCode4DblImpData.BackColor
                            If FpSpread1.ActiveSheet.Cells(intRowCnt2, 0).BackColor <> Color.Yellow Then
                                FpSpread1.ActiveSheet.Cells(intRowCnt2, 0).Value = "取込データ中に重複CDが有るので追加出来ません。(2)" & vbCrLf & FpSpread1.ActiveSheet.Cells(intRowCnt2, 0).Value
                                FpSpread1.ActiveSheet.Cells(intRowCnt2, 0).BackColor = Color.Yellow
                            End If
                            ObjIntDblAndKizonIndexCntImpData = ObjIntDblAndKizonIndexCntImpData + 1
                        End If
                    Next
                End If
            ElseIf FpSpread1.ActiveSheet.Cells(intRowCnt1, 2).BackColor = lblCode2Out.BackColor Then '範囲外
                ' Out-of-range rows get a message and a count but start no duplicate scan.
                FpSpread1.ActiveSheet.Cells(intRowCnt1, 0).Value = "取込データの販売品CDが範囲外です。" & vbCrLf & FpSpread1.ActiveSheet.Cells(intRowCnt1, 0).Value
                FpSpread1.ActiveSheet.Cells(intRowCnt1, 0).BackColor = Color.LightBlue
                ObjIntDblIndexOutCnt = ObjIntDblIndexOutCnt + 1
            End If


            ' The colour is read again after the branches, so only rows that are still normal are
            ' counted and ticked; rows recoloured by an earlier row's scan are left out.
            If FpSpread1.ActiveSheet.Cells(intRowCnt1, 2).BackColor = lblCode1Ok.BackColor Then
                ObjIntNormalCnt = ObjIntNormalCnt + 1
                FpSpread1.ActiveSheet.Cells(intRowCnt1, 1).Value = True
            End If
        Next


    End Sub
    ''' <summary>
    ''' 通し番号用の最大値を求める
    ''' </summary>
    Private Sub S_GetMaxIdKeyOnSpread()
        ' Starts at 0, so the result stays 0 when no normal row has a numeric key. Keys "12", " 7
        ' " and "A1" give 12.
        ObjLngMaxIdKeyOnSpd = 0
        Dim intRowCnt1 As Integer
        For intRowCnt1 = 0 To FpSpread1.ActiveSheet.RowCount - 1
            If FpSpread1.ActiveSheet.Cells(intRowCnt1, 2).BackColor = lblCode1Ok.BackColor Then
                ' Testing the trimmed text first skips non-numeric keys instead of letting CLng
                ' throw.
                If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.IdKeyOriginal).Value & ""))) Then
                    If ObjLngMaxIdKeyOnSpd < CLng(Trim(CStr(FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.IdKeyOriginal).Value & ""))) Then
                        ObjLngMaxIdKeyOnSpd = CLng(Trim(CStr(FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.IdKeyOriginal).Value & "")))
                    End If
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' DB登録対象とする行をチェックする
    ''' </summary>
    Private Sub S_SetFinalJudge()

        Dim intRowCnt1 As Integer
        ' Each row is reset to "0" first, so rows whose ShoriKbn is not "1", and unmatched cases,
        ' end up as "0".
        For intRowCnt1 = 0 To FpSpread1.ActiveSheet.RowCount - 1
            '取込み可否判断クリア
            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("0")

            '取込み対象(""1""以外はｽﾙｰ)
            If FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ShoriKbn).Value = "1" Then

                'IdKey抽出 
                Select Case FpSpread1.ActiveSheet.Cells(intRowCnt1, 2).BackColor

                    ' Case matching uses Color equality, so the status cells must hold the same
                    ' label colours that S_SetDblCodeOnSpread assigns.
                    Case lblCode2Out.BackColor '範囲外

                        ' Out-of-range rows become "2" only when RbtnDbl2_2NewCd is checked;
                        ' otherwise they stay "0".
                        If RbtnDbl2_2NewCd.Checked = True Then '新規IDでの取込
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("2")
                        End If

                    Case lblCode3DblMf.BackColor '既存あり商品イリーガルエラー


                        ' Rows matching existing data become "2" with Rbtn2NewCd, "3" with
                        ' Rbtn3OW, and stay "0" when neither button is checked.
                        If Rbtn2NewCd.Checked = True Then
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("2")
                        ElseIf Rbtn3OW.Checked = True Then
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("3")
                        End If

                    ' The empty case leaves "0", so duplicates within the imported data never
                    ' become import targets.
                    Case lblCode4DblImpData.BackColor '取込データ中重複のため取込択


                    Case Else '通常取込み対象


                        ' Normal rows, and any row with a colour not listed above, become "1".
                        FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("1")


                End Select

            End If

        Next


    End Sub
    ''' <summary>
    ''' 仮の出力可否状態にする
    ''' </summary>
    Private Sub S_SetOutPutCheckBox()
        '-------------------------------------------------------------------
        '機能：S_SetOutPutCheckBox
        '    作成　　 ：2008/02/御歳暮
        ''-------------------------------------------------------------------

        Dim intRowCnt1 As Integer


        '----------------------------------------------
        '取込み対象(""1""以外はｽﾙｰ)
        For intRowCnt1 = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ' Unlike S_SetFinalJudge, there is no reset here, so rows whose ShoriKbn is not "1"
            ' keep their FinalJudge and check box unchanged.
            If FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ShoriKbn).Value = "1" Then


                Select Case FpSpread1.ActiveSheet.Cells(intRowCnt1, 2).BackColor


                    Case lblCode2Out.BackColor '範囲外
                        ' The row is first cleared, unchecked and locked, then unlocked and ticked
                        ' only if the matching radio button allows new codes.
                        FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("0")
                        FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Value = CBool(0)
                        FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Locked = True
                        If RbtnDbl2_2NewCd.Checked = True Then '新規IDでの取込
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("2")
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Value = CBool(1)
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Locked = False
                        End If
                    Case lblCode3DblMf.BackColor '既存あり商品イリーガルエラー
                        ' The same clear-then-allow pattern applies as for out-of-range rows, with
                        ' "2" or "3" chosen by Rbtn2NewCd or Rbtn3OW.
                        FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("0")
                        FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Value = CBool(0)
                        FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Locked = True
                        If Rbtn2NewCd.Checked = True Then
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("2")
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Value = CBool(1)
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Locked = False
                        ElseIf Rbtn3OW.Checked = True Then
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.FinalJudge).Value = CStr("3")
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Value = CBool(1)
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Locked = False
                        End If
                    Case lblCode4DblImpData.BackColor '取込データ中重複のため取込択
                            ' Duplicates within the imported data are unchecked and locked, but
                            ' their FinalJudge is not written here.
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Value = CBool(0)
                            FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Locked = True
                    Case Else
                        ' Other rows are only unlocked, so their tick and their FinalJudge keep
                        ' their earlier values.
                        FpSpread1.ActiveSheet.Cells(intRowCnt1, ObjSpd.ChkBox).Locked = False

                End Select


            End If
        Next

    End Sub

#End Region

End Class
