Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.CmdFkey11 = New System.Windows.Forms.Button
        Me.CmdFkey10 = New System.Windows.Forms.Button
        Me.CmdFkey9 = New System.Windows.Forms.Button
        Me.CmdFkey8 = New System.Windows.Forms.Button
        Me.CmdFkey7 = New System.Windows.Forms.Button
        Me.CmdFkey6 = New System.Windows.Forms.Button
        Me.CmdFkey5 = New System.Windows.Forms.Button
        Me.CmdFkey4 = New System.Windows.Forms.Button
        Me.CmdFkey3 = New System.Windows.Forms.Button
        Me.CmdFkey2 = New System.Windows.Forms.Button
        Me.CmdFkey1 = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RbtnPaper7DeliveryU01 = New System.Windows.Forms.RadioButton
        Me.RbtnPaper6EstimateU01 = New System.Windows.Forms.RadioButton
        Me.RbtnPaper5BillU01 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.RbtnPaper4Delivery = New System.Windows.Forms.RadioButton
        Me.RbtnPaper3Estimate = New System.Windows.Forms.RadioButton
        Me.RbtnPaper2BillA4_2 = New System.Windows.Forms.RadioButton
        Me.RbtnPaper1BillA4_1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RbtnDay02None0 = New System.Windows.Forms.RadioButton
        Me.RbtnDay01LastDay3 = New System.Windows.Forms.RadioButton
        Me.RbtnDay04Order = New System.Windows.Forms.RadioButton
        Me.RbtnDay05Est = New System.Windows.Forms.RadioButton
        Me.RbtnDay03BeforePrintData3 = New System.Windows.Forms.RadioButton
        Me.RbtnDay00Sys1 = New System.Windows.Forms.RadioButton
        Me.lblBeforeInfo2 = New System.Windows.Forms.Label
        Me.lblBeforeInfo = New System.Windows.Forms.Label
        Me.lblTargetInfo0 = New System.Windows.Forms.Label
        Me.lblTargetInfo = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblInfo = New System.Windows.Forms.TextBox
        Me.GroupNyukin = New System.Windows.Forms.GroupBox
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.RbtnNyukin3Entry = New System.Windows.Forms.RadioButton
        Me.RbtnNyukin2 = New System.Windows.Forms.RadioButton
        Me.RbtnNyukin1 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RbtnMember3Code = New System.Windows.Forms.RadioButton
        Me.RbtnMember2All = New System.Windows.Forms.RadioButton
        Me.RbtnMember1Ken = New System.Windows.Forms.RadioButton
        Me.GrpShimeShori = New System.Windows.Forms.GroupBox
        Me.RbtnShime2 = New System.Windows.Forms.RadioButton
        Me.RbtnShime1 = New System.Windows.Forms.RadioButton
        Me.RbtnShime0 = New System.Windows.Forms.RadioButton
        Me.lblInfoTaishoChange = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupNyukin.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GrpShimeShori.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(637, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(53, 16)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CmdFkey12)
        Me.Panel1.Controls.Add(Me.CmdFkey11)
        Me.Panel1.Controls.Add(Me.CmdFkey10)
        Me.Panel1.Controls.Add(Me.CmdFkey9)
        Me.Panel1.Controls.Add(Me.CmdFkey8)
        Me.Panel1.Controls.Add(Me.CmdFkey7)
        Me.Panel1.Controls.Add(Me.CmdFkey6)
        Me.Panel1.Controls.Add(Me.CmdFkey5)
        Me.Panel1.Controls.Add(Me.CmdFkey4)
        Me.Panel1.Controls.Add(Me.CmdFkey3)
        Me.Panel1.Controls.Add(Me.CmdFkey2)
        Me.Panel1.Controls.Add(Me.CmdFkey1)
        Me.Panel1.Location = New System.Drawing.Point(10, 520)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 33)
        Me.Panel1.TabIndex = 184
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Location = New System.Drawing.Point(918, 5)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey12.TabIndex = 11
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "Button23"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey11
        '
        Me.CmdFkey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey11.Location = New System.Drawing.Point(835, 5)
        Me.CmdFkey11.Name = "CmdFkey11"
        Me.CmdFkey11.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey11.TabIndex = 10
        Me.CmdFkey11.TabStop = False
        Me.CmdFkey11.Text = "Button22"
        Me.CmdFkey11.UseVisualStyleBackColor = False
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Location = New System.Drawing.Point(752, 5)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey10.TabIndex = 9
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "Button21"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        '
        'CmdFkey9
        '
        Me.CmdFkey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey9.Location = New System.Drawing.Point(669, 5)
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey9.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey9.TabIndex = 8
        Me.CmdFkey9.TabStop = False
        Me.CmdFkey9.Text = "Button20"
        Me.CmdFkey9.UseVisualStyleBackColor = False
        '
        'CmdFkey8
        '
        Me.CmdFkey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey8.Location = New System.Drawing.Point(586, 5)
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey8.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey8.TabIndex = 7
        Me.CmdFkey8.TabStop = False
        Me.CmdFkey8.Text = "Button19"
        Me.CmdFkey8.UseVisualStyleBackColor = False
        '
        'CmdFkey7
        '
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Location = New System.Drawing.Point(503, 5)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey7.TabIndex = 6
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey7.Text = "Button18"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        '
        'CmdFkey6
        '
        Me.CmdFkey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey6.Location = New System.Drawing.Point(419, 6)
        Me.CmdFkey6.Name = "CmdFkey6"
        Me.CmdFkey6.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey6.TabIndex = 5
        Me.CmdFkey6.TabStop = False
        Me.CmdFkey6.Text = "Button17"
        Me.CmdFkey6.UseVisualStyleBackColor = False
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Location = New System.Drawing.Point(337, 5)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey5.TabIndex = 4
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "Button16"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'CmdFkey4
        '
        Me.CmdFkey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey4.Location = New System.Drawing.Point(254, 5)
        Me.CmdFkey4.Name = "CmdFkey4"
        Me.CmdFkey4.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey4.TabIndex = 3
        Me.CmdFkey4.TabStop = False
        Me.CmdFkey4.Text = "Button15"
        Me.CmdFkey4.UseVisualStyleBackColor = False
        '
        'CmdFkey3
        '
        Me.CmdFkey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey3.Location = New System.Drawing.Point(171, 5)
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey3.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey3.TabIndex = 2
        Me.CmdFkey3.TabStop = False
        Me.CmdFkey3.Text = "Button14"
        Me.CmdFkey3.UseVisualStyleBackColor = False
        '
        'CmdFkey2
        '
        Me.CmdFkey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey2.Location = New System.Drawing.Point(88, 5)
        Me.CmdFkey2.Name = "CmdFkey2"
        Me.CmdFkey2.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey2.TabIndex = 1
        Me.CmdFkey2.TabStop = False
        Me.CmdFkey2.Text = "Button13"
        Me.CmdFkey2.UseVisualStyleBackColor = False
        '
        'CmdFkey1
        '
        Me.CmdFkey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey1.Location = New System.Drawing.Point(5, 5)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey1.TabIndex = 0
        Me.CmdFkey1.TabStop = False
        Me.CmdFkey1.Text = "Button12"
        Me.CmdFkey1.UseVisualStyleBackColor = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(308, 18)
        Me.lblTitle.TabIndex = 185
        Me.lblTitle.Text = "一括請求処理データ請求書出力処理"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.RbtnPaper7DeliveryU01)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper6EstimateU01)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper5BillU01)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper4Delivery)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper3Estimate)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper2BillA4_2)
        Me.GroupBox1.Controls.Add(Me.RbtnPaper1BillA4_1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 380)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(773, 90)
        Me.GroupBox1.TabIndex = 0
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
        Me.RbtnPaper7DeliveryU01.Visible = False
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
        Me.RbtnPaper6EstimateU01.Visible = False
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
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(747, 35)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "複写用紙（型番 U-01）"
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
        Me.RbtnPaper4Delivery.Visible = False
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
        Me.RbtnPaper3Estimate.Visible = False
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
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(747, 35)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "A4白紙"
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
        Me.GroupBox2.Location = New System.Drawing.Point(10, 475)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(773, 40)
        Me.GroupBox2.TabIndex = 186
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
        Me.RbtnDay03BeforePrintData3.Visible = False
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
        'lblBeforeInfo2
        '
        Me.lblBeforeInfo2.AutoSize = True
        Me.lblBeforeInfo2.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBeforeInfo2.ForeColor = System.Drawing.Color.Blue
        Me.lblBeforeInfo2.Location = New System.Drawing.Point(20, 35)
        Me.lblBeforeInfo2.Name = "lblBeforeInfo2"
        Me.lblBeforeInfo2.Size = New System.Drawing.Size(273, 14)
        Me.lblBeforeInfo2.TabIndex = 189
        Me.lblBeforeInfo2.Text = "締め処理済 の 請求対象年月(再印刷対象)"
        '
        'lblBeforeInfo
        '
        Me.lblBeforeInfo.AutoSize = True
        Me.lblBeforeInfo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBeforeInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblBeforeInfo.Location = New System.Drawing.Point(290, 35)
        Me.lblBeforeInfo.Name = "lblBeforeInfo"
        Me.lblBeforeInfo.Size = New System.Drawing.Size(54, 15)
        Me.lblBeforeInfo.TabIndex = 190
        Me.lblBeforeInfo.Text = "Label5"
        '
        'lblTargetInfo0
        '
        Me.lblTargetInfo0.AutoSize = True
        Me.lblTargetInfo0.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTargetInfo0.ForeColor = System.Drawing.Color.Red
        Me.lblTargetInfo0.Location = New System.Drawing.Point(20, 52)
        Me.lblTargetInfo0.Name = "lblTargetInfo0"
        Me.lblTargetInfo0.Size = New System.Drawing.Size(259, 14)
        Me.lblTargetInfo0.TabIndex = 191
        Me.lblTargetInfo0.Text = "今回 の 請求処理対象年月(再計算対象)"
        '
        'lblTargetInfo
        '
        Me.lblTargetInfo.AutoSize = True
        Me.lblTargetInfo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTargetInfo.ForeColor = System.Drawing.Color.Red
        Me.lblTargetInfo.Location = New System.Drawing.Point(290, 52)
        Me.lblTargetInfo.Name = "lblTargetInfo"
        Me.lblTargetInfo.Size = New System.Drawing.Size(54, 15)
        Me.lblTargetInfo.TabIndex = 192
        Me.lblTargetInfo.Text = "Label7"
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(10, 70)
        Me.lblInfo.Multiline = True
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.ReadOnly = True
        Me.lblInfo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.lblInfo.Size = New System.Drawing.Size(773, 150)
        Me.lblInfo.TabIndex = 194
        Me.lblInfo.TabStop = False
        '
        'GroupNyukin
        '
        Me.GroupNyukin.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupNyukin.Controls.Add(Me.txtDate)
        Me.GroupNyukin.Controls.Add(Me.RbtnNyukin3Entry)
        Me.GroupNyukin.Controls.Add(Me.RbtnNyukin2)
        Me.GroupNyukin.Controls.Add(Me.RbtnNyukin1)
        Me.GroupNyukin.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!)
        Me.GroupNyukin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupNyukin.Location = New System.Drawing.Point(10, 289)
        Me.GroupNyukin.Name = "GroupNyukin"
        Me.GroupNyukin.Size = New System.Drawing.Size(773, 42)
        Me.GroupNyukin.TabIndex = 195
        Me.GroupNyukin.TabStop = False
        Me.GroupNyukin.Text = "入金加算対象"
        '
        'txtDate
        '
        Me.txtDate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDate.Location = New System.Drawing.Point(670, 18)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(90, 19)
        Me.txtDate.TabIndex = 185
        Me.txtDate.Text = "YYYY/MM/DD"
        Me.txtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RbtnNyukin3Entry
        '
        Me.RbtnNyukin3Entry.AutoSize = True
        Me.RbtnNyukin3Entry.BackColor = System.Drawing.Color.Transparent
        Me.RbtnNyukin3Entry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnNyukin3Entry.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnNyukin3Entry.ForeColor = System.Drawing.Color.Navy
        Me.RbtnNyukin3Entry.Location = New System.Drawing.Point(460, 20)
        Me.RbtnNyukin3Entry.Name = "RbtnNyukin3Entry"
        Me.RbtnNyukin3Entry.Size = New System.Drawing.Size(202, 16)
        Me.RbtnNyukin3Entry.TabIndex = 5
        Me.RbtnNyukin3Entry.TabStop = True
        Me.RbtnNyukin3Entry.Text = "右記日付(対象年月末日～今日)"
        Me.RbtnNyukin3Entry.UseVisualStyleBackColor = False
        '
        'RbtnNyukin2
        '
        Me.RbtnNyukin2.AutoSize = True
        Me.RbtnNyukin2.BackColor = System.Drawing.Color.Transparent
        Me.RbtnNyukin2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnNyukin2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnNyukin2.ForeColor = System.Drawing.Color.Navy
        Me.RbtnNyukin2.Location = New System.Drawing.Point(300, 20)
        Me.RbtnNyukin2.Name = "RbtnNyukin2"
        Me.RbtnNyukin2.Size = New System.Drawing.Size(127, 16)
        Me.RbtnNyukin2.TabIndex = 4
        Me.RbtnNyukin2.TabStop = True
        Me.RbtnNyukin2.Text = "対象年月末日以前"
        Me.RbtnNyukin2.UseVisualStyleBackColor = False
        '
        'RbtnNyukin1
        '
        Me.RbtnNyukin1.AutoSize = True
        Me.RbtnNyukin1.BackColor = System.Drawing.Color.Transparent
        Me.RbtnNyukin1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnNyukin1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnNyukin1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RbtnNyukin1.Location = New System.Drawing.Point(20, 18)
        Me.RbtnNyukin1.Name = "RbtnNyukin1"
        Me.RbtnNyukin1.Size = New System.Drawing.Size(189, 19)
        Me.RbtnNyukin1.TabIndex = 0
        Me.RbtnNyukin1.TabStop = True
        Me.RbtnNyukin1.Text = "システム日付（今日）以前"
        Me.RbtnNyukin1.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.RbtnMember3Code)
        Me.GroupBox3.Controls.Add(Me.RbtnMember2All)
        Me.GroupBox3.Controls.Add(Me.RbtnMember1Ken)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(10, 335)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(773, 40)
        Me.GroupBox3.TabIndex = 196
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "出力する明細の種類"
        '
        'RbtnMember3Code
        '
        Me.RbtnMember3Code.AutoSize = True
        Me.RbtnMember3Code.BackColor = System.Drawing.Color.Transparent
        Me.RbtnMember3Code.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnMember3Code.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnMember3Code.ForeColor = System.Drawing.Color.Navy
        Me.RbtnMember3Code.Location = New System.Drawing.Point(600, 20)
        Me.RbtnMember3Code.Name = "RbtnMember3Code"
        Me.RbtnMember3Code.Size = New System.Drawing.Size(157, 16)
        Me.RbtnMember3Code.TabIndex = 5
        Me.RbtnMember3Code.TabStop = True
        Me.RbtnMember3Code.Text = "受注番号、合計だけ出力"
        Me.RbtnMember3Code.UseVisualStyleBackColor = False
        '
        'RbtnMember2All
        '
        Me.RbtnMember2All.AutoSize = True
        Me.RbtnMember2All.BackColor = System.Drawing.Color.Transparent
        Me.RbtnMember2All.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnMember2All.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnMember2All.ForeColor = System.Drawing.Color.Navy
        Me.RbtnMember2All.Location = New System.Drawing.Point(490, 20)
        Me.RbtnMember2All.Name = "RbtnMember2All"
        Me.RbtnMember2All.Size = New System.Drawing.Size(98, 16)
        Me.RbtnMember2All.TabIndex = 4
        Me.RbtnMember2All.TabStop = True
        Me.RbtnMember2All.Text = "全明細を出力"
        Me.RbtnMember2All.UseVisualStyleBackColor = False
        '
        'RbtnMember1Ken
        '
        Me.RbtnMember1Ken.AutoSize = True
        Me.RbtnMember1Ken.BackColor = System.Drawing.Color.Transparent
        Me.RbtnMember1Ken.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnMember1Ken.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnMember1Ken.ForeColor = System.Drawing.Color.Navy
        Me.RbtnMember1Ken.Location = New System.Drawing.Point(20, 20)
        Me.RbtnMember1Ken.Name = "RbtnMember1Ken"
        Me.RbtnMember1Ken.Size = New System.Drawing.Size(461, 16)
        Me.RbtnMember1Ken.TabIndex = 0
        Me.RbtnMember1Ken.TabStop = True
        Me.RbtnMember1Ken.Text = "代表明細(主画面の明細1行目出力文字または明細データの1件目)を一件だけ出力"
        Me.RbtnMember1Ken.UseVisualStyleBackColor = False
        '
        'GrpShimeShori
        '
        Me.GrpShimeShori.BackColor = System.Drawing.Color.LavenderBlush
        Me.GrpShimeShori.Controls.Add(Me.RbtnShime2)
        Me.GrpShimeShori.Controls.Add(Me.RbtnShime1)
        Me.GrpShimeShori.Controls.Add(Me.RbtnShime0)
        Me.GrpShimeShori.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpShimeShori.ForeColor = System.Drawing.Color.Red
        Me.GrpShimeShori.Location = New System.Drawing.Point(10, 222)
        Me.GrpShimeShori.Name = "GrpShimeShori"
        Me.GrpShimeShori.Size = New System.Drawing.Size(773, 65)
        Me.GrpShimeShori.TabIndex = 197
        Me.GrpShimeShori.TabStop = False
        Me.GrpShimeShori.Text = "締処理をしますか？締処理後、今回の請求処理の対象年月の出力は「再印刷」(※再計算しません)以外できなくなります"
        '
        'RbtnShime2
        '
        Me.RbtnShime2.AutoSize = True
        Me.RbtnShime2.BackColor = System.Drawing.Color.Transparent
        Me.RbtnShime2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnShime2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnShime2.Location = New System.Drawing.Point(480, 20)
        Me.RbtnShime2.Name = "RbtnShime2"
        Me.RbtnShime2.Size = New System.Drawing.Size(283, 18)
        Me.RbtnShime2.TabIndex = 5
        Me.RbtnShime2.TabStop = True
        Me.RbtnShime2.Text = "締め処理だけする（請求書出力はしません）"
        Me.RbtnShime2.UseVisualStyleBackColor = False
        Me.RbtnShime2.Visible = False
        '
        'RbtnShime1
        '
        Me.RbtnShime1.AutoSize = True
        Me.RbtnShime1.BackColor = System.Drawing.Color.Transparent
        Me.RbtnShime1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnShime1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnShime1.Location = New System.Drawing.Point(20, 41)
        Me.RbtnShime1.Name = "RbtnShime1"
        Me.RbtnShime1.Size = New System.Drawing.Size(473, 18)
        Me.RbtnShime1.TabIndex = 4
        Me.RbtnShime1.TabStop = True
        Me.RbtnShime1.Text = "締処理をする　(再計算と請求書印刷後に締処理をします)　[F10:締処理]"
        Me.RbtnShime1.UseVisualStyleBackColor = False
        '
        'RbtnShime0
        '
        Me.RbtnShime0.AutoSize = True
        Me.RbtnShime0.BackColor = System.Drawing.Color.Transparent
        Me.RbtnShime0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnShime0.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnShime0.Location = New System.Drawing.Point(20, 20)
        Me.RbtnShime0.Name = "RbtnShime0"
        Me.RbtnShime0.Size = New System.Drawing.Size(391, 18)
        Me.RbtnShime0.TabIndex = 0
        Me.RbtnShime0.TabStop = True
        Me.RbtnShime0.Text = "締処理をしない(再計算と請求書印刷だけします)　[F5:開始]"
        Me.RbtnShime0.UseVisualStyleBackColor = False
        '
        'lblInfoTaishoChange
        '
        Me.lblInfoTaishoChange.AutoSize = True
        Me.lblInfoTaishoChange.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfoTaishoChange.ForeColor = System.Drawing.Color.Red
        Me.lblInfoTaishoChange.Location = New System.Drawing.Point(455, 52)
        Me.lblInfoTaishoChange.Name = "lblInfoTaishoChange"
        Me.lblInfoTaishoChange.Size = New System.Drawing.Size(46, 14)
        Me.lblInfoTaishoChange.TabIndex = 198
        Me.lblInfoTaishoChange.Text = "Label7"
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.lblInfoTaishoChange)
        Me.Controls.Add(Me.GrpShimeShori)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupNyukin)
        Me.Controls.Add(Me.lblTargetInfo)
        Me.Controls.Add(Me.lblTargetInfo0)
        Me.Controls.Add(Me.lblBeforeInfo)
        Me.Controls.Add(Me.lblBeforeInfo2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblInfo)
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Main"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupNyukin.ResumeLayout(False)
        Me.GroupNyukin.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GrpShimeShori.ResumeLayout(False)
        Me.GrpShimeShori.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
