Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmShameiBatchChange
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
#End Region 
#Region "Windows フォーム デザイナで生成されたコード "
<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CmbCarName1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbCarName2 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdBtn5 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CmbCarName1
        '
        Me.CmbCarName1.FormattingEnabled = True
        Me.CmbCarName1.Location = New System.Drawing.Point(140, 50)
        Me.CmbCarName1.Name = "CmbCarName1"
        Me.CmbCarName1.Size = New System.Drawing.Size(187, 20)
        Me.CmbCarName1.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(30, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "変換前の車名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCarName2
        '
        Me.CmbCarName2.FormattingEnabled = True
        Me.CmbCarName2.Location = New System.Drawing.Point(140, 150)
        Me.CmbCarName2.Name = "CmbCarName2"
        Me.CmbCarName2.Size = New System.Drawing.Size(187, 20)
        Me.CmbCarName2.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "変換後の車名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(280, 210)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(70, 25)
        Me.CmdExit.TabIndex = 33
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:中止"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdBtn5
        '
        Me.CmdBtn5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBtn5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdBtn5.Location = New System.Drawing.Point(60, 210)
        Me.CmdBtn5.Name = "CmdBtn5"
        Me.CmdBtn5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn5.Size = New System.Drawing.Size(70, 25)
        Me.CmdBtn5.TabIndex = 34
        Me.CmdBtn5.TabStop = False
        Me.CmdBtn5.Text = "F5:開始"
        Me.CmdBtn5.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(150, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(249, 15)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "↑車名に関連付けられた車種データを"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(150, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(205, 15)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "全て↓の車名に関連付けます。"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmShameiBatchChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 267)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmdBtn5)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmbCarName2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbCarName1)
        Me.Controls.Add(Me.Label3)
        Me.Name = "frmShameiBatchChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmShameiBatchChange"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents CmbCarName1 As System.Windows.Forms.ComboBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents CmbCarName2 As System.Windows.Forms.ComboBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmdBtn5 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
#End Region 
End Class
