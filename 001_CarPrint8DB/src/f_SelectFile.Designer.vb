<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f_SelectFile
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CmdBtn3 As System.Windows.Forms.Button
	Public WithEvents CmdBtn2 As System.Windows.Forms.Button
	Public WithEvents CmdBtn1 As System.Windows.Forms.Button
	Public WithEvents _Label2_1 As System.Windows.Forms.Label
	Public WithEvents lblSourceInfo As System.Windows.Forms.Label
	Public WithEvents lblDestinationDir As System.Windows.Forms.Label
	Public WithEvents lblSourceFile As System.Windows.Forms.Label
	Public WithEvents Command2 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdBtn3 = New System.Windows.Forms.Button
        Me.CmdBtn2 = New System.Windows.Forms.Button
        Me.CmdBtn1 = New System.Windows.Forms.Button
        Me._Label2_1 = New System.Windows.Forms.Label
        Me.lblSourceInfo = New System.Windows.Forms.Label
        Me.lblDestinationDir = New System.Windows.Forms.Label
        Me.lblSourceFile = New System.Windows.Forms.Label
        Me.Command2 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.lblDateInfo = New System.Windows.Forms.Label
        CType(Me.Command2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdBtn3
        '
        Me.CmdBtn3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.SetIndex(Me.CmdBtn3, CType(1, Short))
        Me.CmdBtn3.Location = New System.Drawing.Point(334, 184)
        Me.CmdBtn3.Name = "CmdBtn3"
        Me.CmdBtn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn3.Size = New System.Drawing.Size(250, 30)
        Me.CmdBtn3.TabIndex = 6
        Me.CmdBtn3.TabStop = False
        Me.CmdBtn3.Text = "Command2"
        Me.CmdBtn3.UseVisualStyleBackColor = False
        '
        'CmdBtn2
        '
        Me.CmdBtn2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.SetIndex(Me.CmdBtn2, CType(0, Short))
        Me.CmdBtn2.Location = New System.Drawing.Point(57, 184)
        Me.CmdBtn2.Name = "CmdBtn2"
        Me.CmdBtn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn2.Size = New System.Drawing.Size(250, 30)
        Me.CmdBtn2.TabIndex = 5
        Me.CmdBtn2.TabStop = False
        Me.CmdBtn2.Text = "Command2"
        Me.CmdBtn2.UseVisualStyleBackColor = False
        '
        'CmdBtn1
        '
        Me.CmdBtn1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBtn1.Location = New System.Drawing.Point(334, 34)
        Me.CmdBtn1.Name = "CmdBtn1"
        Me.CmdBtn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn1.Size = New System.Drawing.Size(250, 30)
        Me.CmdBtn1.TabIndex = 0
        Me.CmdBtn1.TabStop = False
        Me.CmdBtn1.Text = "F1:取得元ファイル選択"
        Me.CmdBtn1.UseVisualStyleBackColor = False
        '
        '_Label2_1
        '
        Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
        Me._Label2_1.Location = New System.Drawing.Point(7, 114)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(89, 25)
        Me._Label2_1.TabIndex = 4
        Me._Label2_1.Text = "設定先フォルダ"
        '
        'lblSourceInfo
        '
        Me.lblSourceInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSourceInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSourceInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me.lblSourceInfo, CType(0, Short))
        Me.lblSourceInfo.Location = New System.Drawing.Point(7, 34)
        Me.lblSourceInfo.Name = "lblSourceInfo"
        Me.lblSourceInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSourceInfo.Size = New System.Drawing.Size(89, 25)
        Me.lblSourceInfo.TabIndex = 3
        Me.lblSourceInfo.Text = "取得元ファイル"
        '
        'lblDestinationDir
        '
        Me.lblDestinationDir.BackColor = System.Drawing.SystemColors.Control
        Me.lblDestinationDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDestinationDir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me.lblDestinationDir, CType(1, Short))
        Me.lblDestinationDir.Location = New System.Drawing.Point(7, 147)
        Me.lblDestinationDir.Name = "lblDestinationDir"
        Me.lblDestinationDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDestinationDir.Size = New System.Drawing.Size(577, 25)
        Me.lblDestinationDir.TabIndex = 2
        Me.lblDestinationDir.Text = "Label1"
        '
        'lblSourceFile
        '
        Me.lblSourceFile.BackColor = System.Drawing.SystemColors.Control
        Me.lblSourceFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSourceFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me.lblSourceFile, CType(0, Short))
        Me.lblSourceFile.Location = New System.Drawing.Point(7, 67)
        Me.lblSourceFile.Name = "lblSourceFile"
        Me.lblSourceFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSourceFile.Size = New System.Drawing.Size(577, 25)
        Me.lblSourceFile.TabIndex = 1
        Me.lblSourceFile.Text = "Label1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblDateInfo
        '
        Me.lblDateInfo.AutoSize = True
        Me.lblDateInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblDateInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDateInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateInfo.Location = New System.Drawing.Point(151, 34)
        Me.lblDateInfo.Name = "lblDateInfo"
        Me.lblDateInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDateInfo.Size = New System.Drawing.Size(75, 12)
        Me.lblDateInfo.TabIndex = 7
        Me.lblDateInfo.Text = "取得元ファイル"
        '
        'f_SelectFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(615, 234)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDateInfo)
        Me.Controls.Add(Me.CmdBtn3)
        Me.Controls.Add(Me.CmdBtn2)
        Me.Controls.Add(Me.CmdBtn1)
        Me.Controls.Add(Me._Label2_1)
        Me.Controls.Add(Me.lblSourceInfo)
        Me.Controls.Add(Me.lblDestinationDir)
        Me.Controls.Add(Me.lblSourceFile)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "f_SelectFile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        CType(Me.Command2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents lblDateInfo As System.Windows.Forms.Label
#End Region 
End Class
