<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
#Region "Windows フォーム デザイナで必要です。"
    Inherits System.Windows.Forms.Form
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
#End Region
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。

    Public WithEvents CkPrintKouza As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
         Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTopInfo = New System.Windows.Forms.Label
        Me.txtUserNmTopInfo = New System.Windows.Forms.TextBox
        Me.txtTorokuNoInvoice = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CkPrintKouza = New System.Windows.Forms.CheckBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.txtBankBlanch = New System.Windows.Forms.TextBox
        Me.txtKouzaNo = New System.Windows.Forms.TextBox
        Me.txtKouzaMeigi1 = New System.Windows.Forms.TextBox
        Me.txtKouzaMeigi2 = New System.Windows.Forms.TextBox
        Me.Frame1 = New System.Windows.Forms.Panel
        Me.Op_Yokintype0 = New System.Windows.Forms.RadioButton
        Me.Op_Yokintype1 = New System.Windows.Forms.RadioButton
        Me.CmdExit = New System.Windows.Forms.Button
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.txtAdress2 = New System.Windows.Forms.TextBox
        Me.txtAdress1 = New System.Windows.Forms.TextBox
        Me.txtPostNo = New System.Windows.Forms.TextBox
        Me.txtShamei2 = New System.Windows.Forms.TextBox
        Me.txtShamei1 = New System.Windows.Forms.TextBox
        Me._Label2_0 = New System.Windows.Forms.Label
        Me._Label2_1 = New System.Windows.Forms.Label
        Me._Label2_2 = New System.Windows.Forms.Label
        Me._Label2_3 = New System.Windows.Forms.Label
        Me._Label2_4 = New System.Windows.Forms.Label
        Me._Label2_5 = New System.Windows.Forms.Label
        Me._Label2_6 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.txtPrefCity = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtFurikomiKigen = New System.Windows.Forms.TextBox
        Me.lblBillComents = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ChkInvoice01 = New System.Windows.Forms.CheckBox
        Me.ChkInvoice02 = New System.Windows.Forms.CheckBox
        Me.ChkInvoice04 = New System.Windows.Forms.CheckBox
        Me.ChkInvoice03 = New System.Windows.Forms.CheckBox
        Me.ChkInvoice05 = New System.Windows.Forms.CheckBox
        Me.ChkInvoice08 = New System.Windows.Forms.CheckBox
        Me.ChkInvoice07 = New System.Windows.Forms.CheckBox
        Me.ChkInvoice06 = New System.Windows.Forms.CheckBox
        Me.ChkInvoice09 = New System.Windows.Forms.CheckBox
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTopInfo
        '
        Me.lblTopInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTopInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTopInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTopInfo.ForeColor = System.Drawing.Color.Maroon
        Me.lblTopInfo.Location = New System.Drawing.Point(10, 415)
        Me.lblTopInfo.Name = "lblTopInfo"
        Me.lblTopInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTopInfo.Size = New System.Drawing.Size(480, 20)
        Me.lblTopInfo.TabIndex = 37
        Me.lblTopInfo.Text = "見積書等の社名１の上に出力するキャッチフレーズ等の文字列" & Global.Microsoft.VisualBasic.ChrW(12288)
        Me.lblTopInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblTopInfo, "※文字制限はありませんが、実際に品札して出力の可否を確認して下さい。")
        '
        'txtUserNmTopInfo
        '
        Me.txtUserNmTopInfo.AcceptsReturn = True
        Me.txtUserNmTopInfo.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserNmTopInfo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserNmTopInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUserNmTopInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserNmTopInfo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUserNmTopInfo.Location = New System.Drawing.Point(10, 440)
        Me.txtUserNmTopInfo.MaxLength = 0
        Me.txtUserNmTopInfo.Name = "txtUserNmTopInfo"
        Me.txtUserNmTopInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserNmTopInfo.Size = New System.Drawing.Size(480, 19)
        Me.txtUserNmTopInfo.TabIndex = 36
        Me.txtUserNmTopInfo.Text = "Text1"
        Me.ToolTip1.SetToolTip(Me.txtUserNmTopInfo, "※文字制限はありませんが、実際に品札して出力の可否を確認して下さい。")
        '
        'txtTorokuNoInvoice
        '
        Me.txtTorokuNoInvoice.AcceptsReturn = True
        Me.txtTorokuNoInvoice.BackColor = System.Drawing.SystemColors.Window
        Me.txtTorokuNoInvoice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTorokuNoInvoice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTorokuNoInvoice.ForeColor = System.Drawing.Color.Green
        Me.txtTorokuNoInvoice.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTorokuNoInvoice.Location = New System.Drawing.Point(12, 500)
        Me.txtTorokuNoInvoice.MaxLength = 0
        Me.txtTorokuNoInvoice.Name = "txtTorokuNoInvoice"
        Me.txtTorokuNoInvoice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTorokuNoInvoice.Size = New System.Drawing.Size(320, 19)
        Me.txtTorokuNoInvoice.TabIndex = 53
        Me.txtTorokuNoInvoice.Text = "登録番号 T1234567890123"
        Me.ToolTip1.SetToolTip(Me.txtTorokuNoInvoice, "※登録番号が不要な場合は空白にしてください")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(12, 475)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(320, 20)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "インボイス用登録番号　設定例)登録番号 T1234567890123"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label1, "登録番号を出力しない場合は空値を設定してください")
        '
        'CkPrintKouza
        '
        Me.CkPrintKouza.AutoSize = True
        Me.CkPrintKouza.BackColor = System.Drawing.SystemColors.Control
        Me.CkPrintKouza.Cursor = System.Windows.Forms.Cursors.Default
        Me.CkPrintKouza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CkPrintKouza.Location = New System.Drawing.Point(190, 232)
        Me.CkPrintKouza.Name = "CkPrintKouza"
        Me.CkPrintKouza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CkPrintKouza.Size = New System.Drawing.Size(193, 16)
        Me.CkPrintKouza.TabIndex = 15
        Me.CkPrintKouza.Text = "注文書に振込口座情報を印刷する"
        Me.CkPrintKouza.UseVisualStyleBackColor = False
        '
        'txtBankName
        '
        Me.txtBankName.AcceptsReturn = True
        Me.txtBankName.BackColor = System.Drawing.SystemColors.Window
        Me.txtBankName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBankName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBankName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBankName.Location = New System.Drawing.Point(120, 255)
        Me.txtBankName.MaxLength = 0
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBankName.Size = New System.Drawing.Size(150, 19)
        Me.txtBankName.TabIndex = 16
        Me.txtBankName.Text = "あいうえおかきくけこ"
        '
        'txtBankBlanch
        '
        Me.txtBankBlanch.AcceptsReturn = True
        Me.txtBankBlanch.BackColor = System.Drawing.SystemColors.Window
        Me.txtBankBlanch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBankBlanch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBankBlanch.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBankBlanch.Location = New System.Drawing.Point(400, 255)
        Me.txtBankBlanch.MaxLength = 0
        Me.txtBankBlanch.Name = "txtBankBlanch"
        Me.txtBankBlanch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBankBlanch.Size = New System.Drawing.Size(150, 19)
        Me.txtBankBlanch.TabIndex = 17
        Me.txtBankBlanch.Text = "Text1"
        '
        'txtKouzaNo
        '
        Me.txtKouzaNo.AcceptsReturn = True
        Me.txtKouzaNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtKouzaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKouzaNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKouzaNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKouzaNo.Location = New System.Drawing.Point(400, 280)
        Me.txtKouzaNo.MaxLength = 0
        Me.txtKouzaNo.Name = "txtKouzaNo"
        Me.txtKouzaNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKouzaNo.Size = New System.Drawing.Size(105, 19)
        Me.txtKouzaNo.TabIndex = 19
        Me.txtKouzaNo.Text = "123456789012345"
        '
        'txtKouzaMeigi1
        '
        Me.txtKouzaMeigi1.AcceptsReturn = True
        Me.txtKouzaMeigi1.BackColor = System.Drawing.SystemColors.Window
        Me.txtKouzaMeigi1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKouzaMeigi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouzaMeigi1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKouzaMeigi1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKouzaMeigi1.Location = New System.Drawing.Point(120, 305)
        Me.txtKouzaMeigi1.MaxLength = 0
        Me.txtKouzaMeigi1.Name = "txtKouzaMeigi1"
        Me.txtKouzaMeigi1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKouzaMeigi1.Size = New System.Drawing.Size(250, 19)
        Me.txtKouzaMeigi1.TabIndex = 20
        Me.txtKouzaMeigi1.Text = "あいうえおかきくけこさしすせそ"
        '
        'txtKouzaMeigi2
        '
        Me.txtKouzaMeigi2.AcceptsReturn = True
        Me.txtKouzaMeigi2.BackColor = System.Drawing.SystemColors.Window
        Me.txtKouzaMeigi2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKouzaMeigi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouzaMeigi2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKouzaMeigi2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKouzaMeigi2.Location = New System.Drawing.Point(120, 330)
        Me.txtKouzaMeigi2.MaxLength = 0
        Me.txtKouzaMeigi2.Name = "txtKouzaMeigi2"
        Me.txtKouzaMeigi2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKouzaMeigi2.Size = New System.Drawing.Size(250, 19)
        Me.txtKouzaMeigi2.TabIndex = 21
        Me.txtKouzaMeigi2.Text = "Text1"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Op_Yokintype0)
        Me.Frame1.Controls.Add(Me.Op_Yokintype1)
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(120, 280)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(150, 20)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = True
        '
        'Op_Yokintype0
        '
        Me.Op_Yokintype0.BackColor = System.Drawing.SystemColors.Control
        Me.Op_Yokintype0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Op_Yokintype0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Op_Yokintype0.Location = New System.Drawing.Point(10, 2)
        Me.Op_Yokintype0.Name = "Op_Yokintype0"
        Me.Op_Yokintype0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Op_Yokintype0.Size = New System.Drawing.Size(55, 17)
        Me.Op_Yokintype0.TabIndex = 23
        Me.Op_Yokintype0.TabStop = True
        Me.Op_Yokintype0.Text = "普通"
        Me.Op_Yokintype0.UseVisualStyleBackColor = False
        '
        'Op_Yokintype1
        '
        Me.Op_Yokintype1.BackColor = System.Drawing.SystemColors.Control
        Me.Op_Yokintype1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Op_Yokintype1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Op_Yokintype1.Location = New System.Drawing.Point(80, 2)
        Me.Op_Yokintype1.Name = "Op_Yokintype1"
        Me.Op_Yokintype1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Op_Yokintype1.Size = New System.Drawing.Size(50, 17)
        Me.Op_Yokintype1.TabIndex = 22
        Me.Op_Yokintype1.TabStop = True
        Me.Op_Yokintype1.Text = "当座"
        Me.Op_Yokintype1.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Location = New System.Drawing.Point(500, 620)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(80, 35)
        Me.CmdExit.TabIndex = 0
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:戻る"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'txtFax
        '
        Me.txtFax.AcceptsReturn = True
        Me.txtFax.BackColor = System.Drawing.SystemColors.Window
        Me.txtFax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFax.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFax.Location = New System.Drawing.Point(120, 205)
        Me.txtFax.MaxLength = 0
        Me.txtFax.Name = "txtFax"
        Me.txtFax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFax.Size = New System.Drawing.Size(147, 20)
        Me.txtFax.TabIndex = 14
        Me.txtFax.Text = "Text1"
        '
        'txtTel
        '
        Me.txtTel.AcceptsReturn = True
        Me.txtTel.BackColor = System.Drawing.SystemColors.Window
        Me.txtTel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel.Location = New System.Drawing.Point(120, 180)
        Me.txtTel.MaxLength = 0
        Me.txtTel.Name = "txtTel"
        Me.txtTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTel.Size = New System.Drawing.Size(147, 20)
        Me.txtTel.TabIndex = 12
        Me.txtTel.Text = "Text1"
        '
        'txtAdress2
        '
        Me.txtAdress2.AcceptsReturn = True
        Me.txtAdress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAdress2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAdress2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAdress2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAdress2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdress2.Location = New System.Drawing.Point(120, 155)
        Me.txtAdress2.MaxLength = 0
        Me.txtAdress2.Name = "txtAdress2"
        Me.txtAdress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAdress2.Size = New System.Drawing.Size(350, 20)
        Me.txtAdress2.TabIndex = 10
        Me.txtAdress2.Text = "Text1"
        '
        'txtAdress1
        '
        Me.txtAdress1.AcceptsReturn = True
        Me.txtAdress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAdress1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAdress1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAdress1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAdress1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdress1.Location = New System.Drawing.Point(120, 130)
        Me.txtAdress1.MaxLength = 0
        Me.txtAdress1.Name = "txtAdress1"
        Me.txtAdress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAdress1.Size = New System.Drawing.Size(350, 20)
        Me.txtAdress1.TabIndex = 8
        Me.txtAdress1.Text = "Text1"
        '
        'txtPostNo
        '
        Me.txtPostNo.AcceptsReturn = True
        Me.txtPostNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPostNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPostNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPostNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPostNo.Location = New System.Drawing.Point(120, 80)
        Me.txtPostNo.MaxLength = 0
        Me.txtPostNo.Name = "txtPostNo"
        Me.txtPostNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPostNo.Size = New System.Drawing.Size(100, 20)
        Me.txtPostNo.TabIndex = 6
        Me.txtPostNo.TabStop = False
        Me.txtPostNo.Text = "Text1"
        '
        'txtShamei2
        '
        Me.txtShamei2.AcceptsReturn = True
        Me.txtShamei2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtShamei2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShamei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShamei2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShamei2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei2.Location = New System.Drawing.Point(120, 55)
        Me.txtShamei2.MaxLength = 0
        Me.txtShamei2.Name = "txtShamei2"
        Me.txtShamei2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShamei2.Size = New System.Drawing.Size(350, 20)
        Me.txtShamei2.TabIndex = 4
        Me.txtShamei2.TabStop = False
        Me.txtShamei2.Text = "Text1"
        '
        'txtShamei1
        '
        Me.txtShamei1.AcceptsReturn = True
        Me.txtShamei1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtShamei1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShamei1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShamei1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShamei1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei1.Location = New System.Drawing.Point(120, 30)
        Me.txtShamei1.MaxLength = 0
        Me.txtShamei1.Name = "txtShamei1"
        Me.txtShamei1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShamei1.Size = New System.Drawing.Size(350, 20)
        Me.txtShamei1.TabIndex = 2
        Me.txtShamei1.TabStop = False
        Me.txtShamei1.Text = "Text1"
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.ForeColor = System.Drawing.Color.Navy
        Me._Label2_0.Location = New System.Drawing.Point(10, 255)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(110, 20)
        Me._Label2_0.TabIndex = 32
        Me._Label2_0.Text = "銀行名"
        Me._Label2_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label2_1
        '
        Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label2_1.Location = New System.Drawing.Point(290, 255)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(110, 20)
        Me._Label2_1.TabIndex = 31
        Me._Label2_1.Text = "支店名"
        Me._Label2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label2_2
        '
        Me._Label2_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_2.ForeColor = System.Drawing.Color.Navy
        Me._Label2_2.Location = New System.Drawing.Point(10, 280)
        Me._Label2_2.Name = "_Label2_2"
        Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_2.Size = New System.Drawing.Size(110, 20)
        Me._Label2_2.TabIndex = 30
        Me._Label2_2.Text = "口座種類"
        Me._Label2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label2_3
        '
        Me._Label2_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label2_3.Location = New System.Drawing.Point(290, 280)
        Me._Label2_3.Name = "_Label2_3"
        Me._Label2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_3.Size = New System.Drawing.Size(110, 20)
        Me._Label2_3.TabIndex = 29
        Me._Label2_3.Text = "口座番号"
        Me._Label2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label2_4
        '
        Me._Label2_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_4.ForeColor = System.Drawing.Color.Navy
        Me._Label2_4.Location = New System.Drawing.Point(10, 230)
        Me._Label2_4.Name = "_Label2_4"
        Me._Label2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_4.Size = New System.Drawing.Size(175, 20)
        Me._Label2_4.TabIndex = 28
        Me._Label2_4.Text = "振込先銀行口座情報"
        Me._Label2_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label2_5
        '
        Me._Label2_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_5.ForeColor = System.Drawing.Color.Navy
        Me._Label2_5.Location = New System.Drawing.Point(10, 305)
        Me._Label2_5.Name = "_Label2_5"
        Me._Label2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_5.Size = New System.Drawing.Size(110, 20)
        Me._Label2_5.TabIndex = 27
        Me._Label2_5.Text = "名義人1"
        Me._Label2_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label2_6
        '
        Me._Label2_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_6.ForeColor = System.Drawing.Color.Navy
        Me._Label2_6.Location = New System.Drawing.Point(10, 330)
        Me._Label2_6.Name = "_Label2_6"
        Me._Label2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_6.Size = New System.Drawing.Size(110, 20)
        Me._Label2_6.TabIndex = 26
        Me._Label2_6.Text = "名義人2"
        Me._Label2_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_6.Location = New System.Drawing.Point(10, 205)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(110, 20)
        Me._Label1_6.TabIndex = 13
        Me._Label1_6.Text = "ＦＡＸ"
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(10, 180)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(110, 20)
        Me._Label1_5.TabIndex = 11
        Me._Label1_5.Text = "ＴＥＬ"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(10, 155)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(110, 20)
        Me._Label1_4.TabIndex = 9
        Me._Label1_4.Text = "住所2"
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(10, 130)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(110, 20)
        Me._Label1_3.TabIndex = 7
        Me._Label1_3.Text = "住所1"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(10, 80)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(110, 20)
        Me._Label1_2.TabIndex = 5
        Me._Label1_2.Text = "郵便番号"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(10, 55)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(110, 20)
        Me._Label1_1.TabIndex = 3
        Me._Label1_1.Text = "社名2"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(10, 30)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(110, 20)
        Me._Label1_0.TabIndex = 1
        Me._Label1_0.Text = "社名1"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPrefCity
        '
        Me.txtPrefCity.AcceptsReturn = True
        Me.txtPrefCity.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPrefCity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrefCity.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPrefCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrefCity.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPrefCity.Location = New System.Drawing.Point(120, 105)
        Me.txtPrefCity.MaxLength = 0
        Me.txtPrefCity.Name = "txtPrefCity"
        Me.txtPrefCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrefCity.Size = New System.Drawing.Size(350, 20)
        Me.txtPrefCity.TabIndex = 34
        Me.txtPrefCity.TabStop = False
        Me.txtPrefCity.Text = "Text1"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "都道府県市区町村"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(485, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 12)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "DtlCd=5"
        Me.Label2.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(457, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 12)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "TblMfCarEtc GrpCd=10"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(485, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 12)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "DtlCd=6"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(288, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 12)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "DtlCd=8"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(288, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 12)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "DtlCd=7"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(398, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 12)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "DtlCd=9"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(238, 259)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 12)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "DtlCd=10"
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(516, 283)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 12)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "DtlCd=13"
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(516, 258)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 12)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "DtlCd=11"
        Me.Label11.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(238, 271)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 12)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "DtlCd=12"
        Me.Label12.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(376, 337)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 12)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "DtlCd=15"
        Me.Label13.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(376, 312)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 12)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "DtlCd=14"
        Me.Label14.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(528, 378)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 12)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "DtlCd=16"
        Me.Label15.Visible = False
        '
        'txtFurikomiKigen
        '
        Me.txtFurikomiKigen.AcceptsReturn = True
        Me.txtFurikomiKigen.BackColor = System.Drawing.SystemColors.Window
        Me.txtFurikomiKigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFurikomiKigen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFurikomiKigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFurikomiKigen.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFurikomiKigen.Location = New System.Drawing.Point(10, 380)
        Me.txtFurikomiKigen.MaxLength = 0
        Me.txtFurikomiKigen.Name = "txtFurikomiKigen"
        Me.txtFurikomiKigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFurikomiKigen.Size = New System.Drawing.Size(500, 19)
        Me.txtFurikomiKigen.TabIndex = 50
        Me.txtFurikomiKigen.Text = "Text1"
        '
        'lblBillComents
        '
        Me.lblBillComents.BackColor = System.Drawing.SystemColors.Control
        Me.lblBillComents.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBillComents.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBillComents.ForeColor = System.Drawing.Color.Navy
        Me.lblBillComents.Location = New System.Drawing.Point(10, 355)
        Me.lblBillComents.Name = "lblBillComents"
        Me.lblBillComents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBillComents.Size = New System.Drawing.Size(500, 20)
        Me.lblBillComents.TabIndex = 51
        Me.lblBillComents.Text = "振込先出力時の最終行コメント(振込時期・期限等、未設定可）"
        Me.lblBillComents.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(528, 333)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 12)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "DtlCd=17"
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Green
        Me.Label17.Location = New System.Drawing.Point(10, 525)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(105, 90)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "インボイス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "登録番号" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "出力帳票"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label17, "登録番号を出力しない場合は空値を設定してください")
        '
        'ChkInvoice01
        '
        Me.ChkInvoice01.AutoSize = True
        Me.ChkInvoice01.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice01.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice01.Location = New System.Drawing.Point(125, 525)
        Me.ChkInvoice01.Name = "ChkInvoice01"
        Me.ChkInvoice01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice01.Size = New System.Drawing.Size(96, 16)
        Me.ChkInvoice01.TabIndex = 56
        Me.ChkInvoice01.Text = "自動車注文書"
        Me.ChkInvoice01.UseVisualStyleBackColor = False
        '
        'ChkInvoice02
        '
        Me.ChkInvoice02.AutoSize = True
        Me.ChkInvoice02.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice02.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice02.Location = New System.Drawing.Point(240, 525)
        Me.ChkInvoice02.Name = "ChkInvoice02"
        Me.ChkInvoice02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice02.Size = New System.Drawing.Size(96, 16)
        Me.ChkInvoice02.TabIndex = 57
        Me.ChkInvoice02.Text = "自動車見積書"
        Me.ChkInvoice02.UseVisualStyleBackColor = False
        '
        'ChkInvoice04
        '
        Me.ChkInvoice04.AutoSize = True
        Me.ChkInvoice04.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice04.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice04.Location = New System.Drawing.Point(240, 550)
        Me.ChkInvoice04.Name = "ChkInvoice04"
        Me.ChkInvoice04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice04.Size = New System.Drawing.Size(84, 16)
        Me.ChkInvoice04.TabIndex = 59
        Me.ChkInvoice04.Text = "整備納品書"
        Me.ChkInvoice04.UseVisualStyleBackColor = False
        '
        'ChkInvoice03
        '
        Me.ChkInvoice03.AutoSize = True
        Me.ChkInvoice03.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice03.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice03.Location = New System.Drawing.Point(125, 550)
        Me.ChkInvoice03.Name = "ChkInvoice03"
        Me.ChkInvoice03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice03.Size = New System.Drawing.Size(84, 16)
        Me.ChkInvoice03.TabIndex = 58
        Me.ChkInvoice03.Text = "整備請求書"
        Me.ChkInvoice03.UseVisualStyleBackColor = False
        '
        'ChkInvoice05
        '
        Me.ChkInvoice05.AutoSize = True
        Me.ChkInvoice05.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice05.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice05.Location = New System.Drawing.Point(355, 550)
        Me.ChkInvoice05.Name = "ChkInvoice05"
        Me.ChkInvoice05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice05.Size = New System.Drawing.Size(84, 16)
        Me.ChkInvoice05.TabIndex = 60
        Me.ChkInvoice05.Text = "整備見積書"
        Me.ChkInvoice05.UseVisualStyleBackColor = False
        '
        'ChkInvoice08
        '
        Me.ChkInvoice08.AutoSize = True
        Me.ChkInvoice08.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice08.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice08.Location = New System.Drawing.Point(355, 575)
        Me.ChkInvoice08.Name = "ChkInvoice08"
        Me.ChkInvoice08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice08.Size = New System.Drawing.Size(84, 16)
        Me.ChkInvoice08.TabIndex = 63
        Me.ChkInvoice08.Text = "一般見積書"
        Me.ChkInvoice08.UseVisualStyleBackColor = False
        '
        'ChkInvoice07
        '
        Me.ChkInvoice07.AutoSize = True
        Me.ChkInvoice07.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice07.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice07.Location = New System.Drawing.Point(240, 575)
        Me.ChkInvoice07.Name = "ChkInvoice07"
        Me.ChkInvoice07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice07.Size = New System.Drawing.Size(84, 16)
        Me.ChkInvoice07.TabIndex = 62
        Me.ChkInvoice07.Text = "一般納品書"
        Me.ChkInvoice07.UseVisualStyleBackColor = False
        '
        'ChkInvoice06
        '
        Me.ChkInvoice06.AutoSize = True
        Me.ChkInvoice06.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice06.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice06.Location = New System.Drawing.Point(125, 575)
        Me.ChkInvoice06.Name = "ChkInvoice06"
        Me.ChkInvoice06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice06.Size = New System.Drawing.Size(84, 16)
        Me.ChkInvoice06.TabIndex = 61
        Me.ChkInvoice06.Text = "一般請求書"
        Me.ChkInvoice06.UseVisualStyleBackColor = False
        '
        'ChkInvoice09
        '
        Me.ChkInvoice09.AutoSize = True
        Me.ChkInvoice09.BackColor = System.Drawing.SystemColors.Control
        Me.ChkInvoice09.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInvoice09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInvoice09.Location = New System.Drawing.Point(125, 600)
        Me.ChkInvoice09.Name = "ChkInvoice09"
        Me.ChkInvoice09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInvoice09.Size = New System.Drawing.Size(84, 16)
        Me.ChkInvoice09.TabIndex = 64
        Me.ChkInvoice09.Text = "一括請求書"
        Me.ChkInvoice09.UseVisualStyleBackColor = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(592, 666)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChkInvoice09)
        Me.Controls.Add(Me.ChkInvoice08)
        Me.Controls.Add(Me.ChkInvoice07)
        Me.Controls.Add(Me.ChkInvoice06)
        Me.Controls.Add(Me.ChkInvoice05)
        Me.Controls.Add(Me.ChkInvoice04)
        Me.Controls.Add(Me.ChkInvoice03)
        Me.Controls.Add(Me.ChkInvoice02)
        Me.Controls.Add(Me.ChkInvoice01)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtTorokuNoInvoice)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtFurikomiKigen)
        Me.Controls.Add(Me.lblBillComents)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUserNmTopInfo)
        Me.Controls.Add(Me.lblTopInfo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPrefCity)
        Me.Controls.Add(Me.CkPrintKouza)
        Me.Controls.Add(Me.txtBankName)
        Me.Controls.Add(Me.txtBankBlanch)
        Me.Controls.Add(Me.txtKouzaNo)
        Me.Controls.Add(Me.txtKouzaMeigi1)
        Me.Controls.Add(Me.txtKouzaMeigi2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.txtTel)
        Me.Controls.Add(Me.txtAdress2)
        Me.Controls.Add(Me.txtAdress1)
        Me.Controls.Add(Me.txtPostNo)
        Me.Controls.Add(Me.txtShamei2)
        Me.Controls.Add(Me.txtShamei1)
        Me.Controls.Add(Me._Label2_0)
        Me.Controls.Add(Me._Label2_1)
        Me.Controls.Add(Me._Label2_2)
        Me.Controls.Add(Me._Label2_3)
        Me.Controls.Add(Me._Label2_4)
        Me.Controls.Add(Me._Label2_5)
        Me.Controls.Add(Me._Label2_6)
        Me.Controls.Add(Me._Label1_6)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form2"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtPrefCity As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtUserNmTopInfo As System.Windows.Forms.TextBox
    Public WithEvents lblTopInfo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents txtFurikomiKigen As System.Windows.Forms.TextBox
    Public WithEvents lblBillComents As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents txtTorokuNoInvoice As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents ChkInvoice01 As System.Windows.Forms.CheckBox
    Public WithEvents ChkInvoice02 As System.Windows.Forms.CheckBox
    Public WithEvents ChkInvoice04 As System.Windows.Forms.CheckBox
    Public WithEvents ChkInvoice03 As System.Windows.Forms.CheckBox
    Public WithEvents ChkInvoice05 As System.Windows.Forms.CheckBox
    Public WithEvents ChkInvoice08 As System.Windows.Forms.CheckBox
    Public WithEvents ChkInvoice07 As System.Windows.Forms.CheckBox
    Public WithEvents ChkInvoice06 As System.Windows.Forms.CheckBox
    Public WithEvents ChkInvoice09 As System.Windows.Forms.CheckBox
    Public WithEvents txtBankName As System.Windows.Forms.TextBox
    Public WithEvents txtBankBlanch As System.Windows.Forms.TextBox
    Public WithEvents txtKouzaNo As System.Windows.Forms.TextBox
    Public WithEvents txtKouzaMeigi1 As System.Windows.Forms.TextBox
    Public WithEvents txtKouzaMeigi2 As System.Windows.Forms.TextBox
    Public WithEvents Op_Yokintype0 As System.Windows.Forms.RadioButton
    Public WithEvents Op_Yokintype1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.Panel
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents txtFax As System.Windows.Forms.TextBox
    Public WithEvents txtTel As System.Windows.Forms.TextBox
    Public WithEvents txtAdress2 As System.Windows.Forms.TextBox
    Public WithEvents txtAdress1 As System.Windows.Forms.TextBox
    Public WithEvents txtPostNo As System.Windows.Forms.TextBox
    Public WithEvents txtShamei2 As System.Windows.Forms.TextBox
    Public WithEvents txtShamei1 As System.Windows.Forms.TextBox
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents _Label2_1 As System.Windows.Forms.Label
    Public WithEvents _Label2_2 As System.Windows.Forms.Label
    Public WithEvents _Label2_3 As System.Windows.Forms.Label
    Public WithEvents _Label2_4 As System.Windows.Forms.Label
    Public WithEvents _Label2_5 As System.Windows.Forms.Label
    Public WithEvents _Label2_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
End Class
