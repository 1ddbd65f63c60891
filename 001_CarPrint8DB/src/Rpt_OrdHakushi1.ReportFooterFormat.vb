' Fills the order form's report footer with fixed contract-terms text each time the footer is
' formatted, or collapses the footer entirely. The Format handler first checks element 7 of
' ObjstrTbl. If it is "0", the handler hides the footer, zeroes its height, hides the
' ShapeFKojinJoho shape and stops. Otherwise it resets the terms labels to black and builds each
' terms block in one reused string. It assigns the blocks to their labels in a fixed order:
' general terms across two labels, installment terms across two, tie-up loan terms across two,
' then the personal-information text and the cash terms. Wherever ComMjVariable.PubIntControl1
' equals 3, each label gets an empty string instead and the shape is hidden, while the footer
' itself stays visible with its size.
Option Strict Off
Option Explicit On
Partial Public Class Rpt_OrdHakushi1
	Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "ActiveReport Designer generated code"
#End Region

    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        ' Only the exact string "0" collapses the footer; every other value falls through to the
        ' colour reset and text filling below.
        If ObjstrTbl(7) = "0" Then
            ReportFooter1.Height = 0
            ReportFooter1.Visible = False
            ' The shape is otherwise shown or hidden only near the end of this method, which the
            ' early exit skips, so it is hidden here to stop a state left by an earlier format
            ' from printing.
            ShapeFKojinJoho.Visible = False '///ポイント 2010/04/08 ADD
            Exit Sub
        Else
            '---------------------------------------------------------------------------------------------------------------
            '内容 : 条件色を黒色に戻す
            '---------------------------------------------------------------------------------------------------------------
            '一般約款
            lblFYakkanIppan1.ForeColor = System.Drawing.Color.Black
            ' ForeColor stays set on a label control from one format to the next, so every terms
            ' label is returned to black before its text is filled; nothing later in this method
            ' changes these colours.
            lblFYakkanIppan2.ForeColor = System.Drawing.Color.Black
            '割賦払約款
            lblFYakkanKappu1.ForeColor = System.Drawing.Color.Black
            lblFYakkanKappu2.ForeColor = System.Drawing.Color.Black
            '提携ローン利用約款
            lblFYakkanLoan1.ForeColor = System.Drawing.Color.Black
            lblFYakkanLoan2.ForeColor = System.Drawing.Color.Black
            '現金一括払約款
            lblFYakkanIkkatuBarai.ForeColor = System.Drawing.Color.Black
            '個人情報の取扱約款
            lblFYakkanKojinJoho.ForeColor = System.Drawing.Color.Black
            '---------------------------------------------------------------------------------------------------------------
        End If
        '一般約款
        Dim tmpMemo As String

        ' The same tmpMemo variable is reused for every block, so each block must start from an
        ' empty string or the previous block's text would be prefixed to the next label.
        tmpMemo = ""
        tmpMemo = tmpMemo + "　[一般約款]" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "1.売主(以下「甲」という)にて万一購入者(以下「乙」という)の" + vbCrLf
        tmpMemo = tmpMemo + "　注文に応ずることができないと判断された場合は、これについ" + vbCrLf
        tmpMemo = tmpMemo + "　て一切異議ないものとします。注文書原本及び申込金は、その" + vbCrLf
        tmpMemo = tmpMemo + "　まま乙に返還されるものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "2.申込金は、契約成立時に売買代金の一部の支払いに充当される" + vbCrLf
        tmpMemo = tmpMemo + "　ものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "3.万一、乙の都合で申込みを撤回し、このため甲に損害を与えた" + vbCrLf
        tmpMemo = tmpMemo + "　場合は、別途損害賠償(通常生ずる額に限る)を請求されても異" + vbCrLf
        tmpMemo = tmpMemo + "　議ないものとします。この場合、申込金は相殺されても異議な" + vbCrLf
        tmpMemo = tmpMemo + "　いものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "4.契約は、この注文書に基づき甲が自動車の登録をした場合、ま" + vbCrLf
        tmpMemo = tmpMemo + "　たは自動車の架装、改造もしくは加修に着手した時のうち、い" + vbCrLf
        tmpMemo = tmpMemo + "　ずれか早い時に成立するものとします。ただし、自動車登録前" + vbCrLf
        tmpMemo = tmpMemo + "　に何らかの架装・改造・加修を施さない自動車の引渡しを受け" + vbCrLf
        tmpMemo = tmpMemo + "　る時は、その引渡時に成立するものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "5.前号に基づき成立する契約の内容は、この注文書、および注文" + vbCrLf
        tmpMemo = tmpMemo + "　時までに甲から契約書フォームの交付を受けているときは、こ" + vbCrLf
        tmpMemo = tmpMemo + "　れに記載された約款に従うもとのします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "6.自動車登録に関連して必要になる登録書類は、注文後遅滞なく" + vbCrLf
        tmpMemo = tmpMemo + "　甲に交付するものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "7.下取車は、自動車の引渡しを受けるのと引換に甲に引渡すもの" + vbCrLf
        tmpMemo = tmpMemo + "　とします。万一、引換に下取車を引渡すことができない場合、" + vbCrLf
        tmpMemo = tmpMemo + "　または下取車が自走不能となっていた場合は、下取費用の他に" + vbCrLf
        tmpMemo = tmpMemo + "　引取りにかかる費用を甲に支払うものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "8.下取車について、甲に引渡す迄の間に、万一破損その他の損害" + vbCrLf
        tmpMemo = tmpMemo + "　が生じた場合は、甲の再査定を受け、その査定額をもって下取" + vbCrLf
        tmpMemo = tmpMemo + "　価格とされても異議ないものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        ' The text is always assembled before this check, so when PubIntControl1 equals 3 the
        ' built string is simply discarded and the label prints blank; the same pattern repeats
        ' for every label below.
        If ComMjVariable.PubIntControl1 = 3 Then
            lblFYakkanIppan1.Text = ""
        Else
            lblFYakkanIppan1.Text = tmpMemo
        End If
        '一般約款

        tmpMemo = ""
        ' The second general-terms label opens with two line breaks so clause 9 starts two lines
        ' down, matching the heading line and the blank line that come before clause 1 in the
        ' first label.
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "9.下取車に抵当権、貸借権などなんらの権利の設定がないことは" + vbCrLf
        tmpMemo = tmpMemo + "　もちろん、公租公課の滞納など一切の負担がないことを保証す" + vbCrLf
        tmpMemo = tmpMemo + "　るとともに、万一第三者から異議・費用負担などの請求など甲" + vbCrLf
        tmpMemo = tmpMemo + "　に不利益となる申し出があるときはすべて乙の責任において処" + vbCrLf
        tmpMemo = tmpMemo + "　理し、甲に迷惑をかけないものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "10.下取書類は、契約成立日までに甲に交付するものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "11.下取車の自賠責保険料と自動車税" + vbCrLf
        ' Continuation lines from clause 11 onward are indented with a full-width space plus a
        ' half-width space, one character more than clauses 1 to 8, so the text lines up under the
        ' wider two-digit clause numbers.
        tmpMemo = tmpMemo + "　 下取車の自賠責保険の未経過分相当額は次の算式によって算" + vbCrLf
        tmpMemo = tmpMemo + "　 出されるものとします。" + vbCrLf
        tmpMemo = tmpMemo + "　 自賠責保険料未経過分相当額＝" + vbCrLf
        ' The premium formula is printed text only; nothing in this method calculates it or rounds
        ' any amount.
        tmpMemo = tmpMemo + "　 　　　　　　　　　(1か月の解約保険料)×(未経過月数－2)" + vbCrLf
        tmpMemo = tmpMemo + "　 (注)未経過月数は満月数、1000円未満は四捨五入" + vbCrLf
        tmpMemo = tmpMemo + "　 下取車の納付済み自動車税の期日未経過分は、下取車の引渡" + vbCrLf
        tmpMemo = tmpMemo + "　 しおよび登録名義変更手続完了の翌月分から、月割りで算出" + vbCrLf
        tmpMemo = tmpMemo + "　 されるものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "12.車輌が中古自動車である場合、価格ステッカー、車両状態説" + vbCrLf
        tmpMemo = tmpMemo + "　 明書もしくは整備明細書に記載された前使用者の使用の態様" + vbCrLf
        tmpMemo = tmpMemo + "　 (走行距離等)から通常生じる瑕疵については、乙は一切異議" + vbCrLf
        tmpMemo = tmpMemo + "　 ないものとします。ただし、保証書が添付されている場合に" + vbCrLf
        tmpMemo = tmpMemo + "　 は、その範囲で保証が受けられるものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "13.見本等による購入の場合の契約解除" + vbCrLf
        tmpMemo = tmpMemo + "　 乙は、見本、カタログ等によって購入の申込をした場合、引" + vbCrLf
        tmpMemo = tmpMemo + "　 渡された車輌がそれと相違し、その補修もしくは補充が不可" + vbCrLf
        tmpMemo = tmpMemo + "　 能なときは、契約を解除できるものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "14.自動車の引渡しを受ける際には装備・外観その他すべての点" + vbCrLf
        tmpMemo = tmpMemo + "　 について良好な状態にあることを確認するものとします。従" + vbCrLf
        tmpMemo = tmpMemo + "　 って以後自動車に保証書が添付されている時のみ保証書の規" + vbCrLf
        tmpMemo = tmpMemo + "　 定により甲に保証を求めるものとします。" + vbCrLf
        If ComMjVariable.PubIntControl1 = 3 Then
            lblFYakkanIppan2.Text = ""
        Else
            lblFYakkanIppan2.Text = tmpMemo
        End If

        '割賦払約款
        tmpMemo = ""
        ' The installment terms are split the same way as the general terms, with the heading and
        ' clause 1 in the first label and clause 2 in the second.
        tmpMemo = tmpMemo + "[割賦払約款]" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "1.自動車の割賦購入に関する所定の契約書類は、契約成立日まで" + vbCrLf
        tmpMemo = tmpMemo + "　に必要箇所に署名(または記名)捺印の上、甲に交付するものと" + vbCrLf
        tmpMemo = tmpMemo + "　します。" + vbCrLf
        If ComMjVariable.PubIntControl1 = 3 Then
            lblFYakkanKappu1.Text = ""
        Else
            lblFYakkanKappu1.Text = tmpMemo
        End If

        ' The two leading line breaks again offset clause 2 by the heading and blank line of the
        ' first installment label.
        tmpMemo = ""
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "2.乙以外のものを手形振出人とする場合は、必ずこの者を乙の債" + vbCrLf
        tmpMemo = tmpMemo + "　務の連帯保証人とします。" + vbCrLf
        If ComMjVariable.PubIntControl1 = 3 Then
            lblFYakkanKappu2.Text = ""
        Else
            lblFYakkanKappu2.Text = tmpMemo
        End If

        '提携ローン利用約款
        tmpMemo = ""
        ' The tie-up loan terms follow the same two-label split: clauses 1 and 2 go here and
        ' clause 3 with its note goes into the second loan label.
        tmpMemo = tmpMemo + "[提携ローン利用約款]" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "1.ローン利用の場合、金融機関から分割返済総額の融資を受ける" + vbCrLf
        tmpMemo = tmpMemo + "　ため、この注文書発行後甲または当該金融機関より当該借入の" + vbCrLf
        tmpMemo = tmpMemo + "　保証承諾を得、遅滞なく当該金融機関に出向き、所定の借入手" + vbCrLf
        tmpMemo = tmpMemo + "　続きをとるものとします。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "2.金融機関からの総借入額および分割返済条件などの確定は、前" + vbCrLf
        tmpMemo = tmpMemo + "　号による所定の借入手続後になりますので、金融機関に対する" + vbCrLf
        tmpMemo = tmpMemo + "　乙の債務額および分割返済条件などは、金融機関の都合により、" + vbCrLf
        tmpMemo = tmpMemo + "　表記と多少異なることがありますからご了承下さい。" + vbCrLf
        If ComMjVariable.PubIntControl1 = 3 Then
            lblFYakkanLoan1.Text = ""
        Else
            lblFYakkanLoan1.Text = tmpMemo
        End If

        ' The same two-line offset lines up clause 3 with clause 1 under the heading of the first
        ' loan label.
        tmpMemo = ""
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "3.提携ローン利用の自動車購入に関する所定の契約書類は、契約" + vbCrLf
        tmpMemo = tmpMemo + "　成立日までに必要箇所に署名(または記名)捺印の上甲に交付し" + vbCrLf
        tmpMemo = tmpMemo + "　ます。" + vbCrLf
        tmpMemo = tmpMemo + "　(注)割賦手数料、融資手数料のなかには公正証書費用、抵当権" + vbCrLf
        ' Unlike the earlier blocks, this last line has no trailing line break, so the label text
        ' ends directly after the note.
        tmpMemo = tmpMemo + "　　　設定、抹消費用は含まれておりません。"
        If ComMjVariable.PubIntControl1 = 3 Then
            lblFYakkanLoan2.Text = ""
        Else
            lblFYakkanLoan2.Text = tmpMemo
        End If
        '提携ローン利用約款

        '///ポイント 2010/04/05 ↓
        tmpMemo = ""
        ' The continuation lines of the personal-information text start at the left edge, without
        ' the full-width indent used in the numbered clauses.
        tmpMemo = tmpMemo + "　[個人情報の取扱]" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "　ご記入いただいた情報は、個人情報の漏えいを防ぐため、適正" + vbCrLf
        tmpMemo = tmpMemo + "に管理します。" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "　[個人情報の収集・利用目的]" + vbCrLf
        tmpMemo = tmpMemo + vbCrLf
        tmpMemo = tmpMemo + "　ご購入頂いた車両等の納品、関連するアフターサービスの対応、" + vbCrLf
        tmpMemo = tmpMemo + "サービスに関する情報、その他何らかの理由によりお客様に連絡" + vbCrLf
        tmpMemo = tmpMemo + "をとる必要が生じた時に、電話・郵便等により、お知らせする為" + vbCrLf
        tmpMemo = tmpMemo + "に利用いたします。"

        ' Only this label also drives ShapeFKojinJoho: the shape is shown whenever the text is
        ' printed and hidden when the text is blanked, so its visibility follows this label on
        ' every format.
        If ComMjVariable.PubIntControl1 = 3 Then
            lblFYakkanKojinJoho.Text = ""
            ShapeFKojinJoho.Visible = False
        Else
            lblFYakkanKojinJoho.Text = tmpMemo
            ShapeFKojinJoho.Visible = True
        End If
        '///ポイント 2010/04/05 ↑

        '現金約款
        tmpMemo = ""
        ' The cash terms have no blank line after the heading, unlike the other blocks, and fit in
        ' a single label.
        tmpMemo = tmpMemo + "[現金一括払約款]" + vbCrLf
        tmpMemo = tmpMemo + "1.自動車の代金は、表記「支払条件」の欄記載の期日に、金額を" + vbCrLf
        tmpMemo = tmpMemo + "　一括して現金をもって甲に支払うものとします。"
        ' This is the last of the PubIntControl1 checks; like the others, a value of 3 blanks the
        ' label but leaves the footer section's height and visibility unchanged.
        If ComMjVariable.PubIntControl1 = 3 Then
            lblFYakkanIkkatuBarai.Text = ""
        Else
            lblFYakkanIkkatuBarai.Text = tmpMemo
        End If
        '現金一括払約款
    End Sub

End Class
