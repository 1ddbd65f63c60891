<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ComFrmViewDtlShiireCar
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    'フォームがコンポーネントを破棄するのを防ぐために、Windows フォーム デザイナで必要です。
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
    Friend WithEvents Panel007 As System.Windows.Forms.Panel
    Friend WithEvents PicImage5 As System.Windows.Forms.PictureBox
    Friend WithEvents PicImage4 As System.Windows.Forms.PictureBox
    Friend WithEvents PicImage3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicImage2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicImage1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel008 As System.Windows.Forms.Panel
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
    Friend WithEvents Panel003 As System.Windows.Forms.Panel
    Public WithEvents txtSalePrice As System.Windows.Forms.TextBox
    Public WithEvents Label78 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtDateSaled As System.Windows.Forms.TextBox
    Public WithEvents txtDateOrder As System.Windows.Forms.TextBox
    Public WithEvents txtDateEstimate As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtGradeType As System.Windows.Forms.TextBox
    Public WithEvents txtDoor As System.Windows.Forms.TextBox
    Public WithEvents txtSobihin As System.Windows.Forms.TextBox
    Friend WithEvents txtCarIdKey As System.Windows.Forms.TextBox
    Public WithEvents txtNenshiki_KatashikiEE As System.Windows.Forms.TextBox
    Friend WithEvents txtCarShamei As System.Windows.Forms.TextBox
    Public WithEvents txtShakenYukoKigen As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtHaikiryo As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents txtHensokuki As System.Windows.Forms.TextBox
    Public WithEvents txtTeiin As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtSokoKyori As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents txtNenryo As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents txtKatashiki As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel007 = New System.Windows.Forms.Panel()
        Me.PicImage5 = New System.Windows.Forms.PictureBox()
        Me.PicImage4 = New System.Windows.Forms.PictureBox()
        Me.PicImage3 = New System.Windows.Forms.PictureBox()
        Me.PicImage2 = New System.Windows.Forms.PictureBox()
        Me.PicImage1 = New System.Windows.Forms.PictureBox()
        Me.Panel008 = New System.Windows.Forms.Panel()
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
        Me.Panel003 = New System.Windows.Forms.Panel()
        Me.txtNenryo = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtKatashiki = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSokoKyori = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHaikiryo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtHensokuki = New System.Windows.Forms.TextBox()
        Me.txtTeiin = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtGradeType = New System.Windows.Forms.TextBox()
        Me.txtDoor = New System.Windows.Forms.TextBox()
        Me.txtSobihin = New System.Windows.Forms.TextBox()
        Me.txtCarIdKey = New System.Windows.Forms.TextBox()
        Me.txtNenshiki_KatashikiEE = New System.Windows.Forms.TextBox()
        Me.txtCarShamei = New System.Windows.Forms.TextBox()
        Me.txtShakenYukoKigen = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDateSaled = New System.Windows.Forms.TextBox()
        Me.txtDateOrder = New System.Windows.Forms.TextBox()
        Me.txtDateEstimate = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtSalePrice = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel007.SuspendLayout()
        CType(Me.PicImage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel008.SuspendLayout()
        Me.Panel003.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel007
        '
        Me.Panel007.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Panel007.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel007.Controls.Add(Me.PicImage5)
        Me.Panel007.Controls.Add(Me.PicImage4)
        Me.Panel007.Controls.Add(Me.PicImage3)
        Me.Panel007.Controls.Add(Me.PicImage2)
        Me.Panel007.Controls.Add(Me.PicImage1)
        Me.Panel007.Location = New System.Drawing.Point(5, 200)
        Me.Panel007.Name = "Panel007"
        Me.Panel007.Size = New System.Drawing.Size(780, 320)
        Me.Panel007.TabIndex = 342
        '
        'PicImage5
        '
        Me.PicImage5.Location = New System.Drawing.Point(392, 190)
        Me.PicImage5.Name = "PicImage5"
        Me.PicImage5.Size = New System.Drawing.Size(382, 125)
        Me.PicImage5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage5.TabIndex = 8
        Me.PicImage5.TabStop = False
        '
        'PicImage4
        '
        Me.PicImage4.Location = New System.Drawing.Point(5, 190)
        Me.PicImage4.Name = "PicImage4"
        Me.PicImage4.Size = New System.Drawing.Size(382, 125)
        Me.PicImage4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage4.TabIndex = 6
        Me.PicImage4.TabStop = False
        '
        'PicImage3
        '
        Me.PicImage3.Location = New System.Drawing.Point(521, 5)
        Me.PicImage3.Name = "PicImage3"
        Me.PicImage3.Size = New System.Drawing.Size(253, 180)
        Me.PicImage3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage3.TabIndex = 4
        Me.PicImage3.TabStop = False
        '
        'PicImage2
        '
        Me.PicImage2.Location = New System.Drawing.Point(263, 5)
        Me.PicImage2.Name = "PicImage2"
        Me.PicImage2.Size = New System.Drawing.Size(253, 180)
        Me.PicImage2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage2.TabIndex = 2
        Me.PicImage2.TabStop = False
        '
        'PicImage1
        '
        Me.PicImage1.Location = New System.Drawing.Point(5, 5)
        Me.PicImage1.Name = "PicImage1"
        Me.PicImage1.Size = New System.Drawing.Size(253, 180)
        Me.PicImage1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage1.TabIndex = 0
        Me.PicImage1.TabStop = False
        '
        'Panel008
        '
        Me.Panel008.BackColor = System.Drawing.Color.Transparent
        Me.Panel008.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel008.Controls.Add(Me.CmdFkey12)
        Me.Panel008.Controls.Add(Me.CmdFkey11)
        Me.Panel008.Controls.Add(Me.CmdFkey10)
        Me.Panel008.Controls.Add(Me.CmdFkey9)
        Me.Panel008.Controls.Add(Me.CmdFkey8)
        Me.Panel008.Controls.Add(Me.CmdFkey7)
        Me.Panel008.Controls.Add(Me.CmdFkey6)
        Me.Panel008.Controls.Add(Me.CmdFkey5)
        Me.Panel008.Controls.Add(Me.CmdFkey4)
        Me.Panel008.Controls.Add(Me.CmdFkey3)
        Me.Panel008.Controls.Add(Me.CmdFkey2)
        Me.Panel008.Controls.Add(Me.CmdFkey1)
        Me.Panel008.Location = New System.Drawing.Point(5, 525)
        Me.Panel008.Name = "Panel008"
        Me.Panel008.Size = New System.Drawing.Size(790, 33)
        Me.Panel008.TabIndex = 313
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Location = New System.Drawing.Point(1071, 5)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey12.TabIndex = 11
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "Button23"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey11
        '
        Me.CmdFkey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey11.Location = New System.Drawing.Point(974, 5)
        Me.CmdFkey11.Name = "CmdFkey11"
        Me.CmdFkey11.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey11.TabIndex = 10
        Me.CmdFkey11.TabStop = False
        Me.CmdFkey11.Text = "Button22"
        Me.CmdFkey11.UseVisualStyleBackColor = False
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Location = New System.Drawing.Point(877, 5)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey10.TabIndex = 9
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "Button21"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        '
        'CmdFkey9
        '
        Me.CmdFkey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey9.Location = New System.Drawing.Point(780, 5)
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey9.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey9.TabIndex = 8
        Me.CmdFkey9.TabStop = False
        Me.CmdFkey9.Text = "Button20"
        Me.CmdFkey9.UseVisualStyleBackColor = False
        '
        'CmdFkey8
        '
        Me.CmdFkey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey8.Location = New System.Drawing.Point(684, 5)
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey8.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey8.TabIndex = 7
        Me.CmdFkey8.TabStop = False
        Me.CmdFkey8.Text = "Button19"
        Me.CmdFkey8.UseVisualStyleBackColor = False
        '
        'CmdFkey7
        '
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Location = New System.Drawing.Point(587, 5)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey7.TabIndex = 6
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey7.Text = "Button18"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        '
        'CmdFkey6
        '
        Me.CmdFkey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey6.Location = New System.Drawing.Point(490, 5)
        Me.CmdFkey6.Name = "CmdFkey6"
        Me.CmdFkey6.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey6.TabIndex = 5
        Me.CmdFkey6.TabStop = False
        Me.CmdFkey6.Text = "Button17"
        Me.CmdFkey6.UseVisualStyleBackColor = False
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Location = New System.Drawing.Point(393, 5)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey5.TabIndex = 4
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "Button16"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'CmdFkey4
        '
        Me.CmdFkey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey4.Location = New System.Drawing.Point(296, 5)
        Me.CmdFkey4.Name = "CmdFkey4"
        Me.CmdFkey4.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey4.TabIndex = 3
        Me.CmdFkey4.TabStop = False
        Me.CmdFkey4.Text = "Button15"
        Me.CmdFkey4.UseVisualStyleBackColor = False
        '
        'CmdFkey3
        '
        Me.CmdFkey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey3.Location = New System.Drawing.Point(199, 5)
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey3.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey3.TabIndex = 2
        Me.CmdFkey3.TabStop = False
        Me.CmdFkey3.Text = "Button14"
        Me.CmdFkey3.UseVisualStyleBackColor = False
        '
        'CmdFkey2
        '
        Me.CmdFkey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey2.Location = New System.Drawing.Point(103, 5)
        Me.CmdFkey2.Name = "CmdFkey2"
        Me.CmdFkey2.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey2.TabIndex = 1
        Me.CmdFkey2.TabStop = False
        Me.CmdFkey2.Text = "Button13"
        Me.CmdFkey2.UseVisualStyleBackColor = False
        '
        'CmdFkey1
        '
        Me.CmdFkey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey1.Location = New System.Drawing.Point(6, 5)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey1.TabIndex = 0
        Me.CmdFkey1.TabStop = False
        Me.CmdFkey1.Text = "Button12"
        Me.CmdFkey1.UseVisualStyleBackColor = False
        '
        'Panel003
        '
        Me.Panel003.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.Panel003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel003.Controls.Add(Me.txtNenryo)
        Me.Panel003.Controls.Add(Me.Label18)
        Me.Panel003.Controls.Add(Me.txtKatashiki)
        Me.Panel003.Controls.Add(Me.Label17)
        Me.Panel003.Controls.Add(Me.Label16)
        Me.Panel003.Controls.Add(Me.txtSokoKyori)
        Me.Panel003.Controls.Add(Me.Label5)
        Me.Panel003.Controls.Add(Me.Label15)
        Me.Panel003.Controls.Add(Me.Label1)
        Me.Panel003.Controls.Add(Me.Label14)
        Me.Panel003.Controls.Add(Me.Label2)
        Me.Panel003.Controls.Add(Me.txtHaikiryo)
        Me.Panel003.Controls.Add(Me.Label13)
        Me.Panel003.Controls.Add(Me.txtHensokuki)
        Me.Panel003.Controls.Add(Me.txtTeiin)
        Me.Panel003.Controls.Add(Me.Label12)
        Me.Panel003.Controls.Add(Me.Label11)
        Me.Panel003.Controls.Add(Me.Label8)
        Me.Panel003.Controls.Add(Me.Label3)
        Me.Panel003.Controls.Add(Me.txtColor)
        Me.Panel003.Controls.Add(Me.Label4)
        Me.Panel003.Controls.Add(Me.txtGradeType)
        Me.Panel003.Controls.Add(Me.txtDoor)
        Me.Panel003.Controls.Add(Me.txtSobihin)
        Me.Panel003.Controls.Add(Me.txtCarIdKey)
        Me.Panel003.Controls.Add(Me.txtNenshiki_KatashikiEE)
        Me.Panel003.Controls.Add(Me.txtCarShamei)
        Me.Panel003.Controls.Add(Me.txtShakenYukoKigen)
        Me.Panel003.Controls.Add(Me.txtNotes)
        Me.Panel003.Controls.Add(Me.Label10)
        Me.Panel003.Controls.Add(Me.txtOrderNo)
        Me.Panel003.Controls.Add(Me.Label9)
        Me.Panel003.Controls.Add(Me.Label7)
        Me.Panel003.Controls.Add(Me.Label6)
        Me.Panel003.Controls.Add(Me.txtDateSaled)
        Me.Panel003.Controls.Add(Me.txtDateOrder)
        Me.Panel003.Controls.Add(Me.txtDateEstimate)
        Me.Panel003.Controls.Add(Me.Label78)
        Me.Panel003.Controls.Add(Me.txtSalePrice)
        Me.Panel003.Location = New System.Drawing.Point(5, 5)
        Me.Panel003.Name = "Panel003"
        Me.Panel003.Size = New System.Drawing.Size(780, 193)
        Me.Panel003.TabIndex = 431
        '
        'txtNenryo
        '
        Me.txtNenryo.AcceptsReturn = True
        Me.txtNenryo.BackColor = System.Drawing.SystemColors.Window
        Me.txtNenryo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNenryo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNenryo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNenryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNenryo.Location = New System.Drawing.Point(705, 80)
        Me.txtNenryo.MaxLength = 0
        Me.txtNenryo.Multiline = True
        Me.txtNenryo.Name = "txtNenryo"
        Me.txtNenryo.ReadOnly = True
        Me.txtNenryo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNenryo.Size = New System.Drawing.Size(70, 23)
        Me.txtNenryo.TabIndex = 563
        Me.txtNenryo.TabStop = False
        Me.txtNenryo.Text = "ガソリン"
        Me.txtNenryo.WordWrap = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(660, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(45, 23)
        Me.Label18.TabIndex = 562
        Me.Label18.Text = "燃料"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKatashiki
        '
        Me.txtKatashiki.AcceptsReturn = True
        Me.txtKatashiki.BackColor = System.Drawing.SystemColors.Window
        Me.txtKatashiki.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKatashiki.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKatashiki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKatashiki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKatashiki.Location = New System.Drawing.Point(565, 80)
        Me.txtKatashiki.MaxLength = 0
        Me.txtKatashiki.Multiline = True
        Me.txtKatashiki.Name = "txtKatashiki"
        Me.txtKatashiki.ReadOnly = True
        Me.txtKatashiki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKatashiki.Size = New System.Drawing.Size(95, 23)
        Me.txtKatashiki.TabIndex = 561
        Me.txtKatashiki.TabStop = False
        Me.txtKatashiki.Text = "afdsafsdfsd"
        Me.txtKatashiki.WordWrap = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(520, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(45, 23)
        Me.Label17.TabIndex = 560
        Me.Label17.Text = "型式"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(5, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(70, 40)
        Me.Label16.TabIndex = 559
        Me.Label16.Text = " 装備品"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.AcceptsReturn = True
        Me.txtSokoKyori.BackColor = System.Drawing.SystemColors.Window
        Me.txtSokoKyori.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSokoKyori.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSokoKyori.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSokoKyori.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSokoKyori.Location = New System.Drawing.Point(450, 80)
        Me.txtSokoKyori.MaxLength = 0
        Me.txtSokoKyori.Name = "txtSokoKyori"
        Me.txtSokoKyori.ReadOnly = True
        Me.txtSokoKyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSokoKyori.Size = New System.Drawing.Size(70, 23)
        Me.txtSokoKyori.TabIndex = 558
        Me.txtSokoKyori.TabStop = False
        Me.txtSokoKyori.Text = "1,234,567"
        Me.txtSokoKyori.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(365, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(85, 23)
        Me.Label5.TabIndex = 557
        Me.Label5.Text = "走行 (km)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(695, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(45, 23)
        Me.Label15.TabIndex = 556
        Me.Label15.Text = "定員"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(615, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(45, 23)
        Me.Label1.TabIndex = 555
        Me.Label1.Text = "ドア"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(5, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(70, 23)
        Me.Label14.TabIndex = 554
        Me.Label14.Text = "グレード"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(220, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(45, 23)
        Me.Label2.TabIndex = 553
        Me.Label2.Text = "車検"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHaikiryo
        '
        Me.txtHaikiryo.AcceptsReturn = True
        Me.txtHaikiryo.BackColor = System.Drawing.Color.White
        Me.txtHaikiryo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHaikiryo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHaikiryo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHaikiryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHaikiryo.Location = New System.Drawing.Point(75, 80)
        Me.txtHaikiryo.MaxLength = 0
        Me.txtHaikiryo.Name = "txtHaikiryo"
        Me.txtHaikiryo.ReadOnly = True
        Me.txtHaikiryo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHaikiryo.Size = New System.Drawing.Size(145, 23)
        Me.txtHaikiryo.TabIndex = 552
        Me.txtHaikiryo.TabStop = False
        Me.txtHaikiryo.Text = "Text3"
        Me.txtHaikiryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(5, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(70, 23)
        Me.Label13.TabIndex = 551
        Me.Label13.Text = "排気量"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHensokuki
        '
        Me.txtHensokuki.AcceptsReturn = True
        Me.txtHensokuki.BackColor = System.Drawing.Color.White
        Me.txtHensokuki.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHensokuki.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHensokuki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHensokuki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHensokuki.Location = New System.Drawing.Point(345, 55)
        Me.txtHensokuki.MaxLength = 0
        Me.txtHensokuki.Name = "txtHensokuki"
        Me.txtHensokuki.ReadOnly = True
        Me.txtHensokuki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHensokuki.Size = New System.Drawing.Size(120, 23)
        Me.txtHensokuki.TabIndex = 550
        Me.txtHensokuki.TabStop = False
        Me.txtHensokuki.Text = "Text3"
        '
        'txtTeiin
        '
        Me.txtTeiin.AcceptsReturn = True
        Me.txtTeiin.BackColor = System.Drawing.Color.White
        Me.txtTeiin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeiin.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTeiin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeiin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTeiin.Location = New System.Drawing.Point(740, 30)
        Me.txtTeiin.MaxLength = 0
        Me.txtTeiin.Name = "txtTeiin"
        Me.txtTeiin.ReadOnly = True
        Me.txtTeiin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeiin.Size = New System.Drawing.Size(35, 23)
        Me.txtTeiin.TabIndex = 549
        Me.txtTeiin.TabStop = False
        Me.txtTeiin.Text = "Text3"
        Me.txtTeiin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(280, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(65, 23)
        Me.Label12.TabIndex = 548
        Me.Label12.Text = "変速器"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(465, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(45, 23)
        Me.Label11.TabIndex = 547
        Me.Label11.Text = "塗色"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(380, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(45, 23)
        Me.Label8.TabIndex = 546
        Me.Label8.Text = "年式"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(5, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(70, 23)
        Me.Label3.TabIndex = 545
        Me.Label3.Text = "車名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtColor
        '
        Me.txtColor.AcceptsReturn = True
        Me.txtColor.BackColor = System.Drawing.Color.White
        Me.txtColor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtColor.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColor.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtColor.Location = New System.Drawing.Point(510, 55)
        Me.txtColor.MaxLength = 0
        Me.txtColor.Name = "txtColor"
        Me.txtColor.ReadOnly = True
        Me.txtColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtColor.Size = New System.Drawing.Size(265, 23)
        Me.txtColor.TabIndex = 528
        Me.txtColor.TabStop = False
        Me.txtColor.Text = "Text1"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 20)
        Me.Label4.TabIndex = 532
        Me.Label4.Text = "管理CD"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGradeType
        '
        Me.txtGradeType.AcceptsReturn = True
        Me.txtGradeType.BackColor = System.Drawing.Color.White
        Me.txtGradeType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGradeType.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGradeType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGradeType.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtGradeType.Location = New System.Drawing.Point(75, 55)
        Me.txtGradeType.MaxLength = 0
        Me.txtGradeType.Name = "txtGradeType"
        Me.txtGradeType.ReadOnly = True
        Me.txtGradeType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGradeType.Size = New System.Drawing.Size(205, 23)
        Me.txtGradeType.TabIndex = 527
        Me.txtGradeType.TabStop = False
        Me.txtGradeType.Text = "Text1"
        '
        'txtDoor
        '
        Me.txtDoor.AcceptsReturn = True
        Me.txtDoor.BackColor = System.Drawing.Color.White
        Me.txtDoor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDoor.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDoor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDoor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDoor.Location = New System.Drawing.Point(660, 31)
        Me.txtDoor.MaxLength = 0
        Me.txtDoor.Name = "txtDoor"
        Me.txtDoor.ReadOnly = True
        Me.txtDoor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDoor.Size = New System.Drawing.Size(35, 23)
        Me.txtDoor.TabIndex = 529
        Me.txtDoor.TabStop = False
        Me.txtDoor.Text = "99"
        Me.txtDoor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSobihin
        '
        Me.txtSobihin.AcceptsReturn = True
        Me.txtSobihin.BackColor = System.Drawing.SystemColors.Window
        Me.txtSobihin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSobihin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSobihin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSobihin.Location = New System.Drawing.Point(75, 105)
        Me.txtSobihin.MaxLength = 0
        Me.txtSobihin.Multiline = True
        Me.txtSobihin.Name = "txtSobihin"
        Me.txtSobihin.ReadOnly = True
        Me.txtSobihin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSobihin.Size = New System.Drawing.Size(700, 40)
        Me.txtSobihin.TabIndex = 531
        Me.txtSobihin.TabStop = False
        Me.txtSobihin.Text = "Text3"
        '
        'txtCarIdKey
        '
        Me.txtCarIdKey.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCarIdKey.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarIdKey.Location = New System.Drawing.Point(55, 5)
        Me.txtCarIdKey.Name = "txtCarIdKey"
        Me.txtCarIdKey.ReadOnly = True
        Me.txtCarIdKey.Size = New System.Drawing.Size(75, 20)
        Me.txtCarIdKey.TabIndex = 516
        Me.txtCarIdKey.TabStop = False
        Me.txtCarIdKey.Text = "12345"
        Me.txtCarIdKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNenshiki_KatashikiEE
        '
        Me.txtNenshiki_KatashikiEE.AcceptsReturn = True
        Me.txtNenshiki_KatashikiEE.BackColor = System.Drawing.Color.White
        Me.txtNenshiki_KatashikiEE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNenshiki_KatashikiEE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNenshiki_KatashikiEE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNenshiki_KatashikiEE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNenshiki_KatashikiEE.Location = New System.Drawing.Point(425, 30)
        Me.txtNenshiki_KatashikiEE.MaxLength = 0
        Me.txtNenshiki_KatashikiEE.Name = "txtNenshiki_KatashikiEE"
        Me.txtNenshiki_KatashikiEE.ReadOnly = True
        Me.txtNenshiki_KatashikiEE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNenshiki_KatashikiEE.Size = New System.Drawing.Size(40, 23)
        Me.txtNenshiki_KatashikiEE.TabIndex = 518
        Me.txtNenshiki_KatashikiEE.TabStop = False
        Me.txtNenshiki_KatashikiEE.Text = "H 99"
        Me.txtNenshiki_KatashikiEE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCarShamei
        '
        Me.txtCarShamei.BackColor = System.Drawing.Color.White
        Me.txtCarShamei.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCarShamei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShamei.Location = New System.Drawing.Point(75, 30)
        Me.txtCarShamei.Name = "txtCarShamei"
        Me.txtCarShamei.ReadOnly = True
        Me.txtCarShamei.Size = New System.Drawing.Size(305, 23)
        Me.txtCarShamei.TabIndex = 519
        Me.txtCarShamei.TabStop = False
        Me.txtCarShamei.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtShakenYukoKigen
        '
        Me.txtShakenYukoKigen.AcceptsReturn = True
        Me.txtShakenYukoKigen.BackColor = System.Drawing.Color.White
        Me.txtShakenYukoKigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShakenYukoKigen.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShakenYukoKigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShakenYukoKigen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShakenYukoKigen.Location = New System.Drawing.Point(265, 80)
        Me.txtShakenYukoKigen.MaxLength = 0
        Me.txtShakenYukoKigen.Name = "txtShakenYukoKigen"
        Me.txtShakenYukoKigen.ReadOnly = True
        Me.txtShakenYukoKigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShakenYukoKigen.Size = New System.Drawing.Size(100, 23)
        Me.txtShakenYukoKigen.TabIndex = 526
        Me.txtShakenYukoKigen.TabStop = False
        Me.txtShakenYukoKigen.Text = "GEE/MM/DD"
        Me.txtShakenYukoKigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotes.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNotes.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNotes.Location = New System.Drawing.Point(5, 148)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.Size = New System.Drawing.Size(770, 40)
        Me.txtNotes.TabIndex = 525
        Me.txtNotes.TabStop = False
        Me.txtNotes.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(130, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(80, 20)
        Me.Label10.TabIndex = 515
        Me.Label10.Text = "関連車販No"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOrderNo
        '
        Me.txtOrderNo.AcceptsReturn = True
        Me.txtOrderNo.BackColor = System.Drawing.Color.White
        Me.txtOrderNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrderNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrderNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOrderNo.Location = New System.Drawing.Point(210, 5)
        Me.txtOrderNo.MaxLength = 0
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrderNo.Size = New System.Drawing.Size(80, 19)
        Me.txtOrderNo.TabIndex = 514
        Me.txtOrderNo.TabStop = False
        Me.txtOrderNo.Text = "123456"
        Me.txtOrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(610, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 513
        Me.Label9.Text = "車販売上日"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(450, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(80, 20)
        Me.Label7.TabIndex = 512
        Me.Label7.Text = "車販注文日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(290, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.TabIndex = 511
        Me.Label6.Text = "車販見積日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateSaled
        '
        Me.txtDateSaled.AcceptsReturn = True
        Me.txtDateSaled.BackColor = System.Drawing.Color.White
        Me.txtDateSaled.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateSaled.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateSaled.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateSaled.Location = New System.Drawing.Point(690, 5)
        Me.txtDateSaled.MaxLength = 0
        Me.txtDateSaled.Name = "txtDateSaled"
        Me.txtDateSaled.ReadOnly = True
        Me.txtDateSaled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateSaled.Size = New System.Drawing.Size(80, 19)
        Me.txtDateSaled.TabIndex = 510
        Me.txtDateSaled.TabStop = False
        Me.txtDateSaled.Text = "GEE/MM/DD"
        Me.txtDateSaled.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateSaled.Visible = False
        '
        'txtDateOrder
        '
        Me.txtDateOrder.AcceptsReturn = True
        Me.txtDateOrder.BackColor = System.Drawing.Color.White
        Me.txtDateOrder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateOrder.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateOrder.Location = New System.Drawing.Point(530, 5)
        Me.txtDateOrder.MaxLength = 0
        Me.txtDateOrder.Name = "txtDateOrder"
        Me.txtDateOrder.ReadOnly = True
        Me.txtDateOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateOrder.Size = New System.Drawing.Size(80, 19)
        Me.txtDateOrder.TabIndex = 509
        Me.txtDateOrder.TabStop = False
        Me.txtDateOrder.Text = "GEE/MM/DD"
        Me.txtDateOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateEstimate
        '
        Me.txtDateEstimate.AcceptsReturn = True
        Me.txtDateEstimate.BackColor = System.Drawing.Color.White
        Me.txtDateEstimate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateEstimate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateEstimate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateEstimate.Location = New System.Drawing.Point(370, 5)
        Me.txtDateEstimate.MaxLength = 0
        Me.txtDateEstimate.Name = "txtDateEstimate"
        Me.txtDateEstimate.ReadOnly = True
        Me.txtDateEstimate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateEstimate.Size = New System.Drawing.Size(80, 19)
        Me.txtDateEstimate.TabIndex = 508
        Me.txtDateEstimate.TabStop = False
        Me.txtDateEstimate.Text = "GEE/MM/DD"
        Me.txtDateEstimate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label78.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(465, 30)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label78.Size = New System.Drawing.Size(65, 23)
        Me.Label78.TabIndex = 496
        Me.Label78.Text = "車価格"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSalePrice
        '
        Me.txtSalePrice.AcceptsReturn = True
        Me.txtSalePrice.BackColor = System.Drawing.Color.White
        Me.txtSalePrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSalePrice.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSalePrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSalePrice.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSalePrice.Location = New System.Drawing.Point(530, 30)
        Me.txtSalePrice.MaxLength = 0
        Me.txtSalePrice.Name = "txtSalePrice"
        Me.txtSalePrice.ReadOnly = True
        Me.txtSalePrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSalePrice.Size = New System.Drawing.Size(85, 23)
        Me.txtSalePrice.TabIndex = 356
        Me.txtSalePrice.TabStop = False
        Me.txtSalePrice.Text = "91,234,567"
        Me.txtSalePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComFrmViewDtlShiireCar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.Panel003)
        Me.Controls.Add(Me.Panel007)
        Me.Controls.Add(Me.Panel008)
        Me.Name = "ComFrmViewDtlShiireCar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmViewDtlShiireCar"
        Me.Panel007.ResumeLayout(False)
        CType(Me.PicImage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel008.ResumeLayout(False)
        Me.Panel003.ResumeLayout(False)
        Me.Panel003.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
