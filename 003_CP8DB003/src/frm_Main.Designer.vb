<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    '修正する場合は、Windows フォーム デザイナを使用してください。 
    '　コード エディタを使って修正しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdBtn1 = New System.Windows.Forms.Button
        Me.CmdBtn2 = New System.Windows.Forms.Button
        Me.CmdBtn3 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.Red
        Me.CmdExit.Location = New System.Drawing.Point(50, 260)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(250, 40)
        Me.CmdExit.TabIndex = 115
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:終了"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdBtn1
        '
        Me.CmdBtn1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBtn1.Location = New System.Drawing.Point(50, 50)
        Me.CmdBtn1.Name = "CmdBtn1"
        Me.CmdBtn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn1.Size = New System.Drawing.Size(250, 40)
        Me.CmdBtn1.TabIndex = 116
        Me.CmdBtn1.TabStop = False
        Me.CmdBtn1.Text = "F1:車名設定"
        Me.CmdBtn1.UseVisualStyleBackColor = False
        '
        'CmdBtn2
        '
        Me.CmdBtn2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBtn2.Location = New System.Drawing.Point(50, 120)
        Me.CmdBtn2.Name = "CmdBtn2"
        Me.CmdBtn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn2.Size = New System.Drawing.Size(250, 40)
        Me.CmdBtn2.TabIndex = 117
        Me.CmdBtn2.TabStop = False
        Me.CmdBtn2.Text = "F2:車種設定"
        Me.CmdBtn2.UseVisualStyleBackColor = False
        '
        'CmdBtn3
        '
        Me.CmdBtn3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtn3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBtn3.Location = New System.Drawing.Point(50, 190)
        Me.CmdBtn3.Name = "CmdBtn3"
        Me.CmdBtn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn3.Size = New System.Drawing.Size(250, 40)
        Me.CmdBtn3.TabIndex = 118
        Me.CmdBtn3.TabStop = False
        Me.CmdBtn3.Text = "F3:車種設定 車名一括変更"
        Me.ToolTip1.SetToolTip(Me.CmdBtn3, "車種データに関連付けられた車名を一括変更します。")
        Me.CmdBtn3.UseVisualStyleBackColor = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(362, 339)
        Me.Controls.Add(Me.CmdBtn3)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdBtn1)
        Me.Controls.Add(Me.CmdBtn2)
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Main"
        Me.ResumeLayout(False)

    End Sub
#End Region 
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmdBtn1 As System.Windows.Forms.Button
    Public WithEvents CmdBtn2 As System.Windows.Forms.Button
    Public WithEvents CmdBtn3 As System.Windows.Forms.Button
End Class
