<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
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
        Me.RbtnH4Deli = New System.Windows.Forms.RadioButton
        Me.RbtnH3Est = New System.Windows.Forms.RadioButton
        Me.RbtnH2BillDeli = New System.Windows.Forms.RadioButton
        Me.RbtnH1Bill = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.RbtnA6Deli = New System.Windows.Forms.RadioButton
        Me.RbtnA3Est = New System.Windows.Forms.RadioButton
        Me.RbtnA5Bill2Del = New System.Windows.Forms.RadioButton
        Me.RbtnA2Bill1Del = New System.Windows.Forms.RadioButton
        Me.RbtnA4Bill2 = New System.Windows.Forms.RadioButton
        Me.RbtnA1Bill1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RbtnDay00None = New System.Windows.Forms.RadioButton
        Me.RbtnDay04Saled = New System.Windows.Forms.RadioButton
        Me.RbtnDay03Order = New System.Windows.Forms.RadioButton
        Me.RbtnDay02Est = New System.Windows.Forms.RadioButton
        Me.RbtnDay05Nohin = New System.Windows.Forms.RadioButton
        Me.RbtnDay01Sys = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RbtnAtena2 = New System.Windows.Forms.RadioButton
        Me.RbtnAtena1 = New System.Windows.Forms.RadioButton
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(637, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(53, 16)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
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
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(536, 33)
        Me.lblTitle.TabIndex = 185
        Me.lblTitle.Text = "随時請求処理データ請求書出力処理"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbtnH4Deli)
        Me.GroupBox1.Controls.Add(Me.RbtnH3Est)
        Me.GroupBox1.Controls.Add(Me.RbtnH2BillDeli)
        Me.GroupBox1.Controls.Add(Me.RbtnH1Bill)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.RbtnA6Deli)
        Me.GroupBox1.Controls.Add(Me.RbtnA3Est)
        Me.GroupBox1.Controls.Add(Me.RbtnA5Bill2Del)
        Me.GroupBox1.Controls.Add(Me.RbtnA2Bill1Del)
        Me.GroupBox1.Controls.Add(Me.RbtnA4Bill2)
        Me.GroupBox1.Controls.Add(Me.RbtnA1Bill1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(60, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(673, 220)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "出力種類"
        '
        'RbtnH4Deli
        '
        Me.RbtnH4Deli.AutoSize = True
        Me.RbtnH4Deli.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RbtnH4Deli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnH4Deli.Location = New System.Drawing.Point(550, 140)
        Me.RbtnH4Deli.Name = "RbtnH4Deli"
        Me.RbtnH4Deli.Size = New System.Drawing.Size(83, 16)
        Me.RbtnH4Deli.TabIndex = 12
        Me.RbtnH4Deli.TabStop = True
        Me.RbtnH4Deli.Text = "納品書出力"
        Me.RbtnH4Deli.UseVisualStyleBackColor = False
        '
        'RbtnH3Est
        '
        Me.RbtnH3Est.AutoSize = True
        Me.RbtnH3Est.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RbtnH3Est.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnH3Est.Location = New System.Drawing.Point(420, 140)
        Me.RbtnH3Est.Name = "RbtnH3Est"
        Me.RbtnH3Est.Size = New System.Drawing.Size(83, 16)
        Me.RbtnH3Est.TabIndex = 11
        Me.RbtnH3Est.TabStop = True
        Me.RbtnH3Est.Text = "見積書出力"
        Me.RbtnH3Est.UseVisualStyleBackColor = False
        '
        'RbtnH2BillDeli
        '
        Me.RbtnH2BillDeli.AutoSize = True
        Me.RbtnH2BillDeli.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RbtnH2BillDeli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnH2BillDeli.Location = New System.Drawing.Point(220, 140)
        Me.RbtnH2BillDeli.Name = "RbtnH2BillDeli"
        Me.RbtnH2BillDeli.Size = New System.Drawing.Size(131, 16)
        Me.RbtnH2BillDeli.TabIndex = 9
        Me.RbtnH2BillDeli.TabStop = True
        Me.RbtnH2BillDeli.Text = "請求書＆納品書出力"
        Me.RbtnH2BillDeli.UseVisualStyleBackColor = False
        '
        'RbtnH1Bill
        '
        Me.RbtnH1Bill.AutoSize = True
        Me.RbtnH1Bill.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RbtnH1Bill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnH1Bill.Location = New System.Drawing.Point(20, 140)
        Me.RbtnH1Bill.Name = "RbtnH1Bill"
        Me.RbtnH1Bill.Size = New System.Drawing.Size(83, 16)
        Me.RbtnH1Bill.TabIndex = 7
        Me.RbtnH1Bill.TabStop = True
        Me.RbtnH1Bill.Text = "請求書出力"
        Me.RbtnH1Bill.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(650, 70)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "複写用紙（型番 H-01）"
        '
        'RbtnA6Deli
        '
        Me.RbtnA6Deli.AutoSize = True
        Me.RbtnA6Deli.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnA6Deli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnA6Deli.Location = New System.Drawing.Point(420, 65)
        Me.RbtnA6Deli.Name = "RbtnA6Deli"
        Me.RbtnA6Deli.Size = New System.Drawing.Size(83, 16)
        Me.RbtnA6Deli.TabIndex = 5
        Me.RbtnA6Deli.TabStop = True
        Me.RbtnA6Deli.Text = "納品書出力"
        Me.RbtnA6Deli.UseVisualStyleBackColor = False
        '
        'RbtnA3Est
        '
        Me.RbtnA3Est.AutoSize = True
        Me.RbtnA3Est.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnA3Est.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnA3Est.Location = New System.Drawing.Point(420, 40)
        Me.RbtnA3Est.Name = "RbtnA3Est"
        Me.RbtnA3Est.Size = New System.Drawing.Size(83, 16)
        Me.RbtnA3Est.TabIndex = 4
        Me.RbtnA3Est.TabStop = True
        Me.RbtnA3Est.Text = "見積書出力"
        Me.RbtnA3Est.UseVisualStyleBackColor = False
        '
        'RbtnA5Bill2Del
        '
        Me.RbtnA5Bill2Del.AutoSize = True
        Me.RbtnA5Bill2Del.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnA5Bill2Del.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnA5Bill2Del.Location = New System.Drawing.Point(220, 65)
        Me.RbtnA5Bill2Del.Name = "RbtnA5Bill2Del"
        Me.RbtnA5Bill2Del.Size = New System.Drawing.Size(151, 16)
        Me.RbtnA5Bill2Del.TabIndex = 3
        Me.RbtnA5Bill2Del.TabStop = True
        Me.RbtnA5Bill2Del.Text = "請求書２部＆納品書出力"
        Me.RbtnA5Bill2Del.UseVisualStyleBackColor = False
        '
        'RbtnA2Bill1Del
        '
        Me.RbtnA2Bill1Del.AutoSize = True
        Me.RbtnA2Bill1Del.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnA2Bill1Del.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnA2Bill1Del.Location = New System.Drawing.Point(220, 40)
        Me.RbtnA2Bill1Del.Name = "RbtnA2Bill1Del"
        Me.RbtnA2Bill1Del.Size = New System.Drawing.Size(151, 16)
        Me.RbtnA2Bill1Del.TabIndex = 2
        Me.RbtnA2Bill1Del.TabStop = True
        Me.RbtnA2Bill1Del.Text = "請求書１部＆納品書出力"
        Me.RbtnA2Bill1Del.UseVisualStyleBackColor = False
        '
        'RbtnA4Bill2
        '
        Me.RbtnA4Bill2.AutoSize = True
        Me.RbtnA4Bill2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnA4Bill2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnA4Bill2.Location = New System.Drawing.Point(20, 65)
        Me.RbtnA4Bill2.Name = "RbtnA4Bill2"
        Me.RbtnA4Bill2.Size = New System.Drawing.Size(103, 16)
        Me.RbtnA4Bill2.TabIndex = 1
        Me.RbtnA4Bill2.TabStop = True
        Me.RbtnA4Bill2.Text = "請求書２部出力"
        Me.RbtnA4Bill2.UseVisualStyleBackColor = False
        '
        'RbtnA1Bill1
        '
        Me.RbtnA1Bill1.AutoSize = True
        Me.RbtnA1Bill1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnA1Bill1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnA1Bill1.Location = New System.Drawing.Point(20, 40)
        Me.RbtnA1Bill1.Name = "RbtnA1Bill1"
        Me.RbtnA1Bill1.Size = New System.Drawing.Size(103, 16)
        Me.RbtnA1Bill1.TabIndex = 0
        Me.RbtnA1Bill1.TabStop = True
        Me.RbtnA1Bill1.Text = "請求書１部出力"
        Me.RbtnA1Bill1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(650, 78)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "A4白紙"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RbtnDay00None)
        Me.GroupBox2.Controls.Add(Me.RbtnDay04Saled)
        Me.GroupBox2.Controls.Add(Me.RbtnDay03Order)
        Me.GroupBox2.Controls.Add(Me.RbtnDay02Est)
        Me.GroupBox2.Controls.Add(Me.RbtnDay05Nohin)
        Me.GroupBox2.Controls.Add(Me.RbtnDay01Sys)
        Me.GroupBox2.Location = New System.Drawing.Point(60, 290)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(673, 84)
        Me.GroupBox2.TabIndex = 186
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "出力日付種類"
        '
        'RbtnDay00None
        '
        Me.RbtnDay00None.AutoSize = True
        Me.RbtnDay00None.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay00None.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay00None.Location = New System.Drawing.Point(220, 60)
        Me.RbtnDay00None.Name = "RbtnDay00None"
        Me.RbtnDay00None.Size = New System.Drawing.Size(59, 16)
        Me.RbtnDay00None.TabIndex = 5
        Me.RbtnDay00None.TabStop = True
        Me.RbtnDay00None.Text = "非出力"
        Me.RbtnDay00None.UseVisualStyleBackColor = False
        '
        'RbtnDay04Saled
        '
        Me.RbtnDay04Saled.AutoSize = True
        Me.RbtnDay04Saled.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay04Saled.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay04Saled.Location = New System.Drawing.Point(420, 20)
        Me.RbtnDay04Saled.Name = "RbtnDay04Saled"
        Me.RbtnDay04Saled.Size = New System.Drawing.Size(217, 16)
        Me.RbtnDay04Saled.TabIndex = 4
        Me.RbtnDay04Saled.TabStop = True
        Me.RbtnDay04Saled.Text = "売上計上日付(請求書、納品書の場合)"
        Me.RbtnDay04Saled.UseVisualStyleBackColor = False
        '
        'RbtnDay03Order
        '
        Me.RbtnDay03Order.AutoSize = True
        Me.RbtnDay03Order.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay03Order.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay03Order.Location = New System.Drawing.Point(20, 60)
        Me.RbtnDay03Order.Name = "RbtnDay03Order"
        Me.RbtnDay03Order.Size = New System.Drawing.Size(149, 16)
        Me.RbtnDay03Order.TabIndex = 3
        Me.RbtnDay03Order.TabStop = True
        Me.RbtnDay03Order.Text = "注文日付(納品書の場合)"
        Me.RbtnDay03Order.UseVisualStyleBackColor = False
        '
        'RbtnDay02Est
        '
        Me.RbtnDay02Est.AutoSize = True
        Me.RbtnDay02Est.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay02Est.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay02Est.Location = New System.Drawing.Point(220, 20)
        Me.RbtnDay02Est.Name = "RbtnDay02Est"
        Me.RbtnDay02Est.Size = New System.Drawing.Size(149, 16)
        Me.RbtnDay02Est.TabIndex = 2
        Me.RbtnDay02Est.TabStop = True
        Me.RbtnDay02Est.Text = "見積日付(見積書の場合)"
        Me.RbtnDay02Est.UseVisualStyleBackColor = False
        '
        'RbtnDay05Nohin
        '
        Me.RbtnDay05Nohin.AutoSize = True
        Me.RbtnDay05Nohin.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay05Nohin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay05Nohin.Location = New System.Drawing.Point(20, 40)
        Me.RbtnDay05Nohin.Name = "RbtnDay05Nohin"
        Me.RbtnDay05Nohin.Size = New System.Drawing.Size(602, 16)
        Me.RbtnDay05Nohin.TabIndex = 1
        Me.RbtnDay05Nohin.TabStop = True
        Me.RbtnDay05Nohin.Text = "納品予定日(納品書の場合 但し、納品予定日未設定時は売上計上日が売上計上日も未設定定時は注文日付を出力" & _
            ")"
        Me.RbtnDay05Nohin.UseVisualStyleBackColor = False
        '
        'RbtnDay01Sys
        '
        Me.RbtnDay01Sys.AutoSize = True
        Me.RbtnDay01Sys.BackColor = System.Drawing.Color.Transparent
        Me.RbtnDay01Sys.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnDay01Sys.Location = New System.Drawing.Point(20, 20)
        Me.RbtnDay01Sys.Name = "RbtnDay01Sys"
        Me.RbtnDay01Sys.Size = New System.Drawing.Size(85, 16)
        Me.RbtnDay01Sys.TabIndex = 0
        Me.RbtnDay01Sys.TabStop = True
        Me.RbtnDay01Sys.Text = "システム日付"
        Me.RbtnDay01Sys.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 445)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(596, 72)
        Me.Label4.TabIndex = 187
        Me.Label4.Text = "0=非出力" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1=システム日付" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2=見積日付" & _
            "(見積書の場合)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3=注文日付(納品書の場合)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4=売上計上" & _
            "日付(請求書、納品書の場合)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5=納品予定日(納品書の場合 但し、納品予定日未設定時は売上計上日が売上計上日も未設定定時は注" & _
            "文日付を出力)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label4.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RbtnAtena2)
        Me.GroupBox3.Controls.Add(Me.RbtnAtena1)
        Me.GroupBox3.Location = New System.Drawing.Point(60, 390)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(673, 48)
        Me.GroupBox3.TabIndex = 188
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "請求区分が請求先マスタの場合の出力宛名種類"
        '
        'RbtnAtena2
        '
        Me.RbtnAtena2.AutoSize = True
        Me.RbtnAtena2.BackColor = System.Drawing.Color.Transparent
        Me.RbtnAtena2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnAtena2.Location = New System.Drawing.Point(220, 20)
        Me.RbtnAtena2.Name = "RbtnAtena2"
        Me.RbtnAtena2.Size = New System.Drawing.Size(59, 16)
        Me.RbtnAtena2.TabIndex = 2
        Me.RbtnAtena2.TabStop = True
        Me.RbtnAtena2.Text = "顧客名"
        Me.RbtnAtena2.UseVisualStyleBackColor = False
        '
        'RbtnAtena1
        '
        Me.RbtnAtena1.AutoSize = True
        Me.RbtnAtena1.BackColor = System.Drawing.Color.Transparent
        Me.RbtnAtena1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbtnAtena1.Location = New System.Drawing.Point(20, 20)
        Me.RbtnAtena1.Name = "RbtnAtena1"
        Me.RbtnAtena1.Size = New System.Drawing.Size(71, 16)
        Me.RbtnAtena1.TabIndex = 0
        Me.RbtnAtena1.TabStop = True
        Me.RbtnAtena1.Text = "請求先名"
        Me.RbtnAtena1.UseVisualStyleBackColor = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Main"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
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
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnA3Est As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnA5Bill2Del As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnA2Bill1Del As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnA4Bill2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnA1Bill1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnA6Deli As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnH4Deli As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnH3Est As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnH2BillDeli As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnH1Bill As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnDay00None As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay04Saled As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay03Order As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay02Est As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay05Nohin As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay01Sys As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnAtena2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnAtena1 As System.Windows.Forms.RadioButton
End Class
