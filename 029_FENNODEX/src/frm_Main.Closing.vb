' When the form closes, the data database is disconnected and the form's height, width and
' RbtnIdKey choice are saved to FormSize.ini, in a section named from the application title twice
' plus the form name. FormClosing runs first and can stop the close, in which case none of this
' saving happens.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

#End Region

    '今回修正No.65

    '処理モード
    '1:新規登録
    '2:詳細表示
    '3:編集

    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'データベースを切断
        Call S_JetMdbCloseDataMdb()

        'Formのサイズを保存

        Call P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "H", CStr(Me.Height))
        Call P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "W", CStr(Me.Width))

        'コードIDを保存
        If RbtnIdKey.Checked = True Then


            ' EntryCode is written as 1 when RbtnIdKey is checked and as 2 otherwise.
            If P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "EntryCode", "1") = True Then

            End If
        Else
            Call P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "EntryCode", "2")

        End If

        Me.Dispose()

    End Sub

    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only modes 2 and 3 are checked; mode 1 closes without running P_DataCheckMember.
        If ObjIntJobMode = 2 Or ObjIntJobMode = 3 Then

            If P_DataCheckMember() = False Then

                ' Cancelling keeps the form open, so FormClosed does not run and the database
                ' stays connected.
                e.Cancel = True
                Exit Sub

            End If

        End If
    End Sub
End Class
