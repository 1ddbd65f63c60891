' Fetches a network time string through the CP8GETNTP library on a background worker and leaves
' the outcome in the shared PubStrNtpDateTime. Loading checks that the library file exists, starts
' the worker and then closes the form. The worker keeps a valid date as it is and replaces any
' other result with a fixed error word.
Imports System.ComponentModel
Imports System.Threading


Public Class frmNTP


    Dim ClassCP8GETNTP As New CP8GETNTP.Class1

    Private Sub frmNTP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmNTP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Dir returns an empty string when the file is absent, so the form closes before any
        ' worker starts.
        If Dir(PubStrCurrentPath & "CP8GETNTP.dll") = "" Then
            Call S_MsgBox("環境設定ファイル無し 2", "S", 1)
            Me.Close()
            Exit Sub
        End If

        '別スレッドからコントロールにアクセスすることを許可する
        CheckForIllegalCrossThreadCalls = False

        Call S_Start()
        Me.Close()
    End Sub

    Private Sub S_Start()

        'BackgroundWorker1.RunWorkerAsync()でイベントを発生
        '非同期にNTP時刻取得処理（BackgroundWorker1_DoWork）スタート
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        'NTP時刻取得用DLLを読込
        PubStrNtpDateTime = ClassCP8GETNTP.GetNtpDateTime
        Thread.Sleep(200)

        ' An empty result becomes CancelError; CancelAsync is called first so that the pending
        ' check below can see the request.
        If PubStrNtpDateTime = "" Then
            '中断がリクエストされたか調べる
            BackgroundWorker1.CancelAsync()
            If BackgroundWorker1.CancellationPending Then

                e.Cancel = True
                PubStrNtpDateTime = "CancelError"
                Exit Sub

            End If
        Else

            'OK
            If P_IsDate(PubStrNtpDateTime) = True Then
                ' A result that parses as a date is kept unchanged.
                Exit Sub
            End If

            ' Any other result is read as a status code and mapped to one error word; for example
            ' "10" becomes InterNetError, and an unlisted code such as "99" becomes OtherError.
            Select Case PubStrNtpDateTime


                '--------------------------------------------
                Case "00", "01"
                    PubStrNtpDateTime = "NetWorkError"

                    '--------------------------------------------
                Case "10", "11", "20", "21"
                    PubStrNtpDateTime = "InterNetError"
                    '--------------------------------------------
                Case Else
                    PubStrNtpDateTime = "OtherError"
                    '--------------------------------------------
            End Select
        End If

    End Sub
End Class
