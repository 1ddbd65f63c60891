Option Strict Off
Option Explicit On

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "[宣言]明細グリッドの列・小数点・区分の定数"
    '=========================================================================================
    ' S_SpdInit (frm_Main.SpdInit) が読む列定数。値は ObjSpd (frm_Main.ObjSpdAndLookups) の列と同じ位置
    ' （見出し・セル種別・入力可否が ObjSpd の各列と合うように付けた）
    '=========================================================================================
    Private Const C_COL_DEL As Integer = ObjSpd.DEL_BTN              '削除ボタン
    ''' <summary>
    ''' Every constant here equals an ObjSpd member, so reordering the enum moves these indexes
    ''' along with the grid layout. For example, C_COL_EDABAN is BlcNo, column 1.
    ''' </summary>
    Private Const C_COL_EDABAN As Integer = ObjSpd.BlcNo             '通し№
    Private Const C_COL_SENTAKU As Integer = ObjSpd.SEL_BTN1         'IDボタン
    Private Const C_COL_COD As Integer = ObjSpd.IdKey                'ID№
    Private Const C_COL_BAR As Integer = ObjSpd.BarCode              'バーコード
    ''' <summary>
    ''' Columns 5 and 6 keep the last key that was looked up. P_LeaveCellProc compares column 3 with
    ''' column 6 to skip a repeated lookup.
    ''' </summary>
    Private Const C_COL_IDNO As Integer = ObjSpd.BarCodeOLD          'バーコード(隠し)
    Private Const C_COL_SYOCD As Integer = ObjSpd.IdKeyOLD           'ID№(隠し)
    Private Const C_COL_NAME As Integer = ObjSpd.IdKeyView           '品名
    Private Const C_COL_SOK As Integer = ObjSpd.OutBlanchNo          '出元.Ｆ№
    Private Const C_COL_SIRE As Integer = ObjSpd.OutSokoNo           '出元.倉庫CD
    Private Const C_COL_OSAKI As Integer = ObjSpd.OutSokoView        '出元.倉庫名
    ''' <summary>
    ''' The quantity in column 11 is formatted with the decimal count held in column 30
    ''' (C_COL_SAKI_SUB).
    ''' </summary>
    Private Const C_COL_SU As Integer = ObjSpd.IdouSu                '移動数量
    Private Const C_COL_MVSOK As Integer = ObjSpd.InBlanchNo         '入先.Ｆ№
    Private Const C_COL_MVSIRE As Integer = ObjSpd.InSokoNo          '入先.倉庫CD
    Private Const C_COL_JITSU As Integer = ObjSpd.KanryoYoteiDay     '完了予定日
    Private Const C_COL_SENTAKU2 As Integer = ObjSpd.SEL_BTN2        '得意先検索ボタン
    Private Const C_COL_PLCOD As Integer = ObjSpd.ShiiresakiCd       '仕入先CD
    Private Const C_COL_SALECD As Integer = ObjSpd.OrderNo           '代行-オーダーNo
    Private Const C_COL_ESABAN As Integer = ObjSpd.OrderBlcNo        '代行-オーダーブランチNo
    Private Const C_COL_BILLNO As Integer = ObjSpd.ShireNo           '仕入-番号
    Private Const C_COL_RETCOD As Integer = ObjSpd.HenpinsakiCd      '返品先CD
    ''' <summary>
    ''' Column 22 stores the last accepted supplier code, return code or order No, and column 23
    ''' stores the branch No, so leaving an unchanged cell does no lookup.
    ''' </summary>
    Private Const C_COL_NAME2_CD As Integer = ObjSpd.AiteCodeOLD     '相手先コード(内部用)
    Private Const C_COL_NAME2_SUB As Integer = ObjSpd.AiteCodeOLD2   '相手先枝番(内部用)
    Private Const C_COL_NAME2 As Integer = ObjSpd.AiteView           '相手先
    Private Const C_COL_PRICE As Integer = ObjSpd.ShireTanka         '仕入単価
    ''' <summary>
    ''' Column 26 is recomputed as column 11 times column 25 when the quantity or unit price cell is
    ''' left.
    ''' </summary>
    Private Const C_COL_GOUKEI As Integer = ObjSpd.ShireKakaku       '仕入価格
    Private Const C_COL_BIKOU As Integer = ObjSpd.Notes              '摘要（備考）
    Private Const C_COL_MSG As Integer = ObjSpd.ErrMsg               'エラー内容
    Private Const C_COL_SAKI_CD As Integer = ObjSpd.IdouSuOLD        '移動数量（内部チェック用）
    Private Const C_COL_SAKI_SUB As Integer = ObjSpd.MAX_SHOSU       '数量小数点桁数(内部用)
    ''' <summary>
    ''' Column 31 becomes "1" when a partner or order lookup fails and "0" when it succeeds.
    ''' </summary>
    Private Const C_COL_DATE_KBN As Integer = ObjSpd.AiteCodeErr     '相手先コードエラー(内部用)
    Private Const C_COL_HEN_KAZU As Integer = ObjSpd.HenpinSuryo     '返品済用（販売数量）
    Private Const C_COL_HAN_KAZU As Integer = ObjSpd.HanbaiSuryo     '返品済用（返品済数）
    Private Const C_COL_SAKIFLG_CD As Integer = ObjSpd.ErrFlg        'エラーフラグ(内部用)
    Private Const C_COL_SAKIFLG_SUB As Integer = ObjSpd.ZaikoKanriKbn '在庫管理区分
    ' S_SpdInit は列 36 の幅も設定するので、列数は ObjSpd.EndColumn(36) + 1
    Private Const C_MAX_COLUMN_PRODUCT As Integer = ObjSpd.EndColumn + 1

    ' frm_Main.FormEvents (029) の選択列: F4=削除列 / F6=ID選択列 / F1 戻り後のカレント列=ID№
    Private Const C_COL_000 As Integer = ObjSpd.DEL_BTN
    ''' <summary>
    ''' C_COL_000, C_COL_002 and C_COL_003 repeat the values of C_COL_DEL, C_COL_SENTAKU and
    ''' C_COL_COD, so both sets of names stay in step.
    ''' </summary>
    Private Const C_COL_002 As Integer = ObjSpd.SEL_BTN1
    Private Const C_COL_003 As Integer = ObjSpd.IdKey

    '小数点桁数（数量セルの DecimalPlaces）
    Private Const C_DEC_ZERO As Integer = 0
    ''' <summary>
    ''' Values 1 to 5 match the decimal counts that P_ObjTransMfShohin maps to ObjNumCell1 to
    ''' ObjNumCell5. Any other count falls back to whole numbers.
    ''' </summary>
    Private Const C_DEC_1 As Integer = 1
    Private Const C_DEC_2 As Integer = 2
    Private Const C_DEC_3 As Integer = 3
    Private Const C_DEC_4 As Integer = 4
    Private Const C_DEC_5 As Integer = 5

    '入出庫区分（TblMfZaikoNyuShuKbn.IdKey: 1 入荷 / 2 受入 / 3 売上）
    ' 倉庫日計表は入出庫区分にないので、どの区分とも重ならない値
    Private Const C_SOUKO_HI As Integer = 99
    ''' <summary>
    ''' When ObjintNyuShukoKbn is 1, a product lookup sets the unit price. When it is 3, the cursor
    ''' starts at the order number.
    ''' </summary>
    Private Const C_SOUKO_NYUKO As Integer = 1       '仕入先
    Private Const C_SOUKO_SYUKKO As Integer = 2      '移動元
    Private Const C_SOUKO_HENPIN As Integer = 3      '販売先（返数・販数）
#End Region

    ''' <summary>
    ''' Mono は Load の後でフォント比率の自動スケールを子コントロールに掛けるため、Resize で決めた
    ''' グリッドとファンクションキー欄の位置がフォームの外へずれる。表示後にもう一度同じ配置をする。
    ''' </summary>
    Private Sub frm_Main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Calling the Resize handler directly repeats the same layout, passing on the Shown
        ' event's arguments.
        Call frm_Main_Resize(sender, e)
    End Sub

End Class
