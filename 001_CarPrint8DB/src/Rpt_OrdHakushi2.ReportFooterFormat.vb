' Fills the report footer of the order form as it is formatted. When ObjstrTbl(7) is "0", the
' footer and the personal-information frame are hidden. Otherwise the eight terms labels are set
' to black and given fixed text: general terms and installment terms each split over two labels,
' loan terms over two, then personal-information handling and cash payment. When PubIntControl1 is
' 3, all eight labels are blanked and the frame is hidden, so the footer keeps its layout but
' prints no terms.
Option Strict Off
Option Explicit On
Imports System
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Partial Public Class Rpt_OrdHakushi2
	Inherits DataDynamics.ActiveReports.ActiveReport3
	
	Private Sub ReportFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
		
		Dim StrSWork As String
		
		' Only the exact string "0" hides the footer. Any other value, including an empty string,
		' leads to the terms being filled in. Height is also set to 0, so the section takes no
		' vertical space.
		If ObjstrTbl(7) = "0" Then
			ReportFooter1.Height = 0
			ReportFooter1.Visible = False
			Me.ShapeFKojinJoho.Visible = False
		Else
			' The colour is set to black on every pass that shows the terms, whatever colour the
			' labels had before.
			lblFYakkanIppan1.ForeColor = System.Drawing.Color.Black
			lblFYakkanIppan2.ForeColor = System.Drawing.Color.Black
			lblFYakkanKappu1.ForeColor = System.Drawing.Color.Black
			lblFYakkanKappu2.ForeColor = System.Drawing.Color.Black
			lblFYakkanLoan1.ForeColor = System.Drawing.Color.Black
			lblFYakkanLoan2.ForeColor = System.Drawing.Color.Black
			lblFYakkanIkkatuBarai.ForeColor = System.Drawing.Color.Black
			lblFYakkanKojinJoho.ForeColor = System.Drawing.Color.Black
			
			
			' The text is hand-wrapped with vbCrLf at fixed widths. Continuation lines start with
			' a full-width space so they line up under the item number. Each item ends with a
			' blank line, so edits must keep this wrapping.
			StrSWork = ""
			StrSWork = StrSWork & "　[一般約款]" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "1.売主(以下「甲」という)にて万一購入者(以下「乙」という)の" & vbCrLf
			StrSWork = StrSWork & "　注文に応ずることができないと判断された場合は、これについ" & vbCrLf
			StrSWork = StrSWork & "　て一切異議ないものとします。注文書原本及び申込金は、その" & vbCrLf
			StrSWork = StrSWork & "　まま乙に返還されるものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "2.申込金は、契約成立時に売買代金の一部の支払いに充当される" & vbCrLf
			StrSWork = StrSWork & "　ものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "3.万一、乙の都合で申込みを撤回し、このため甲に損害を与えた" & vbCrLf
			StrSWork = StrSWork & "　場合は、別途損害賠償(通常生ずる額に限る)を請求されても異" & vbCrLf
			StrSWork = StrSWork & "　議ないものとします。この場合、申込金は相殺されても異議な" & vbCrLf
			StrSWork = StrSWork & "　いものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "4.契約は、この注文書に基づき甲が自動車の登録をした場合、ま" & vbCrLf
			StrSWork = StrSWork & "　たは自動車の架装、改造もしくは加修に着手した時のうち、い" & vbCrLf
			StrSWork = StrSWork & "　ずれか早い時に成立するものとします。ただし、自動車登録前" & vbCrLf
			StrSWork = StrSWork & "　に何らかの架装・改造・加修を施さない自動車の引渡しを受け" & vbCrLf
			StrSWork = StrSWork & "　る時は、その引渡時に成立するものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "5.前号に基づき成立する契約の内容は、この注文書、および注文" & vbCrLf
			StrSWork = StrSWork & "　時までに甲から契約書フォームの交付を受けているときは、こ" & vbCrLf
			StrSWork = StrSWork & "　れに記載された約款に従うもとのします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "6.自動車登録に関連して必要になる登録書類は、注文後遅滞なく" & vbCrLf
			StrSWork = StrSWork & "　甲に交付するものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "7.下取車は、自動車の引渡しを受けるのと引換に甲に引渡すもの" & vbCrLf
			StrSWork = StrSWork & "　とします。万一、引換に下取車を引渡すことができない場合、" & vbCrLf
			StrSWork = StrSWork & "　または下取車が自走不能となっていた場合は、下取費用の他に" & vbCrLf
			StrSWork = StrSWork & "　引取りにかかる費用を甲に支払うものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "8.下取車について、甲に引渡す迄の間に、万一破損その他の損害" & vbCrLf
			StrSWork = StrSWork & "　が生じた場合は、甲の再査定を受け、その査定額をもって下取" & vbCrLf
			StrSWork = StrSWork & "　価格とされても異議ないものとします。" & vbCrLf & vbCrLf
			' This check appears once per label. When PubIntControl1 is 3, each label is set to an
			' empty string instead of its terms.
			If PubIntControl1 = 3 Then
				lblFYakkanIppan1.Text = ""
			Else
				lblFYakkanIppan1.Text = StrSWork
			End If
			
			StrSWork = ""
			' The second half starts with two line breaks, which take the same two lines as the
			' heading and blank line at the top of the first half.
			StrSWork = StrSWork & vbCrLf & vbCrLf
			StrSWork = StrSWork & "9.下取車に抵当権、貸借権などなんらの権利の設定がないことは" & vbCrLf
			StrSWork = StrSWork & "　もちろん、公租公課の滞納など一切の負担がないことを保証す" & vbCrLf
			StrSWork = StrSWork & "　るとともに、万一第三者から異議・費用負担などの請求など甲" & vbCrLf
			StrSWork = StrSWork & "　に不利益となる申し出があるときはすべて乙の責任において処" & vbCrLf
			StrSWork = StrSWork & "　理し、甲に迷惑をかけないものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "10.下取書類は、契約成立日までに甲に交付するものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "11.下取車の自賠責保険料と自動車税" & vbCrLf
			StrSWork = StrSWork & "　 下取車の自賠責保険の未経過分相当額は次の算式によって算" & vbCrLf
			StrSWork = StrSWork & "　 出されるものとします。" & vbCrLf
			StrSWork = StrSWork & "　 自賠責保険料未経過分相当額＝" & vbCrLf
			' The formula line is indented with full-width spaces so the right-hand side sits
			' under the "＝" of the line above.
			StrSWork = StrSWork & "　 　　　　　　　　　(1か月の解約保険料)×(未経過月数－2)" & vbCrLf
			StrSWork = StrSWork & "　 (注)未経過月数は満月数、1000円未満は四捨五入" & vbCrLf
			StrSWork = StrSWork & "　 下取車の納付済み自動車税の期日未経過分は、下取車の引渡" & vbCrLf
			StrSWork = StrSWork & "　 しおよび登録名義変更手続完了の翌月分から、月割りで算出" & vbCrLf
			StrSWork = StrSWork & "　 されるものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "12.車輌が中古自動車である場合、価格ステッカー、車両状態説" & vbCrLf
			StrSWork = StrSWork & "　 明書もしくは整備明細書に記載された前使用者の使用の態様" & vbCrLf
			StrSWork = StrSWork & "　 (走行距離等)から通常生じる瑕疵については、乙は一切異議" & vbCrLf
			StrSWork = StrSWork & "　 ないものとします。ただし、保証書が添付されている場合に" & vbCrLf
			StrSWork = StrSWork & "　 は、その範囲で保証が受けられるものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "13.見本等による購入の場合の契約解除" & vbCrLf
			StrSWork = StrSWork & "　 乙は、見本、カタログ等によって購入の申込をした場合、引" & vbCrLf
			StrSWork = StrSWork & "　 渡された車輌がそれと相違し、その補修もしくは補充が不可" & vbCrLf
			StrSWork = StrSWork & "　 能なときは、契約を解除できるものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "14.自動車の引渡しを受ける際には装備・外観その他すべての点" & vbCrLf
			StrSWork = StrSWork & "　 について良好な状態にあることを確認するものとします。従" & vbCrLf
			StrSWork = StrSWork & "　 って以後自動車に保証書が添付されている時のみ保証書の規" & vbCrLf
			StrSWork = StrSWork & "　 定により甲に保証を求めるものとします。" & vbCrLf
			' Item 14 ends with a single line break, so no trailing blank line follows the last
			' general term.
			If PubIntControl1 = 3 Then
				lblFYakkanIppan2.Text = ""
			Else
				lblFYakkanIppan2.Text = StrSWork
			End If
			
			StrSWork = ""
			StrSWork = StrSWork & "[割賦払約款]" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "1.自動車の割賦購入に関する所定の契約書類は、契約成立日まで" & vbCrLf
			StrSWork = StrSWork & "　に必要箇所に署名(または記名)捺印の上、甲に交付するものと" & vbCrLf
			StrSWork = StrSWork & "　します。" & vbCrLf
			If PubIntControl1 = 3 Then
				lblFYakkanKappu1.Text = ""
			Else
				lblFYakkanKappu1.Text = StrSWork
			End If
			
			StrSWork = ""
			' The same two-line lead-in as the second general-terms label keeps item 2 level with
			' where item 1's text begins.
			StrSWork = StrSWork & vbCrLf & vbCrLf
			StrSWork = StrSWork & "2.乙以外のものを手形振出人とする場合は、必ずこの者を乙の債" & vbCrLf
			StrSWork = StrSWork & "　務の連帯保証人とします。" & vbCrLf
			If PubIntControl1 = 3 Then
				lblFYakkanKappu2.Text = ""
			Else
				lblFYakkanKappu2.Text = StrSWork
			End If
			
			StrSWork = ""
			StrSWork = StrSWork & "[提携ローン利用約款]" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "1.ローン利用の場合、金融機関から分割返済総額の融資を受ける" & vbCrLf
			StrSWork = StrSWork & "　ため、この注文書発行後甲または当該金融機関より当該借入の" & vbCrLf
			StrSWork = StrSWork & "　保証承諾を得、遅滞なく当該金融機関に出向き、所定の借入手" & vbCrLf
			StrSWork = StrSWork & "　続きをとるものとします。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "2.金融機関からの総借入額および分割返済条件などの確定は、前" & vbCrLf
			StrSWork = StrSWork & "　号による所定の借入手続後になりますので、金融機関に対する" & vbCrLf
			StrSWork = StrSWork & "　乙の債務額および分割返済条件などは、金融機関の都合により、" & vbCrLf
			StrSWork = StrSWork & "　表記と多少異なることがありますからご了承下さい。" & vbCrLf
			If PubIntControl1 = 3 Then
				lblFYakkanLoan1.Text = ""
			Else
				lblFYakkanLoan1.Text = StrSWork
			End If
			
			StrSWork = ""
			StrSWork = StrSWork & vbCrLf & vbCrLf
			StrSWork = StrSWork & "3.提携ローン利用の自動車購入に関する所定の契約書類は、契約" & vbCrLf
			StrSWork = StrSWork & "　成立日までに必要箇所に署名(または記名)捺印の上甲に交付し" & vbCrLf
			StrSWork = StrSWork & "　ます。" & vbCrLf
			StrSWork = StrSWork & "　(注)割賦手数料、融資手数料のなかには公正証書費用、抵当権" & vbCrLf
			' The last line has no trailing line break, unlike the earlier labels.
			StrSWork = StrSWork & "　　　設定、抹消費用は含まれておりません。"
			If PubIntControl1 = 3 Then
				lblFYakkanLoan2.Text = ""
			Else
				lblFYakkanLoan2.Text = StrSWork
			End If
			
			StrSWork = ""
			StrSWork = StrSWork & "　[個人情報の取扱]" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "　ご記入いただいた情報は、個人情報の漏えいを防ぐため、適正" & vbCrLf
			StrSWork = StrSWork & "に管理します。" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "　[個人情報の収集・利用目的]" & vbCrLf & vbCrLf
			StrSWork = StrSWork & "　ご購入頂いた車両等の納品、関連するアフターサービスの対応、" & vbCrLf
			StrSWork = StrSWork & "サービスに関する情報、その他何らかの理由によりお客様に連絡" & vbCrLf
			StrSWork = StrSWork & "をとる必要が生じた時に、電話・郵便等により、お知らせする為" & vbCrLf
			StrSWork = StrSWork & "に利用いたします。"
			' The frame's visibility follows this label: it is shown only when the
			' personal-information text is printed.
			If PubIntControl1 = 3 Then
				lblFYakkanKojinJoho.Text = ""
				Me.ShapeFKojinJoho.Visible = False
			Else
				lblFYakkanKojinJoho.Text = StrSWork
				Me.ShapeFKojinJoho.Visible = True
			End If
			
			StrSWork = ""
			' Only one line break follows this heading, unlike the other sections, which leave a
			' blank line after theirs.
			StrSWork = StrSWork & "[現金一括払約款]" & vbCrLf
			StrSWork = StrSWork & "1.自動車の代金は、表記「支払条件」の欄記載の期日に、金額を" & vbCrLf
			StrSWork = StrSWork & "　一括して現金をもって甲に支払うものとします。"
			If PubIntControl1 = 3 Then
				lblFYakkanIkkatuBarai.Text = ""
			Else
				lblFYakkanIkkatuBarai.Text = StrSWork
			End If
			
		End If
	End Sub
End Class
