Partial Class ComFrmSetPrintImg3
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblFont = New System.Windows.Forms.Label
        Me.lblFont2_1 = New System.Windows.Forms.Label
        Me.lblFontImage1 = New System.Windows.Forms.Label
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.Btn2 = New System.Windows.Forms.Button
        Me.lblFontName1 = New System.Windows.Forms.Label
        Me.lblFontSize1 = New System.Windows.Forms.Label
        Me.lblFontBold1 = New System.Windows.Forms.Label
        Me.lblFontItalic1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmdExit = New System.Windows.Forms.Button
        Me.lblFontImage2 = New System.Windows.Forms.Label
        Me.lblFontItalic2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblFontBold2 = New System.Windows.Forms.Label
        Me.lblFontSize2 = New System.Windows.Forms.Label
        Me.lblFontName2 = New System.Windows.Forms.Label
        Me.Btn3 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.GrpAdress = New System.Windows.Forms.GroupBox
        Me.RbtnKbn17 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn16 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn15 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn14 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn12 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn13 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn10 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn11 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn9 = New System.Windows.Forms.RadioButton
        Me.ChkPostNoSpace = New System.Windows.Forms.CheckBox
        Me.RbtnKbn7 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn8 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn5 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn6 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.RbtnKbn3 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn4 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn1 = New System.Windows.Forms.RadioButton
        Me.RbtnKbn2 = New System.Windows.Forms.RadioButton
        Me.lblFontImage0 = New System.Windows.Forms.Label
        Me.lblFontItalic0 = New System.Windows.Forms.Label
        Me.lblBtn1_4 = New System.Windows.Forms.Label
        Me.lblFontBold0 = New System.Windows.Forms.Label
        Me.lblFontSize0 = New System.Windows.Forms.Label
        Me.lblFontName0 = New System.Windows.Forms.Label
        Me.Btn1 = New System.Windows.Forms.Button
        Me.lblBtn1_3 = New System.Windows.Forms.Label
        Me.lblBtn1_2 = New System.Windows.Forms.Label
        Me.lblBtn1_1 = New System.Windows.Forms.Label
        Me.txtTop = New System.Windows.Forms.TextBox
        Me.txtLeft = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblIniPrinter = New System.Windows.Forms.Label
        Me.ListBoxPrinter = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PnlJishaNmFont = New System.Windows.Forms.Panel
        Me.lblFontItalic4 = New System.Windows.Forms.Label
        Me.lblBtn5_4 = New System.Windows.Forms.Label
        Me.lblFontBold4 = New System.Windows.Forms.Label
        Me.lblBtn5_3 = New System.Windows.Forms.Label
        Me.lblFontSize4 = New System.Windows.Forms.Label
        Me.lblFontName4 = New System.Windows.Forms.Label
        Me.lblBtn5_1 = New System.Windows.Forms.Label
        Me.lblBtn5_2 = New System.Windows.Forms.Label
        Me.Btn5 = New System.Windows.Forms.Button
        Me.lblFontItalic3 = New System.Windows.Forms.Label
        Me.lblBtn4_4 = New System.Windows.Forms.Label
        Me.lblFontBold3 = New System.Windows.Forms.Label
        Me.lblBtn4_3 = New System.Windows.Forms.Label
        Me.lblFontSize3 = New System.Windows.Forms.Label
        Me.lblFontName3 = New System.Windows.Forms.Label
        Me.lblBtn4_1 = New System.Windows.Forms.Label
        Me.lblBtn4_2 = New System.Windows.Forms.Label
        Me.Btn4 = New System.Windows.Forms.Button
        Me.PnlJishaNmFontView = New System.Windows.Forms.Panel
        Me.lblFontImage4 = New System.Windows.Forms.Label
        Me.lblImage4Adrs = New System.Windows.Forms.Label
        Me.lblFontImage3 = New System.Windows.Forms.Label
        Me.lblImage3Daihyosha = New System.Windows.Forms.Label
        Me.lblInfoCaution = New System.Windows.Forms.Label
        Me.Check1TopInfo = New System.Windows.Forms.CheckBox
        Me.Check2CustomerTel = New System.Windows.Forms.CheckBox
        Me.Check3DaihyoNm = New System.Windows.Forms.CheckBox
        Me.GrpStartPosition = New System.Windows.Forms.GroupBox
        Me.RbtnStartP2Btm = New System.Windows.Forms.RadioButton
        Me.RbtnStartP1Top = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtStartPmm = New System.Windows.Forms.TextBox
        Me.PicJishaNm = New System.Windows.Forms.PictureBox
        Me.GrpJishaNmPic = New System.Windows.Forms.GroupBox
        Me.BtnSelPic = New System.Windows.Forms.Button
        Me.Rbtn0 = New System.Windows.Forms.RadioButton
        Me.Rbtn1 = New System.Windows.Forms.RadioButton
        Me.lblPicInfo = New System.Windows.Forms.Label
        Me.GrpAdress.SuspendLayout()
        Me.PnlJishaNmFont.SuspendLayout()
        Me.PnlJishaNmFontView.SuspendLayout()
        Me.GrpStartPosition.SuspendLayout()
        CType(Me.PicJishaNm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpJishaNmPic.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(160, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = CnObjFontBoldTrue
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(10, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "サイズ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFont
        '
        Me.lblFont.BackColor = System.Drawing.SystemColors.Control
        Me.lblFont.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFont.ForeColor = System.Drawing.Color.Blue
        Me.lblFont.Location = New System.Drawing.Point(10, 90)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFont.Size = New System.Drawing.Size(67, 17)
        Me.lblFont.TabIndex = 6
        Me.lblFont.Text = "種類"
        Me.lblFont.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFont2_1
        '
        Me.lblFont2_1.BackColor = System.Drawing.Color.Navy
        Me.lblFont2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFont2_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblFont2_1.Location = New System.Drawing.Point(10, 5)
        Me.lblFont2_1.Name = "lblFont2_1"
        Me.lblFont2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFont2_1.Size = New System.Drawing.Size(150, 18)
        Me.lblFont2_1.TabIndex = 4
        Me.lblFont2_1.Text = "法人格　イメージ"
        Me.lblFont2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFontImage1
        '
        Me.lblFontImage1.AutoSize = True
        Me.lblFontImage1.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontImage1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontImage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontImage1.Location = New System.Drawing.Point(10, 75)
        Me.lblFontImage1.Name = "lblFontImage1"
        Me.lblFontImage1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontImage1.Size = New System.Drawing.Size(76, 12)
        Me.lblFontImage1.TabIndex = 3
        Me.lblFontImage1.Text = "lblFontImage1"
        '
        'Btn2
        '
        Me.Btn2.Location = New System.Drawing.Point(10, 65)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(300, 20)
        Me.Btn2.TabIndex = 12
        Me.Btn2.TabStop = False
        Me.Btn2.Text = "F2:社名1に使用するフォント指定"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'lblFontName1
        '
        Me.lblFontName1.AutoSize = True
        Me.lblFontName1.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontName1.Location = New System.Drawing.Point(80, 90)
        Me.lblFontName1.Name = "lblFontName1"
        Me.lblFontName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontName1.Size = New System.Drawing.Size(75, 12)
        Me.lblFontName1.TabIndex = 14
        Me.lblFontName1.Text = "lblFontName1"
        Me.lblFontName1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontSize1
        '
        Me.lblFontSize1.AutoSize = True
        Me.lblFontSize1.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontSize1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontSize1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontSize1.Location = New System.Drawing.Point(80, 110)
        Me.lblFontSize1.Name = "lblFontSize1"
        Me.lblFontSize1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontSize1.Size = New System.Drawing.Size(67, 12)
        Me.lblFontSize1.TabIndex = 15
        Me.lblFontSize1.Text = "lblFontSize1"
        Me.lblFontSize1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontBold1
        '
        Me.lblFontBold1.AutoSize = True
        Me.lblFontBold1.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontBold1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontBold1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontBold1.Location = New System.Drawing.Point(200, 110)
        Me.lblFontBold1.Name = "lblFontBold1"
        Me.lblFontBold1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontBold1.Size = New System.Drawing.Size(34, 12)
        Me.lblFontBold1.TabIndex = 16
        Me.lblFontBold1.Text = "Bold1"
        Me.lblFontBold1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontItalic1
        '
        Me.lblFontItalic1.AutoSize = True
        Me.lblFontItalic1.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontItalic1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontItalic1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontItalic1.Location = New System.Drawing.Point(290, 110)
        Me.lblFontItalic1.Name = "lblFontItalic1"
        Me.lblFontItalic1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontItalic1.Size = New System.Drawing.Size(71, 12)
        Me.lblFontItalic1.TabIndex = 18
        Me.lblFontItalic1.Text = "lblFontItalic1"
        Me.lblFontItalic1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(250, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = CnObjFontItalicTrue
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(680, 3)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(100, 25)
        Me.CmdExit.TabIndex = 19
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'lblFontImage2
        '
        Me.lblFontImage2.AutoSize = True
        Me.lblFontImage2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontImage2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontImage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontImage2.Location = New System.Drawing.Point(10, 140)
        Me.lblFontImage2.Name = "lblFontImage2"
        Me.lblFontImage2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontImage2.Size = New System.Drawing.Size(76, 12)
        Me.lblFontImage2.TabIndex = 20
        Me.lblFontImage2.Text = "lblFontImage2"
        '
        'lblFontItalic2
        '
        Me.lblFontItalic2.AutoSize = True
        Me.lblFontItalic2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontItalic2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontItalic2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontItalic2.Location = New System.Drawing.Point(290, 170)
        Me.lblFontItalic2.Name = "lblFontItalic2"
        Me.lblFontItalic2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontItalic2.Size = New System.Drawing.Size(71, 12)
        Me.lblFontItalic2.TabIndex = 29
        Me.lblFontItalic2.Text = "lblFontItalic2"
        Me.lblFontItalic2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(250, 170)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = CnObjFontItalicTrue
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontBold2
        '
        Me.lblFontBold2.AutoSize = True
        Me.lblFontBold2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontBold2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontBold2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontBold2.Location = New System.Drawing.Point(200, 170)
        Me.lblFontBold2.Name = "lblFontBold2"
        Me.lblFontBold2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontBold2.Size = New System.Drawing.Size(29, 12)
        Me.lblFontBold2.TabIndex = 27
        Me.lblFontBold2.Text = CnObjFontBoldTrue
        Me.lblFontBold2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontSize2
        '
        Me.lblFontSize2.AutoSize = True
        Me.lblFontSize2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontSize2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontSize2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontSize2.Location = New System.Drawing.Point(80, 170)
        Me.lblFontSize2.Name = "lblFontSize2"
        Me.lblFontSize2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontSize2.Size = New System.Drawing.Size(29, 12)
        Me.lblFontSize2.TabIndex = 26
        Me.lblFontSize2.Text = CnObjFontBoldTrue
        Me.lblFontSize2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontName2
        '
        Me.lblFontName2.AutoSize = True
        Me.lblFontName2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontName2.Location = New System.Drawing.Point(80, 150)
        Me.lblFontName2.Name = "lblFontName2"
        Me.lblFontName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontName2.Size = New System.Drawing.Size(29, 12)
        Me.lblFontName2.TabIndex = 25
        Me.lblFontName2.Text = CnObjFontBoldTrue
        Me.lblFontName2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Btn3
        '
        Me.Btn3.Location = New System.Drawing.Point(10, 125)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(300, 20)
        Me.Btn3.TabIndex = 24
        Me.Btn3.TabStop = False
        Me.Btn3.Text = "F3:社名2に使用するフォント指定"
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(160, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = CnObjFontBoldTrue
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(10, 170)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(67, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "サイズ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(10, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(67, 17)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "種類"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(110, 16)
        Me.lblTitle.TabIndex = 30
        Me.lblTitle.Text = "出力仕様設定"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GrpAdress
        '
        Me.GrpAdress.BackColor = System.Drawing.SystemColors.Control
        Me.GrpAdress.Controls.Add(Me.RbtnKbn17)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn16)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn15)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn14)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn12)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn13)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn10)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn11)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn9)
        Me.GrpAdress.Controls.Add(Me.ChkPostNoSpace)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn7)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn8)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn5)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn6)
        Me.GrpAdress.Controls.Add(Me.Label1)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn3)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn4)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn1)
        Me.GrpAdress.Controls.Add(Me.RbtnKbn2)
        Me.GrpAdress.ForeColor = System.Drawing.Color.Navy
        Me.GrpAdress.Location = New System.Drawing.Point(10, 465)
        Me.GrpAdress.Name = "GrpAdress"
        Me.GrpAdress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrpAdress.Size = New System.Drawing.Size(780, 200)
        Me.GrpAdress.TabIndex = 31
        Me.GrpAdress.TabStop = False
        Me.GrpAdress.Text = "住所出力の設定  "
        '
        'RbtnKbn17
        '
        Me.RbtnKbn17.AutoSize = True
        Me.RbtnKbn17.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn17.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn17.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn17.Location = New System.Drawing.Point(400, 175)
        Me.RbtnKbn17.Name = "RbtnKbn17"
        Me.RbtnKbn17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn17.Size = New System.Drawing.Size(232, 16)
        Me.RbtnKbn17.TabIndex = 41
        Me.RbtnKbn17.Text = "(17) 市区町村 + 住所1 + <改行> + 住所2"
        Me.RbtnKbn17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn17.UseVisualStyleBackColor = False
        '
        'RbtnKbn16
        '
        Me.RbtnKbn16.AutoSize = True
        Me.RbtnKbn16.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn16.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn16.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn16.Location = New System.Drawing.Point(400, 155)
        Me.RbtnKbn16.Name = "RbtnKbn16"
        Me.RbtnKbn16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn16.Size = New System.Drawing.Size(294, 16)
        Me.RbtnKbn16.TabIndex = 40
        Me.RbtnKbn16.Text = "(16) 都道府県 + 市区町村 + 住所1 + <改行> + 住所2"
        Me.RbtnKbn16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn16.UseVisualStyleBackColor = False
        '
        'RbtnKbn15
        '
        Me.RbtnKbn15.AutoSize = True
        Me.RbtnKbn15.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn15.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn15.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn15.Location = New System.Drawing.Point(400, 135)
        Me.RbtnKbn15.Name = "RbtnKbn15"
        Me.RbtnKbn15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn15.Size = New System.Drawing.Size(294, 16)
        Me.RbtnKbn15.TabIndex = 39
        Me.RbtnKbn15.Text = "(15) 郵便番号 + 市区町村 + 住所1 + <改行> + 住所2"
        Me.RbtnKbn15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn15.UseVisualStyleBackColor = False
        '
        'RbtnKbn14
        '
        Me.RbtnKbn14.AutoSize = True
        Me.RbtnKbn14.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn14.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn14.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn14.Location = New System.Drawing.Point(400, 115)
        Me.RbtnKbn14.Name = "RbtnKbn14"
        Me.RbtnKbn14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn14.Size = New System.Drawing.Size(356, 16)
        Me.RbtnKbn14.TabIndex = 38
        Me.RbtnKbn14.Text = "(14) 郵便番号 + 都道府県 + 市区町村 + 住所1 + <改行> + 住所2"
        Me.RbtnKbn14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn14.UseVisualStyleBackColor = False
        '
        'RbtnKbn12
        '
        Me.RbtnKbn12.AutoSize = True
        Me.RbtnKbn12.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn12.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn12.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn12.Location = New System.Drawing.Point(400, 75)
        Me.RbtnKbn12.Name = "RbtnKbn12"
        Me.RbtnKbn12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn12.Size = New System.Drawing.Size(358, 16)
        Me.RbtnKbn12.TabIndex = 36
        Me.RbtnKbn12.Text = "(12) 郵便番号+<改行>+都道府県+市区町村+<改行>+住所1+住所2"
        Me.RbtnKbn12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn12.UseVisualStyleBackColor = False
        '
        'RbtnKbn13
        '
        Me.RbtnKbn13.AutoSize = True
        Me.RbtnKbn13.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn13.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn13.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn13.Location = New System.Drawing.Point(400, 95)
        Me.RbtnKbn13.Name = "RbtnKbn13"
        Me.RbtnKbn13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn13.Size = New System.Drawing.Size(358, 16)
        Me.RbtnKbn13.TabIndex = 37
        Me.RbtnKbn13.Text = "(13) 郵便番号+<改行>+都道府県+市区町村+住所1+<改行>+住所2"
        Me.RbtnKbn13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn13.UseVisualStyleBackColor = False
        '
        'RbtnKbn10
        '
        Me.RbtnKbn10.AutoSize = True
        Me.RbtnKbn10.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn10.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn10.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn10.Location = New System.Drawing.Point(400, 35)
        Me.RbtnKbn10.Name = "RbtnKbn10"
        Me.RbtnKbn10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn10.Size = New System.Drawing.Size(356, 16)
        Me.RbtnKbn10.TabIndex = 34
        Me.RbtnKbn10.Text = "(10) 郵便番号 + <改行> + 都道府県 + 市区町村 + 住所1 + 住所2"
        Me.RbtnKbn10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn10.UseVisualStyleBackColor = False
        '
        'RbtnKbn11
        '
        Me.RbtnKbn11.AutoSize = True
        Me.RbtnKbn11.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn11.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn11.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn11.Location = New System.Drawing.Point(400, 55)
        Me.RbtnKbn11.Name = "RbtnKbn11"
        Me.RbtnKbn11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn11.Size = New System.Drawing.Size(290, 16)
        Me.RbtnKbn11.TabIndex = 35
        Me.RbtnKbn11.Text = "(11) 郵便番号 + <改行> + 市区町村 +住所1 + 住所2"
        Me.RbtnKbn11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn11.UseVisualStyleBackColor = False
        '
        'RbtnKbn9
        '
        Me.RbtnKbn9.AutoSize = True
        Me.RbtnKbn9.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn9.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn9.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn9.Location = New System.Drawing.Point(400, 15)
        Me.RbtnKbn9.Name = "RbtnKbn9"
        Me.RbtnKbn9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn9.Size = New System.Drawing.Size(176, 16)
        Me.RbtnKbn9.TabIndex = 33
        Me.RbtnKbn9.Text = "(9) 市区町村 + 住所1 + 住所2"
        Me.RbtnKbn9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn9.UseVisualStyleBackColor = False
        '
        'ChkPostNoSpace
        '
        Me.ChkPostNoSpace.AutoSize = True
        Me.ChkPostNoSpace.Location = New System.Drawing.Point(10, 95)
        Me.ChkPostNoSpace.Name = "ChkPostNoSpace"
        Me.ChkPostNoSpace.Size = New System.Drawing.Size(342, 16)
        Me.ChkPostNoSpace.TabIndex = 32
        Me.ChkPostNoSpace.Text = "(1)～(4)の場合、郵便番号と次の文字の間に半角スペースを入れる"
        Me.ChkPostNoSpace.UseVisualStyleBackColor = True
        '
        'RbtnKbn7
        '
        Me.RbtnKbn7.AutoSize = True
        Me.RbtnKbn7.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn7.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn7.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn7.Location = New System.Drawing.Point(10, 155)
        Me.RbtnKbn7.Name = "RbtnKbn7"
        Me.RbtnKbn7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn7.Size = New System.Drawing.Size(172, 16)
        Me.RbtnKbn7.TabIndex = 7
        Me.RbtnKbn7.Text = "(7)市区町村 + 住所1 + 住所2"
        Me.RbtnKbn7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn7.UseVisualStyleBackColor = False
        '
        'RbtnKbn8
        '
        Me.RbtnKbn8.AutoSize = True
        Me.RbtnKbn8.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn8.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn8.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn8.Location = New System.Drawing.Point(10, 175)
        Me.RbtnKbn8.Name = "RbtnKbn8"
        Me.RbtnKbn8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn8.Size = New System.Drawing.Size(222, 16)
        Me.RbtnKbn8.TabIndex = 8
        Me.RbtnKbn8.Text = "(8)市区町村 + <改行> + 住所1 + 住所2"
        Me.RbtnKbn8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn8.UseVisualStyleBackColor = False
        '
        'RbtnKbn5
        '
        Me.RbtnKbn5.AutoSize = True
        Me.RbtnKbn5.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn5.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn5.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn5.Location = New System.Drawing.Point(10, 115)
        Me.RbtnKbn5.Name = "RbtnKbn5"
        Me.RbtnKbn5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn5.Size = New System.Drawing.Size(234, 16)
        Me.RbtnKbn5.TabIndex = 5
        Me.RbtnKbn5.Text = "(5)都道府県 + 市区町村 + 住所1 + 住所2"
        Me.RbtnKbn5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn5.UseVisualStyleBackColor = False
        '
        'RbtnKbn6
        '
        Me.RbtnKbn6.AutoSize = True
        Me.RbtnKbn6.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn6.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn6.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn6.Location = New System.Drawing.Point(10, 135)
        Me.RbtnKbn6.Name = "RbtnKbn6"
        Me.RbtnKbn6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn6.Size = New System.Drawing.Size(284, 16)
        Me.RbtnKbn6.TabIndex = 6
        Me.RbtnKbn6.Text = "(6)都道府県 + 市区町村 + <改行> + 住所1 + 住所2"
        Me.RbtnKbn6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn6.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(113, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(432, 12)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "※(2)、(4)、(6)と(8)場合、住所1と住所2に値が未設定の場合は　<改行>　は出力しません"
        '
        'RbtnKbn3
        '
        Me.RbtnKbn3.AutoSize = True
        Me.RbtnKbn3.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn3.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn3.Location = New System.Drawing.Point(10, 55)
        Me.RbtnKbn3.Name = "RbtnKbn3"
        Me.RbtnKbn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn3.Size = New System.Drawing.Size(238, 16)
        Me.RbtnKbn3.TabIndex = 3
        Me.RbtnKbn3.Text = "(3) 郵便番号 + 市区町村 + 住所1 + 住所2"
        Me.RbtnKbn3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn3.UseVisualStyleBackColor = False
        '
        'RbtnKbn4
        '
        Me.RbtnKbn4.AutoSize = True
        Me.RbtnKbn4.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn4.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn4.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn4.Location = New System.Drawing.Point(10, 75)
        Me.RbtnKbn4.Name = "RbtnKbn4"
        Me.RbtnKbn4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn4.Size = New System.Drawing.Size(288, 16)
        Me.RbtnKbn4.TabIndex = 4
        Me.RbtnKbn4.Text = "(4) 郵便番号 + 市区町村 + <改行> + 住所1 + 住所2"
        Me.RbtnKbn4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn4.UseVisualStyleBackColor = False
        '
        'RbtnKbn1
        '
        Me.RbtnKbn1.AutoSize = True
        Me.RbtnKbn1.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn1.Location = New System.Drawing.Point(10, 15)
        Me.RbtnKbn1.Name = "RbtnKbn1"
        Me.RbtnKbn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn1.Size = New System.Drawing.Size(300, 16)
        Me.RbtnKbn1.TabIndex = 1
        Me.RbtnKbn1.Text = "(1) 郵便番号 + 都道府県 + 市区町村 + 住所1 + 住所2"
        Me.RbtnKbn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn1.UseVisualStyleBackColor = False
        '
        'RbtnKbn2
        '
        Me.RbtnKbn2.AutoSize = True
        Me.RbtnKbn2.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKbn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKbn2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKbn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKbn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKbn2.Location = New System.Drawing.Point(10, 35)
        Me.RbtnKbn2.Name = "RbtnKbn2"
        Me.RbtnKbn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKbn2.Size = New System.Drawing.Size(350, 16)
        Me.RbtnKbn2.TabIndex = 2
        Me.RbtnKbn2.Text = "(2) 郵便番号 + 都道府県 + 市区町村 + <改行> + 住所1 + 住所2"
        Me.RbtnKbn2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKbn2.UseVisualStyleBackColor = False
        '
        'lblFontImage0
        '
        Me.lblFontImage0.AutoSize = True
        Me.lblFontImage0.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontImage0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontImage0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontImage0.Location = New System.Drawing.Point(10, 30)
        Me.lblFontImage0.Name = "lblFontImage0"
        Me.lblFontImage0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontImage0.Size = New System.Drawing.Size(76, 12)
        Me.lblFontImage0.TabIndex = 32
        Me.lblFontImage0.Text = "lblFontImage0"
        '
        'lblFontItalic0
        '
        Me.lblFontItalic0.AutoSize = True
        Me.lblFontItalic0.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontItalic0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontItalic0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontItalic0.Location = New System.Drawing.Point(290, 50)
        Me.lblFontItalic0.Name = "lblFontItalic0"
        Me.lblFontItalic0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontItalic0.Size = New System.Drawing.Size(71, 12)
        Me.lblFontItalic0.TabIndex = 41
        Me.lblFontItalic0.Text = "lblFontItalic0"
        Me.lblFontItalic0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn1_4
        '
        Me.lblBtn1_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn1_4.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn1_4.Location = New System.Drawing.Point(250, 50)
        Me.lblBtn1_4.Name = "lblBtn1_4"
        Me.lblBtn1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn1_4.Size = New System.Drawing.Size(40, 13)
        Me.lblBtn1_4.TabIndex = 40
        Me.lblBtn1_4.Text = CnObjFontItalicTrue
        Me.lblBtn1_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontBold0
        '
        Me.lblFontBold0.AutoSize = True
        Me.lblFontBold0.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontBold0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontBold0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontBold0.Location = New System.Drawing.Point(200, 50)
        Me.lblFontBold0.Name = "lblFontBold0"
        Me.lblFontBold0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontBold0.Size = New System.Drawing.Size(34, 12)
        Me.lblFontBold0.TabIndex = 39
        Me.lblFontBold0.Text = "Bold0"
        Me.lblFontBold0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontSize0
        '
        Me.lblFontSize0.AutoSize = True
        Me.lblFontSize0.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontSize0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontSize0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontSize0.Location = New System.Drawing.Point(80, 50)
        Me.lblFontSize0.Name = "lblFontSize0"
        Me.lblFontSize0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontSize0.Size = New System.Drawing.Size(67, 12)
        Me.lblFontSize0.TabIndex = 38
        Me.lblFontSize0.Text = "lblFontSize0"
        Me.lblFontSize0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontName0
        '
        Me.lblFontName0.AutoSize = True
        Me.lblFontName0.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontName0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontName0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontName0.Location = New System.Drawing.Point(80, 30)
        Me.lblFontName0.Name = "lblFontName0"
        Me.lblFontName0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontName0.Size = New System.Drawing.Size(75, 12)
        Me.lblFontName0.TabIndex = 37
        Me.lblFontName0.Text = "lblFontName0"
        Me.lblFontName0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Btn1
        '
        Me.Btn1.Location = New System.Drawing.Point(10, 5)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(300, 20)
        Me.Btn1.TabIndex = 36
        Me.Btn1.TabStop = False
        Me.Btn1.Text = "F1:法人格に使用するフォント指定"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'lblBtn1_3
        '
        Me.lblBtn1_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn1_3.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn1_3.Location = New System.Drawing.Point(160, 50)
        Me.lblBtn1_3.Name = "lblBtn1_3"
        Me.lblBtn1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn1_3.Size = New System.Drawing.Size(40, 13)
        Me.lblBtn1_3.TabIndex = 35
        Me.lblBtn1_3.Text = CnObjFontBoldTrue
        Me.lblBtn1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn1_2
        '
        Me.lblBtn1_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn1_2.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn1_2.Location = New System.Drawing.Point(10, 50)
        Me.lblBtn1_2.Name = "lblBtn1_2"
        Me.lblBtn1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn1_2.Size = New System.Drawing.Size(67, 13)
        Me.lblBtn1_2.TabIndex = 34
        Me.lblBtn1_2.Text = "サイズ"
        Me.lblBtn1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn1_1
        '
        Me.lblBtn1_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn1_1.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn1_1.Location = New System.Drawing.Point(10, 30)
        Me.lblBtn1_1.Name = "lblBtn1_1"
        Me.lblBtn1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn1_1.Size = New System.Drawing.Size(67, 17)
        Me.lblBtn1_1.TabIndex = 33
        Me.lblBtn1_1.Text = "種類"
        Me.lblBtn1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtTop
        '
        Me.txtTop.AcceptsReturn = True
        Me.txtTop.BackColor = System.Drawing.SystemColors.Window
        Me.txtTop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTop.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTop.Location = New System.Drawing.Point(600, 340)
        Me.txtTop.MaxLength = 0
        Me.txtTop.Name = "txtTop"
        Me.txtTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTop.Size = New System.Drawing.Size(60, 19)
        Me.txtTop.TabIndex = 43
        Me.txtTop.Text = "Text1"
        Me.txtTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeft
        '
        Me.txtLeft.AcceptsReturn = True
        Me.txtLeft.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeft.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeft.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeft.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLeft.Location = New System.Drawing.Point(440, 340)
        Me.txtLeft.MaxLength = 0
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeft.Size = New System.Drawing.Size(60, 19)
        Me.txtLeft.TabIndex = 42
        Me.txtLeft.Text = "Text1"
        Me.txtLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(500, 340)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "mm"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(660, 340)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(40, 20)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "mm"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(380, 340)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(60, 20)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "左余白"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(540, 340)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(60, 20)
        Me.Label20.TabIndex = 48
        Me.Label20.Text = "上余白"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIniPrinter
        '
        Me.lblIniPrinter.AutoSize = True
        Me.lblIniPrinter.BackColor = System.Drawing.SystemColors.Control
        Me.lblIniPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIniPrinter.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIniPrinter.ForeColor = System.Drawing.Color.Navy
        Me.lblIniPrinter.Location = New System.Drawing.Point(10, 345)
        Me.lblIniPrinter.Name = "lblIniPrinter"
        Me.lblIniPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIniPrinter.Size = New System.Drawing.Size(89, 12)
        Me.lblIniPrinter.TabIndex = 49
        Me.lblIniPrinter.Text = "初期プリンター"
        Me.lblIniPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBoxPrinter
        '
        Me.ListBoxPrinter.FormattingEnabled = True
        Me.ListBoxPrinter.ItemHeight = 12
        Me.ListBoxPrinter.Location = New System.Drawing.Point(10, 360)
        Me.ListBoxPrinter.Name = "ListBoxPrinter"
        Me.ListBoxPrinter.Size = New System.Drawing.Size(365, 100)
        Me.ListBoxPrinter.TabIndex = 50
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Navy
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(10, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(150, 18)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "社名1　イメージ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Navy
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.Color.Yellow
        Me.Label8.Location = New System.Drawing.Point(10, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(150, 18)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "社名2　イメージ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlJishaNmFont
        '
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontItalic4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn5_4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontBold4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn5_3)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontSize4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontName4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn5_1)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn5_2)
        Me.PnlJishaNmFont.Controls.Add(Me.Btn5)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontItalic3)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn4_4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontBold3)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn4_3)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontSize3)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontName3)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn4_1)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn4_2)
        Me.PnlJishaNmFont.Controls.Add(Me.Btn4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontItalic2)
        Me.PnlJishaNmFont.Controls.Add(Me.Label4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontBold2)
        Me.PnlJishaNmFont.Controls.Add(Me.Btn1)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontName0)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn1_1)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontSize0)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontBold0)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn1_2)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn1_4)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontItalic0)
        Me.PnlJishaNmFont.Controls.Add(Me.lblBtn1_3)
        Me.PnlJishaNmFont.Controls.Add(Me.Label10)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontSize2)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontName2)
        Me.PnlJishaNmFont.Controls.Add(Me.Label12)
        Me.PnlJishaNmFont.Controls.Add(Me.Label11)
        Me.PnlJishaNmFont.Controls.Add(Me.Btn3)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontItalic1)
        Me.PnlJishaNmFont.Controls.Add(Me.Label6)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontBold1)
        Me.PnlJishaNmFont.Controls.Add(Me.Label3)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontSize1)
        Me.PnlJishaNmFont.Controls.Add(Me.Label2)
        Me.PnlJishaNmFont.Controls.Add(Me.Btn2)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFontName1)
        Me.PnlJishaNmFont.Controls.Add(Me.lblFont)
        Me.PnlJishaNmFont.Location = New System.Drawing.Point(5, 30)
        Me.PnlJishaNmFont.Name = "PnlJishaNmFont"
        Me.PnlJishaNmFont.Size = New System.Drawing.Size(370, 310)
        Me.PnlJishaNmFont.TabIndex = 53
        '
        'lblFontItalic4
        '
        Me.lblFontItalic4.AutoSize = True
        Me.lblFontItalic4.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontItalic4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontItalic4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontItalic4.Location = New System.Drawing.Point(290, 290)
        Me.lblFontItalic4.Name = "lblFontItalic4"
        Me.lblFontItalic4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontItalic4.Size = New System.Drawing.Size(44, 12)
        Me.lblFontItalic4.TabIndex = 59
        Me.lblFontItalic4.Text = "Label28"
        Me.lblFontItalic4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn5_4
        '
        Me.lblBtn5_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn5_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn5_4.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn5_4.Location = New System.Drawing.Point(250, 290)
        Me.lblBtn5_4.Name = "lblBtn5_4"
        Me.lblBtn5_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn5_4.Size = New System.Drawing.Size(40, 13)
        Me.lblBtn5_4.TabIndex = 58
        Me.lblBtn5_4.Text = CnObjFontItalicTrue
        Me.lblBtn5_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontBold4
        '
        Me.lblFontBold4.AutoSize = True
        Me.lblFontBold4.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontBold4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontBold4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontBold4.Location = New System.Drawing.Point(200, 290)
        Me.lblFontBold4.Name = "lblFontBold4"
        Me.lblFontBold4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontBold4.Size = New System.Drawing.Size(29, 12)
        Me.lblFontBold4.TabIndex = 57
        Me.lblFontBold4.Text = CnObjFontBoldTrue
        Me.lblFontBold4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn5_3
        '
        Me.lblBtn5_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn5_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn5_3.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn5_3.Location = New System.Drawing.Point(160, 290)
        Me.lblBtn5_3.Name = "lblBtn5_3"
        Me.lblBtn5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn5_3.Size = New System.Drawing.Size(40, 13)
        Me.lblBtn5_3.TabIndex = 53
        Me.lblBtn5_3.Text = CnObjFontBoldTrue
        Me.lblBtn5_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontSize4
        '
        Me.lblFontSize4.AutoSize = True
        Me.lblFontSize4.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontSize4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontSize4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontSize4.Location = New System.Drawing.Point(80, 290)
        Me.lblFontSize4.Name = "lblFontSize4"
        Me.lblFontSize4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontSize4.Size = New System.Drawing.Size(29, 12)
        Me.lblFontSize4.TabIndex = 56
        Me.lblFontSize4.Text = CnObjFontBoldTrue
        Me.lblFontSize4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontName4
        '
        Me.lblFontName4.AutoSize = True
        Me.lblFontName4.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontName4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontName4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontName4.Location = New System.Drawing.Point(80, 270)
        Me.lblFontName4.Name = "lblFontName4"
        Me.lblFontName4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontName4.Size = New System.Drawing.Size(29, 12)
        Me.lblFontName4.TabIndex = 55
        Me.lblFontName4.Text = CnObjFontBoldTrue
        Me.lblFontName4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn5_1
        '
        Me.lblBtn5_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn5_1.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn5_1.Location = New System.Drawing.Point(10, 270)
        Me.lblBtn5_1.Name = "lblBtn5_1"
        Me.lblBtn5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn5_1.Size = New System.Drawing.Size(67, 20)
        Me.lblBtn5_1.TabIndex = 51
        Me.lblBtn5_1.Text = "種類"
        Me.lblBtn5_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn5_2
        '
        Me.lblBtn5_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn5_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn5_2.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn5_2.Location = New System.Drawing.Point(10, 290)
        Me.lblBtn5_2.Name = "lblBtn5_2"
        Me.lblBtn5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn5_2.Size = New System.Drawing.Size(67, 13)
        Me.lblBtn5_2.TabIndex = 52
        Me.lblBtn5_2.Text = "サイズ"
        Me.lblBtn5_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Btn5
        '
        Me.Btn5.Location = New System.Drawing.Point(10, 245)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(300, 20)
        Me.Btn5.TabIndex = 54
        Me.Btn5.TabStop = False
        Me.Btn5.Text = "F5:住所に使用するフォント指定"
        Me.Btn5.UseVisualStyleBackColor = True
        '
        'lblFontItalic3
        '
        Me.lblFontItalic3.AutoSize = True
        Me.lblFontItalic3.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontItalic3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontItalic3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontItalic3.Location = New System.Drawing.Point(290, 230)
        Me.lblFontItalic3.Name = "lblFontItalic3"
        Me.lblFontItalic3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontItalic3.Size = New System.Drawing.Size(38, 12)
        Me.lblFontItalic3.TabIndex = 50
        Me.lblFontItalic3.Text = "Label9"
        Me.lblFontItalic3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn4_4
        '
        Me.lblBtn4_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn4_4.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn4_4.Location = New System.Drawing.Point(250, 230)
        Me.lblBtn4_4.Name = "lblBtn4_4"
        Me.lblBtn4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn4_4.Size = New System.Drawing.Size(40, 13)
        Me.lblBtn4_4.TabIndex = 49
        Me.lblBtn4_4.Text = CnObjFontItalicTrue
        Me.lblBtn4_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontBold3
        '
        Me.lblFontBold3.AutoSize = True
        Me.lblFontBold3.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontBold3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontBold3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontBold3.Location = New System.Drawing.Point(200, 230)
        Me.lblFontBold3.Name = "lblFontBold3"
        Me.lblFontBold3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontBold3.Size = New System.Drawing.Size(29, 12)
        Me.lblFontBold3.TabIndex = 48
        Me.lblFontBold3.Text = CnObjFontBoldTrue
        Me.lblFontBold3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn4_3
        '
        Me.lblBtn4_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn4_3.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn4_3.Location = New System.Drawing.Point(160, 230)
        Me.lblBtn4_3.Name = "lblBtn4_3"
        Me.lblBtn4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn4_3.Size = New System.Drawing.Size(40, 13)
        Me.lblBtn4_3.TabIndex = 44
        Me.lblBtn4_3.Text = CnObjFontBoldTrue
        Me.lblBtn4_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontSize3
        '
        Me.lblFontSize3.AutoSize = True
        Me.lblFontSize3.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontSize3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontSize3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontSize3.Location = New System.Drawing.Point(80, 230)
        Me.lblFontSize3.Name = "lblFontSize3"
        Me.lblFontSize3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontSize3.Size = New System.Drawing.Size(29, 12)
        Me.lblFontSize3.TabIndex = 47
        Me.lblFontSize3.Text = CnObjFontBoldTrue
        Me.lblFontSize3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFontName3
        '
        Me.lblFontName3.AutoSize = True
        Me.lblFontName3.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontName3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontName3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontName3.Location = New System.Drawing.Point(80, 210)
        Me.lblFontName3.Name = "lblFontName3"
        Me.lblFontName3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontName3.Size = New System.Drawing.Size(29, 12)
        Me.lblFontName3.TabIndex = 46
        Me.lblFontName3.Text = CnObjFontBoldTrue
        Me.lblFontName3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn4_1
        '
        Me.lblBtn4_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn4_1.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn4_1.Location = New System.Drawing.Point(10, 210)
        Me.lblBtn4_1.Name = "lblBtn4_1"
        Me.lblBtn4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn4_1.Size = New System.Drawing.Size(67, 20)
        Me.lblBtn4_1.TabIndex = 42
        Me.lblBtn4_1.Text = "種類"
        Me.lblBtn4_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBtn4_2
        '
        Me.lblBtn4_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblBtn4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBtn4_2.ForeColor = System.Drawing.Color.Blue
        Me.lblBtn4_2.Location = New System.Drawing.Point(10, 230)
        Me.lblBtn4_2.Name = "lblBtn4_2"
        Me.lblBtn4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBtn4_2.Size = New System.Drawing.Size(67, 13)
        Me.lblBtn4_2.TabIndex = 43
        Me.lblBtn4_2.Text = "サイズ"
        Me.lblBtn4_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Btn4
        '
        Me.Btn4.Location = New System.Drawing.Point(10, 185)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(300, 20)
        Me.Btn4.TabIndex = 45
        Me.Btn4.TabStop = False
        Me.Btn4.Text = "F4:請求書の出力代表者に使用するフォント指定"
        Me.Btn4.UseVisualStyleBackColor = True
        '
        'PnlJishaNmFontView
        '
        Me.PnlJishaNmFontView.Controls.Add(Me.lblFontImage4)
        Me.PnlJishaNmFontView.Controls.Add(Me.lblImage4Adrs)
        Me.PnlJishaNmFontView.Controls.Add(Me.lblFontImage3)
        Me.PnlJishaNmFontView.Controls.Add(Me.lblImage3Daihyosha)
        Me.PnlJishaNmFontView.Controls.Add(Me.lblFontImage2)
        Me.PnlJishaNmFontView.Controls.Add(Me.lblFont2_1)
        Me.PnlJishaNmFontView.Controls.Add(Me.lblFontImage1)
        Me.PnlJishaNmFontView.Controls.Add(Me.Label8)
        Me.PnlJishaNmFontView.Controls.Add(Me.lblFontImage0)
        Me.PnlJishaNmFontView.Controls.Add(Me.Label5)
        Me.PnlJishaNmFontView.Location = New System.Drawing.Point(380, 30)
        Me.PnlJishaNmFontView.Name = "PnlJishaNmFontView"
        Me.PnlJishaNmFontView.Size = New System.Drawing.Size(415, 310)
        Me.PnlJishaNmFontView.TabIndex = 54
        '
        'lblFontImage4
        '
        Me.lblFontImage4.AutoSize = True
        Me.lblFontImage4.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontImage4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontImage4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontImage4.Location = New System.Drawing.Point(10, 260)
        Me.lblFontImage4.Name = "lblFontImage4"
        Me.lblFontImage4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontImage4.Size = New System.Drawing.Size(44, 12)
        Me.lblFontImage4.TabIndex = 55
        Me.lblFontImage4.Text = "Label37"
        '
        'lblImage4Adrs
        '
        Me.lblImage4Adrs.BackColor = System.Drawing.Color.Navy
        Me.lblImage4Adrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblImage4Adrs.ForeColor = System.Drawing.Color.Yellow
        Me.lblImage4Adrs.Location = New System.Drawing.Point(10, 235)
        Me.lblImage4Adrs.Name = "lblImage4Adrs"
        Me.lblImage4Adrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblImage4Adrs.Size = New System.Drawing.Size(150, 18)
        Me.lblImage4Adrs.TabIndex = 56
        Me.lblImage4Adrs.Text = "住所　イメージ"
        Me.lblImage4Adrs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFontImage3
        '
        Me.lblFontImage3.AutoSize = True
        Me.lblFontImage3.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontImage3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontImage3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontImage3.Location = New System.Drawing.Point(10, 200)
        Me.lblFontImage3.Name = "lblFontImage3"
        Me.lblFontImage3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontImage3.Size = New System.Drawing.Size(44, 12)
        Me.lblFontImage3.TabIndex = 53
        Me.lblFontImage3.Text = "Label21"
        '
        'lblImage3Daihyosha
        '
        Me.lblImage3Daihyosha.BackColor = System.Drawing.Color.Navy
        Me.lblImage3Daihyosha.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblImage3Daihyosha.ForeColor = System.Drawing.Color.Yellow
        Me.lblImage3Daihyosha.Location = New System.Drawing.Point(10, 175)
        Me.lblImage3Daihyosha.Name = "lblImage3Daihyosha"
        Me.lblImage3Daihyosha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblImage3Daihyosha.Size = New System.Drawing.Size(150, 18)
        Me.lblImage3Daihyosha.TabIndex = 54
        Me.lblImage3Daihyosha.Text = "代表者名 イメージ"
        Me.lblImage3Daihyosha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfoCaution
        '
        Me.lblInfoCaution.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInfoCaution.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInfoCaution.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfoCaution.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfoCaution.ForeColor = System.Drawing.Color.Red
        Me.lblInfoCaution.Location = New System.Drawing.Point(381, 429)
        Me.lblInfoCaution.Name = "lblInfoCaution"
        Me.lblInfoCaution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfoCaution.Size = New System.Drawing.Size(410, 28)
        Me.lblInfoCaution.TabIndex = 55
        Me.lblInfoCaution.Text = "変更結果により文字落ちや想定外の改行、また日本語が正しく" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示できない場合があるので必ずテスト印刷を行って下さい。　"
        Me.lblInfoCaution.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Check1TopInfo
        '
        Me.Check1TopInfo.AutoSize = True
        Me.Check1TopInfo.ForeColor = System.Drawing.Color.Navy
        Me.Check1TopInfo.Location = New System.Drawing.Point(390, 363)
        Me.Check1TopInfo.Name = "Check1TopInfo"
        Me.Check1TopInfo.Size = New System.Drawing.Size(108, 16)
        Me.Check1TopInfo.TabIndex = 56
        Me.Check1TopInfo.Text = "社名上文字出力"
        Me.Check1TopInfo.UseVisualStyleBackColor = True
        '
        'Check2CustomerTel
        '
        Me.Check2CustomerTel.AutoSize = True
        Me.Check2CustomerTel.ForeColor = System.Drawing.Color.Navy
        Me.Check2CustomerTel.Location = New System.Drawing.Point(505, 363)
        Me.Check2CustomerTel.Name = "Check2CustomerTel"
        Me.Check2CustomerTel.Size = New System.Drawing.Size(108, 16)
        Me.Check2CustomerTel.TabIndex = 57
        Me.Check2CustomerTel.Text = "顧客連絡先出力"
        Me.Check2CustomerTel.UseVisualStyleBackColor = True
        '
        'Check3DaihyoNm
        '
        Me.Check3DaihyoNm.AutoSize = True
        Me.Check3DaihyoNm.ForeColor = System.Drawing.Color.Navy
        Me.Check3DaihyoNm.Location = New System.Drawing.Point(630, 363)
        Me.Check3DaihyoNm.Name = "Check3DaihyoNm"
        Me.Check3DaihyoNm.Size = New System.Drawing.Size(96, 16)
        Me.Check3DaihyoNm.TabIndex = 58
        Me.Check3DaihyoNm.Text = "代表者名出力"
        Me.Check3DaihyoNm.UseVisualStyleBackColor = True
        '
        'GrpStartPosition
        '
        Me.GrpStartPosition.Controls.Add(Me.RbtnStartP2Btm)
        Me.GrpStartPosition.Controls.Add(Me.RbtnStartP1Top)
        Me.GrpStartPosition.Controls.Add(Me.Label7)
        Me.GrpStartPosition.Controls.Add(Me.txtStartPmm)
        Me.GrpStartPosition.ForeColor = System.Drawing.Color.Navy
        Me.GrpStartPosition.Location = New System.Drawing.Point(380, 385)
        Me.GrpStartPosition.Name = "GrpStartPosition"
        Me.GrpStartPosition.Size = New System.Drawing.Size(415, 35)
        Me.GrpStartPosition.TabIndex = 59
        Me.GrpStartPosition.TabStop = False
        Me.GrpStartPosition.Text = "出力開始(1:先頭行 2:最下行)位置設定"
        '
        'RbtnStartP2Btm
        '
        Me.RbtnStartP2Btm.AutoSize = True
        Me.RbtnStartP2Btm.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnStartP2Btm.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnStartP2Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnStartP2Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnStartP2Btm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnStartP2Btm.Location = New System.Drawing.Point(150, 15)
        Me.RbtnStartP2Btm.Name = "RbtnStartP2Btm"
        Me.RbtnStartP2Btm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnStartP2Btm.Size = New System.Drawing.Size(138, 16)
        Me.RbtnStartP2Btm.TabIndex = 48
        Me.RbtnStartP2Btm.Text = "2)顧客連絡先上端の上"
        Me.RbtnStartP2Btm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnStartP2Btm.UseVisualStyleBackColor = False
        '
        'RbtnStartP1Top
        '
        Me.RbtnStartP1Top.AutoSize = True
        Me.RbtnStartP1Top.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnStartP1Top.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnStartP1Top.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnStartP1Top.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnStartP1Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnStartP1Top.Location = New System.Drawing.Point(5, 15)
        Me.RbtnStartP1Top.Name = "RbtnStartP1Top"
        Me.RbtnStartP1Top.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnStartP1Top.Size = New System.Drawing.Size(113, 16)
        Me.RbtnStartP1Top.TabIndex = 47
        Me.RbtnStartP1Top.Text = "1)タイトル上端の下"
        Me.RbtnStartP1Top.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnStartP1Top.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(355, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(55, 20)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "mmから"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStartPmm
        '
        Me.txtStartPmm.AcceptsReturn = True
        Me.txtStartPmm.BackColor = System.Drawing.SystemColors.Window
        Me.txtStartPmm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStartPmm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStartPmm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtStartPmm.Location = New System.Drawing.Point(295, 10)
        Me.txtStartPmm.MaxLength = 0
        Me.txtStartPmm.Name = "txtStartPmm"
        Me.txtStartPmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStartPmm.Size = New System.Drawing.Size(60, 19)
        Me.txtStartPmm.TabIndex = 43
        Me.txtStartPmm.Text = "Text1"
        Me.txtStartPmm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PicJishaNm
        '
        Me.PicJishaNm.Location = New System.Drawing.Point(806, 61)
        Me.PicJishaNm.Name = "PicJishaNm"
        Me.PicJishaNm.Size = New System.Drawing.Size(310, 136)
        Me.PicJishaNm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicJishaNm.TabIndex = 62
        Me.PicJishaNm.TabStop = False
        '
        'GrpJishaNmPic
        '
        Me.GrpJishaNmPic.BackColor = System.Drawing.SystemColors.Control
        Me.GrpJishaNmPic.Controls.Add(Me.BtnSelPic)
        Me.GrpJishaNmPic.Controls.Add(Me.Rbtn0)
        Me.GrpJishaNmPic.Controls.Add(Me.Rbtn1)
        Me.GrpJishaNmPic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpJishaNmPic.Location = New System.Drawing.Point(806, 10)
        Me.GrpJishaNmPic.Name = "GrpJishaNmPic"
        Me.GrpJishaNmPic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrpJishaNmPic.Size = New System.Drawing.Size(265, 48)
        Me.GrpJishaNmPic.TabIndex = 61
        Me.GrpJishaNmPic.TabStop = False
        Me.GrpJishaNmPic.Text = "自社名・住所・TEL・FAX を画像で出力"
        '
        'BtnSelPic
        '
        Me.BtnSelPic.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSelPic.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnSelPic.ForeColor = System.Drawing.Color.Blue
        Me.BtnSelPic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelPic.Location = New System.Drawing.Point(185, 16)
        Me.BtnSelPic.Name = "BtnSelPic"
        Me.BtnSelPic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnSelPic.Size = New System.Drawing.Size(70, 25)
        Me.BtnSelPic.TabIndex = 20
        Me.BtnSelPic.TabStop = False
        Me.BtnSelPic.Text = "画像選択"
        Me.BtnSelPic.UseVisualStyleBackColor = False
        '
        'Rbtn0
        '
        Me.Rbtn0.AutoSize = True
        Me.Rbtn0.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn0.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Rbtn0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rbtn0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Rbtn0.Location = New System.Drawing.Point(10, 20)
        Me.Rbtn0.Name = "Rbtn0"
        Me.Rbtn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn0.Size = New System.Drawing.Size(51, 16)
        Me.Rbtn0.TabIndex = 1
        Me.Rbtn0.Text = "しない"
        Me.Rbtn0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rbtn0.UseVisualStyleBackColor = False
        '
        'Rbtn1
        '
        Me.Rbtn1.AutoSize = True
        Me.Rbtn1.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Rbtn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rbtn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Rbtn1.Location = New System.Drawing.Point(114, 18)
        Me.Rbtn1.Name = "Rbtn1"
        Me.Rbtn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn1.Size = New System.Drawing.Size(41, 16)
        Me.Rbtn1.TabIndex = 2
        Me.Rbtn1.Text = "する"
        Me.Rbtn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rbtn1.UseVisualStyleBackColor = False
        '
        'lblPicInfo
        '
        Me.lblPicInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblPicInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPicInfo.ForeColor = System.Drawing.Color.Red
        Me.lblPicInfo.Location = New System.Drawing.Point(804, 200)
        Me.lblPicInfo.Name = "lblPicInfo"
        Me.lblPicInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPicInfo.Size = New System.Drawing.Size(240, 25)
        Me.lblPicInfo.TabIndex = 60
        Me.lblPicInfo.Text = "データベースの配置（ドライブ・フォルダ）を変更した場合は画像を再設定する必要があります。"
        Me.lblPicInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComFrmSetPrintImg3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(802, 671)
        Me.ControlBox = False
        Me.Controls.Add(Me.PicJishaNm)
        Me.Controls.Add(Me.GrpJishaNmPic)
        Me.Controls.Add(Me.lblPicInfo)
        Me.Controls.Add(Me.GrpStartPosition)
        Me.Controls.Add(Me.Check3DaihyoNm)
        Me.Controls.Add(Me.Check2CustomerTel)
        Me.Controls.Add(Me.Check1TopInfo)
        Me.Controls.Add(Me.lblInfoCaution)
        Me.Controls.Add(Me.PnlJishaNmFontView)
        Me.Controls.Add(Me.PnlJishaNmFont)
        Me.Controls.Add(Me.ListBoxPrinter)
        Me.Controls.Add(Me.lblIniPrinter)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtTop)
        Me.Controls.Add(Me.txtLeft)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GrpAdress)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.CmdExit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "ComFrmSetPrintImg3"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SetPrintImg"
        Me.GrpAdress.ResumeLayout(False)
        Me.GrpAdress.PerformLayout()
        Me.PnlJishaNmFont.ResumeLayout(False)
        Me.PnlJishaNmFont.PerformLayout()
        Me.PnlJishaNmFontView.ResumeLayout(False)
        Me.PnlJishaNmFontView.PerformLayout()
        Me.GrpStartPosition.ResumeLayout(False)
        Me.GrpStartPosition.PerformLayout()
        CType(Me.PicJishaNm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpJishaNmPic.ResumeLayout(False)
        Me.GrpJishaNmPic.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
