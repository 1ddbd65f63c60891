<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "メンバー変数定義"
    ''/// <summary>最小フォームサイズ(幅)</summary>
    Private ObjIntMinWidth As Integer
    ''/// <summary>最小フォームサイズ(高さ)</summary>
    Private ObjIntMinHeigt As Integer
    ''/// <summary>締処理範囲入力時の処理区分 0:対象データ更新 1:売上明細作成 2:前月 3:売店</summary>
    Private ObjIntJobMode As Integer
    ''/// <summary>前処理対象年</summary>
    Private ObjStrBeforeYYYY As String
    ''/// <summary>前処理対象月</summary>
    Private ObjStrBeforeMM As String
    ''/// <summary>処理対象年</summary>
    Private ObjStrTargetYYYY As String
    ''/// <summary>処理対象月</summary>
    Private ObjStrTargetMM As String
    ''/// <summary>前処理年月</summary>
    Private ObjStrBeforeShoriDate As String
    ''/// <summary>締処理区分(締処理モード) 0:売掛金データ作成/出力選択初期画面表示 1:売掛金データ作成/未収金富山用　2:売掛金データ作成/既収金富山用 </summary>
    Private ObjIntShimeShoriMode As Integer

    ''/// <summary>対象年月処理区分.売掛金データ</summary>
    Private ObjStrTargetUrikakeData As String
    ''/// <summary>対象年月処理区分.入金実績</summary>
    Private ObjStrTargetUrikakeNyukin As String

    ''/// <summary>処理区分(締処理区分) 処理区分その他 0:売掛金データ作成/出力選択初期画面表示 1:売掛金データ作成_自動処理通常 2:売掛金データ作成_自動処理富山2パターンの1つ目 3:売掛金データ作成_自動処理富山2パターンの2つ目 4:未入金消込 5:日付変更 6:売上明細データ作成 7:Excel出力 8:メニュー 9:初期画面 10:初期画面 11:初期画面</summary>
    Private ObjStrJobMode As String
    ''/// <summary>処理区分 締処理区分2→1の初回フラグ  True:初回 False:2回目以降</summary>
    Private ObjBlnJobMode2FirstFlg As Boolean
    ''/// <summary>印刷帳票種類  1:定型納品書 2:定形見積 3-1:明細書A4縦 3-2:明細書B5決算 3-3:覚書B5=12 4-1:明細書A5決算-1(金入) 4-2:明細書A5決算-2(貸倒) 5:決算一覧表 6:期間内明細一覧表 7:過不足一覧表 8:他社過不足一覧表</summary>
    Private ObjIntReportType As Integer
    ''/// <summary>Fキー機能No 0:前頁 1:次頁 6:照会 7:照会(在庫) 9:実行 12:戻る</summary>
    Private ObjIntFkeyNo As Integer

    ''/// <summary>空行表示モード 0:日付を空白で出力 1:日付をシステム日付で出力</summary>
    Private ObjIntDateMode As Integer

    ''/// <summary>対象データ取得区分 0:顧客 1:部門 2:全顧客 3:担当者</summary>
    Private ObjIntMemberType As Integer
    ''/// <summary>全ての項目が選択されているか判断する TRUE･･･選択 FALSE･･･未選択</summary>
    Private ObjIntChecked As Integer
    ''' <summary>総ページ数</summary>
    Private ObjIntPrintPages As Integer
    ''' <summary>伝票無し品代の印刷件数</summary>
    Private ObjIntNonSalePrintPrintCnt As Integer
    ''' <summary>伝票無し品代の更新件数</summary>
    Private ObjIntNonSalePrintUpdateCnt As Integer
#End Region '/// <summary>/// メンバー変数定義 ここまで</summary>

    ''' <summary>
    ''' InitializeComponent creates every control declared below and attaches their Handles-clause
    ''' events. Until it returns, those fields are Nothing, so any setup that reads or writes a
    ''' control must come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees base cleanup runs exactly once per call, whatever happens
        ' while disposing the components.
        Try
            ' components stays Nothing when the designer adds no container-hosted components, so
            ' the check prevents a NullReferenceException. Managed components are disposed only
            ' when disposing is True, meaning Dispose was called explicitly rather than from the
            ' finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form always releases its window handle and controls,
            ' even if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RbtnShime2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnShime1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnShime0 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnMember3Code As System.Windows.Forms.RadioButton
    Friend WithEvents lblInfoTaishoChange As System.Windows.Forms.Label

End Class
