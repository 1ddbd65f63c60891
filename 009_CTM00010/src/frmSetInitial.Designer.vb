<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetInitial
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CmbNyukinKbn = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbStaff = New System.Windows.Forms.ComboBox()
        Me.lblSeikyuKbn = New System.Windows.Forms.Label()
        Me.CmbBillKubun = New System.Windows.Forms.ComboBox()
        Me.lblAtenaOutKbn4 = New System.Windows.Forms.Label()
        Me.CmbAtenaEvent = New System.Windows.Forms.ComboBox()
        Me.lblAtenaOutKbn3 = New System.Windows.Forms.Label()
        Me.CmbAtenaShochu = New System.Windows.Forms.ComboBox()
        Me.lblAtenaOutKbn2 = New System.Windows.Forms.Label()
        Me.CmbAtenaNenga = New System.Windows.Forms.ComboBox()
        Me.lblAtenaOutKbn1 = New System.Windows.Forms.Label()
        Me.CmbAtenaKbn1 = New System.Windows.Forms.ComboBox()
        Me.lblAtenaOutKbn = New System.Windows.Forms.Label()
        Me.CmbE_MailCellKbn = New System.Windows.Forms.ComboBox()
        Me.CmbE_MailKbn = New System.Windows.Forms.ComboBox()
        Me.CmbKbnCustomer = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CmbKbnTraide = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.CmbBillShimeDay = New System.Windows.Forms.ComboBox()
        Me.lblBillShimeDay = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdFkey12 = New System.Windows.Forms.Button()
        Me.CmdFkey10 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CmbNyukinKbn
        '
        Me.CmbNyukinKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbNyukinKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbNyukinKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbNyukinKbn.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbNyukinKbn.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbNyukinKbn.Location = New System.Drawing.Point(470, 170)
        Me.CmbNyukinKbn.Name = "CmbNyukinKbn"
        Me.CmbNyukinKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbNyukinKbn.Size = New System.Drawing.Size(100, 20)
        Me.CmbNyukinKbn.TabIndex = 352
        Me.CmbNyukinKbn.Text = "Combo1"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(390, 170)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(80, 20)
        Me.Label60.TabIndex = 351
        Me.Label60.Text = "既定支払方法"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(10, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 20)
        Me.Label20.TabIndex = 348
        Me.Label20.Text = "担当者"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbStaff
        '
        Me.CmbStaff.FormattingEnabled = True
        Me.CmbStaff.Location = New System.Drawing.Point(110, 200)
        Me.CmbStaff.Name = "CmbStaff"
        Me.CmbStaff.Size = New System.Drawing.Size(120, 20)
        Me.CmbStaff.TabIndex = 347
        '
        'lblSeikyuKbn
        '
        Me.lblSeikyuKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuKbn.Location = New System.Drawing.Point(10, 170)
        Me.lblSeikyuKbn.Name = "lblSeikyuKbn"
        Me.lblSeikyuKbn.Size = New System.Drawing.Size(100, 20)
        Me.lblSeikyuKbn.TabIndex = 346
        Me.lblSeikyuKbn.Text = "請求区分"
        Me.lblSeikyuKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbBillKubun
        '
        Me.CmbBillKubun.FormattingEnabled = True
        Me.CmbBillKubun.Location = New System.Drawing.Point(110, 170)
        Me.CmbBillKubun.Name = "CmbBillKubun"
        Me.CmbBillKubun.Size = New System.Drawing.Size(100, 20)
        Me.CmbBillKubun.TabIndex = 345
        '
        'lblAtenaOutKbn4
        '
        Me.lblAtenaOutKbn4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn4.Location = New System.Drawing.Point(570, 140)
        Me.lblAtenaOutKbn4.Name = "lblAtenaOutKbn4"
        Me.lblAtenaOutKbn4.Size = New System.Drawing.Size(80, 20)
        Me.lblAtenaOutKbn4.TabIndex = 344
        Me.lblAtenaOutKbn4.Text = "催事案内区分"
        Me.lblAtenaOutKbn4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbAtenaEvent
        '
        Me.CmbAtenaEvent.FormattingEnabled = True
        Me.CmbAtenaEvent.Location = New System.Drawing.Point(650, 140)
        Me.CmbAtenaEvent.Name = "CmbAtenaEvent"
        Me.CmbAtenaEvent.Size = New System.Drawing.Size(100, 20)
        Me.CmbAtenaEvent.TabIndex = 343
        '
        'lblAtenaOutKbn3
        '
        Me.lblAtenaOutKbn3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn3.Location = New System.Drawing.Point(390, 140)
        Me.lblAtenaOutKbn3.Name = "lblAtenaOutKbn3"
        Me.lblAtenaOutKbn3.Size = New System.Drawing.Size(80, 20)
        Me.lblAtenaOutKbn3.TabIndex = 342
        Me.lblAtenaOutKbn3.Text = "暑中見舞区分"
        Me.lblAtenaOutKbn3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbAtenaShochu
        '
        Me.CmbAtenaShochu.FormattingEnabled = True
        Me.CmbAtenaShochu.Location = New System.Drawing.Point(470, 140)
        Me.CmbAtenaShochu.Name = "CmbAtenaShochu"
        Me.CmbAtenaShochu.Size = New System.Drawing.Size(100, 20)
        Me.CmbAtenaShochu.TabIndex = 341
        '
        'lblAtenaOutKbn2
        '
        Me.lblAtenaOutKbn2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn2.Location = New System.Drawing.Point(210, 140)
        Me.lblAtenaOutKbn2.Name = "lblAtenaOutKbn2"
        Me.lblAtenaOutKbn2.Size = New System.Drawing.Size(80, 20)
        Me.lblAtenaOutKbn2.TabIndex = 340
        Me.lblAtenaOutKbn2.Text = "年賀状区分"
        Me.lblAtenaOutKbn2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbAtenaNenga
        '
        Me.CmbAtenaNenga.FormattingEnabled = True
        Me.CmbAtenaNenga.Location = New System.Drawing.Point(290, 140)
        Me.CmbAtenaNenga.Name = "CmbAtenaNenga"
        Me.CmbAtenaNenga.Size = New System.Drawing.Size(100, 20)
        Me.CmbAtenaNenga.TabIndex = 339
        '
        'lblAtenaOutKbn1
        '
        Me.lblAtenaOutKbn1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn1.Location = New System.Drawing.Point(10, 140)
        Me.lblAtenaOutKbn1.Name = "lblAtenaOutKbn1"
        Me.lblAtenaOutKbn1.Size = New System.Drawing.Size(100, 20)
        Me.lblAtenaOutKbn1.TabIndex = 338
        Me.lblAtenaOutKbn1.Text = "一般区分"
        Me.lblAtenaOutKbn1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbAtenaKbn1
        '
        Me.CmbAtenaKbn1.FormattingEnabled = True
        Me.CmbAtenaKbn1.Location = New System.Drawing.Point(110, 140)
        Me.CmbAtenaKbn1.Name = "CmbAtenaKbn1"
        Me.CmbAtenaKbn1.Size = New System.Drawing.Size(100, 20)
        Me.CmbAtenaKbn1.TabIndex = 337
        '
        'lblAtenaOutKbn
        '
        Me.lblAtenaOutKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn.Location = New System.Drawing.Point(10, 120)
        Me.lblAtenaOutKbn.Name = "lblAtenaOutKbn"
        Me.lblAtenaOutKbn.Size = New System.Drawing.Size(100, 20)
        Me.lblAtenaOutKbn.TabIndex = 336
        Me.lblAtenaOutKbn.Text = "宛名出力区分"
        Me.lblAtenaOutKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbE_MailCellKbn
        '
        Me.CmbE_MailCellKbn.FormattingEnabled = True
        Me.CmbE_MailCellKbn.Location = New System.Drawing.Point(340, 90)
        Me.CmbE_MailCellKbn.Name = "CmbE_MailCellKbn"
        Me.CmbE_MailCellKbn.Size = New System.Drawing.Size(130, 20)
        Me.CmbE_MailCellKbn.TabIndex = 335
        '
        'CmbE_MailKbn
        '
        Me.CmbE_MailKbn.FormattingEnabled = True
        Me.CmbE_MailKbn.Location = New System.Drawing.Point(110, 90)
        Me.CmbE_MailKbn.Name = "CmbE_MailKbn"
        Me.CmbE_MailKbn.Size = New System.Drawing.Size(130, 20)
        Me.CmbE_MailKbn.TabIndex = 334
        '
        'CmbKbnCustomer
        '
        Me.CmbKbnCustomer.FormattingEnabled = True
        Me.CmbKbnCustomer.Location = New System.Drawing.Point(340, 60)
        Me.CmbKbnCustomer.Name = "CmbKbnCustomer"
        Me.CmbKbnCustomer.Size = New System.Drawing.Size(130, 20)
        Me.CmbKbnCustomer.TabIndex = 333
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(240, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 20)
        Me.Label23.TabIndex = 332
        Me.Label23.Text = "顧客区分"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbKbnTraide
        '
        Me.CmbKbnTraide.FormattingEnabled = True
        Me.CmbKbnTraide.Location = New System.Drawing.Point(110, 60)
        Me.CmbKbnTraide.Name = "CmbKbnTraide"
        Me.CmbKbnTraide.Size = New System.Drawing.Size(130, 20)
        Me.CmbKbnTraide.TabIndex = 331
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(10, 60)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(100, 20)
        Me.Label56.TabIndex = 330
        Me.Label56.Text = "取引区分"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbBillShimeDay
        '
        Me.CmbBillShimeDay.FormattingEnabled = True
        Me.CmbBillShimeDay.Location = New System.Drawing.Point(290, 170)
        Me.CmbBillShimeDay.Name = "CmbBillShimeDay"
        Me.CmbBillShimeDay.Size = New System.Drawing.Size(40, 20)
        Me.CmbBillShimeDay.TabIndex = 350
        Me.CmbBillShimeDay.Text = "31"
        '
        'lblBillShimeDay
        '
        Me.lblBillShimeDay.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillShimeDay.Location = New System.Drawing.Point(210, 170)
        Me.lblBillShimeDay.Name = "lblBillShimeDay"
        Me.lblBillShimeDay.Size = New System.Drawing.Size(80, 20)
        Me.lblBillShimeDay.TabIndex = 349
        Me.lblBillShimeDay.Text = "締日"
        Me.lblBillShimeDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(240, 90)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 20)
        Me.Label29.TabIndex = 354
        Me.Label29.Text = "携帯メール配信"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(10, 90)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(100, 20)
        Me.Label28.TabIndex = 353
        Me.Label28.Text = "PCメール配信"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 17.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(273, 23)
        Me.lblTitle.TabIndex = 355
        Me.lblTitle.Text = "新規作成時の初期値設定"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(300, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(278, 14)
        Me.Label1.TabIndex = 356
        Me.Label1.Text = "※各コンピュータ単位で記憶する設定値です。"
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.ForeColor = System.Drawing.Color.Red
        Me.CmdFkey12.Location = New System.Drawing.Point(630, 230)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(120, 30)
        Me.CmdFkey12.TabIndex = 358
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "F12:戻る"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.ForeColor = System.Drawing.Color.Blue
        Me.CmdFkey10.Location = New System.Drawing.Point(450, 230)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(120, 30)
        Me.CmdFkey10.TabIndex = 357
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "F10:設定値記憶"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(12, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(238, 12)
        Me.lblInfo.TabIndex = 359
        Me.lblInfo.Text = "※各コンピュータ単位で記憶する設定値です。"
        '
        'frmSetInitial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 276)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.CmdFkey12)
        Me.Controls.Add(Me.CmdFkey10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.CmbNyukinKbn)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CmbStaff)
        Me.Controls.Add(Me.lblSeikyuKbn)
        Me.Controls.Add(Me.CmbBillKubun)
        Me.Controls.Add(Me.lblAtenaOutKbn4)
        Me.Controls.Add(Me.CmbAtenaEvent)
        Me.Controls.Add(Me.lblAtenaOutKbn3)
        Me.Controls.Add(Me.CmbAtenaShochu)
        Me.Controls.Add(Me.lblAtenaOutKbn2)
        Me.Controls.Add(Me.CmbAtenaNenga)
        Me.Controls.Add(Me.lblAtenaOutKbn1)
        Me.Controls.Add(Me.CmbAtenaKbn1)
        Me.Controls.Add(Me.lblAtenaOutKbn)
        Me.Controls.Add(Me.CmbE_MailCellKbn)
        Me.Controls.Add(Me.CmbE_MailKbn)
        Me.Controls.Add(Me.CmbKbnCustomer)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.CmbKbnTraide)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.CmbBillShimeDay)
        Me.Controls.Add(Me.lblBillShimeDay)
        Me.Name = "frmSetInitial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSetInitial"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CmbNyukinKbn As System.Windows.Forms.ComboBox
    Public WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbStaff As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeikyuKbn As System.Windows.Forms.Label
    Friend WithEvents CmbBillKubun As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn4 As System.Windows.Forms.Label
    Friend WithEvents CmbAtenaEvent As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn3 As System.Windows.Forms.Label
    Friend WithEvents CmbAtenaShochu As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn2 As System.Windows.Forms.Label
    Friend WithEvents CmbAtenaNenga As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn1 As System.Windows.Forms.Label
    Friend WithEvents CmbAtenaKbn1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn As System.Windows.Forms.Label
    Friend WithEvents CmbE_MailCellKbn As System.Windows.Forms.ComboBox
    Friend WithEvents CmbE_MailKbn As System.Windows.Forms.ComboBox
    Friend WithEvents CmbKbnCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CmbKbnTraide As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents CmbBillShimeDay As System.Windows.Forms.ComboBox
    Friend WithEvents lblBillShimeDay As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
