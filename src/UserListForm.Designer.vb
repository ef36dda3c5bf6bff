<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserListForm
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
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(UserListForm))
        Me.TableLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ListLabel = New System.Windows.Forms.Label()
        Me.UserList = New System.Windows.Forms.ListBox()
        Me.EnterButton = New System.Windows.Forms.Button()
        Me.OpenButton = New System.Windows.Forms.Button()
        Me.TableLayout.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'tableLayoutPanel1
        '
        Me.TableLayout.ColumnCount = 2
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayout.Controls.Add(Me.TitleLabel, 0, 0)
        Me.TableLayout.Controls.Add(Me.ButtonPanel, 0, 2)
        Me.TableLayout.Controls.Add(Me.EnterButton, 0, 1)
        Me.TableLayout.Controls.Add(Me.OpenButton, 1, 1)
        Me.TableLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayout.Location = New System.Drawing.Point(0, 0)
        Me.TableLayout.Name = "tableLayoutPanel1"
        Me.TableLayout.RowCount = 3
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout.Size = New System.Drawing.Size(694, 431)
        Me.TableLayout.TabIndex = 0
        '
        'label1
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TitleLabel.AutoSize = True
        Me.TableLayout.SetColumnSpan(Me.TitleLabel, 2)
        Me.TitleLabel.Font = New System.Drawing.Font("微软雅黑", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(147, 47)
        Me.TitleLabel.Name = "label1"
        Me.TitleLabel.Size = New System.Drawing.Size(400, 35)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "流水账本管理"
        '
        'panel1
        '
        Me.TableLayout.SetColumnSpan(Me.ButtonPanel, 2)
        Me.ButtonPanel.Controls.Add(Me.RemoveButton)
        Me.ButtonPanel.Controls.Add(Me.NameTextBox)
        Me.ButtonPanel.Controls.Add(Me.NameLabel)
        Me.ButtonPanel.Controls.Add(Me.ListLabel)
        Me.ButtonPanel.Controls.Add(Me.UserList)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPanel.Location = New System.Drawing.Point(3, 218)
        Me.ButtonPanel.Name = "panel1"
        Me.ButtonPanel.Size = New System.Drawing.Size(688, 210)
        Me.ButtonPanel.TabIndex = 8
        '
        'button1
        '
        Me.RemoveButton.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RemoveButton.Location = New System.Drawing.Point(556, 113)
        Me.RemoveButton.Name = "button1"
        Me.RemoveButton.Size = New System.Drawing.Size(122, 23)
        Me.RemoveButton.TabIndex = 12
        Me.RemoveButton.Text = "button1"
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'textBox2
        '
        Me.NameTextBox.Location = New System.Drawing.Point(283, 42)
        Me.NameTextBox.Name = "textBox2"
        Me.NameTextBox.Size = New System.Drawing.Size(183, 21)
        Me.NameTextBox.TabIndex = 11
        '
        'label3
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NameLabel.Location = New System.Drawing.Point(192, 42)
        Me.NameLabel.Name = "label3"
        Me.NameLabel.Size = New System.Drawing.Size(85, 19)
        Me.NameLabel.TabIndex = 8
        Me.NameLabel.Text = "流水账号："
        '
        'label2
        '
        Me.ListLabel.AutoSize = True
        Me.ListLabel.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ListLabel.Location = New System.Drawing.Point(5, 113)
        Me.ListLabel.Name = "label2"
        Me.ListLabel.Size = New System.Drawing.Size(104, 19)
        Me.ListLabel.TabIndex = 10
        Me.ListLabel.Text = "已开通用户："
        '
        'listBox1
        '
        Me.UserList.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.UserList.FormattingEnabled = True
        Me.UserList.ItemHeight = 14
        Me.UserList.Location = New System.Drawing.Point(109, 112)
        Me.UserList.Name = "listBox1"
        Me.UserList.Size = New System.Drawing.Size(437, 32)
        Me.UserList.TabIndex = 6
        '
        'button3
        '
        Me.EnterButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EnterButton.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.EnterButton.Location = New System.Drawing.Point(70, 146)
        Me.EnterButton.Margin = New System.Windows.Forms.Padding(70, 17, 70, 17)
        Me.EnterButton.Name = "button3"
        Me.EnterButton.Size = New System.Drawing.Size(206, 52)
        Me.EnterButton.TabIndex = 2
        Me.EnterButton.Text = "button3"
        Me.EnterButton.UseVisualStyleBackColor = True
        '
        'button2
        '
        Me.OpenButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OpenButton.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OpenButton.Location = New System.Drawing.Point(416, 146)
        Me.OpenButton.Margin = New System.Windows.Forms.Padding(70, 17, 70, 17)
        Me.OpenButton.Name = "button2"
        Me.OpenButton.Size = New System.Drawing.Size(208, 52)
        Me.OpenButton.TabIndex = 1
        Me.OpenButton.Text = "button2"
        Me.OpenButton.UseVisualStyleBackColor = True
        '
        'UserListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 431)
        Me.Controls.Add(Me.TableLayout)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(710, 470)
        Me.Name = "SetupLogfile"
        Me.Text = "设置我的仓库"
        Me.TableLayout.ResumeLayout(False)
        Me.TableLayout.PerformLayout()
        Me.ButtonPanel.ResumeLayout(False)
        Me.ButtonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents OpenButton As System.Windows.Forms.Button
    Friend WithEvents EnterButton As System.Windows.Forms.Button
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents UserList As System.Windows.Forms.ListBox
    Friend WithEvents ListLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
End Class
