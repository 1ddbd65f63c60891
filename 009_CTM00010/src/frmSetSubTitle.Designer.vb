<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetSubTitle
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
        Me.txtData01 = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.txtData02 = New System.Windows.Forms.TextBox
        Me.txtData08 = New System.Windows.Forms.TextBox
        Me.txtData05 = New System.Windows.Forms.TextBox
        Me.txtData07 = New System.Windows.Forms.TextBox
        Me.txtData03 = New System.Windows.Forms.TextBox
        Me.txtData06 = New System.Windows.Forms.TextBox
        Me.txtData04 = New System.Windows.Forms.TextBox
        Me.txtData09 = New System.Windows.Forms.TextBox
        Me.txtData10 = New System.Windows.Forms.TextBox
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtData01
        '
        Me.txtData01.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData01.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData01.Location = New System.Drawing.Point(10, 40)
        Me.txtData01.Name = "txtData01"
        Me.txtData01.Size = New System.Drawing.Size(200, 20)
        Me.txtData01.TabIndex = 221
        Me.txtData01.Text = "yyyy/mm/dd"
        Me.txtData01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(220, 13)
        Me.lblTitle.TabIndex = 222
        Me.lblTitle.Text = "自由設定チェックボックス　タイトル設定"
        '
        'txtData02
        '
        Me.txtData02.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData02.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData02.Location = New System.Drawing.Point(10, 65)
        Me.txtData02.Name = "txtData02"
        Me.txtData02.Size = New System.Drawing.Size(200, 20)
        Me.txtData02.TabIndex = 223
        Me.txtData02.Text = "yyyy/mm/dd"
        Me.txtData02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtData08
        '
        Me.txtData08.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData08.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData08.Location = New System.Drawing.Point(10, 215)
        Me.txtData08.Name = "txtData08"
        Me.txtData08.Size = New System.Drawing.Size(200, 20)
        Me.txtData08.TabIndex = 225
        Me.txtData08.Text = "yyyy/mm/dd"
        Me.txtData08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtData05
        '
        Me.txtData05.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData05.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData05.Location = New System.Drawing.Point(10, 140)
        Me.txtData05.Name = "txtData05"
        Me.txtData05.Size = New System.Drawing.Size(200, 20)
        Me.txtData05.TabIndex = 224
        Me.txtData05.Text = "yyyy/mm/dd"
        Me.txtData05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtData07
        '
        Me.txtData07.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData07.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData07.Location = New System.Drawing.Point(10, 190)
        Me.txtData07.Name = "txtData07"
        Me.txtData07.Size = New System.Drawing.Size(200, 20)
        Me.txtData07.TabIndex = 227
        Me.txtData07.Text = "yyyy/mm/dd"
        Me.txtData07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtData03
        '
        Me.txtData03.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData03.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData03.Location = New System.Drawing.Point(10, 90)
        Me.txtData03.Name = "txtData03"
        Me.txtData03.Size = New System.Drawing.Size(200, 20)
        Me.txtData03.TabIndex = 226
        Me.txtData03.Text = "yyyy/mm/dd"
        Me.txtData03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtData06
        '
        Me.txtData06.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData06.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData06.Location = New System.Drawing.Point(10, 165)
        Me.txtData06.Name = "txtData06"
        Me.txtData06.Size = New System.Drawing.Size(200, 20)
        Me.txtData06.TabIndex = 230
        Me.txtData06.Text = "yyyy/mm/dd"
        Me.txtData06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtData04
        '
        Me.txtData04.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData04.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData04.Location = New System.Drawing.Point(10, 115)
        Me.txtData04.Name = "txtData04"
        Me.txtData04.Size = New System.Drawing.Size(200, 20)
        Me.txtData04.TabIndex = 229
        Me.txtData04.Text = "yyyy/mm/dd"
        Me.txtData04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtData09
        '
        Me.txtData09.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData09.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData09.Location = New System.Drawing.Point(10, 240)
        Me.txtData09.Name = "txtData09"
        Me.txtData09.Size = New System.Drawing.Size(200, 20)
        Me.txtData09.TabIndex = 228
        Me.txtData09.Text = "yyyy/mm/dd"
        Me.txtData09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtData10
        '
        Me.txtData10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData10.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtData10.Location = New System.Drawing.Point(10, 265)
        Me.txtData10.Name = "txtData10"
        Me.txtData10.Size = New System.Drawing.Size(200, 20)
        Me.txtData10.TabIndex = 231
        Me.txtData10.Text = "yyyy/mm/dd"
        Me.txtData10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.ForeColor = System.Drawing.Color.Black
        Me.CmdFkey12.Location = New System.Drawing.Point(10, 300)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(200, 20)
        Me.CmdFkey12.TabIndex = 232
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "F12:戻る"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'frmSetSubTitle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(237, 336)
        Me.Controls.Add(Me.CmdFkey12)
        Me.Controls.Add(Me.txtData10)
        Me.Controls.Add(Me.txtData06)
        Me.Controls.Add(Me.txtData04)
        Me.Controls.Add(Me.txtData09)
        Me.Controls.Add(Me.txtData07)
        Me.Controls.Add(Me.txtData03)
        Me.Controls.Add(Me.txtData08)
        Me.Controls.Add(Me.txtData05)
        Me.Controls.Add(Me.txtData02)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtData01)
        Me.Name = "frmSetSubTitle"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSetSubTitle"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtData01 As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtData02 As System.Windows.Forms.TextBox
    Friend WithEvents txtData08 As System.Windows.Forms.TextBox
    Friend WithEvents txtData05 As System.Windows.Forms.TextBox
    Friend WithEvents txtData07 As System.Windows.Forms.TextBox
    Friend WithEvents txtData03 As System.Windows.Forms.TextBox
    Friend WithEvents txtData06 As System.Windows.Forms.TextBox
    Friend WithEvents txtData04 As System.Windows.Forms.TextBox
    Friend WithEvents txtData09 As System.Windows.Forms.TextBox
    Friend WithEvents txtData10 As System.Windows.Forms.TextBox
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
End Class
