' Drives the closing-mode part of the main form. The three closing radio buttons set the shared
' mode field ObjIntShimeShoriMode and choose which of the F5 and F10 buttons can be pressed. Two
' setup routines fill lblInfo with guidance text. S_SetlblInfo chooses its text and colours from
' the target and previous year/month fields, and may also disable F1, F5, F10 and the closing
' group, so those fields must be loaded before it runs. S_SetlblInfoNew chooses its text by
' ObjStrJobMode and reads lblTargetInfo.Text, so that label must be filled before calling it.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all three buttons. Switching the selection also raises the event for the
    ''' button being unchecked, so the Checked test lets only the newly checked button's event do
    ''' the work, once per switch.
    ''' </summary>
    Private Sub RbtnShime_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnShime2.CheckedChanged, RbtnShime1.CheckedChanged, RbtnShime0.CheckedChanged
        ' TryCast yields Nothing for any sender that is not a RadioButton, and then nothing
        ' changes.
        Dim SenderButton = TryCast(sender, RadioButton)
        If SenderButton IsNot Nothing Then
            If SenderButton.Checked Then
                ' Mode 0 leaves only F5 usable, and modes 1 and 2 leave only F10 usable. For
                ' example, checking RbtnShime1 gives mode 1, with F5 disabled and F10 enabled.
                If RbtnShime0.Checked = True Then
                    ObjIntShimeShoriMode = 0
                    CmdFkey10.Enabled = False
                    CmdFkey5.Enabled = True
                Else
                    CmdFkey10.Enabled = True
                    CmdFkey5.Enabled = False
                    If RbtnShime1.Checked = True Then
                        ObjIntShimeShoriMode = 1
                    Else
                        ' Reached only when neither RbtnShime0 nor RbtnShime1 is checked, which
                        ' leaves RbtnShime2 as the checked button.
                        ObjIntShimeShoriMode = 2
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 初期設定(INFO表示(旧仕様)
    ''' </summary>
    Private Sub S_SetlblInfo()

        ' A previous year of "0" is treated as "no previous output". Any other value leads to
        ' comparing the target year and month with the previous ones.
        If Not ObjStrBeforeYYYY = "0" Then
            ' Both the month and the year must match. For example, a target month equal to the
            ' previous month but with a different year takes the Else branch.
            If ObjStrTargetMM = ObjStrBeforeMM And _
            ObjStrTargetYYYY = ObjStrBeforeYYYY Then
                lblInfo.Text = "まだ次回の請求対象年月の処理日になっていません。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "今回の処理対象年月は前回の処理対象年月と同一です。" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "[F1:再印刷]以外はできません。" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "[F1:再印刷]で前回締処理した対象年月の請求書を再印刷できます。(※再計算はしません。)" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　[F1:再印刷]は前回締め処理した対象年月の請求書を再計算等せずに単純に前回と同内容の請求書を再印刷します。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　締め処理後に作成した売上・入金データは無視されます" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　また、既に請求書をお客様に提出している場合は異なる計算結果の請求や二重請求になるの恐れがありますので" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　ご注意下さい。" & vbCrLf & vbCrLf
                ' Each of the three cases has its own colour scheme: yellow on navy here, navy on
                ' lavender, and blue on light gray. The user can tell the state apart at a glance.
                lblInfo.ForeColor = System.Drawing.Color.Yellow
                lblInfo.BackColor = System.Drawing.Color.Navy
                ' When the target equals the previous period, only reprint remains possible. F5,
                ' F10 and the whole closing group are switched off, whatever the radio buttons
                ' last set.
                CmdFkey5.Enabled = False
                CmdFkey10.Enabled = False
                GrpShimeShori.Enabled = False
            Else
                ' A new target period describes start, closing and reprint. No button is touched
                ' here, so F5 and F10 keep whatever the radio handler or the designer last set.
                lblInfo.Text = "請求処理対象の年月は " + ObjStrTargetYYYY + "年" + ObjStrTargetMM + "月 です。" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "[F5:開始]で対象年月以前の売上計上日付を持つ未請求データを集計し、請求書を出力します。(締処理はしません)" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　[F5:開始]は対象年月の請求・入金データを再計算し請求書を出力する事ができます。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　締処理は行いませんので対象年月を翌月にする事はできません。" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "[F10:締処理]で対象年月以前の売上計上日付を持つ未請求データを集計し、" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　　　　　　翌月の売上計上日付以前の未請求データを対象年月にします。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　[F10:締処理]で締処理を行った後はその後に入力した売上データ・入金データの加除(再計算)はできません。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　締処理前には念の為、データのバックアップしておく事ををお勧めします。" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "[F1:再印刷]で前回締処理した対象年月の請求書を再印刷できます。(※再計算はしません。)" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　[F1:再印刷]は前回締め処理した対象年月の請求書を再計算等せずに単純に前回と同内容の請求書を再印刷します。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　締め処理後に作成した売上・入金データは無視されます" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　また、既に請求書をお客様に提出している場合は異なる計算結果の請求や二重請求になるの恐れがありますので" & vbCrLf
                lblInfo.Text = lblInfo.Text & "　ご注意下さい。" & vbCrLf & vbCrLf
                lblInfo.ForeColor = System.Drawing.Color.Navy
                lblInfo.BackColor = System.Drawing.Color.Lavender
            End If
        Else
            lblBeforeInfo.Text = "前回の出力記録はありません。"
            ' With no previous output there is nothing to reprint, so F1 is disabled and its
            ' explanation is left out of the text.
            CmdFkey1.Enabled = False
            lblInfo.Text = "処理対象の年月は " + ObjStrTargetYYYY + "年" + ObjStrTargetMM + "月 です。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "前回の出力記録はありません。" & vbCrLf & vbCrLf
            lblInfo.Text = lblInfo.Text & "[F5:開始]で対象年月以前の売上計上日付を持つ未請求データを集計し、請求書を出力します。(締処理はしません)" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　[F5:開始]は対象年月の請求・入金データを再計算し請求書を出力する事ができます。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　締処理は行いませんので対象年月を翌月にする事はできません。" & vbCrLf & vbCrLf
            lblInfo.Text = lblInfo.Text & "[F10:締処理]で対象年月以前の売上計上日付を持つ未請求データを集計し、" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　　　　　　翌月の売上計上日付以前の未請求データを対象年月にします。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　[F10:締処理]で締処理を行った後はその後に入力した売上データ・入金データの加除(再計算)はできません。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　締処理前には念の為、データのバックアップしておく事ををお勧めします。" & vbCrLf & vbCrLf
            lblInfo.ForeColor = System.Drawing.Color.Blue
            lblInfo.BackColor = System.Drawing.Color.LightGray
        End If

        ' The explanation of batch billing, the target range and the detail output is appended in
        ' all three cases, after the case-specific text.
        lblInfo.Text = lblInfo.Text & vbCrLf & "※　一括請求データとは　※" & vbCrLf & vbCrLf
        lblInfo.Text = lblInfo.Text & "一括請求の対象となる販売データは下記の通りです。" & vbCrLf
        lblInfo.Text = lblInfo.Text & "１）顧客マスタの請求区分が「月次一括請求」になっている顧客のデータ" & vbCrLf
        lblInfo.Text = lblInfo.Text & "２）顧客マスタの請求区分が「請求先マスタ」になっていて、請求先の顧客マスタの" & vbCrLf
        lblInfo.Text = lblInfo.Text & "　　請求区分が「月次一括請求」になっている顧客のデータ" & vbCrLf & vbCrLf

        lblInfo.Text = lblInfo.Text & "※　請求処理対象年月とは　※" & vbCrLf & vbCrLf
        lblInfo.Text = lblInfo.Text & "一括請求対象データのうち対象年月の範囲に含む販売データは下記の通りです。" & vbCrLf
        lblInfo.Text = lblInfo.Text & "１）売上計上日付の年月が対象年月と一致またはそれより過去の年月で未請求のデータ" & vbCrLf
        lblInfo.Text = lblInfo.Text & "２）請求済のデータで請求年・請求月が対象年月と一致するデータ（※再集計対象）" & vbCrLf
        lblInfo.Text = lblInfo.Text & "　　※請求年・請求月はそのデータが請求対象として集計に含まれた時の対象年月が" & vbCrLf
        lblInfo.Text = lblInfo.Text & "　　　内部的に記録されている項目で画面上では確認できません。" & vbCrLf & vbCrLf

        lblInfo.Text = lblInfo.Text & "※　一括請求時の明細出力は　※" & vbCrLf & vbCrLf
        lblInfo.Text = lblInfo.Text & "販売データのコード、明細１行目出力文字（※明細１行目出力文字が空値の場合は" & vbCrLf
        lblInfo.Text = lblInfo.Text & "明細データの１件目）を出力します。" & vbCrLf

    End Sub

    ''' <summary>
    ''' 初期設定(INFO表示(ジョブ別)
    ''' </summary>
    Private Sub S_SetlblInfoNew()
        ' Job mode "2" hides GroupBox3, clears both target labels and explains the check for
        ' unbilled data that has no sales. The routine sets no colours or button states in either
        ' branch, so earlier settings stay.
        If ObjStrJobMode = "2" Then         '2014.03.03追加
            'GroupBox3　選択グループは不要になりました。
            GroupBox3.Visible = False
            lblBeforeInfo2.Text = "締め処理済 の 前回締処理対象年月日"
            lblTargetInfo0.Text = ""
            lblTargetInfo.Text = ""
            lblInfo.Text = "売上無未請求確認 前回締日付以前の締日で該当締日が発生しなかった為に入金データや売掛残高が有るのに請求書印刷や締処理ができていないデータの有無確認と請求書印刷・締処理を行います。" & vbCrLf & vbCrLf
            lblInfo.Text = lblInfo.Text & "[F5:開始]で前回締対象日付が今の対象日付以前で入金データや売掛残高が有る売掛データを集計し、請求書を出力します。(締処理はしません)" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　[F5:開始]は対象年月の請求・入金データを再計算し請求書を出力する事ができます。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　今回残額が０円の請求書は出力できません。（締処理対象だけになります）" & vbCrLf
            lblInfo.Text = lblInfo.Text & "" & vbCrLf
            lblInfo.Text = lblInfo.Text & "[F10:締処理]で前回締対象日付が今の対象日付以前で入金データや売掛残高が有る売掛データを集計し、請求書を出力し締処理をします。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　今回残額が０円の請求書は出力しませんが、締処理対象データになります。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　[F10:締処理]で締処理を行った後はその後に入力した入金データの加除(再計算)はできません。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　締処理前には念の為、データのバックアップしておく事ををお勧めします。" & vbCrLf & vbCrLf
        Else
            lblBeforeInfo2.Text = "締め処理済 の 請求対象年月日"
            ' Embeds the current lblTargetInfo.Text as the closing date, so this label must be
            ' filled before the routine is called.
            lblInfo.Text = "請求処理対象データの締日付は " + lblTargetInfo.Text + " です。" & vbCrLf & vbCrLf
            lblInfo.Text = lblInfo.Text & "[F5:開始]で対象年月以前の売上計上日付を持つ未請求データを集計し、請求書を出力します。(締処理はしません)" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　[F5:開始]は対象年月の請求・入金データを再計算し請求書を出力する事ができます。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　締処理は行いませんので対象年月を翌月にする事はできません。" & vbCrLf & vbCrLf
            lblInfo.Text = lblInfo.Text & "[F10:締処理]で締対象日付以前の売上計上日付を持つ未請求データを集計し、" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　　　　　　締対象日付を前回の締日付にします。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　※　注　意　※" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　[F10:締処理]で締処理を行った後はその後に入力した売上データ・入金データの加除(再計算)はできません。" & vbCrLf
            lblInfo.Text = lblInfo.Text & "　締処理前には念の為、データのバックアップしておく事ををお勧めします。" & vbCrLf & vbCrLf
        End If

    End Sub
End Class
