'------------------------------------------------------------------------------
' ComFrmSetPrintImg3: the designer fields that InitializeComponent (ComFrmSetPrintImg3.Designer.vb) creates and that
' no other piece declares, and its constructor joining the handlers that had no Handles clause.
'------------------------------------------------------------------------------
Partial Class ComFrmSetPrintImg3
    Private components As System.ComponentModel.IContainer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblFont As System.Windows.Forms.Label
    Public WithEvents lblFont2_1 As System.Windows.Forms.Label
    '選択中の自社名出力用画像ファイル
    Private ObjStrFileName As String

    'フォームを作り、名前だけで結ばれていないイベントを結ぶ
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AddHandler MyBase.Load, AddressOf SetPrintImg_Load
        AddHandler MyBase.FormClosed, AddressOf SetPrintImg_FormClosed
        AddHandler MyBase.FormClosing, AddressOf ComFrmSetPrintImg3_FormClosing
        AddHandler MyBase.KeyDown, AddressOf ComFrmSetPrintImg3_KeyDown
    End Sub
End Class
