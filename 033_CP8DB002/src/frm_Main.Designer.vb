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
        Me.components = New System.ComponentModel.Container
        Me.lblInfo = New System.Windows.Forms.Label
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdBtn1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSelString = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridViewEx1 = New CP8DB002.DataGridViewEx
        CType(Me.DataGridViewEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(10, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(120, 12)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = "削除：名称を空白にする"
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.Color.Red
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(270, 5)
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
        Me.CmdBtn1.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtn1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdBtn1.Location = New System.Drawing.Point(170, 5)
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
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 19)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "抽出文字"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSelString
        '
        Me.txtSelString.Location = New System.Drawing.Point(70, 10)
        Me.txtSelString.Name = "txtSelString"
        Me.txtSelString.Size = New System.Drawing.Size(90, 19)
        Me.txtSelString.TabIndex = 27
        '
        'DataGridViewEx1
        '
        Me.DataGridViewEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewEx1.Location = New System.Drawing.Point(10, 60)
        Me.DataGridViewEx1.Name = "DataGridViewEx1"
        Me.DataGridViewEx1.RowTemplate.Height = 21
        Me.DataGridViewEx1.Size = New System.Drawing.Size(330, 395)
        Me.DataGridViewEx1.TabIndex = 3
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 466)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSelString)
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
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents DataGridViewEx1 As CP8DB002.DataGridViewEx
    Public WithEvents CmdBtn1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSelString As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
