' Builds a labelled, multi-line vehicle summary in the shared PubStrArg5, taking the car name and
' type from faMain's text boxes and every other field from element 1 of the shared Pub arrays.
' Each label line ends with a blank line, and fields that are non-numeric or empty leave their
' label with no value.
Option Compare Text

Imports CarPrint8DB.MjFunction
Imports CarPrint8DB.MjComFunction
Imports CarPrint8DB.MjComStringProc
Imports CarPrint8DB.ComNum
Imports CarPrint8DB.ComFunction
Imports CarPrint8DB.ComMjVariable
Imports CarPrint8DB.MjVariable

Partial Friend Class fShokeihi
	Inherits System.Windows.Forms.Form
#Region "初期化・終了処理"

    '-----------------------------------------------------------------------
    '機能    :対象車両情報フィールドセット
    '
    '機能説明:送り状・申請書出力用にあらかじめ対象車両の車両情報を
    '        [pubstrArg5]に設定する
    '-----------------------------------------------------------------------
    Private Sub S_SetTargetCarInfoToPubStrArg5()

        ' Plain assignment rather than appending resets PubStrArg5, so a repeat call never stacks
        ' a second summary onto the first.
        PubStrArg5 = "　◎　対象車両情報　◎" & vbCrLf + vbCrLf

        PubStrArg5 = PubStrArg5 _
                & "車名・車種：" & Trim(faMain.txtCarShamei.Text & Space(1)) & Space(1) & Trim(faMain.txtCarShashu.Text & Space(1)) & Space(1) & vbCrLf + vbCrLf

        PubStrArg5 = PubStrArg5 _
                & "型　　　式：" & PubStr型式(1) & vbCrLf + vbCrLf
        PubStrArg5 = PubStrArg5 _
                & "原動機型式：" & PubStrGendokiKatashiki(1) & vbCrLf + vbCrLf

        PubStrArg5 = PubStrArg5 _
                & "型式・類別："

        ' A non-numeric designation number is replaced by six spaces before the hyphen, so the
        ' category after it keeps the same column.
        If IsNumeric(Trim(PubStr型式指定番号(1) & "")) Then
            PubStrArg5 = PubStrArg5 & P_NumFormatVB(Trim(PubStr型式指定番号(1) & ""), "#") & "-"
        Else
            PubStrArg5 = PubStrArg5 & "      -"
        End If

        If IsNumeric(Trim(PubStrW類別(1) & "")) Then
            PubStrArg5 = PubStrArg5 & P_NumFormatVB(Trim(PubStrW類別(1) & ""), "#") & vbCrLf + vbCrLf
        Else
            PubStrArg5 = PubStrArg5 & vbCrLf + vbCrLf
        End If

        PubStrArg5 = PubStrArg5 & "車検満了日：" & P_DateFormat2(PubStr車検有効期限(1), 2) & vbCrLf & vbCrLf
        PubStrArg5 = PubStrArg5 & "初登録年月："
        '元号(PIC9)が数値であれば
        If IsNumeric(PubStr元号(1)) Then
            ' Only era codes 1 and 2 add a letter ("S" or "H"), so any other number or a
            ' non-numeric value leaves the year without an era prefix.
            Select Case Int(PubStr元号(1))
                Case 1
                    PubStrArg5 = PubStrArg5 & "S"
                Case 2
                    PubStrArg5 = PubStrArg5 & "H"
            End Select
        End If

        ' A year of "0" or a non-numeric year adds nothing, so the line can end up showing only
        ' the era letter.
        If IsNumeric(Trim(PubStrNenshiki_Keishiki(1) & "")) And Trim(PubStrNenshiki_Keishiki(1) & "") <> "0" Then
            PubStrArg5 = PubStrArg5 & P_NumFormatVB(Trim(PubStrNenshiki_Keishiki(1) & ""), "00") & ""
        Else
            PubStrArg5 = PubStrArg5 & ""
        End If

        PubStrArg5 = PubStrArg5 & "  " + vbCrLf + vbCrLf

        PubStrArg5 = PubStrArg5 & "走行距離　："
        ' Non-numeric mileage leaves the label without a value and without the Km unit.
        If IsNumeric(PubStrSokoKyori(1)) Then
            PubStrArg5 = PubStrArg5 & P_NumFormatVB(PubStrSokoKyori(1), "#,##0") & "Km" + vbCrLf + vbCrLf
        Else
            PubStrArg5 = PubStrArg5 & "" & vbCrLf + vbCrLf
        End If

        ' The registration parts are always joined by single spaces, even when a part is empty.
        PubStrArg5 = PubStrArg5 _
                & "登録番号　：" & PubStr陸運局(1) & Space(1) & PubStr番号1(1) & Space(1) & PubStr記号(1) & Space(1) & PubStr番号2(1) & vbCrLf + vbCrLf
        PubStrArg5 = PubStrArg5 _
                & "車台番号　：" & PubStr車台番号(1) & vbCrLf + vbCrLf

    End Sub

#End Region

End Class
