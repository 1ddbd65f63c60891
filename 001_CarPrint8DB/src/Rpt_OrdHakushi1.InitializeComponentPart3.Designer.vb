Option Strict Off
Option Explicit On

' Rpt_OrdHakushi1: InitializeComponentPart3 は呼ばれているがどこにもない。ここでその項目の名前・位置・大きさを決める（値は各 Format 処理が入れる）。
' 元の位置は分からないので、同じ様式の Rpt_EstHakushi1 で同じ名前の項目が置かれた位置に、行の高さの違いを合わせて置く。
' それで決まらない項目は見出しの隣か空いた所に置き（注記あり）、置き場所の分からない線は長さ 0、役目の分からない空の見出しは大きさ 0 にする。
Partial Public Class Rpt_OrdHakushi1

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '修復歴：車両欄の仕様の右（見出し｜値）
        S_Place(Me.Label210, "Label210", 6.5!, 1.95!, 0.45!, 0.15!)
        S_Place(Me.Label111, "Label111", 4.21!, 6.3!, 0.24!, 0.15!)
        S_Place(Me.lblShitadori1, "lblShitadori1", 0!, 7.6!, 0.15!, 0.155!)
        S_Place(Me.lblShitadori3, "lblShitadori3", 0!, 7.9!, 0.15!, 0.188!)
        S_Place(Me.Label104, "Label104", 0.15!, 7.9!, 1.35!, 0.15!)
        S_Place(Me.lblShitadoriRecycleKin2, "lblShitadoriRecycleKin2", 1.5!, 7.75!, 1.05!, 0.15!)
        S_Place(Me.Label121, "Label121", 0.15!, 8.05!, 1.35!, 0.15!)
        S_Place(Me.Label135, "Label135", 0.15!, 8.425!, 0.15!, 0.225!)
        S_Place(Me.Label128, "Label128", 0!, 8.388!, 0.15!, 0.19!)
        S_Place(Me.Label130, "Label130", 0!, 8.763!, 0.15!, 0.19!)
        S_Place(Me.lblAtamakin, "lblAtamakin", 1.5!, 8.65!, 1.05!, 0.15!)
        S_Place(Me.Label195, "Label195", 0!, 0!, 0!, 0!)
        '売主の郵便番号：売主住所（lblUserAdress1）の左
        S_Place(Me.lblUserPostNo, "lblUserPostNo", 0.15!, 0.66!, 0.5!, 0.23!)
        S_Place(Me.Label155, "Label155", 1.75!, 1.05!, 0.45!, 0.16!)
        '契約の文：Line4 と Line15 の間の枠（Shape4）の中
        S_Place(Me.lblContractInfo, "lblContractInfo", 0.1!, 1.235!, 7.2!, 0.22!)
        S_Place(Me.lblOrderDay, "lblOrderDay", 0.45!, 1.05!, 1.3!, 0.16!)
        '表題：上端の空いた所（左）
        S_Place(Me.lblTitle, "lblTitle", 0!, 0!, 2.35!, 0.26!)
        S_Place(Me.Label1, "Label1", 2.7!, 8.95!, 0.2!, 0.25!)
        '下の備考（lblBottomBiko1）の枠
        S_Place(Me.Shape2, "Shape2", 0!, 9.75!, 7.4!, 0.94!)
        S_Place(Me.Label75, "Label75", 1.5!, 2.85!, 0.15!, 0.15!)
        S_Place(Me.lblTokubetsu, "lblTokubetsu", 1.65!, 2.85!, 0.9!, 0.15!)
        S_Place(Me.Label42, "Label42", 0!, 3.038!, 0.15!, 0.263!)
    End Sub

End Class
