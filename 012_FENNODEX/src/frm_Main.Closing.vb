' Validates data and saves settings when the main form closes. Before closing, input is checked in
' the C_JOBADO and C_JOBUPD job modes, and a failed check refuses the close. After closing, the
' database is disconnected, and the window size and entry option are written to FormSize.ini under
' PubStrCurrentPath. The form then disposes itself.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model


Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------
    ' プロパティ
    '----------------------------------------------------------------------------------------

    '----------------------------------------------------------------------------------------
    ' クローズ処理
    '----------------------------------------------------------------------------------------
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'ＤＢ切断
        Call S_JetMdbCloseDataMdb()

        '大きさを記録
        Call P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "H", Me.Height)
        ' Height and width share one section, keyed by the application title twice plus the form
        ' name, so each form keeps its own entry.
        Call P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "W", Me.Width)

        ' EntryCode is 1 when RbtnIdKey is checked, otherwise 2.
        If Me.RbtnIdKey.Checked Then
            If P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "EntryCode", "1") Then

            End If
        Else
            If Not P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "EntryCode", "2") Then

            End If
        End If

        '自身を破棄
        Dispose()

    End Sub

    '----------------------------------------------------------------------------------------
    ' クローズ前チェック
    '----------------------------------------------------------------------------------------
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'モード別エラーチェック
        If (ObjIntJobMode = C_JOBADO Or ObjIntJobMode = C_JOBUPD) Then
            'データチェック
            If Not P_DataCheckMember() Then
                ' Cancelling keeps the form open, so FormClosed does not run and neither the
                ' disconnect nor the settings save happens.
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub
End Class
