Partial Class faMainMenu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(faMainMenu))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.Btn1_04S = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Btn1_11S = New System.Windows.Forms.Button
        Me.Btn1_10S = New System.Windows.Forms.Button
        Me.Btn1_09S = New System.Windows.Forms.Button
        Me.Btn1_12 = New System.Windows.Forms.Button
        Me.Btn1_11 = New System.Windows.Forms.Button
        Me.Btn1_10 = New System.Windows.Forms.Button
        Me.Btn1_09 = New System.Windows.Forms.Button
        Me.lblBack1_3 = New System.Windows.Forms.Label
        Me.Btn1_08S = New System.Windows.Forms.Button
        Me.Btn1_07S = New System.Windows.Forms.Button
        Me.Btn1_06S = New System.Windows.Forms.Button
        Me.Btn1_05S = New System.Windows.Forms.Button
        Me.Btn1_08 = New System.Windows.Forms.Button
        Me.Btn1_07 = New System.Windows.Forms.Button
        Me.Btn1_06 = New System.Windows.Forms.Button
        Me.Btn1_05 = New System.Windows.Forms.Button
        Me.lblBack1_2 = New System.Windows.Forms.Label
        Me.Btn1_02S = New System.Windows.Forms.Button
        Me.Btn1_01S = New System.Windows.Forms.Button
        Me.Btn1_02 = New System.Windows.Forms.Button
        Me.Btn1_01 = New System.Windows.Forms.Button
        Me.lblBack1_1 = New System.Windows.Forms.Label
        Me.Btn1_03S = New System.Windows.Forms.Button
        Me.Btn1_04 = New System.Windows.Forms.Button
        Me.Btn1_03 = New System.Windows.Forms.Button
        Me.lblBack1_1b = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Btn2_11S = New System.Windows.Forms.Button
        Me.Btn2_10S = New System.Windows.Forms.Button
        Me.Btn2_09S = New System.Windows.Forms.Button
        Me.Btn2_08S = New System.Windows.Forms.Button
        Me.Btn2_07S = New System.Windows.Forms.Button
        Me.Btn2_06S = New System.Windows.Forms.Button
        Me.Btn2_05S = New System.Windows.Forms.Button
        Me.Btn2_04S = New System.Windows.Forms.Button
        Me.Btn2_03S = New System.Windows.Forms.Button
        Me.Btn2_02S = New System.Windows.Forms.Button
        Me.Btn2_01S = New System.Windows.Forms.Button
        Me.Btn2_12 = New System.Windows.Forms.Button
        Me.Btn2_11 = New System.Windows.Forms.Button
        Me.Btn2_10 = New System.Windows.Forms.Button
        Me.Btn2_09 = New System.Windows.Forms.Button
        Me.Btn2_08 = New System.Windows.Forms.Button
        Me.Btn2_07 = New System.Windows.Forms.Button
        Me.Btn2_06 = New System.Windows.Forms.Button
        Me.Btn2_05 = New System.Windows.Forms.Button
        Me.Btn2_04 = New System.Windows.Forms.Button
        Me.Btn2_03 = New System.Windows.Forms.Button
        Me.Btn2_02 = New System.Windows.Forms.Button
        Me.Btn2_01 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Btn3_11S = New System.Windows.Forms.Button
        Me.Btn3_10S = New System.Windows.Forms.Button
        Me.Btn3_09S = New System.Windows.Forms.Button
        Me.Btn3_08S = New System.Windows.Forms.Button
        Me.Btn3_07S = New System.Windows.Forms.Button
        Me.Btn3_06S = New System.Windows.Forms.Button
        Me.Btn3_05S = New System.Windows.Forms.Button
        Me.Btn3_04S = New System.Windows.Forms.Button
        Me.Btn3_03S = New System.Windows.Forms.Button
        Me.Btn3_02S = New System.Windows.Forms.Button
        Me.Btn3_01S = New System.Windows.Forms.Button
        Me.Btn3_12 = New System.Windows.Forms.Button
        Me.Btn3_11 = New System.Windows.Forms.Button
        Me.Btn3_10 = New System.Windows.Forms.Button
        Me.Btn3_09 = New System.Windows.Forms.Button
        Me.Btn3_08 = New System.Windows.Forms.Button
        Me.Btn3_07 = New System.Windows.Forms.Button
        Me.Btn3_06 = New System.Windows.Forms.Button
        Me.Btn3_05 = New System.Windows.Forms.Button
        Me.Btn3_04 = New System.Windows.Forms.Button
        Me.Btn3_03 = New System.Windows.Forms.Button
        Me.Btn3_02 = New System.Windows.Forms.Button
        Me.Btn3_01 = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Btn4_11S = New System.Windows.Forms.Button
        Me.Btn4_10S = New System.Windows.Forms.Button
        Me.Btn4_09S = New System.Windows.Forms.Button
        Me.Btn4_08S = New System.Windows.Forms.Button
        Me.Btn4_07S = New System.Windows.Forms.Button
        Me.Btn4_06S = New System.Windows.Forms.Button
        Me.Btn4_05S = New System.Windows.Forms.Button
        Me.Btn4_04S = New System.Windows.Forms.Button
        Me.Btn4_03S = New System.Windows.Forms.Button
        Me.Btn4_02S = New System.Windows.Forms.Button
        Me.Btn4_01S = New System.Windows.Forms.Button
        Me.Btn4_12 = New System.Windows.Forms.Button
        Me.Btn4_11 = New System.Windows.Forms.Button
        Me.Btn4_10 = New System.Windows.Forms.Button
        Me.Btn4_09 = New System.Windows.Forms.Button
        Me.Btn4_08 = New System.Windows.Forms.Button
        Me.Btn4_07 = New System.Windows.Forms.Button
        Me.Btn4_06 = New System.Windows.Forms.Button
        Me.Btn4_05 = New System.Windows.Forms.Button
        Me.Btn4_04 = New System.Windows.Forms.Button
        Me.Btn4_03 = New System.Windows.Forms.Button
        Me.Btn4_02 = New System.Windows.Forms.Button
        Me.Btn4_01 = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Btn5_11S = New System.Windows.Forms.Button
        Me.Btn5_10S = New System.Windows.Forms.Button
        Me.Btn5_09S = New System.Windows.Forms.Button
        Me.Btn5_08S = New System.Windows.Forms.Button
        Me.Btn5_07S = New System.Windows.Forms.Button
        Me.Btn5_06S = New System.Windows.Forms.Button
        Me.Btn5_05S = New System.Windows.Forms.Button
        Me.Btn5_04S = New System.Windows.Forms.Button
        Me.Btn5_03S = New System.Windows.Forms.Button
        Me.Btn5_02S = New System.Windows.Forms.Button
        Me.Btn5_01S = New System.Windows.Forms.Button
        Me.Btn5_12 = New System.Windows.Forms.Button
        Me.Btn5_11 = New System.Windows.Forms.Button
        Me.Btn5_10 = New System.Windows.Forms.Button
        Me.Btn5_09 = New System.Windows.Forms.Button
        Me.Btn5_08 = New System.Windows.Forms.Button
        Me.Btn5_07 = New System.Windows.Forms.Button
        Me.Btn5_06 = New System.Windows.Forms.Button
        Me.Btn5_05 = New System.Windows.Forms.Button
        Me.Btn5_04 = New System.Windows.Forms.Button
        Me.Btn5_03 = New System.Windows.Forms.Button
        Me.Btn5_02 = New System.Windows.Forms.Button
        Me.Btn5_01 = New System.Windows.Forms.Button
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Btn7_11S = New System.Windows.Forms.Button
        Me.Btn7_10S = New System.Windows.Forms.Button
        Me.Btn7_09S = New System.Windows.Forms.Button
        Me.Btn7_08S = New System.Windows.Forms.Button
        Me.Btn7_07S = New System.Windows.Forms.Button
        Me.Btn7_06S = New System.Windows.Forms.Button
        Me.Btn7_05S = New System.Windows.Forms.Button
        Me.Btn7_04S = New System.Windows.Forms.Button
        Me.Btn7_03S = New System.Windows.Forms.Button
        Me.Btn7_02S = New System.Windows.Forms.Button
        Me.Btn7_01S = New System.Windows.Forms.Button
        Me.Btn7_12 = New System.Windows.Forms.Button
        Me.Btn7_11 = New System.Windows.Forms.Button
        Me.Btn7_10 = New System.Windows.Forms.Button
        Me.Btn7_09 = New System.Windows.Forms.Button
        Me.Btn7_08 = New System.Windows.Forms.Button
        Me.Btn7_07 = New System.Windows.Forms.Button
        Me.Btn7_06 = New System.Windows.Forms.Button
        Me.Btn7_05 = New System.Windows.Forms.Button
        Me.Btn7_04 = New System.Windows.Forms.Button
        Me.Btn7_03 = New System.Windows.Forms.Button
        Me.Btn7_02 = New System.Windows.Forms.Button
        Me.Btn7_01 = New System.Windows.Forms.Button
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.lblHideCommand = New System.Windows.Forms.Label
        Me.Btn6_11S = New System.Windows.Forms.Button
        Me.Btn6_10S = New System.Windows.Forms.Button
        Me.Btn6_09S = New System.Windows.Forms.Button
        Me.Btn6_08S = New System.Windows.Forms.Button
        Me.Btn6_07S = New System.Windows.Forms.Button
        Me.Btn6_06S = New System.Windows.Forms.Button
        Me.Btn6_05S = New System.Windows.Forms.Button
        Me.Btn6_04S = New System.Windows.Forms.Button
        Me.Btn6_03S = New System.Windows.Forms.Button
        Me.Btn6_02S = New System.Windows.Forms.Button
        Me.Btn6_01S = New System.Windows.Forms.Button
        Me.Btn6_12 = New System.Windows.Forms.Button
        Me.Btn6_11 = New System.Windows.Forms.Button
        Me.Btn6_10 = New System.Windows.Forms.Button
        Me.Btn6_09 = New System.Windows.Forms.Button
        Me.Btn6_08 = New System.Windows.Forms.Button
        Me.Btn6_07 = New System.Windows.Forms.Button
        Me.Btn6_06 = New System.Windows.Forms.Button
        Me.Btn6_05 = New System.Windows.Forms.Button
        Me.Btn6_04 = New System.Windows.Forms.Button
        Me.Btn6_03 = New System.Windows.Forms.Button
        Me.Btn6_02 = New System.Windows.Forms.Button
        Me.Btn6_01 = New System.Windows.Forms.Button
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.lblVerInfo = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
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
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLicenseInfo = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(10, 120)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(775, 440)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Btn1_04S)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Btn1_11S)
        Me.TabPage1.Controls.Add(Me.Btn1_10S)
        Me.TabPage1.Controls.Add(Me.Btn1_09S)
        Me.TabPage1.Controls.Add(Me.Btn1_12)
        Me.TabPage1.Controls.Add(Me.Btn1_11)
        Me.TabPage1.Controls.Add(Me.Btn1_10)
        Me.TabPage1.Controls.Add(Me.Btn1_09)
        Me.TabPage1.Controls.Add(Me.lblBack1_3)
        Me.TabPage1.Controls.Add(Me.Btn1_08S)
        Me.TabPage1.Controls.Add(Me.Btn1_07S)
        Me.TabPage1.Controls.Add(Me.Btn1_06S)
        Me.TabPage1.Controls.Add(Me.Btn1_05S)
        Me.TabPage1.Controls.Add(Me.Btn1_08)
        Me.TabPage1.Controls.Add(Me.Btn1_07)
        Me.TabPage1.Controls.Add(Me.Btn1_06)
        Me.TabPage1.Controls.Add(Me.Btn1_05)
        Me.TabPage1.Controls.Add(Me.lblBack1_2)
        Me.TabPage1.Controls.Add(Me.Btn1_02S)
        Me.TabPage1.Controls.Add(Me.Btn1_01S)
        Me.TabPage1.Controls.Add(Me.Btn1_02)
        Me.TabPage1.Controls.Add(Me.Btn1_01)
        Me.TabPage1.Controls.Add(Me.lblBack1_1)
        Me.TabPage1.Controls.Add(Me.Btn1_03S)
        Me.TabPage1.Controls.Add(Me.Btn1_04)
        Me.TabPage1.Controls.Add(Me.Btn1_03)
        Me.TabPage1.Controls.Add(Me.lblBack1_1b)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(767, 415)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "CTRL+F1:データ入力"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(503, 92)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(15, 18)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Btn1_04S
        '
        Me.Btn1_04S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_04S.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_04S.Location = New System.Drawing.Point(20, 360)
        Me.Btn1_04S.Name = "Btn1_04S"
        Me.Btn1_04S.Size = New System.Drawing.Size(200, 45)
        Me.Btn1_04S.TabIndex = 15
        Me.Btn1_04S.Text = "SHIFT+F4:車販入金管理"
        Me.Btn1_04S.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(10, 357)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(220, 50)
        Me.Label3.TabIndex = 27
        '
        'Btn1_11S
        '
        Me.Btn1_11S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_11S.ForeColor = System.Drawing.Color.Blue
        Me.Btn1_11S.Location = New System.Drawing.Point(540, 260)
        Me.Btn1_11S.Name = "Btn1_11S"
        Me.Btn1_11S.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_11S.TabIndex = 22
        Me.Btn1_11S.Text = "SHIFT+F11:オンラインヘルプ"
        Me.Btn1_11S.UseVisualStyleBackColor = True
        '
        'Btn1_10S
        '
        Me.Btn1_10S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_10S.Location = New System.Drawing.Point(540, 160)
        Me.Btn1_10S.Name = "Btn1_10S"
        Me.Btn1_10S.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_10S.TabIndex = 21
        Me.Btn1_10S.Text = "SHIFT+F10:お問合せ"
        Me.Btn1_10S.UseVisualStyleBackColor = True
        '
        'Btn1_09S
        '
        Me.Btn1_09S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_09S.ForeColor = System.Drawing.Color.Blue
        Me.Btn1_09S.Location = New System.Drawing.Point(540, 60)
        Me.Btn1_09S.Name = "Btn1_09S"
        Me.Btn1_09S.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_09S.TabIndex = 20
        Me.Btn1_09S.Text = "SHIFT+F9:重量税照会"
        Me.Btn1_09S.UseVisualStyleBackColor = True
        '
        'Btn1_12
        '
        Me.Btn1_12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_12.Location = New System.Drawing.Point(540, 310)
        Me.Btn1_12.Name = "Btn1_12"
        Me.Btn1_12.Size = New System.Drawing.Size(200, 80)
        Me.Btn1_12.TabIndex = 11
        Me.Btn1_12.Text = "Button9"
        Me.Btn1_12.UseVisualStyleBackColor = True
        '
        'Btn1_11
        '
        Me.Btn1_11.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_11.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_11.Location = New System.Drawing.Point(540, 210)
        Me.Btn1_11.Name = "Btn1_11"
        Me.Btn1_11.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_11.TabIndex = 10
        Me.Btn1_11.Text = "F11:オフラインヘルプ"
        Me.Btn1_11.UseVisualStyleBackColor = True
        '
        'Btn1_10
        '
        Me.Btn1_10.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_10.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_10.Location = New System.Drawing.Point(540, 110)
        Me.Btn1_10.Name = "Btn1_10"
        Me.Btn1_10.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_10.TabIndex = 9
        Me.Btn1_10.Text = "F10:リサイクルシステムサイト"
        Me.Btn1_10.UseVisualStyleBackColor = True
        '
        'Btn1_09
        '
        Me.Btn1_09.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_09.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_09.Location = New System.Drawing.Point(540, 10)
        Me.Btn1_09.Name = "Btn1_09"
        Me.Btn1_09.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_09.TabIndex = 8
        Me.Btn1_09.Text = "F9:郵便番号辞書照会"
        Me.Btn1_09.UseVisualStyleBackColor = True
        '
        'lblBack1_3
        '
        Me.lblBack1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBack1_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBack1_3.Enabled = False
        Me.lblBack1_3.Location = New System.Drawing.Point(530, 5)
        Me.lblBack1_3.Name = "lblBack1_3"
        Me.lblBack1_3.Size = New System.Drawing.Size(220, 300)
        Me.lblBack1_3.TabIndex = 25
        '
        'Btn1_08S
        '
        Me.Btn1_08S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_08S.ForeColor = System.Drawing.Color.Blue
        Me.Btn1_08S.Location = New System.Drawing.Point(280, 360)
        Me.Btn1_08S.Name = "Btn1_08S"
        Me.Btn1_08S.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_08S.TabIndex = 19
        Me.Btn1_08S.Text = "SHIFT+F8:入金変更"
        Me.Btn1_08S.UseVisualStyleBackColor = True
        '
        'Btn1_07S
        '
        Me.Btn1_07S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_07S.ForeColor = System.Drawing.Color.Blue
        Me.Btn1_07S.Location = New System.Drawing.Point(280, 260)
        Me.Btn1_07S.Name = "Btn1_07S"
        Me.Btn1_07S.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_07S.TabIndex = 18
        Me.Btn1_07S.Text = "SHIFT+F7:売上変更"
        Me.Btn1_07S.UseVisualStyleBackColor = True
        '
        'Btn1_06S
        '
        Me.Btn1_06S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_06S.ForeColor = System.Drawing.Color.Blue
        Me.Btn1_06S.Location = New System.Drawing.Point(280, 160)
        Me.Btn1_06S.Name = "Btn1_06S"
        Me.Btn1_06S.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_06S.TabIndex = 17
        Me.Btn1_06S.Text = "SHIFT+F6:受注変更"
        Me.Btn1_06S.UseVisualStyleBackColor = True
        '
        'Btn1_05S
        '
        Me.Btn1_05S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_05S.ForeColor = System.Drawing.Color.Blue
        Me.Btn1_05S.Location = New System.Drawing.Point(280, 60)
        Me.Btn1_05S.Name = "Btn1_05S"
        Me.Btn1_05S.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_05S.TabIndex = 16
        Me.Btn1_05S.Text = "SHIFT+F5:見積変更"
        Me.Btn1_05S.UseVisualStyleBackColor = True
        '
        'Btn1_08
        '
        Me.Btn1_08.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_08.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_08.Location = New System.Drawing.Point(280, 310)
        Me.Btn1_08.Name = "Btn1_08"
        Me.Btn1_08.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_08.TabIndex = 7
        Me.Btn1_08.Text = "F8:入金入力"
        Me.Btn1_08.UseVisualStyleBackColor = True
        '
        'Btn1_07
        '
        Me.Btn1_07.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_07.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_07.Location = New System.Drawing.Point(280, 210)
        Me.Btn1_07.Name = "Btn1_07"
        Me.Btn1_07.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_07.TabIndex = 6
        Me.Btn1_07.Text = "F7:売上入力"
        Me.Btn1_07.UseVisualStyleBackColor = True
        '
        'Btn1_06
        '
        Me.Btn1_06.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_06.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_06.Location = New System.Drawing.Point(280, 110)
        Me.Btn1_06.Name = "Btn1_06"
        Me.Btn1_06.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_06.TabIndex = 5
        Me.Btn1_06.Text = "F6:受注入力"
        Me.Btn1_06.UseVisualStyleBackColor = True
        '
        'Btn1_05
        '
        Me.Btn1_05.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_05.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_05.Location = New System.Drawing.Point(280, 10)
        Me.Btn1_05.Name = "Btn1_05"
        Me.Btn1_05.Size = New System.Drawing.Size(200, 40)
        Me.Btn1_05.TabIndex = 4
        Me.Btn1_05.Text = "F5:新規作成"
        Me.Btn1_05.UseVisualStyleBackColor = True
        '
        'lblBack1_2
        '
        Me.lblBack1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBack1_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBack1_2.Enabled = False
        Me.lblBack1_2.Location = New System.Drawing.Point(270, 5)
        Me.lblBack1_2.Name = "lblBack1_2"
        Me.lblBack1_2.Size = New System.Drawing.Size(220, 400)
        Me.lblBack1_2.TabIndex = 24
        '
        'Btn1_02S
        '
        Me.Btn1_02S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_02S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn1_02S.Image = CType(resources.GetObject("Btn1_02S.Image"), System.Drawing.Image)
        Me.Btn1_02S.Location = New System.Drawing.Point(20, 160)
        Me.Btn1_02S.Name = "Btn1_02S"
        Me.Btn1_02S.Size = New System.Drawing.Size(200, 45)
        Me.Btn1_02S.TabIndex = 13
        Me.Btn1_02S.UseVisualStyleBackColor = True
        '
        'Btn1_01S
        '
        Me.Btn1_01S.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_01S.ForeColor = System.Drawing.Color.Blue
        Me.Btn1_01S.Image = CType(resources.GetObject("Btn1_01S.Image"), System.Drawing.Image)
        Me.Btn1_01S.Location = New System.Drawing.Point(20, 60)
        Me.Btn1_01S.Name = "Btn1_01S"
        Me.Btn1_01S.Size = New System.Drawing.Size(200, 45)
        Me.Btn1_01S.TabIndex = 12
        Me.Btn1_01S.UseVisualStyleBackColor = True
        '
        'Btn1_02
        '
        Me.Btn1_02.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_02.ForeColor = System.Drawing.Color.Navy
        Me.Btn1_02.Location = New System.Drawing.Point(20, 110)
        Me.Btn1_02.Name = "Btn1_02"
        Me.Btn1_02.Size = New System.Drawing.Size(200, 45)
        Me.Btn1_02.TabIndex = 1
        Me.Btn1_02.Text = "F2:車販見積データ変更"
        Me.Btn1_02.UseVisualStyleBackColor = True
        '
        'Btn1_01
        '
        Me.Btn1_01.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_01.ForeColor = System.Drawing.Color.Blue
        Me.Btn1_01.Image = CType(resources.GetObject("Btn1_01.Image"), System.Drawing.Image)
        Me.Btn1_01.Location = New System.Drawing.Point(20, 10)
        Me.Btn1_01.Name = "Btn1_01"
        Me.Btn1_01.Size = New System.Drawing.Size(200, 45)
        Me.Btn1_01.TabIndex = 0
        Me.Btn1_01.UseVisualStyleBackColor = True
        '
        'lblBack1_1
        '
        Me.lblBack1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBack1_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBack1_1.Enabled = False
        Me.lblBack1_1.Location = New System.Drawing.Point(10, 5)
        Me.lblBack1_1.Name = "lblBack1_1"
        Me.lblBack1_1.Size = New System.Drawing.Size(220, 153)
        Me.lblBack1_1.TabIndex = 23
        '
        'Btn1_03S
        '
        Me.Btn1_03S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_03S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn1_03S.Image = CType(resources.GetObject("Btn1_03S.Image"), System.Drawing.Image)
        Me.Btn1_03S.Location = New System.Drawing.Point(20, 260)
        Me.Btn1_03S.Name = "Btn1_03S"
        Me.Btn1_03S.Size = New System.Drawing.Size(200, 45)
        Me.Btn1_03S.TabIndex = 14
        Me.Btn1_03S.UseVisualStyleBackColor = True
        '
        'Btn1_04
        '
        Me.Btn1_04.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_04.ForeColor = System.Drawing.Color.Maroon
        Me.Btn1_04.Location = New System.Drawing.Point(20, 310)
        Me.Btn1_04.Name = "Btn1_04"
        Me.Btn1_04.Size = New System.Drawing.Size(200, 45)
        Me.Btn1_04.TabIndex = 3
        Me.Btn1_04.Text = "F4:車販注文データ変更"
        Me.Btn1_04.UseVisualStyleBackColor = True
        '
        'Btn1_03
        '
        Me.Btn1_03.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn1_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn1_03.Image = CType(resources.GetObject("Btn1_03.Image"), System.Drawing.Image)
        Me.Btn1_03.Location = New System.Drawing.Point(20, 210)
        Me.Btn1_03.Name = "Btn1_03"
        Me.Btn1_03.Size = New System.Drawing.Size(200, 45)
        Me.Btn1_03.TabIndex = 2
        Me.Btn1_03.UseVisualStyleBackColor = True
        '
        'lblBack1_1b
        '
        Me.lblBack1_1b.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblBack1_1b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBack1_1b.Enabled = False
        Me.lblBack1_1b.Location = New System.Drawing.Point(10, 153)
        Me.lblBack1_1b.Name = "lblBack1_1b"
        Me.lblBack1_1b.Size = New System.Drawing.Size(220, 206)
        Me.lblBack1_1b.TabIndex = 26
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.Btn2_11S)
        Me.TabPage2.Controls.Add(Me.Btn2_10S)
        Me.TabPage2.Controls.Add(Me.Btn2_09S)
        Me.TabPage2.Controls.Add(Me.Btn2_08S)
        Me.TabPage2.Controls.Add(Me.Btn2_07S)
        Me.TabPage2.Controls.Add(Me.Btn2_06S)
        Me.TabPage2.Controls.Add(Me.Btn2_05S)
        Me.TabPage2.Controls.Add(Me.Btn2_04S)
        Me.TabPage2.Controls.Add(Me.Btn2_03S)
        Me.TabPage2.Controls.Add(Me.Btn2_02S)
        Me.TabPage2.Controls.Add(Me.Btn2_01S)
        Me.TabPage2.Controls.Add(Me.Btn2_12)
        Me.TabPage2.Controls.Add(Me.Btn2_11)
        Me.TabPage2.Controls.Add(Me.Btn2_10)
        Me.TabPage2.Controls.Add(Me.Btn2_09)
        Me.TabPage2.Controls.Add(Me.Btn2_08)
        Me.TabPage2.Controls.Add(Me.Btn2_07)
        Me.TabPage2.Controls.Add(Me.Btn2_06)
        Me.TabPage2.Controls.Add(Me.Btn2_05)
        Me.TabPage2.Controls.Add(Me.Btn2_04)
        Me.TabPage2.Controls.Add(Me.Btn2_03)
        Me.TabPage2.Controls.Add(Me.Btn2_02)
        Me.TabPage2.Controls.Add(Me.Btn2_01)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(767, 415)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "CTRL+F2:各種設定1"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Btn2_11S
        '
        Me.Btn2_11S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_11S.ForeColor = System.Drawing.Color.Green
        Me.Btn2_11S.Location = New System.Drawing.Point(548, 240)
        Me.Btn2_11S.Name = "Btn2_11S"
        Me.Btn2_11S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_11S.TabIndex = 34
        Me.Btn2_11S.Text = "SHIFT+F11:自賠責データ更新"
        Me.Btn2_11S.UseVisualStyleBackColor = True
        '
        'Btn2_10S
        '
        Me.Btn2_10S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_10S.ForeColor = System.Drawing.Color.Green
        Me.Btn2_10S.Location = New System.Drawing.Point(548, 160)
        Me.Btn2_10S.Name = "Btn2_10S"
        Me.Btn2_10S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_10S.TabIndex = 33
        Me.Btn2_10S.UseVisualStyleBackColor = True
        '
        'Btn2_09S
        '
        Me.Btn2_09S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_09S.ForeColor = System.Drawing.Color.Green
        Me.Btn2_09S.Location = New System.Drawing.Point(548, 80)
        Me.Btn2_09S.Name = "Btn2_09S"
        Me.Btn2_09S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_09S.TabIndex = 32
        Me.Btn2_09S.Text = "SHIFT+F9:重量税設定"
        Me.Btn2_09S.UseVisualStyleBackColor = True
        '
        'Btn2_08S
        '
        Me.Btn2_08S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_08S.Location = New System.Drawing.Point(288, 320)
        Me.Btn2_08S.Name = "Btn2_08S"
        Me.Btn2_08S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_08S.TabIndex = 31
        Me.Btn2_08S.Text = "SHIFT+F8:任意保険運転者限定種類設定"
        Me.Btn2_08S.UseVisualStyleBackColor = True
        '
        'Btn2_07S
        '
        Me.Btn2_07S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_07S.Location = New System.Drawing.Point(288, 240)
        Me.Btn2_07S.Name = "Btn2_07S"
        Me.Btn2_07S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_07S.TabIndex = 30
        Me.Btn2_07S.Text = "SHIFT+F7:割賦手数料設定"
        Me.Btn2_07S.UseVisualStyleBackColor = True
        '
        'Btn2_06S
        '
        Me.Btn2_06S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_06S.Location = New System.Drawing.Point(288, 160)
        Me.Btn2_06S.Name = "Btn2_06S"
        Me.Btn2_06S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_06S.TabIndex = 29
        Me.Btn2_06S.Text = "SHIFT+F6:排気量単位設定"
        Me.Btn2_06S.UseVisualStyleBackColor = True
        '
        'Btn2_05S
        '
        Me.Btn2_05S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_05S.Location = New System.Drawing.Point(288, 80)
        Me.Btn2_05S.Name = "Btn2_05S"
        Me.Btn2_05S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_05S.TabIndex = 28
        Me.Btn2_05S.Text = "SHIFT+F5:付属品設定"
        Me.Btn2_05S.UseVisualStyleBackColor = True
        '
        'Btn2_04S
        '
        Me.Btn2_04S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_04S.ForeColor = System.Drawing.Color.Green
        Me.Btn2_04S.Location = New System.Drawing.Point(28, 320)
        Me.Btn2_04S.Name = "Btn2_04S"
        Me.Btn2_04S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_04S.TabIndex = 27
        Me.Btn2_04S.Text = "SHIFT+F4:自賠責データ設定"
        Me.Btn2_04S.UseVisualStyleBackColor = True
        '
        'Btn2_03S
        '
        Me.Btn2_03S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_03S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn2_03S.Location = New System.Drawing.Point(28, 240)
        Me.Btn2_03S.Name = "Btn2_03S"
        Me.Btn2_03S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_03S.TabIndex = 26
        Me.Btn2_03S.Text = "SHIFT+F3:社名出力体裁設定(車販注文書専用用紙)"
        Me.Btn2_03S.UseVisualStyleBackColor = True
        '
        'Btn2_02S
        '
        Me.Btn2_02S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_02S.ForeColor = System.Drawing.Color.Navy
        Me.Btn2_02S.Location = New System.Drawing.Point(28, 160)
        Me.Btn2_02S.Name = "Btn2_02S"
        Me.Btn2_02S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_02S.TabIndex = 25
        Me.Btn2_02S.Text = "SHIFT+F2:社名出力体裁設定(車販見積書専用用紙)"
        Me.Btn2_02S.UseVisualStyleBackColor = True
        '
        'Btn2_01S
        '
        Me.Btn2_01S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_01S.Location = New System.Drawing.Point(28, 80)
        Me.Btn2_01S.Name = "Btn2_01S"
        Me.Btn2_01S.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_01S.TabIndex = 24
        Me.Btn2_01S.Text = "見積書・注文書出力詳細及び初期値等設定(SHIFT+F1)"
        Me.Btn2_01S.UseVisualStyleBackColor = True
        '
        'Btn2_12
        '
        Me.Btn2_12.Location = New System.Drawing.Point(548, 286)
        Me.Btn2_12.Name = "Btn2_12"
        Me.Btn2_12.Size = New System.Drawing.Size(200, 80)
        Me.Btn2_12.TabIndex = 23
        Me.Btn2_12.Text = "Button9"
        Me.Btn2_12.UseVisualStyleBackColor = True
        '
        'Btn2_11
        '
        Me.Btn2_11.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_11.Location = New System.Drawing.Point(548, 206)
        Me.Btn2_11.Name = "Btn2_11"
        Me.Btn2_11.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_11.TabIndex = 22
        Me.Btn2_11.Text = "F11:仕入車両設定"
        Me.Btn2_11.UseVisualStyleBackColor = True
        '
        'Btn2_10
        '
        Me.Btn2_10.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_10.Location = New System.Drawing.Point(548, 126)
        Me.Btn2_10.Name = "Btn2_10"
        Me.Btn2_10.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_10.TabIndex = 21
        Me.Btn2_10.Text = "F10:諸経費既定値設定"
        Me.Btn2_10.UseVisualStyleBackColor = True
        '
        'Btn2_09
        '
        Me.Btn2_09.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_09.Location = New System.Drawing.Point(548, 46)
        Me.Btn2_09.Name = "Btn2_09"
        Me.Btn2_09.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_09.TabIndex = 20
        Me.Btn2_09.Text = "F9:車名・車種設定"
        Me.Btn2_09.UseVisualStyleBackColor = True
        '
        'Btn2_08
        '
        Me.Btn2_08.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_08.Location = New System.Drawing.Point(288, 286)
        Me.Btn2_08.Name = "Btn2_08"
        Me.Btn2_08.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_08.TabIndex = 19
        Me.Btn2_08.Text = "F8:任意保険種類設定"
        Me.Btn2_08.UseVisualStyleBackColor = True
        '
        'Btn2_07
        '
        Me.Btn2_07.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_07.Location = New System.Drawing.Point(288, 206)
        Me.Btn2_07.Name = "Btn2_07"
        Me.Btn2_07.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_07.TabIndex = 18
        Me.Btn2_07.Text = "F7:変速器設定"
        Me.Btn2_07.UseVisualStyleBackColor = True
        '
        'Btn2_06
        '
        Me.Btn2_06.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_06.Location = New System.Drawing.Point(288, 126)
        Me.Btn2_06.Name = "Btn2_06"
        Me.Btn2_06.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_06.TabIndex = 17
        Me.Btn2_06.Text = "F6:装備品種類設定"
        Me.Btn2_06.UseVisualStyleBackColor = True
        '
        'Btn2_05
        '
        Me.Btn2_05.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_05.Location = New System.Drawing.Point(288, 46)
        Me.Btn2_05.Name = "Btn2_05"
        Me.Btn2_05.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_05.TabIndex = 16
        Me.Btn2_05.Text = "F5:陸運局設定"
        Me.Btn2_05.UseVisualStyleBackColor = True
        '
        'Btn2_04
        '
        Me.Btn2_04.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_04.ForeColor = System.Drawing.Color.Green
        Me.Btn2_04.Location = New System.Drawing.Point(28, 286)
        Me.Btn2_04.Name = "Btn2_04"
        Me.Btn2_04.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_04.TabIndex = 15
        Me.Btn2_04.Text = "F4:自動車税額設定"
        Me.Btn2_04.UseVisualStyleBackColor = True
        '
        'Btn2_03
        '
        Me.Btn2_03.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn2_03.Location = New System.Drawing.Point(28, 206)
        Me.Btn2_03.Name = "Btn2_03"
        Me.Btn2_03.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_03.TabIndex = 14
        Me.Btn2_03.Text = "F3:社名出力体裁設定(車販注文書白紙)"
        Me.Btn2_03.UseVisualStyleBackColor = True
        '
        'Btn2_02
        '
        Me.Btn2_02.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_02.ForeColor = System.Drawing.Color.Navy
        Me.Btn2_02.Location = New System.Drawing.Point(28, 126)
        Me.Btn2_02.Name = "Btn2_02"
        Me.Btn2_02.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_02.TabIndex = 13
        Me.Btn2_02.Text = "F2:社名出力体裁設定(車販見積書白紙)"
        Me.Btn2_02.UseVisualStyleBackColor = True
        '
        'Btn2_01
        '
        Me.Btn2_01.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn2_01.Location = New System.Drawing.Point(28, 46)
        Me.Btn2_01.Name = "Btn2_01"
        Me.Btn2_01.Size = New System.Drawing.Size(200, 40)
        Me.Btn2_01.TabIndex = 12
        Me.Btn2_01.Text = "F1:車販関係余白等詳細設定"
        Me.Btn2_01.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.Btn3_11S)
        Me.TabPage3.Controls.Add(Me.Btn3_10S)
        Me.TabPage3.Controls.Add(Me.Btn3_09S)
        Me.TabPage3.Controls.Add(Me.Btn3_08S)
        Me.TabPage3.Controls.Add(Me.Btn3_07S)
        Me.TabPage3.Controls.Add(Me.Btn3_06S)
        Me.TabPage3.Controls.Add(Me.Btn3_05S)
        Me.TabPage3.Controls.Add(Me.Btn3_04S)
        Me.TabPage3.Controls.Add(Me.Btn3_03S)
        Me.TabPage3.Controls.Add(Me.Btn3_02S)
        Me.TabPage3.Controls.Add(Me.Btn3_01S)
        Me.TabPage3.Controls.Add(Me.Btn3_12)
        Me.TabPage3.Controls.Add(Me.Btn3_11)
        Me.TabPage3.Controls.Add(Me.Btn3_10)
        Me.TabPage3.Controls.Add(Me.Btn3_09)
        Me.TabPage3.Controls.Add(Me.Btn3_08)
        Me.TabPage3.Controls.Add(Me.Btn3_07)
        Me.TabPage3.Controls.Add(Me.Btn3_06)
        Me.TabPage3.Controls.Add(Me.Btn3_05)
        Me.TabPage3.Controls.Add(Me.Btn3_04)
        Me.TabPage3.Controls.Add(Me.Btn3_03)
        Me.TabPage3.Controls.Add(Me.Btn3_02)
        Me.TabPage3.Controls.Add(Me.Btn3_01)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(767, 415)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "CTRL+F3:各種設定2"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Btn3_11S
        '
        Me.Btn3_11S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_11S.Location = New System.Drawing.Point(548, 240)
        Me.Btn3_11S.Name = "Btn3_11S"
        Me.Btn3_11S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_11S.TabIndex = 34
        Me.Btn3_11S.Text = "SHIFT+F11:排気量予備要否設定"
        Me.Btn3_11S.UseVisualStyleBackColor = True
        '
        'Btn3_10S
        '
        Me.Btn3_10S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_10S.Location = New System.Drawing.Point(548, 160)
        Me.Btn3_10S.Name = "Btn3_10S"
        Me.Btn3_10S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_10S.TabIndex = 33
        Me.Btn3_10S.Text = "x"
        Me.Btn3_10S.UseVisualStyleBackColor = True
        '
        'Btn3_09S
        '
        Me.Btn3_09S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_09S.Location = New System.Drawing.Point(548, 80)
        Me.Btn3_09S.Name = "Btn3_09S"
        Me.Btn3_09S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_09S.TabIndex = 32
        Me.Btn3_09S.Text = "x"
        Me.Btn3_09S.UseVisualStyleBackColor = True
        '
        'Btn3_08S
        '
        Me.Btn3_08S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_08S.Location = New System.Drawing.Point(288, 320)
        Me.Btn3_08S.Name = "Btn3_08S"
        Me.Btn3_08S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_08S.TabIndex = 31
        Me.Btn3_08S.Text = "x"
        Me.Btn3_08S.UseVisualStyleBackColor = True
        '
        'Btn3_07S
        '
        Me.Btn3_07S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_07S.Location = New System.Drawing.Point(288, 240)
        Me.Btn3_07S.Name = "Btn3_07S"
        Me.Btn3_07S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_07S.TabIndex = 30
        Me.Btn3_07S.Text = "x"
        Me.Btn3_07S.UseVisualStyleBackColor = True
        '
        'Btn3_06S
        '
        Me.Btn3_06S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_06S.Location = New System.Drawing.Point(288, 160)
        Me.Btn3_06S.Name = "Btn3_06S"
        Me.Btn3_06S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_06S.TabIndex = 29
        Me.Btn3_06S.Text = "x"
        Me.Btn3_06S.UseVisualStyleBackColor = True
        '
        'Btn3_05S
        '
        Me.Btn3_05S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_05S.Location = New System.Drawing.Point(288, 80)
        Me.Btn3_05S.Name = "Btn3_05S"
        Me.Btn3_05S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_05S.TabIndex = 28
        Me.Btn3_05S.Text = "SHIFT+F5:販売品マスタ分類２設定"
        Me.Btn3_05S.UseVisualStyleBackColor = True
        '
        'Btn3_04S
        '
        Me.Btn3_04S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_04S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn3_04S.Location = New System.Drawing.Point(28, 320)
        Me.Btn3_04S.Name = "Btn3_04S"
        Me.Btn3_04S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_04S.TabIndex = 27
        Me.Btn3_04S.Text = "x"
        Me.Btn3_04S.UseVisualStyleBackColor = True
        '
        'Btn3_03S
        '
        Me.Btn3_03S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_03S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn3_03S.Location = New System.Drawing.Point(28, 240)
        Me.Btn3_03S.Name = "Btn3_03S"
        Me.Btn3_03S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_03S.TabIndex = 26
        Me.Btn3_03S.Text = "x"
        Me.Btn3_03S.UseVisualStyleBackColor = True
        '
        'Btn3_02S
        '
        Me.Btn3_02S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_02S.ForeColor = System.Drawing.Color.Green
        Me.Btn3_02S.Location = New System.Drawing.Point(28, 160)
        Me.Btn3_02S.Name = "Btn3_02S"
        Me.Btn3_02S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_02S.TabIndex = 25
        Me.Btn3_02S.Text = "x"
        Me.Btn3_02S.UseVisualStyleBackColor = True
        '
        'Btn3_01S
        '
        Me.Btn3_01S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_01S.Location = New System.Drawing.Point(28, 80)
        Me.Btn3_01S.Name = "Btn3_01S"
        Me.Btn3_01S.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_01S.TabIndex = 24
        Me.Btn3_01S.Text = "x"
        Me.Btn3_01S.UseVisualStyleBackColor = True
        '
        'Btn3_12
        '
        Me.Btn3_12.Location = New System.Drawing.Point(548, 286)
        Me.Btn3_12.Name = "Btn3_12"
        Me.Btn3_12.Size = New System.Drawing.Size(200, 80)
        Me.Btn3_12.TabIndex = 23
        Me.Btn3_12.Text = "Button9"
        Me.Btn3_12.UseVisualStyleBackColor = True
        '
        'Btn3_11
        '
        Me.Btn3_11.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_11.Location = New System.Drawing.Point(548, 206)
        Me.Btn3_11.Name = "Btn3_11"
        Me.Btn3_11.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_11.TabIndex = 22
        Me.Btn3_11.Text = "F11:消費税等設定"
        Me.Btn3_11.UseVisualStyleBackColor = True
        '
        'Btn3_10
        '
        Me.Btn3_10.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_10.Location = New System.Drawing.Point(548, 126)
        Me.Btn3_10.Name = "Btn3_10"
        Me.Btn3_10.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_10.TabIndex = 21
        Me.Btn3_10.Text = "F10:社名住所設定"
        Me.Btn3_10.UseVisualStyleBackColor = True
        '
        'Btn3_09
        '
        Me.Btn3_09.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_09.Location = New System.Drawing.Point(548, 46)
        Me.Btn3_09.Name = "Btn3_09"
        Me.Btn3_09.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_09.TabIndex = 20
        Me.Btn3_09.Text = "F9:担当者設定"
        Me.Btn3_09.UseVisualStyleBackColor = True
        '
        'Btn3_08
        '
        Me.Btn3_08.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_08.Location = New System.Drawing.Point(288, 286)
        Me.Btn3_08.Name = "Btn3_08"
        Me.Btn3_08.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_08.TabIndex = 19
        Me.Btn3_08.Text = "F8:顧客車両設定"
        Me.Btn3_08.UseVisualStyleBackColor = True
        '
        'Btn3_07
        '
        Me.Btn3_07.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_07.Location = New System.Drawing.Point(288, 206)
        Me.Btn3_07.Name = "Btn3_07"
        Me.Btn3_07.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_07.TabIndex = 18
        Me.Btn3_07.Text = "F7:顧客マスタ設定"
        Me.Btn3_07.UseVisualStyleBackColor = True
        '
        'Btn3_06
        '
        Me.Btn3_06.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_06.Location = New System.Drawing.Point(288, 126)
        Me.Btn3_06.Name = "Btn3_06"
        Me.Btn3_06.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_06.TabIndex = 17
        Me.Btn3_06.Text = "F6:単位マスタ設定"
        Me.Btn3_06.UseVisualStyleBackColor = True
        '
        'Btn3_05
        '
        Me.Btn3_05.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_05.Location = New System.Drawing.Point(288, 46)
        Me.Btn3_05.Name = "Btn3_05"
        Me.Btn3_05.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_05.TabIndex = 16
        Me.Btn3_05.Text = "F5:販売品マスタ設定"
        Me.Btn3_05.UseVisualStyleBackColor = True
        '
        'Btn3_04
        '
        Me.Btn3_04.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn3_04.Location = New System.Drawing.Point(28, 286)
        Me.Btn3_04.Name = "Btn3_04"
        Me.Btn3_04.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_04.TabIndex = 15
        Me.Btn3_04.Text = "x"
        Me.Btn3_04.UseVisualStyleBackColor = True
        '
        'Btn3_03
        '
        Me.Btn3_03.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_03.ForeColor = System.Drawing.Color.Blue
        Me.Btn3_03.Location = New System.Drawing.Point(28, 206)
        Me.Btn3_03.Name = "Btn3_03"
        Me.Btn3_03.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_03.TabIndex = 14
        Me.Btn3_03.Text = "F3:社名出力体裁設定(整備用納品書)"
        Me.Btn3_03.UseVisualStyleBackColor = True
        '
        'Btn3_02
        '
        Me.Btn3_02.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_02.ForeColor = System.Drawing.Color.Green
        Me.Btn3_02.Location = New System.Drawing.Point(28, 126)
        Me.Btn3_02.Name = "Btn3_02"
        Me.Btn3_02.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_02.TabIndex = 13
        Me.Btn3_02.Text = "F2:社名出力体裁設定(整備用見積書)"
        Me.Btn3_02.UseVisualStyleBackColor = True
        '
        'Btn3_01
        '
        Me.Btn3_01.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn3_01.ForeColor = System.Drawing.Color.Navy
        Me.Btn3_01.Location = New System.Drawing.Point(28, 46)
        Me.Btn3_01.Name = "Btn3_01"
        Me.Btn3_01.Size = New System.Drawing.Size(200, 40)
        Me.Btn3_01.TabIndex = 12
        Me.Btn3_01.Text = "F1:販売・整備余白等詳細設定"
        Me.Btn3_01.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Btn4_11S)
        Me.TabPage4.Controls.Add(Me.Btn4_10S)
        Me.TabPage4.Controls.Add(Me.Btn4_09S)
        Me.TabPage4.Controls.Add(Me.Btn4_08S)
        Me.TabPage4.Controls.Add(Me.Btn4_07S)
        Me.TabPage4.Controls.Add(Me.Btn4_06S)
        Me.TabPage4.Controls.Add(Me.Btn4_05S)
        Me.TabPage4.Controls.Add(Me.Btn4_04S)
        Me.TabPage4.Controls.Add(Me.Btn4_03S)
        Me.TabPage4.Controls.Add(Me.Btn4_02S)
        Me.TabPage4.Controls.Add(Me.Btn4_01S)
        Me.TabPage4.Controls.Add(Me.Btn4_12)
        Me.TabPage4.Controls.Add(Me.Btn4_11)
        Me.TabPage4.Controls.Add(Me.Btn4_10)
        Me.TabPage4.Controls.Add(Me.Btn4_09)
        Me.TabPage4.Controls.Add(Me.Btn4_08)
        Me.TabPage4.Controls.Add(Me.Btn4_07)
        Me.TabPage4.Controls.Add(Me.Btn4_06)
        Me.TabPage4.Controls.Add(Me.Btn4_05)
        Me.TabPage4.Controls.Add(Me.Btn4_04)
        Me.TabPage4.Controls.Add(Me.Btn4_03)
        Me.TabPage4.Controls.Add(Me.Btn4_02)
        Me.TabPage4.Controls.Add(Me.Btn4_01)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(767, 415)
        Me.TabPage4.TabIndex = 6
        Me.TabPage4.Text = "CTRL+F4:照会ジョブ"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Btn4_11S
        '
        Me.Btn4_11S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_11S.Location = New System.Drawing.Point(543, 241)
        Me.Btn4_11S.Name = "Btn4_11S"
        Me.Btn4_11S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_11S.TabIndex = 69
        Me.Btn4_11S.Text = "x"
        Me.Btn4_11S.UseVisualStyleBackColor = True
        '
        'Btn4_10S
        '
        Me.Btn4_10S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_10S.Location = New System.Drawing.Point(543, 161)
        Me.Btn4_10S.Name = "Btn4_10S"
        Me.Btn4_10S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_10S.TabIndex = 68
        Me.Btn4_10S.Text = "x"
        Me.Btn4_10S.UseVisualStyleBackColor = True
        '
        'Btn4_09S
        '
        Me.Btn4_09S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_09S.Location = New System.Drawing.Point(543, 81)
        Me.Btn4_09S.Name = "Btn4_09S"
        Me.Btn4_09S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_09S.TabIndex = 67
        Me.Btn4_09S.Text = "x"
        Me.Btn4_09S.UseVisualStyleBackColor = True
        '
        'Btn4_08S
        '
        Me.Btn4_08S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_08S.Location = New System.Drawing.Point(283, 321)
        Me.Btn4_08S.Name = "Btn4_08S"
        Me.Btn4_08S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_08S.TabIndex = 66
        Me.Btn4_08S.Text = "x"
        Me.Btn4_08S.UseVisualStyleBackColor = True
        '
        'Btn4_07S
        '
        Me.Btn4_07S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_07S.Location = New System.Drawing.Point(283, 241)
        Me.Btn4_07S.Name = "Btn4_07S"
        Me.Btn4_07S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_07S.TabIndex = 65
        Me.Btn4_07S.Text = "x"
        Me.Btn4_07S.UseVisualStyleBackColor = True
        '
        'Btn4_06S
        '
        Me.Btn4_06S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_06S.Location = New System.Drawing.Point(283, 161)
        Me.Btn4_06S.Name = "Btn4_06S"
        Me.Btn4_06S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_06S.TabIndex = 64
        Me.Btn4_06S.Text = "x"
        Me.Btn4_06S.UseVisualStyleBackColor = True
        '
        'Btn4_05S
        '
        Me.Btn4_05S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_05S.Location = New System.Drawing.Point(283, 81)
        Me.Btn4_05S.Name = "Btn4_05S"
        Me.Btn4_05S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_05S.TabIndex = 63
        Me.Btn4_05S.Text = "x"
        Me.Btn4_05S.UseVisualStyleBackColor = True
        '
        'Btn4_04S
        '
        Me.Btn4_04S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_04S.Location = New System.Drawing.Point(23, 321)
        Me.Btn4_04S.Name = "Btn4_04S"
        Me.Btn4_04S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_04S.TabIndex = 62
        Me.Btn4_04S.Text = "x"
        Me.Btn4_04S.UseVisualStyleBackColor = True
        '
        'Btn4_03S
        '
        Me.Btn4_03S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_03S.Location = New System.Drawing.Point(23, 241)
        Me.Btn4_03S.Name = "Btn4_03S"
        Me.Btn4_03S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_03S.TabIndex = 61
        Me.Btn4_03S.Text = "x"
        Me.Btn4_03S.UseVisualStyleBackColor = True
        '
        'Btn4_02S
        '
        Me.Btn4_02S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_02S.Location = New System.Drawing.Point(23, 161)
        Me.Btn4_02S.Name = "Btn4_02S"
        Me.Btn4_02S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_02S.TabIndex = 60
        Me.Btn4_02S.Text = "x"
        Me.Btn4_02S.UseVisualStyleBackColor = True
        '
        'Btn4_01S
        '
        Me.Btn4_01S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_01S.Location = New System.Drawing.Point(23, 81)
        Me.Btn4_01S.Name = "Btn4_01S"
        Me.Btn4_01S.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_01S.TabIndex = 59
        Me.Btn4_01S.Text = "x"
        Me.Btn4_01S.UseVisualStyleBackColor = True
        '
        'Btn4_12
        '
        Me.Btn4_12.Location = New System.Drawing.Point(543, 287)
        Me.Btn4_12.Name = "Btn4_12"
        Me.Btn4_12.Size = New System.Drawing.Size(200, 80)
        Me.Btn4_12.TabIndex = 58
        Me.Btn4_12.Text = "x"
        Me.Btn4_12.UseVisualStyleBackColor = True
        '
        'Btn4_11
        '
        Me.Btn4_11.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_11.Location = New System.Drawing.Point(543, 207)
        Me.Btn4_11.Name = "Btn4_11"
        Me.Btn4_11.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_11.TabIndex = 57
        Me.Btn4_11.Text = "x"
        Me.Btn4_11.UseVisualStyleBackColor = True
        '
        'Btn4_10
        '
        Me.Btn4_10.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_10.Location = New System.Drawing.Point(543, 127)
        Me.Btn4_10.Name = "Btn4_10"
        Me.Btn4_10.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_10.TabIndex = 56
        Me.Btn4_10.Text = "x"
        Me.Btn4_10.UseVisualStyleBackColor = True
        '
        'Btn4_09
        '
        Me.Btn4_09.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_09.Location = New System.Drawing.Point(543, 47)
        Me.Btn4_09.Name = "Btn4_09"
        Me.Btn4_09.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_09.TabIndex = 55
        Me.Btn4_09.Text = "x"
        Me.Btn4_09.UseVisualStyleBackColor = True
        '
        'Btn4_08
        '
        Me.Btn4_08.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_08.Location = New System.Drawing.Point(283, 287)
        Me.Btn4_08.Name = "Btn4_08"
        Me.Btn4_08.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_08.TabIndex = 54
        Me.Btn4_08.Text = "x"
        Me.Btn4_08.UseVisualStyleBackColor = True
        '
        'Btn4_07
        '
        Me.Btn4_07.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_07.Location = New System.Drawing.Point(283, 207)
        Me.Btn4_07.Name = "Btn4_07"
        Me.Btn4_07.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_07.TabIndex = 53
        Me.Btn4_07.Text = "x"
        Me.Btn4_07.UseVisualStyleBackColor = True
        '
        'Btn4_06
        '
        Me.Btn4_06.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_06.Location = New System.Drawing.Point(283, 127)
        Me.Btn4_06.Name = "Btn4_06"
        Me.Btn4_06.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_06.TabIndex = 52
        Me.Btn4_06.Text = "F6:古物台帳作成・出力"
        Me.Btn4_06.UseVisualStyleBackColor = True
        '
        'Btn4_05
        '
        Me.Btn4_05.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_05.Location = New System.Drawing.Point(283, 47)
        Me.Btn4_05.Name = "Btn4_05"
        Me.Btn4_05.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_05.TabIndex = 51
        Me.Btn4_05.Text = "F5:買取契約書作成・出力"
        Me.Btn4_05.UseVisualStyleBackColor = True
        '
        'Btn4_04
        '
        Me.Btn4_04.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_04.Location = New System.Drawing.Point(23, 287)
        Me.Btn4_04.Name = "Btn4_04"
        Me.Btn4_04.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_04.TabIndex = 50
        Me.Btn4_04.Text = "x"
        Me.Btn4_04.UseVisualStyleBackColor = True
        '
        'Btn4_03
        '
        Me.Btn4_03.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_03.Location = New System.Drawing.Point(23, 207)
        Me.Btn4_03.Name = "Btn4_03"
        Me.Btn4_03.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_03.TabIndex = 49
        Me.Btn4_03.Text = "x"
        Me.Btn4_03.UseVisualStyleBackColor = True
        '
        'Btn4_02
        '
        Me.Btn4_02.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_02.Location = New System.Drawing.Point(23, 127)
        Me.Btn4_02.Name = "Btn4_02"
        Me.Btn4_02.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_02.TabIndex = 48
        Me.Btn4_02.Text = "F2:販売データ照会"
        Me.Btn4_02.UseVisualStyleBackColor = True
        '
        'Btn4_01
        '
        Me.Btn4_01.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn4_01.Location = New System.Drawing.Point(23, 47)
        Me.Btn4_01.Name = "Btn4_01"
        Me.Btn4_01.Size = New System.Drawing.Size(200, 40)
        Me.Btn4_01.TabIndex = 47
        Me.Btn4_01.Text = "F1:車販データ照会"
        Me.Btn4_01.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Btn5_11S)
        Me.TabPage5.Controls.Add(Me.Btn5_10S)
        Me.TabPage5.Controls.Add(Me.Btn5_09S)
        Me.TabPage5.Controls.Add(Me.Btn5_08S)
        Me.TabPage5.Controls.Add(Me.Btn5_07S)
        Me.TabPage5.Controls.Add(Me.Btn5_06S)
        Me.TabPage5.Controls.Add(Me.Btn5_05S)
        Me.TabPage5.Controls.Add(Me.Btn5_04S)
        Me.TabPage5.Controls.Add(Me.Btn5_03S)
        Me.TabPage5.Controls.Add(Me.Btn5_02S)
        Me.TabPage5.Controls.Add(Me.Btn5_01S)
        Me.TabPage5.Controls.Add(Me.Btn5_12)
        Me.TabPage5.Controls.Add(Me.Btn5_11)
        Me.TabPage5.Controls.Add(Me.Btn5_10)
        Me.TabPage5.Controls.Add(Me.Btn5_09)
        Me.TabPage5.Controls.Add(Me.Btn5_08)
        Me.TabPage5.Controls.Add(Me.Btn5_07)
        Me.TabPage5.Controls.Add(Me.Btn5_06)
        Me.TabPage5.Controls.Add(Me.Btn5_05)
        Me.TabPage5.Controls.Add(Me.Btn5_04)
        Me.TabPage5.Controls.Add(Me.Btn5_03)
        Me.TabPage5.Controls.Add(Me.Btn5_02)
        Me.TabPage5.Controls.Add(Me.Btn5_01)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(767, 415)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "Ctrl+F5:一括請求管理"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Btn5_11S
        '
        Me.Btn5_11S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_11S.Location = New System.Drawing.Point(543, 241)
        Me.Btn5_11S.Name = "Btn5_11S"
        Me.Btn5_11S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_11S.TabIndex = 92
        Me.Btn5_11S.Text = "x"
        Me.Btn5_11S.UseVisualStyleBackColor = True
        '
        'Btn5_10S
        '
        Me.Btn5_10S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_10S.Location = New System.Drawing.Point(543, 161)
        Me.Btn5_10S.Name = "Btn5_10S"
        Me.Btn5_10S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_10S.TabIndex = 91
        Me.Btn5_10S.Text = "x"
        Me.Btn5_10S.UseVisualStyleBackColor = True
        '
        'Btn5_09S
        '
        Me.Btn5_09S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_09S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn5_09S.Location = New System.Drawing.Point(543, 81)
        Me.Btn5_09S.Name = "Btn5_09S"
        Me.Btn5_09S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_09S.TabIndex = 90
        Me.Btn5_09S.Text = "社名出力体裁設定社名出力体裁設定一括請求見積書(S+F9)"
        Me.Btn5_09S.UseVisualStyleBackColor = True
        '
        'Btn5_08S
        '
        Me.Btn5_08S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_08S.Location = New System.Drawing.Point(283, 321)
        Me.Btn5_08S.Name = "Btn5_08S"
        Me.Btn5_08S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_08S.TabIndex = 89
        Me.Btn5_08S.Text = "x"
        Me.Btn5_08S.UseVisualStyleBackColor = True
        '
        'Btn5_07S
        '
        Me.Btn5_07S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_07S.Location = New System.Drawing.Point(283, 241)
        Me.Btn5_07S.Name = "Btn5_07S"
        Me.Btn5_07S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_07S.TabIndex = 88
        Me.Btn5_07S.Text = "x"
        Me.Btn5_07S.UseVisualStyleBackColor = True
        '
        'Btn5_06S
        '
        Me.Btn5_06S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_06S.Location = New System.Drawing.Point(283, 161)
        Me.Btn5_06S.Name = "Btn5_06S"
        Me.Btn5_06S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_06S.TabIndex = 87
        Me.Btn5_06S.Text = "x"
        Me.Btn5_06S.UseVisualStyleBackColor = True
        '
        'Btn5_05S
        '
        Me.Btn5_05S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_05S.Location = New System.Drawing.Point(283, 81)
        Me.Btn5_05S.Name = "Btn5_05S"
        Me.Btn5_05S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_05S.TabIndex = 86
        Me.Btn5_05S.Text = "x"
        Me.Btn5_05S.UseVisualStyleBackColor = True
        '
        'Btn5_04S
        '
        Me.Btn5_04S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_04S.Location = New System.Drawing.Point(23, 321)
        Me.Btn5_04S.Name = "Btn5_04S"
        Me.Btn5_04S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_04S.TabIndex = 85
        Me.Btn5_04S.Text = "x"
        Me.Btn5_04S.UseVisualStyleBackColor = True
        '
        'Btn5_03S
        '
        Me.Btn5_03S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_03S.Location = New System.Drawing.Point(23, 241)
        Me.Btn5_03S.Name = "Btn5_03S"
        Me.Btn5_03S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_03S.TabIndex = 84
        Me.Btn5_03S.Text = "x"
        Me.Btn5_03S.UseVisualStyleBackColor = True
        '
        'Btn5_02S
        '
        Me.Btn5_02S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_02S.Location = New System.Drawing.Point(23, 161)
        Me.Btn5_02S.Name = "Btn5_02S"
        Me.Btn5_02S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_02S.TabIndex = 83
        Me.Btn5_02S.Text = "x"
        Me.Btn5_02S.UseVisualStyleBackColor = True
        '
        'Btn5_01S
        '
        Me.Btn5_01S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_01S.Location = New System.Drawing.Point(23, 81)
        Me.Btn5_01S.Name = "Btn5_01S"
        Me.Btn5_01S.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_01S.TabIndex = 82
        Me.Btn5_01S.Text = "x"
        Me.Btn5_01S.UseVisualStyleBackColor = True
        '
        'Btn5_12
        '
        Me.Btn5_12.Location = New System.Drawing.Point(543, 287)
        Me.Btn5_12.Name = "Btn5_12"
        Me.Btn5_12.Size = New System.Drawing.Size(200, 80)
        Me.Btn5_12.TabIndex = 81
        Me.Btn5_12.Text = "x"
        Me.Btn5_12.UseVisualStyleBackColor = True
        '
        'Btn5_11
        '
        Me.Btn5_11.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_11.Location = New System.Drawing.Point(543, 207)
        Me.Btn5_11.Name = "Btn5_11"
        Me.Btn5_11.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_11.TabIndex = 80
        Me.Btn5_11.Text = "x"
        Me.Btn5_11.UseVisualStyleBackColor = True
        '
        'Btn5_10
        '
        Me.Btn5_10.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn5_10.Location = New System.Drawing.Point(543, 127)
        Me.Btn5_10.Name = "Btn5_10"
        Me.Btn5_10.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_10.TabIndex = 79
        Me.Btn5_10.Text = "社名出力体裁設定社名出力体裁設定一括請求納品書(F10)"
        Me.Btn5_10.UseVisualStyleBackColor = True
        '
        'Btn5_09
        '
        Me.Btn5_09.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_09.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn5_09.Location = New System.Drawing.Point(543, 47)
        Me.Btn5_09.Name = "Btn5_09"
        Me.Btn5_09.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_09.TabIndex = 78
        Me.Btn5_09.Text = "社名出力体裁設定一括請求請求書(F9)"
        Me.Btn5_09.UseVisualStyleBackColor = True
        '
        'Btn5_08
        '
        Me.Btn5_08.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_08.Location = New System.Drawing.Point(283, 287)
        Me.Btn5_08.Name = "Btn5_08"
        Me.Btn5_08.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_08.TabIndex = 77
        Me.Btn5_08.Text = "x"
        Me.Btn5_08.UseVisualStyleBackColor = True
        '
        'Btn5_07
        '
        Me.Btn5_07.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_07.Location = New System.Drawing.Point(283, 207)
        Me.Btn5_07.Name = "Btn5_07"
        Me.Btn5_07.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_07.TabIndex = 76
        Me.Btn5_07.Text = "x"
        Me.Btn5_07.UseVisualStyleBackColor = True
        '
        'Btn5_06
        '
        Me.Btn5_06.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_06.Location = New System.Drawing.Point(283, 127)
        Me.Btn5_06.Name = "Btn5_06"
        Me.Btn5_06.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_06.TabIndex = 75
        Me.Btn5_06.Text = "一括請求入金データ一覧(F6)"
        Me.Btn5_06.UseVisualStyleBackColor = True
        '
        'Btn5_05
        '
        Me.Btn5_05.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_05.Location = New System.Drawing.Point(283, 47)
        Me.Btn5_05.Name = "Btn5_05"
        Me.Btn5_05.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_05.TabIndex = 74
        Me.Btn5_05.Text = "一括請求売掛データ一覧(F5)"
        Me.Btn5_05.UseVisualStyleBackColor = True
        '
        'Btn5_04
        '
        Me.Btn5_04.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_04.ForeColor = System.Drawing.Color.Navy
        Me.Btn5_04.Location = New System.Drawing.Point(23, 287)
        Me.Btn5_04.Name = "Btn5_04"
        Me.Btn5_04.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_04.TabIndex = 73
        Me.Btn5_04.Text = "一括請求データ残額調整(F4)"
        Me.Btn5_04.UseVisualStyleBackColor = True
        '
        'Btn5_03
        '
        Me.Btn5_03.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_03.ForeColor = System.Drawing.Color.Navy
        Me.Btn5_03.Location = New System.Drawing.Point(23, 207)
        Me.Btn5_03.Name = "Btn5_03"
        Me.Btn5_03.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_03.TabIndex = 72
        Me.Btn5_03.Text = "一括請求データ入金入力(F3)"
        Me.Btn5_03.UseVisualStyleBackColor = True
        '
        'Btn5_02
        '
        Me.Btn5_02.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_02.ForeColor = System.Drawing.Color.Navy
        Me.Btn5_02.Location = New System.Drawing.Point(23, 127)
        Me.Btn5_02.Name = "Btn5_02"
        Me.Btn5_02.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_02.TabIndex = 71
        Me.Btn5_02.Text = "一括請求データ 請求取消(F2)"
        Me.Btn5_02.UseVisualStyleBackColor = True
        '
        'Btn5_01
        '
        Me.Btn5_01.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn5_01.ForeColor = System.Drawing.Color.Navy
        Me.Btn5_01.Location = New System.Drawing.Point(23, 47)
        Me.Btn5_01.Name = "Btn5_01"
        Me.Btn5_01.Size = New System.Drawing.Size(200, 40)
        Me.Btn5_01.TabIndex = 70
        Me.Btn5_01.Text = "一括請求データ 請求出力(F1)"
        Me.Btn5_01.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Btn7_11S)
        Me.TabPage7.Controls.Add(Me.Btn7_10S)
        Me.TabPage7.Controls.Add(Me.Btn7_09S)
        Me.TabPage7.Controls.Add(Me.Btn7_08S)
        Me.TabPage7.Controls.Add(Me.Btn7_07S)
        Me.TabPage7.Controls.Add(Me.Btn7_06S)
        Me.TabPage7.Controls.Add(Me.Btn7_05S)
        Me.TabPage7.Controls.Add(Me.Btn7_04S)
        Me.TabPage7.Controls.Add(Me.Btn7_03S)
        Me.TabPage7.Controls.Add(Me.Btn7_02S)
        Me.TabPage7.Controls.Add(Me.Btn7_01S)
        Me.TabPage7.Controls.Add(Me.Btn7_12)
        Me.TabPage7.Controls.Add(Me.Btn7_11)
        Me.TabPage7.Controls.Add(Me.Btn7_10)
        Me.TabPage7.Controls.Add(Me.Btn7_09)
        Me.TabPage7.Controls.Add(Me.Btn7_08)
        Me.TabPage7.Controls.Add(Me.Btn7_07)
        Me.TabPage7.Controls.Add(Me.Btn7_06)
        Me.TabPage7.Controls.Add(Me.Btn7_05)
        Me.TabPage7.Controls.Add(Me.Btn7_04)
        Me.TabPage7.Controls.Add(Me.Btn7_03)
        Me.TabPage7.Controls.Add(Me.Btn7_02)
        Me.TabPage7.Controls.Add(Me.Btn7_01)
        Me.TabPage7.Location = New System.Drawing.Point(4, 21)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(767, 415)
        Me.TabPage7.TabIndex = 8
        Me.TabPage7.Text = "Ctl+F6 在庫関係"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Btn7_11S
        '
        Me.Btn7_11S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_11S.Location = New System.Drawing.Point(543, 241)
        Me.Btn7_11S.Name = "Btn7_11S"
        Me.Btn7_11S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_11S.TabIndex = 92
        Me.Btn7_11S.Text = "x"
        Me.Btn7_11S.UseVisualStyleBackColor = True
        '
        'Btn7_10S
        '
        Me.Btn7_10S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_10S.Location = New System.Drawing.Point(543, 161)
        Me.Btn7_10S.Name = "Btn7_10S"
        Me.Btn7_10S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_10S.TabIndex = 91
        Me.Btn7_10S.Text = "x"
        Me.Btn7_10S.UseVisualStyleBackColor = True
        '
        'Btn7_09S
        '
        Me.Btn7_09S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_09S.Location = New System.Drawing.Point(543, 81)
        Me.Btn7_09S.Name = "Btn7_09S"
        Me.Btn7_09S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_09S.TabIndex = 90
        Me.Btn7_09S.Text = "x"
        Me.Btn7_09S.UseVisualStyleBackColor = True
        '
        'Btn7_08S
        '
        Me.Btn7_08S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_08S.Location = New System.Drawing.Point(283, 321)
        Me.Btn7_08S.Name = "Btn7_08S"
        Me.Btn7_08S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_08S.TabIndex = 89
        Me.Btn7_08S.Text = "x"
        Me.Btn7_08S.UseVisualStyleBackColor = True
        '
        'Btn7_07S
        '
        Me.Btn7_07S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_07S.Location = New System.Drawing.Point(283, 241)
        Me.Btn7_07S.Name = "Btn7_07S"
        Me.Btn7_07S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_07S.TabIndex = 88
        Me.Btn7_07S.Text = "x"
        Me.Btn7_07S.UseVisualStyleBackColor = True
        '
        'Btn7_06S
        '
        Me.Btn7_06S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_06S.Location = New System.Drawing.Point(283, 161)
        Me.Btn7_06S.Name = "Btn7_06S"
        Me.Btn7_06S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_06S.TabIndex = 87
        Me.Btn7_06S.Text = "x"
        Me.Btn7_06S.UseVisualStyleBackColor = True
        '
        'Btn7_05S
        '
        Me.Btn7_05S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_05S.Location = New System.Drawing.Point(283, 81)
        Me.Btn7_05S.Name = "Btn7_05S"
        Me.Btn7_05S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_05S.TabIndex = 86
        Me.Btn7_05S.Text = "x"
        Me.Btn7_05S.UseVisualStyleBackColor = True
        '
        'Btn7_04S
        '
        Me.Btn7_04S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_04S.Location = New System.Drawing.Point(23, 321)
        Me.Btn7_04S.Name = "Btn7_04S"
        Me.Btn7_04S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_04S.TabIndex = 85
        Me.Btn7_04S.Text = "x"
        Me.Btn7_04S.UseVisualStyleBackColor = True
        '
        'Btn7_03S
        '
        Me.Btn7_03S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_03S.Location = New System.Drawing.Point(23, 241)
        Me.Btn7_03S.Name = "Btn7_03S"
        Me.Btn7_03S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_03S.TabIndex = 84
        Me.Btn7_03S.Text = "x"
        Me.Btn7_03S.UseVisualStyleBackColor = True
        '
        'Btn7_02S
        '
        Me.Btn7_02S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_02S.Location = New System.Drawing.Point(23, 161)
        Me.Btn7_02S.Name = "Btn7_02S"
        Me.Btn7_02S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_02S.TabIndex = 83
        Me.Btn7_02S.Text = "x"
        Me.Btn7_02S.UseVisualStyleBackColor = True
        '
        'Btn7_01S
        '
        Me.Btn7_01S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_01S.Location = New System.Drawing.Point(23, 81)
        Me.Btn7_01S.Name = "Btn7_01S"
        Me.Btn7_01S.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_01S.TabIndex = 82
        Me.Btn7_01S.Text = "x"
        Me.Btn7_01S.UseVisualStyleBackColor = True
        '
        'Btn7_12
        '
        Me.Btn7_12.Location = New System.Drawing.Point(543, 287)
        Me.Btn7_12.Name = "Btn7_12"
        Me.Btn7_12.Size = New System.Drawing.Size(200, 80)
        Me.Btn7_12.TabIndex = 81
        Me.Btn7_12.Text = "x"
        Me.Btn7_12.UseVisualStyleBackColor = True
        '
        'Btn7_11
        '
        Me.Btn7_11.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_11.Location = New System.Drawing.Point(543, 207)
        Me.Btn7_11.Name = "Btn7_11"
        Me.Btn7_11.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_11.TabIndex = 80
        Me.Btn7_11.Text = "x"
        Me.Btn7_11.UseVisualStyleBackColor = True
        '
        'Btn7_10
        '
        Me.Btn7_10.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_10.Location = New System.Drawing.Point(543, 127)
        Me.Btn7_10.Name = "Btn7_10"
        Me.Btn7_10.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_10.TabIndex = 79
        Me.Btn7_10.Text = "x"
        Me.Btn7_10.UseVisualStyleBackColor = True
        '
        'Btn7_09
        '
        Me.Btn7_09.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_09.Location = New System.Drawing.Point(543, 47)
        Me.Btn7_09.Name = "Btn7_09"
        Me.Btn7_09.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_09.TabIndex = 78
        Me.Btn7_09.Text = "x"
        Me.Btn7_09.UseVisualStyleBackColor = True
        '
        'Btn7_08
        '
        Me.Btn7_08.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_08.Location = New System.Drawing.Point(283, 287)
        Me.Btn7_08.Name = "Btn7_08"
        Me.Btn7_08.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_08.TabIndex = 77
        Me.Btn7_08.Text = "x"
        Me.Btn7_08.UseVisualStyleBackColor = True
        '
        'Btn7_07
        '
        Me.Btn7_07.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_07.Location = New System.Drawing.Point(283, 207)
        Me.Btn7_07.Name = "Btn7_07"
        Me.Btn7_07.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_07.TabIndex = 76
        Me.Btn7_07.Text = "x"
        Me.Btn7_07.UseVisualStyleBackColor = True
        '
        'Btn7_06
        '
        Me.Btn7_06.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_06.Location = New System.Drawing.Point(283, 127)
        Me.Btn7_06.Name = "Btn7_06"
        Me.Btn7_06.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_06.TabIndex = 75
        Me.Btn7_06.Text = "F6:古物台帳作成・出力"
        Me.Btn7_06.UseVisualStyleBackColor = True
        '
        'Btn7_05
        '
        Me.Btn7_05.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_05.Location = New System.Drawing.Point(283, 47)
        Me.Btn7_05.Name = "Btn7_05"
        Me.Btn7_05.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_05.TabIndex = 74
        Me.Btn7_05.Text = "F5:買取契約書作成・出力"
        Me.Btn7_05.UseVisualStyleBackColor = True
        '
        'Btn7_04
        '
        Me.Btn7_04.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_04.Location = New System.Drawing.Point(23, 287)
        Me.Btn7_04.Name = "Btn7_04"
        Me.Btn7_04.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_04.TabIndex = 73
        Me.Btn7_04.Text = "x"
        Me.Btn7_04.UseVisualStyleBackColor = True
        '
        'Btn7_03
        '
        Me.Btn7_03.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_03.Location = New System.Drawing.Point(23, 207)
        Me.Btn7_03.Name = "Btn7_03"
        Me.Btn7_03.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_03.TabIndex = 72
        Me.Btn7_03.Text = "x"
        Me.Btn7_03.UseVisualStyleBackColor = True
        '
        'Btn7_02
        '
        Me.Btn7_02.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_02.Location = New System.Drawing.Point(23, 127)
        Me.Btn7_02.Name = "Btn7_02"
        Me.Btn7_02.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_02.TabIndex = 71
        Me.Btn7_02.Text = "F2:販売データ照会"
        Me.Btn7_02.UseVisualStyleBackColor = True
        '
        'Btn7_01
        '
        Me.Btn7_01.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn7_01.Location = New System.Drawing.Point(23, 47)
        Me.Btn7_01.Name = "Btn7_01"
        Me.Btn7_01.Size = New System.Drawing.Size(200, 40)
        Me.Btn7_01.TabIndex = 70
        Me.Btn7_01.Text = "F1:車販データ照会"
        Me.Btn7_01.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.lblHideCommand)
        Me.TabPage6.Controls.Add(Me.Btn6_11S)
        Me.TabPage6.Controls.Add(Me.Btn6_10S)
        Me.TabPage6.Controls.Add(Me.Btn6_09S)
        Me.TabPage6.Controls.Add(Me.Btn6_08S)
        Me.TabPage6.Controls.Add(Me.Btn6_07S)
        Me.TabPage6.Controls.Add(Me.Btn6_06S)
        Me.TabPage6.Controls.Add(Me.Btn6_05S)
        Me.TabPage6.Controls.Add(Me.Btn6_04S)
        Me.TabPage6.Controls.Add(Me.Btn6_03S)
        Me.TabPage6.Controls.Add(Me.Btn6_02S)
        Me.TabPage6.Controls.Add(Me.Btn6_01S)
        Me.TabPage6.Controls.Add(Me.Btn6_12)
        Me.TabPage6.Controls.Add(Me.Btn6_11)
        Me.TabPage6.Controls.Add(Me.Btn6_10)
        Me.TabPage6.Controls.Add(Me.Btn6_09)
        Me.TabPage6.Controls.Add(Me.Btn6_08)
        Me.TabPage6.Controls.Add(Me.Btn6_07)
        Me.TabPage6.Controls.Add(Me.Btn6_06)
        Me.TabPage6.Controls.Add(Me.Btn6_05)
        Me.TabPage6.Controls.Add(Me.Btn6_04)
        Me.TabPage6.Controls.Add(Me.Btn6_03)
        Me.TabPage6.Controls.Add(Me.Btn6_02)
        Me.TabPage6.Controls.Add(Me.Btn6_01)
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(767, 415)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Ctl+F7 管理"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'lblHideCommand
        '
        Me.lblHideCommand.Location = New System.Drawing.Point(665, 395)
        Me.lblHideCommand.Name = "lblHideCommand"
        Me.lblHideCommand.Size = New System.Drawing.Size(100, 20)
        Me.lblHideCommand.TabIndex = 47
        '
        'Btn6_11S
        '
        Me.Btn6_11S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_11S.Location = New System.Drawing.Point(548, 240)
        Me.Btn6_11S.Name = "Btn6_11S"
        Me.Btn6_11S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_11S.TabIndex = 46
        Me.Btn6_11S.Text = "SHIFT+F11:データベース指定"
        Me.Btn6_11S.UseVisualStyleBackColor = True
        '
        'Btn6_10S
        '
        Me.Btn6_10S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_10S.Location = New System.Drawing.Point(548, 160)
        Me.Btn6_10S.Name = "Btn6_10S"
        Me.Btn6_10S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_10S.TabIndex = 45
        Me.Btn6_10S.Text = "SHIFT+F10:郵便番号初期表示設定"
        Me.Btn6_10S.UseVisualStyleBackColor = True
        '
        'Btn6_09S
        '
        Me.Btn6_09S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_09S.Location = New System.Drawing.Point(548, 80)
        Me.Btn6_09S.Name = "Btn6_09S"
        Me.Btn6_09S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_09S.TabIndex = 44
        Me.Btn6_09S.UseVisualStyleBackColor = True
        '
        'Btn6_08S
        '
        Me.Btn6_08S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_08S.Location = New System.Drawing.Point(288, 320)
        Me.Btn6_08S.Name = "Btn6_08S"
        Me.Btn6_08S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_08S.TabIndex = 43
        Me.Btn6_08S.Text = "SHIFT+F8:旧データ削除"
        Me.Btn6_08S.UseVisualStyleBackColor = True
        '
        'Btn6_07S
        '
        Me.Btn6_07S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_07S.Location = New System.Drawing.Point(288, 240)
        Me.Btn6_07S.Name = "Btn6_07S"
        Me.Btn6_07S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_07S.TabIndex = 42
        Me.Btn6_07S.Text = "SHIT+F7:バックアップデータベース戻し"
        Me.Btn6_07S.UseVisualStyleBackColor = True
        '
        'Btn6_06S
        '
        Me.Btn6_06S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_06S.Location = New System.Drawing.Point(288, 160)
        Me.Btn6_06S.Name = "Btn6_06S"
        Me.Btn6_06S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_06S.TabIndex = 41
        Me.Btn6_06S.UseVisualStyleBackColor = True
        '
        'Btn6_05S
        '
        Me.Btn6_05S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_05S.Location = New System.Drawing.Point(288, 80)
        Me.Btn6_05S.Name = "Btn6_05S"
        Me.Btn6_05S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_05S.TabIndex = 40
        Me.Btn6_05S.Text = "SHIFT+F5:ライセンス設定"
        Me.Btn6_05S.UseVisualStyleBackColor = True
        '
        'Btn6_04S
        '
        Me.Btn6_04S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_04S.Location = New System.Drawing.Point(28, 320)
        Me.Btn6_04S.Name = "Btn6_04S"
        Me.Btn6_04S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_04S.TabIndex = 39
        Me.Btn6_04S.Text = "Button3"
        Me.Btn6_04S.UseVisualStyleBackColor = True
        '
        'Btn6_03S
        '
        Me.Btn6_03S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_03S.Location = New System.Drawing.Point(28, 240)
        Me.Btn6_03S.Name = "Btn6_03S"
        Me.Btn6_03S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_03S.TabIndex = 38
        Me.Btn6_03S.Text = "Button4"
        Me.Btn6_03S.UseVisualStyleBackColor = True
        '
        'Btn6_02S
        '
        Me.Btn6_02S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_02S.Location = New System.Drawing.Point(28, 160)
        Me.Btn6_02S.Name = "Btn6_02S"
        Me.Btn6_02S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_02S.TabIndex = 37
        Me.Btn6_02S.UseVisualStyleBackColor = True
        '
        'Btn6_01S
        '
        Me.Btn6_01S.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_01S.Location = New System.Drawing.Point(28, 80)
        Me.Btn6_01S.Name = "Btn6_01S"
        Me.Btn6_01S.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_01S.TabIndex = 36
        Me.Btn6_01S.Text = "SHIFT+F1:郵便番号辞書更新"
        Me.Btn6_01S.UseVisualStyleBackColor = True
        '
        'Btn6_12
        '
        Me.Btn6_12.Location = New System.Drawing.Point(548, 286)
        Me.Btn6_12.Name = "Btn6_12"
        Me.Btn6_12.Size = New System.Drawing.Size(200, 80)
        Me.Btn6_12.TabIndex = 35
        Me.Btn6_12.Text = "Button9"
        Me.Btn6_12.UseVisualStyleBackColor = True
        '
        'Btn6_11
        '
        Me.Btn6_11.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_11.Location = New System.Drawing.Point(548, 206)
        Me.Btn6_11.Name = "Btn6_11"
        Me.Btn6_11.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_11.TabIndex = 34
        Me.Btn6_11.Text = "Button10"
        Me.Btn6_11.UseVisualStyleBackColor = True
        '
        'Btn6_10
        '
        Me.Btn6_10.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_10.Location = New System.Drawing.Point(548, 126)
        Me.Btn6_10.Name = "Btn6_10"
        Me.Btn6_10.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_10.TabIndex = 33
        Me.Btn6_10.UseVisualStyleBackColor = True
        '
        'Btn6_09
        '
        Me.Btn6_09.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_09.Location = New System.Drawing.Point(548, 46)
        Me.Btn6_09.Name = "Btn6_09"
        Me.Btn6_09.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_09.TabIndex = 32
        Me.Btn6_09.Text = "F9:データベース最適化"
        Me.Btn6_09.UseVisualStyleBackColor = True
        '
        'Btn6_08
        '
        Me.Btn6_08.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_08.Location = New System.Drawing.Point(288, 286)
        Me.Btn6_08.Name = "Btn6_08"
        Me.Btn6_08.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_08.TabIndex = 31
        Me.Btn6_08.Text = "Button5"
        Me.Btn6_08.UseVisualStyleBackColor = True
        '
        'Btn6_07
        '
        Me.Btn6_07.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_07.Location = New System.Drawing.Point(288, 206)
        Me.Btn6_07.Name = "Btn6_07"
        Me.Btn6_07.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_07.TabIndex = 30
        Me.Btn6_07.Text = "F7:データベースバックアップ"
        Me.Btn6_07.UseVisualStyleBackColor = True
        '
        'Btn6_06
        '
        Me.Btn6_06.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_06.Location = New System.Drawing.Point(288, 126)
        Me.Btn6_06.Name = "Btn6_06"
        Me.Btn6_06.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_06.TabIndex = 29
        Me.Btn6_06.UseVisualStyleBackColor = True
        '
        'Btn6_05
        '
        Me.Btn6_05.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_05.Location = New System.Drawing.Point(288, 46)
        Me.Btn6_05.Name = "Btn6_05"
        Me.Btn6_05.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_05.TabIndex = 28
        Me.Btn6_05.Text = "F5:ライセンス情報"
        Me.Btn6_05.UseVisualStyleBackColor = True
        '
        'Btn6_04
        '
        Me.Btn6_04.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_04.Location = New System.Drawing.Point(28, 286)
        Me.Btn6_04.Name = "Btn6_04"
        Me.Btn6_04.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_04.TabIndex = 27
        Me.Btn6_04.Text = "Button3"
        Me.Btn6_04.UseVisualStyleBackColor = True
        '
        'Btn6_03
        '
        Me.Btn6_03.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_03.Location = New System.Drawing.Point(28, 206)
        Me.Btn6_03.Name = "Btn6_03"
        Me.Btn6_03.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_03.TabIndex = 26
        Me.Btn6_03.Text = "Button4"
        Me.Btn6_03.UseVisualStyleBackColor = True
        '
        'Btn6_02
        '
        Me.Btn6_02.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_02.Location = New System.Drawing.Point(28, 126)
        Me.Btn6_02.Name = "Btn6_02"
        Me.Btn6_02.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_02.TabIndex = 25
        Me.Btn6_02.Text = "F2:バージョンリスト作成"
        Me.Btn6_02.UseVisualStyleBackColor = True
        '
        'Btn6_01
        '
        Me.Btn6_01.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn6_01.Location = New System.Drawing.Point(28, 46)
        Me.Btn6_01.Name = "Btn6_01"
        Me.Btn6_01.Size = New System.Drawing.Size(200, 40)
        Me.Btn6_01.TabIndex = 24
        Me.Btn6_01.Text = "F1:バージョンアップジョブ起動"
        Me.Btn6_01.UseVisualStyleBackColor = True
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.SystemColors.Control
        Me.txtInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtInfo.Location = New System.Drawing.Point(340, 10)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(440, 85)
        Me.txtInfo.TabIndex = 48
        Me.txtInfo.TabStop = False
        '
        'lblVerInfo
        '
        Me.lblVerInfo.BackColor = System.Drawing.Color.Green
        Me.lblVerInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVerInfo.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerInfo.ForeColor = System.Drawing.Color.White
        Me.lblVerInfo.Location = New System.Drawing.Point(340, 95)
        Me.lblVerInfo.Name = "lblVerInfo"
        Me.lblVerInfo.Size = New System.Drawing.Size(440, 22)
        Me.lblVerInfo.TabIndex = 47
        Me.lblVerInfo.Text = "                                                Sample Systems Inc."
        Me.lblVerInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Green
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(10, 95)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(300, 20)
        Me.lblTitle.TabIndex = 46
        Me.lblTitle.Text = "メインメニュー"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(40, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 12)
        Me.Label1.TabIndex = 50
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
        Me.Panel1.Location = New System.Drawing.Point(10, 550)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(677, 10)
        Me.Panel1.TabIndex = 51
        Me.Panel1.Visible = False
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Location = New System.Drawing.Point(583, 9)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey12.TabIndex = 11
        Me.CmdFkey12.Text = "Button23"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey11
        '
        Me.CmdFkey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey11.Location = New System.Drawing.Point(531, 9)
        Me.CmdFkey11.Name = "CmdFkey11"
        Me.CmdFkey11.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey11.TabIndex = 10
        Me.CmdFkey11.Text = "Button22"
        Me.CmdFkey11.UseVisualStyleBackColor = False
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Location = New System.Drawing.Point(475, 9)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey10.TabIndex = 9
        Me.CmdFkey10.Text = "Button21"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        '
        'CmdFkey9
        '
        Me.CmdFkey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey9.Location = New System.Drawing.Point(423, 9)
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey9.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey9.TabIndex = 8
        Me.CmdFkey9.Text = "Button20"
        Me.CmdFkey9.UseVisualStyleBackColor = False
        '
        'CmdFkey8
        '
        Me.CmdFkey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey8.Location = New System.Drawing.Point(371, 7)
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey8.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey8.TabIndex = 7
        Me.CmdFkey8.Text = "Button19"
        Me.CmdFkey8.UseVisualStyleBackColor = False
        '
        'CmdFkey7
        '
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Location = New System.Drawing.Point(319, 5)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey7.TabIndex = 6
        Me.CmdFkey7.Text = "Button18"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        '
        'CmdFkey6
        '
        Me.CmdFkey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey6.Location = New System.Drawing.Point(265, 7)
        Me.CmdFkey6.Name = "CmdFkey6"
        Me.CmdFkey6.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey6.TabIndex = 5
        Me.CmdFkey6.Text = "Button17"
        Me.CmdFkey6.UseVisualStyleBackColor = False
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Location = New System.Drawing.Point(215, 5)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey5.TabIndex = 4
        Me.CmdFkey5.Text = "Button16"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'CmdFkey4
        '
        Me.CmdFkey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey4.Location = New System.Drawing.Point(159, 7)
        Me.CmdFkey4.Name = "CmdFkey4"
        Me.CmdFkey4.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey4.TabIndex = 3
        Me.CmdFkey4.Text = "Button15"
        Me.CmdFkey4.UseVisualStyleBackColor = False
        '
        'CmdFkey3
        '
        Me.CmdFkey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey3.Location = New System.Drawing.Point(109, 7)
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey3.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey3.TabIndex = 2
        Me.CmdFkey3.Text = "Button14"
        Me.CmdFkey3.UseVisualStyleBackColor = False
        '
        'CmdFkey2
        '
        Me.CmdFkey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey2.Location = New System.Drawing.Point(59, 9)
        Me.CmdFkey2.Name = "CmdFkey2"
        Me.CmdFkey2.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey2.TabIndex = 1
        Me.CmdFkey2.Text = "Button13"
        Me.CmdFkey2.UseVisualStyleBackColor = False
        '
        'CmdFkey1
        '
        Me.CmdFkey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey1.Location = New System.Drawing.Point(6, 8)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(46, 30)
        Me.CmdFkey1.TabIndex = 0
        Me.CmdFkey1.Text = "Button12"
        Me.CmdFkey1.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Green
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(380, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 15)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "System Developer "
        '
        'lblLicenseInfo
        '
        Me.lblLicenseInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLicenseInfo.Location = New System.Drawing.Point(785, 10)
        Me.lblLicenseInfo.Name = "lblLicenseInfo"
        Me.lblLicenseInfo.Size = New System.Drawing.Size(20, 550)
        Me.lblLicenseInfo.TabIndex = 53
        Me.lblLicenseInfo.Text = "あ"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 85)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 49
        Me.PictureBox1.TabStop = False
        '
        'faMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(812, 566)
        Me.Controls.Add(Me.lblLicenseInfo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.lblVerInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Name = "faMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "faMainMenu"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
