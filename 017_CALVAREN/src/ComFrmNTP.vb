Public Class ComFrmNTP
    Dim ClassCP8GETNTP As New CP8GETNTP.Class1

    Private Sub frmNTP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmNTP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shows a message and closes the form when CP8GETNTP.dll is not in the folder named by
        ' PubStrCurrentPath, which is joined directly, so it must end with a separator.
        If Dir(ComMjVariable.PubStrCurrentPath & "CP8GETNTP.dll") = "" Then
            Call ComMjMsgBox.S_MsgBox("環境設定ファイル無し 2", "S", 1)
            Me.Close()
            Exit Sub
        End If

        Control.CheckForIllegalCrossThreadCalls = False


        ' The worker starts and the form closes at once; callers read the outcome from
        ' MjComNTP.PubStrNtpDateTime.
        Call S_Start()

        Me.Close()


    End Sub

    Private Sub S_Start()
        BackgroundWorker1.RunWorkerAsync()

    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        MjComNTP.PubStrNtpDateTime = ClassCP8GETNTP.GetNtpDateTime
        System.Threading.Thread.Sleep(200)

        If MjComNTP.PubStrNtpDateTime = "" Then     's_NTPを取得できませんでした
            ' With cancellation supported, CancellationPending is True here, so an empty reply is
            ' stored as CancelError.
            BackgroundWorker1.CancelAsync()

            If BackgroundWorker1.CancellationPending Then
                e.Cancel = True
                MjComNTP.PubStrNtpDateTime = "CancelError"
                Exit Sub
            End If

        Else

            ' A reply that parses as a date is kept as it is.
            If IsDate(MjComNTP.PubStrNtpDateTime) = True Then       '日付の場合
            Else

                ' Any other reply is a code mapped to a label; for example "10" becomes
                ' InterNetError.
                Select Case MjComNTP.PubStrNtpDateTime
                    Case "00", "01" '違うコンピュータ情報
                        MjComNTP.PubStrNtpDateTime = "NetWorkError"

                    Case "10", "11", "20", "21"         ' SNTPサーバー違う
                        MjComNTP.PubStrNtpDateTime = "InterNetError"
                    Case Else
                        MjComNTP.PubStrNtpDateTime = "OtherError"
                End Select


            End If

        End If


    End Sub
End Class
