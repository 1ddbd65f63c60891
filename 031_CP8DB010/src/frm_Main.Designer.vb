<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナは、このフォームを変更するために必要です。"
    'Windows フォーム デザイナで変更できます。  
    'コード エディタを使って変更しないでください。
    Private components As System.ComponentModel.IContainer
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdBtn1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DataGridViewEx1 = New DataGridViewEx
        CType(Me.DataGridViewEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(10, 50)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(202, 12)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = "無効にチェックすると選択対象外になります"
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(270, 45)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(70, 30)
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdBtn1
        '
        Me.CmdBtn1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBtn1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdBtn1.Location = New System.Drawing.Point(270, 5)
        Me.CmdBtn1.Name = "CmdBtn1"
        Me.CmdBtn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn1.Size = New System.Drawing.Size(70, 30)
        Me.CmdBtn1.TabIndex = 6
        Me.CmdBtn1.TabStop = False
        Me.CmdBtn1.Text = "F1:再表示"
        Me.CmdBtn1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "並びは 0～32767 の数値で設定して下さい"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "名称は1～10文字設定できます"
        '
        'DataGridViewEx1
        '
        Me.DataGridViewEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewEx1.Location = New System.Drawing.Point(10, 85)
        Me.DataGridViewEx1.Name = "DataGridViewEx1"
        Me.DataGridViewEx1.RowTemplate.Height = 21
        Me.DataGridViewEx1.Size = New System.Drawing.Size(330, 420)
        Me.DataGridViewEx1.TabIndex = 3
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 516)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdBtn1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.DataGridViewEx1)
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f_SetHensokuki"
        CType(Me.DataGridViewEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents DataGridViewEx1 As DataGridViewEx
    Public WithEvents CmdBtn1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
