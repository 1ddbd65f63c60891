<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pre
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CmdFkey12 = New System.Windows.Forms.Button()
        Me.CmdFkey11 = New System.Windows.Forms.Button()
        Me.CmdFkey10 = New System.Windows.Forms.Button()
        Me.CmdFkey9 = New System.Windows.Forms.Button()
        Me.CmdFkey8 = New System.Windows.Forms.Button()
        Me.CmdFkey7 = New System.Windows.Forms.Button()
        Me.CmdFkey6 = New System.Windows.Forms.Button()
        Me.CmdFkey5 = New System.Windows.Forms.Button()
        Me.CmdFkey4 = New System.Windows.Forms.Button()
        Me.CmdFkey3 = New System.Windows.Forms.Button()
        Me.CmdFkey2 = New System.Windows.Forms.Button()
        Me.CmdFkey1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.lblInfo3 = New System.Windows.Forms.Label()
        Me.lblInfo4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDateNext = New System.Windows.Forms.Label()
        Me.lblDateBefore = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RbtnDay02None0 = New System.Windows.Forms.RadioButton()
        Me.RbtnDay01LastDay3 = New System.Windows.Forms.RadioButton()
        Me.RbtnDay04Order = New System.Windows.Forms.RadioButton()
        Me.RbtnDay05Est = New System.Windows.Forms.RadioButton()
        Me.RbtnDay03BeforePrintData3 = New System.Windows.Forms.RadioButton()
        Me.RbtnDay00Sys1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RbtnPaper7DeliveryU01 = New System.Windows.Forms.RadioButton()
        Me.RbtnPaper6EstimateU01 = New System.Windows.Forms.RadioButton()
        Me.RbtnPaper5BillU01 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RbtnPaper4Delivery = New System.Windows.Forms.RadioButton()
        Me.RbtnPaper3Estimate = New System.Windows.Forms.RadioButton()
        Me.RbtnPaper2BillA4_2 = New System.Windows.Forms.RadioButton()
        Me.RbtnPaper1BillA4_1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDateBeforeInfo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblInfo3B = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFkey12.ForeColor = System.Drawing.Color.Red
        Me.CmdFkey12.Location = New System.Drawing.Point(550, 510)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(200, 40)
        Me.CmdFkey12.TabIndex = 23
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "F12:終了"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey11
        '
        Me.CmdFkey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey11.Location = New System.Drawing.Point(710, 274)
        Me.CmdFkey11.Name = "CmdFkey11"
        Me.CmdFkey11.Size = New System.Drawing.Size(20, 20)
        Me.CmdFkey11.TabIndex = 22
        Me.CmdFkey11.TabStop = False
        Me.CmdFkey11.Text = "Button22"
        Me.CmdFkey11.UseVisualStyleBackColor = False
        Me.CmdFkey11.Visible = False
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Location = New System.Drawing.Point(690, 274)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(20, 20)
        Me.CmdFkey10.TabIndex = 21
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "Button21"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        Me.CmdFkey10.Visible = False
        '
        'CmdFkey9
        '
        Me.CmdFkey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey9.Location = New System.Drawing.Point(670, 274)
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey9.Size = New System.Drawing.Size(20, 20)
        Me.CmdFkey9.TabIndex = 20
        Me.CmdFkey9.TabStop = False
        Me.CmdFkey9.Text = "Button20"
        Me.CmdFkey9.UseVisualStyleBackColor = False
        Me.CmdFkey9.Visible = False
        '
        'CmdFkey8
        '
        Me.CmdFkey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey8.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold)
        Me.CmdFkey8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmdFkey8.Location = New System.Drawing.Point(300, 510)
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey8.Size = New System.Drawing.Size(200, 40)
        Me.CmdFkey8.TabIndex = 19
        Me.CmdFkey8.TabStop = False
        Me.CmdFkey8.Text = "F8:売上無未請求確認"
        Me.CmdFkey8.UseVisualStyleBackColor = False
        '
        'CmdFkey7
        '
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Location = New System.Drawing.Point(630, 274)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Size = New System.Drawing.Size(20, 20)
        Me.CmdFkey7.TabIndex = 18
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey7.Text = "Button18"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        Me.CmdFkey7.Visible = False
        '
        'CmdFkey6
        '
        Me.CmdFkey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey6.Location = New System.Drawing.Point(610, 274)
        Me.CmdFkey6.Name = "CmdFkey6"
        Me.CmdFkey6.Size = New System.Drawing.Size(20, 20)
        Me.CmdFkey6.TabIndex = 17
        Me.CmdFkey6.TabStop = False
        Me.CmdFkey6.Text = "Button17"
        Me.CmdFkey6.UseVisualStyleBackColor = False
        Me.CmdFkey6.Visible = False
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFkey5.ForeColor = System.Drawing.Color.Blue
        Me.CmdFkey5.Location = New System.Drawing.Point(550, 460)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(200, 40)
        Me.CmdFkey5.TabIndex = 16
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "F5:新印刷"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'CmdFkey4
        '
        Me.CmdFkey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey4.Location = New System.Drawing.Point(590, 274)
        Me.CmdFkey4.Name = "CmdFkey4"
        Me.CmdFkey4.Size = New System.Drawing.Size(20, 20)
        Me.CmdFkey4.TabIndex = 15
        Me.CmdFkey4.TabStop = False
        Me.CmdFkey4.Text = "Button15"
        Me.CmdFkey4.UseVisualStyleBackColor = False
        Me.CmdFkey4.Visible = False
        '
        'CmdFkey3
        '
        Me.CmdFkey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFkey3.ForeColor = System.Drawing.Color.Maroon
        Me.CmdFkey3.Location = New System.Drawing.Point(300, 460)
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey3.Size = New System.Drawing.Size(200, 40)
        Me.CmdFkey3.TabIndex = 14
        Me.CmdFkey3.TabStop = False
        Me.CmdFkey3.Text = "F3:締対象日付変更"
        Me.CmdFkey3.UseVisualStyleBackColor = False
        '
        'CmdFkey2
        '
        Me.CmdFkey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey2.Location = New System.Drawing.Point(664, 274)
        Me.CmdFkey2.Name = "CmdFkey2"
        Me.CmdFkey2.Size = New System.Drawing.Size(20, 20)
        Me.CmdFkey2.TabIndex = 13
        Me.CmdFkey2.TabStop = False
        Me.CmdFkey2.Text = "Button13"
        Me.CmdFkey2.UseVisualStyleBackColor = False
        Me.CmdFkey2.Visible = False
        '
        'CmdFkey1
        '
        Me.CmdFkey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFkey1.ForeColor = System.Drawing.Color.Black
        Me.CmdFkey1.Location = New System.Drawing.Point(50, 460)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(200, 40)
        Me.CmdFkey1.TabIndex = 12
        Me.CmdFkey1.TabStop = False
        Me.CmdFkey1.Text = "F1:再印刷"
        Me.CmdFkey1.UseVisualStyleBackColor = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(308, 18)
        Me.lblTitle.TabIndex = 186
        Me.lblTitle.Text = "一括請求処理データ請求書出力処理"
        '
        'lblInfo1
        '
        Me.lblInfo1.AutoSize = True
        Me.lblInfo1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo1.ForeColor = System.Drawing.Color.Black
        Me.lblInfo1.Location = New System.Drawing.Point(20, 50)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(452, 15)
        Me.lblInfo1.TabIndex = 188
        Me.lblInfo1.Text = "[F1:再印刷] 過去締処理時に出力した同内容の請求書を出力する場合"
        '
        'lblInfo2
        '
        Me.lblInfo2.AutoSize = True
        Me.lblInfo2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo2.ForeColor = System.Drawing.Color.Maroon
        Me.lblInfo2.Location = New System.Drawing.Point(20, 85)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(754, 15)
        Me.lblInfo2.TabIndex = 189
        Me.lblInfo2.Text = "[F3:締対象日付変更] 今回の締処理日付を変更する場合 ※変更可能な範囲は前回の締年月日～昨日までの日付です"
        '
        'lblInfo3
        '
        Me.lblInfo3.AutoSize = True
        Me.lblInfo3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo3.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo3.Location = New System.Drawing.Point(20, 120)
        Me.lblInfo3.Name = "lblInfo3"
        Me.lblInfo3.Size = New System.Drawing.Size(631, 15)
        Me.lblInfo3.TabIndex = 190
        Me.lblInfo3.Text = "[F5:新印刷] 未請求データを対象に請求金額、入金金額を集計して請求書を出力し締処理する場合"
        '
        'lblInfo4
        '
        Me.lblInfo4.AutoSize = True
        Me.lblInfo4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo4.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo4.Location = New System.Drawing.Point(20, 190)
        Me.lblInfo4.Name = "lblInfo4"
        Me.lblInfo4.Size = New System.Drawing.Size(19, 15)
        Me.lblInfo4.TabIndex = 191
        Me.lblInfo4.Text = "ま"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(20, 240)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 30)
        Me.Label1.TabIndex = 192
        Me.Label1.Text = "前回の締処理日付"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(20, 270)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 30)
        Me.Label2.TabIndex = 193
        Me.Label2.Text = "今回の締処理日付"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDateNext
        '
        Me.lblDateNext.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateNext.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateNext.ForeColor = System.Drawing.Color.Green
        Me.lblDateNext.Location = New System.Drawing.Point(180, 270)
        Me.lblDateNext.Name = "lblDateNext"
        Me.lblDateNext.Size = New System.Drawing.Size(150, 30)
        Me.lblDateNext.TabIndex = 195
        Me.lblDateNext.Text = "yyyy/mm/dd"
        Me.lblDateNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDateBefore
        '
        Me.lblDateBefore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateBefore.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateBefore.ForeColor = System.Drawing.Color.Navy
        Me.lblDateBefore.Location = New System.Drawing.Point(180, 240)
        Me.lblDateBefore.Name = "lblDateBefore"
        Me.lblDateBefore.Size = New System.Drawing.Size(150, 30)
        Me.lblDateBefore.TabIndex = 194
        Me.lblDateBefore.Text = "yyyy/mm/dd"
        Me.lblDateBefore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.RbtnDay02None0)
        Me.GroupBox2.Controls.Add(Me.RbtnDay01LastDay3)
        Me.GroupBox2.Controls.Add(Me.RbtnDay04Order)
        Me.GroupBox2.Controls.Add(Me.RbtnDay05Est)
        Me.GroupBox2.Controls.Add(Me.RbtnDay03BeforePrintData3)
        Me.GroupBox2.Controls.Add(Me.RbtnDay00Sys1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 410)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(773, 40)
        Me.GroupBox2.TabIndex = 197
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "出力日付種類"
        '
        'RbtnDay02None0
        '
        Me.RbtnDay02None0.AutoSize = True
        Me.RbtnDay02None0.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay02None0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay02None0.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnDay02None0.ForeColor = System.Drawing.Color.Black
        Me.RbtnDay02None0.Location = New System.Drawing.Point(290, 18)
        Me.RbtnDay02None0.Name = "RbtnDay02None0"
        Me.RbtnDay02None0.Size = New System.Drawing.Size(70, 18)
        Me.RbtnDay02None0.TabIndex = 5
        Me.RbtnDay02None0.TabStop = True
        Me.RbtnDay02None0.Text = "非出力"
        Me.RbtnDay02None0.UseVisualStyleBackColor = False
        '
        'RbtnDay01LastDay3
        '
        Me.RbtnDay01LastDay3.AutoSize = True
        Me.RbtnDay01LastDay3.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay01LastDay3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay01LastDay3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnDay01LastDay3.ForeColor = System.Drawing.Color.Black
        Me.RbtnDay01LastDay3.Location = New System.Drawing.Point(140, 18)
        Me.RbtnDay01LastDay3.Name = "RbtnDay01LastDay3"
        Me.RbtnDay01LastDay3.Size = New System.Drawing.Size(127, 18)
        Me.RbtnDay01LastDay3.TabIndex = 4
        Me.RbtnDay01LastDay3.TabStop = True
        Me.RbtnDay01LastDay3.Text = "対象年月の末日"
        Me.RbtnDay01LastDay3.UseVisualStyleBackColor = False
        '
        'RbtnDay04Order
        '
        Me.RbtnDay04Order.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay04Order.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay04Order.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnDay04Order.ForeColor = System.Drawing.Color.Black
        Me.RbtnDay04Order.Location = New System.Drawing.Point(641, 18)
        Me.RbtnDay04Order.Name = "RbtnDay04Order"
        Me.RbtnDay04Order.Size = New System.Drawing.Size(50, 16)
        Me.RbtnDay04Order.TabIndex = 3
        Me.RbtnDay04Order.TabStop = True
        Me.RbtnDay04Order.Text = "注文日付(納品書の場合)"
        Me.RbtnDay04Order.UseVisualStyleBackColor = False
        Me.RbtnDay04Order.Visible = False
        '
        'RbtnDay05Est
        '
        Me.RbtnDay05Est.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay05Est.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay05Est.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnDay05Est.ForeColor = System.Drawing.Color.Black
        Me.RbtnDay05Est.Location = New System.Drawing.Point(689, 20)
        Me.RbtnDay05Est.Name = "RbtnDay05Est"
        Me.RbtnDay05Est.Size = New System.Drawing.Size(50, 16)
        Me.RbtnDay05Est.TabIndex = 2
        Me.RbtnDay05Est.TabStop = True
        Me.RbtnDay05Est.Text = "見積日付(見積書の場合)"
        Me.RbtnDay05Est.UseVisualStyleBackColor = False
        Me.RbtnDay05Est.Visible = False
        '
        'RbtnDay03BeforePrintData3
        '
        Me.RbtnDay03BeforePrintData3.AutoSize = True
        Me.RbtnDay03BeforePrintData3.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay03BeforePrintData3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay03BeforePrintData3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnDay03BeforePrintData3.ForeColor = System.Drawing.Color.Black
        Me.RbtnDay03BeforePrintData3.Location = New System.Drawing.Point(380, 18)
        Me.RbtnDay03BeforePrintData3.Name = "RbtnDay03BeforePrintData3"
        Me.RbtnDay03BeforePrintData3.Size = New System.Drawing.Size(249, 18)
        Me.RbtnDay03BeforePrintData3.TabIndex = 1
        Me.RbtnDay03BeforePrintData3.TabStop = True
        Me.RbtnDay03BeforePrintData3.Text = "前回出力と同値(再印刷時だけ有効)"
        Me.RbtnDay03BeforePrintData3.UseVisualStyleBackColor = False
        '
        'RbtnDay00Sys1
        '
        Me.RbtnDay00Sys1.AutoSize = True
        Me.RbtnDay00Sys1.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay00Sys1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay00Sys1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnDay00Sys1.ForeColor = System.Drawing.Color.Black
        Me.RbtnDay00Sys1.Location = New System.Drawing.Point(20, 20)
        Me.RbtnDay00Sys1.Name = "RbtnDay00Sys1"
        Me.RbtnDay00Sys1.Size = New System.Drawing.Size(103, 18)
        Me.RbtnDay00Sys1.TabIndex = 0
        Me.RbtnDay00Sys1.TabStop = True
        Me.RbtnDay00Sys1.Text = "システム日付"
        Me.RbtnDay00Sys1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.RbtnPaper7DeliveryU01)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper6EstimateU01)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper5BillU01)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper4Delivery)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper3Estimate)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper2BillA4_2)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper1BillA4_1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 315)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(773, 90)
        Me.GroupBox1.TabIndex = 196
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "出力種類"
        '
        'RbtnPaper7DeliveryU01
        '
        Me.RbtnPaper7DeliveryU01.AutoSize = True
        Me.RbtnPaper7DeliveryU01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RbtnPaper7DeliveryU01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnPaper7DeliveryU01.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnPaper7DeliveryU01.ForeColor = System.Drawing.Color.Black
        Me.RbtnPaper7DeliveryU01.Location = New System.Drawing.Point(380, 65)
        Me.RbtnPaper7DeliveryU01.Name = "RbtnPaper7DeliveryU01"
        Me.RbtnPaper7DeliveryU01.Size = New System.Drawing.Size(170, 18)
        Me.RbtnPaper7DeliveryU01.TabIndex = 11
        Me.RbtnPaper7DeliveryU01.TabStop = True
        Me.RbtnPaper7DeliveryU01.Text = "納品書（再印刷だけ可）"
        Me.RbtnPaper7DeliveryU01.UseVisualStyleBackColor = False
        '
        'RbtnPaper6EstimateU01
        '
        Me.RbtnPaper6EstimateU01.AutoSize = True
        Me.RbtnPaper6EstimateU01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RbtnPaper6EstimateU01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnPaper6EstimateU01.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnPaper6EstimateU01.ForeColor = System.Drawing.Color.Black
        Me.RbtnPaper6EstimateU01.Location = New System.Drawing.Point(200, 65)
        Me.RbtnPaper6EstimateU01.Name = "RbtnPaper6EstimateU01"
        Me.RbtnPaper6EstimateU01.Size = New System.Drawing.Size(170, 18)
        Me.RbtnPaper6EstimateU01.TabIndex = 9
        Me.RbtnPaper6EstimateU01.TabStop = True
        Me.RbtnPaper6EstimateU01.Text = "見積書（再印刷だけ可）"
        Me.RbtnPaper6EstimateU01.UseVisualStyleBackColor = False
        '
        'RbtnPaper5BillU01
        '
        Me.RbtnPaper5BillU01.AutoSize = True
        Me.RbtnPaper5BillU01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RbtnPaper5BillU01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnPaper5BillU01.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnPaper5BillU01.ForeColor = System.Drawing.Color.Black
        Me.RbtnPaper5BillU01.Location = New System.Drawing.Point(20, 65)
        Me.RbtnPaper5BillU01.Name = "RbtnPaper5BillU01"
        Me.RbtnPaper5BillU01.Size = New System.Drawing.Size(70, 18)
        Me.RbtnPaper5BillU01.TabIndex = 7
        Me.RbtnPaper5BillU01.TabStop = True
        Me.RbtnPaper5BillU01.Text = "請求書"
        Me.RbtnPaper5BillU01.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(10, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(747, 35)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "複写用紙（型番 U-01）"
        '
        'RbtnPaper4Delivery
        '
        Me.RbtnPaper4Delivery.AutoSize = True
        Me.RbtnPaper4Delivery.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnPaper4Delivery.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnPaper4Delivery.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnPaper4Delivery.ForeColor = System.Drawing.Color.Black
        Me.RbtnPaper4Delivery.Location = New System.Drawing.Point(550, 30)
        Me.RbtnPaper4Delivery.Name = "RbtnPaper4Delivery"
        Me.RbtnPaper4Delivery.Size = New System.Drawing.Size(170, 18)
        Me.RbtnPaper4Delivery.TabIndex = 3
        Me.RbtnPaper4Delivery.TabStop = True
        Me.RbtnPaper4Delivery.Text = "納品書（再印刷だけ可）"
        Me.RbtnPaper4Delivery.UseVisualStyleBackColor = False
        '
        'RbtnPaper3Estimate
        '
        Me.RbtnPaper3Estimate.AutoSize = True
        Me.RbtnPaper3Estimate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnPaper3Estimate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnPaper3Estimate.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnPaper3Estimate.ForeColor = System.Drawing.Color.Black
        Me.RbtnPaper3Estimate.Location = New System.Drawing.Point(360, 30)
        Me.RbtnPaper3Estimate.Name = "RbtnPaper3Estimate"
        Me.RbtnPaper3Estimate.Size = New System.Drawing.Size(167, 18)
        Me.RbtnPaper3Estimate.TabIndex = 2
        Me.RbtnPaper3Estimate.TabStop = True
        Me.RbtnPaper3Estimate.Text = "見積書(再印刷だけ可）"
        Me.RbtnPaper3Estimate.UseVisualStyleBackColor = False
        '
        'RbtnPaper2BillA4_2
        '
        Me.RbtnPaper2BillA4_2.AutoSize = True
        Me.RbtnPaper2BillA4_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnPaper2BillA4_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnPaper2BillA4_2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnPaper2BillA4_2.ForeColor = System.Drawing.Color.Black
        Me.RbtnPaper2BillA4_2.Location = New System.Drawing.Point(200, 30)
        Me.RbtnPaper2BillA4_2.Name = "RbtnPaper2BillA4_2"
        Me.RbtnPaper2BillA4_2.Size = New System.Drawing.Size(126, 18)
        Me.RbtnPaper2BillA4_2.TabIndex = 1
        Me.RbtnPaper2BillA4_2.TabStop = True
        Me.RbtnPaper2BillA4_2.Text = "請求書２部出力"
        Me.RbtnPaper2BillA4_2.UseVisualStyleBackColor = False
        '
        'RbtnPaper1BillA4_1
        '
        Me.RbtnPaper1BillA4_1.AutoSize = True
        Me.RbtnPaper1BillA4_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnPaper1BillA4_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnPaper1BillA4_1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnPaper1BillA4_1.ForeColor = System.Drawing.Color.Black
        Me.RbtnPaper1BillA4_1.Location = New System.Drawing.Point(20, 30)
        Me.RbtnPaper1BillA4_1.Name = "RbtnPaper1BillA4_1"
        Me.RbtnPaper1BillA4_1.Size = New System.Drawing.Size(126, 18)
        Me.RbtnPaper1BillA4_1.TabIndex = 0
        Me.RbtnPaper1BillA4_1.TabStop = True
        Me.RbtnPaper1BillA4_1.Text = "請求書１部出力"
        Me.RbtnPaper1BillA4_1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(10, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(747, 35)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "A4白紙"
        '
        'lblDateBeforeInfo
        '
        Me.lblDateBeforeInfo.AutoSize = True
        Me.lblDateBeforeInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateBeforeInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblDateBeforeInfo.Location = New System.Drawing.Point(335, 250)
        Me.lblDateBeforeInfo.Name = "lblDateBeforeInfo"
        Me.lblDateBeforeInfo.Size = New System.Drawing.Size(99, 15)
        Me.lblDateBeforeInfo.TabIndex = 198
        Me.lblDateBeforeInfo.Text = "yyyy/mm/dd"
        Me.lblDateBeforeInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(330, 280)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(178, 15)
        Me.Label5.TabIndex = 199
        Me.Label5.Text = "以前の売上日付のデータ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo3B
        '
        Me.lblInfo3B.AutoSize = True
        Me.lblInfo3B.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo3B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInfo3B.Location = New System.Drawing.Point(20, 155)
        Me.lblInfo3B.Name = "lblInfo3B"
        Me.lblInfo3B.Size = New System.Drawing.Size(598, 30)
        Me.lblInfo3B.TabIndex = 200
        Me.lblInfo3B.Text = "[F8:売上無未請求確認] 未回収の売掛データで該当締日の請求が無かった為に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "　　　　　　　　　　　　　　　　前回締処理日付を経過しても未請求のデータ有" & _
            "無確認と請求書印刷"
        '
        'frm_Pre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.lblInfo3B)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblDateBeforeInfo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblDateNext)
        Me.Controls.Add(Me.lblDateBefore)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblInfo4)
        Me.Controls.Add(Me.lblInfo3)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.CmdFkey12)
        Me.Controls.Add(Me.CmdFkey11)
        Me.Controls.Add(Me.CmdFkey10)
        Me.Controls.Add(Me.CmdFkey9)
        Me.Controls.Add(Me.CmdFkey8)
        Me.Controls.Add(Me.CmdFkey7)
        Me.Controls.Add(Me.CmdFkey6)
        Me.Controls.Add(Me.CmdFkey5)
        Me.Controls.Add(Me.CmdFkey4)
        Me.Controls.Add(Me.CmdFkey3)
        Me.Controls.Add(Me.CmdFkey2)
        Me.Controls.Add(Me.CmdFkey1)
        Me.Name = "frm_Pre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Pre"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo3 As System.Windows.Forms.Label
    Friend WithEvents lblInfo4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDateNext As System.Windows.Forms.Label
    Friend WithEvents lblDateBefore As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnDay02None0 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay01LastDay3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay04Order As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay05Est As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay03BeforePrintData3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay00Sys1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnPaper7DeliveryU01 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper6EstimateU01 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper5BillU01 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RbtnPaper4Delivery As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper3Estimate As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper2BillA4_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper1BillA4_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDateBeforeInfo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblInfo3B As System.Windows.Forms.Label
End Class
