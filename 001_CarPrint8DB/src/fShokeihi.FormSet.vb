' Fills the expense form's text boxes and labels from shared arrays in MjVariable when the screen
' loads, always reading slot 1. Money is shown through MjComStringProc.P_NumFormatVB with grouping
' patterns, while months, insurance details and type codes go in unformatted through implicit
' conversion, which Option Strict Off allows. Only the acquisition-tax name is written back to
' shared state before it is shown. Any runtime error jumps to the end label and returns False,
' leaving the controls filled so far as they are.
Option Strict Off
Option Explicit On

Partial Friend Class fShokeihi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These labels show the computed totals, the taxable tax amount and the translated tax name,
    ''' which P_FormSet fills from the shared arrays.
    ''' </summary>
    Public WithEvents lblShohiyoHikazeiTotalKin As System.Windows.Forms.Label
    Public WithEvents lblShohiyoKazeiTazKin As System.Windows.Forms.Label
    Public WithEvents lblShohiyoKazeiTotalKin As System.Windows.Forms.Label
    Public WithEvents lblShutokuzeiName As System.Windows.Forms.Label

    '******************************************************************************
    '処理概要   :画面表示に使用するデータセット
    'メソッド名 :Private Function P_FormSet() As Boolean
    '戻り値     :True  - 正常終了、False - 異常終了
    '
    '           ※任意保険（個別保存しない項目がある為）
    '
    '機能       :画面ロード時データセット
    '******************************************************************************

    Private Function P_FormSet() As Boolean

        ' Every array read below uses this index, so changing it changes which slot the whole
        ' screen shows.
        Const Cnt As Integer = 1
        Dim W_Return As Boolean
        ' Set first so that the error path, which skips the Return True, yields False.
        P_FormSet = False

        ' A failed conversion or array access stops filling at that control and exits through
        ' P_FormSet_Err.
        On Error GoTo P_FormSet_Err

        '検査登録代行
        txtKensaDaikoHiyo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecKensaTorokuDaikoHiyo(Cnt), "#,##0")
        '車庫証明代行費用
        txtShakoShomeiDaikoHiyo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShakoShomeiDaikoHiyo(Cnt), "#,##0")
        '納車手数料
        txtNoshaHiyo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecNoshaHiyo(Cnt), "#,##0")
        '下取車手続き費用
        txtShitadoriCarTetudukiHiyo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShitadorishaDaikoHiyo(Cnt), "#,##0")
        '下取り車査定費用
        txtShitadoriCarSateiRyo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShitadoriSateiryo(Cnt), "#,##0")

        '課税対象の小計他１〜４
        txtKazeiYobiNm1.Text = MjVariable.PubStrShokeihiKazeiYobiNm1(Cnt)
        ' The pattern "#,##0" groups thousands with no decimals, so 1234567 would show as
        ' 1,234,567 under standard format rules.
        txtKazeiYobiKn1.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShokeihiKazeiYobiKin1(Cnt), "#,##0")
        txtKazeiYobiNm2.Text = MjVariable.PubStrShokeihiKazeiYobiNm2(Cnt)
        txtKazeiYobiKn2.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShokeihiKazeiYobiKin2(Cnt), "#,##0")
        txtKazeiYobiNm3.Text = MjVariable.PubStrShokeihiKazeiYobiNm3(Cnt)
        txtKazeiYobiKn3.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShokeihiKazeiYobiKin3(Cnt), "#,##0")
        txtKazeiYobiNm4.Text = MjVariable.PubStrShokeihiKazeiYobiNm4(Cnt)
        txtKazeiYobiKn4.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShokeihiKazeiYobiKin4(Cnt), "#,##0")

        txtKazeiYobiNm1.Text = MjVariable.PubStrShokeihiKazeiYobiNm1(Cnt)
        lblShohiyoKazeiTotalKin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShohiyoKazeiTotalKin(Cnt), "#,##0")
        ' The tax rate keeps one decimal, so a rate of 10 would show as 10.0, unlike the
        ' whole-number money fields.
        txtShohiyoTaxRitsu.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDblShohiyouKazeiTaxRitsu(Cnt), "#,##0.0")
        lblShohiyoKazeiTazKin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShohiyoKazeiTaxKin(Cnt), "#,##0")

        'ＣＡＲＰＲＩＮＴ８ No.D201
        txtKensaTorokuHiyou.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec検査登録(Cnt), "#,##0")
        txtShakoShomeiRyo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec車庫証明(Cnt), "#,##0")
        txtShitadoriCarAzukariHoteiHiyo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec下取車預法定費用(Cnt), "#,##0")

        ' The start month is assigned as a raw number and converted to text implicitly.
        txtJidoshaZeiStaMM.Text = MjVariable.PubInt自動車税開始月(Cnt)
        txtJidoshaZeigaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自動車税額(Cnt), "#,##0")
        txtJidoshaShutokuZeiGaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自動車取得税(Cnt), "#,##0")

        ' The name is fetched from the translator on every fill and stored in the shared array,
        ' overwriting any earlier value, so other readers of PubStrShutokuzeiName see the same
        ' text.
        MjVariable.PubStrShutokuzeiName(Cnt) = MjComTranslator.P_GetTransTblShutokuzeiName(W_Return)
        lblShutokuzeiName.Text = MjVariable.PubStrShutokuzeiName(Cnt)           'V7追加 190306

        txtJidoshaJuryoZeiGaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自動車重量税(Cnt), "#,##0")
        txtShitadoriCarMinouJidoushaZeiGaku.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec下取車未納自動車税(Cnt), "#,##0")
        txtJAF_Kanyuryo.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecJAF(Cnt), "#,##0")
        ' Months are shown without a format pattern, unlike the premium on the next line.
        txtJibaisekiHokenMonths.Text = MjVariable.PubDec自賠責保険月数(Cnt)
        txtJidoshaJibaisekiHokenKin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec自賠責保険料(Cnt), "#,##0")
        txtNiniHokenKin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecW任意保険金合計(Cnt), "#,##0")

        txtHikazeiYobiNm1.Text = MjVariable.PubStr非課税他1名称(Cnt)
        txtHikazeiYobiKin1.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec非課税他1(Cnt), "#,##0")
        txtHikazeiYobiNm2.Text = MjVariable.PubStr非課税他2名称(Cnt)
        txtHikazeiYobiKin2.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec非課税他2(Cnt), "#,##0")
        txtHikazeiYobiNm3.Text = MjVariable.PubStr非課税他3名称(Cnt)
        txtHikazeiYobiKin3.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec非課税他3(Cnt), "#,##0")
        txtHikazeiYobiNm4.Text = MjVariable.PubStr非課税他4名称(Cnt)
        txtHikazeiYobiKin4.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDec非課税他4(Cnt), "#,##0")

        lblShohiyoHikazeiTotalKin.Text = MjComStringProc.P_NumFormatVB(MjVariable.PubDecShohiyoHikazeiTotalKin(Cnt), "#,##0")

        ' The voluntary-insurance details go in as raw values, since the header notes that some of
        ' them are not saved separately.
        txt任意車両保険金.Text = MjVariable.PubDec任意車両保険金(Cnt)
        txt任意搭乗者保険金.Text = MjVariable.PubDec任意搭乗者保険金(Cnt)
        ' Appending an empty string gives the text box "" when the array element is Nothing.
        txt任意保険種類.Text = MjVariable.PubStr任意保険種類(Cnt) & ""
        txt任意保険年齢.Text = MjVariable.PubStr任意保険年齢(Cnt) & ""
        txt任意車両免責.Text = MjVariable.PubDec任意車両免責(Cnt)
        txt任意対人区分.Text = MjVariable.PubStr任意対人区分(Cnt) & ""
        txt任意対物区分.Text = MjVariable.PubStr任意対物区分(Cnt) & ""
        txt任意車両種類.Text = MjVariable.PubInt任意車両種類(Cnt)
        txt任意対人種類.Text = MjVariable.PubInt任意対人種類(Cnt)
        txt任意対物種類.Text = MjVariable.PubInt任意対物種類(Cnt)
        txt任意搭乗者種類.Text = MjVariable.PubInt任意搭乗者種類(Cnt)

        ' Reached only when every control above was set without error.
        Return True

' Control falls through to End Function, so the False set at the start is returned.
P_FormSet_Err:

    End Function

End Class
