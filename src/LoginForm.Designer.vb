<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm))
        Me.LayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelActionButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.InputPanel = New System.Windows.Forms.Panel()
        Me.FirstInputBox = New System.Windows.Forms.TextBox()
        Me.FirstPromptLabel = New System.Windows.Forms.Label()
        Me.SecondInputBox = New System.Windows.Forms.TextBox()
        Me.SecondPromptLabel = New System.Windows.Forms.Label()
        Me.LayoutPanel.SuspendLayout()
        Me.InputPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutPanel
        '
        Me.LayoutPanel.ColumnCount = 2
        Me.LayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.8164!))
        Me.LayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.1836!))
        Me.LayoutPanel.Controls.Add(Me.OkButton, 0, 2)
        Me.LayoutPanel.Controls.Add(Me.CancelActionButton, 1, 2)
        Me.LayoutPanel.Controls.Add(Me.TitleLabel, 0, 0)
        Me.LayoutPanel.Controls.Add(Me.InputPanel, 0, 1)
        Me.LayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.LayoutPanel.Name = "TableLayoutPanel1"
        Me.LayoutPanel.RowCount = 3
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.52786!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 47.21408!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 31.96481!))
        Me.LayoutPanel.Size = New System.Drawing.Size(730, 341)
        Me.LayoutPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OkButton.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OkButton.Location = New System.Drawing.Point(70, 258)
        Me.OkButton.Margin = New System.Windows.Forms.Padding(70, 27, 70, 27)
        Me.OkButton.Name = "btn_ok"
        Me.OkButton.Size = New System.Drawing.Size(223, 56)
        Me.OkButton.TabIndex = 3
        Me.OkButton.Text = "btn_ok"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelActionButton
        '
        Me.CancelActionButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CancelActionButton.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CancelActionButton.Location = New System.Drawing.Point(433, 258)
        Me.CancelActionButton.Margin = New System.Windows.Forms.Padding(70, 27, 70, 27)
        Me.CancelActionButton.Name = "btn_cancel"
        Me.CancelActionButton.Size = New System.Drawing.Size(227, 56)
        Me.CancelActionButton.TabIndex = 4
        Me.CancelActionButton.Text = "btn_cancel"
        Me.CancelActionButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TitleLabel.AutoSize = True
        Me.LayoutPanel.SetColumnSpan(Me.TitleLabel, 2)
        Me.TitleLabel.Font = New System.Drawing.Font("微软雅黑", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(252, 17)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(225, 35)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = "label1"
        '
        'InputPanel
        '
        Me.LayoutPanel.SetColumnSpan(Me.InputPanel, 2)
        Me.InputPanel.Controls.Add(Me.SecondInputBox)
        Me.InputPanel.Controls.Add(Me.SecondPromptLabel)
        Me.InputPanel.Controls.Add(Me.FirstInputBox)
        Me.InputPanel.Controls.Add(Me.FirstPromptLabel)
        Me.InputPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputPanel.Location = New System.Drawing.Point(3, 73)
        Me.InputPanel.Name = "Panel1"
        Me.InputPanel.Size = New System.Drawing.Size(724, 155)
        Me.InputPanel.TabIndex = 2
        '
        'FirstInputBox
        '
        Me.FirstInputBox.Location = New System.Drawing.Point(276, 39)
        Me.FirstInputBox.Name = "TextBox1"
        Me.FirstInputBox.Size = New System.Drawing.Size(437, 21)
        Me.FirstInputBox.TabIndex = 3
        '
        'FirstPromptLabel
        '
        Me.FirstPromptLabel.AutoSize = True
        Me.FirstPromptLabel.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FirstPromptLabel.Location = New System.Drawing.Point(3, 44)
        Me.FirstPromptLabel.Name = "Label3"
        Me.FirstPromptLabel.Size = New System.Drawing.Size(273, 14)
        Me.FirstPromptLabel.TabIndex = 2
        Me.FirstPromptLabel.Text = "当前登录用户：admin"
        '
        'SecondInputBox
        '
        Me.SecondInputBox.Location = New System.Drawing.Point(314, 100)
        Me.SecondInputBox.Name = "TextBox2"
        Me.SecondInputBox.Size = New System.Drawing.Size(181, 21)
        Me.SecondInputBox.TabIndex = 5
        '
        'SecondPromptLabel
        '
        Me.SecondPromptLabel.AutoSize = True
        Me.SecondPromptLabel.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SecondPromptLabel.Location = New System.Drawing.Point(237, 103)
        Me.SecondPromptLabel.Name = "Label2"
        Me.SecondPromptLabel.Size = New System.Drawing.Size(77, 14)
        Me.SecondPromptLabel.TabIndex = 4
        Me.SecondPromptLabel.Text = "确认新密码"
        '
        'LoginForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 341)
        Me.Controls.Add(Me.LayoutPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(890, 410)
        Me.Name = "修改自己密码"
        Me.Text = "修改自己密码"
        Me.LayoutPanel.ResumeLayout(False)
        Me.LayoutPanel.PerformLayout()
        Me.InputPanel.ResumeLayout(False)
        Me.InputPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents InputPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstInputBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstPromptLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelActionButton As System.Windows.Forms.Button
    Friend WithEvents SecondInputBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondPromptLabel As System.Windows.Forms.Label
End Class
