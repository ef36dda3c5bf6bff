<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonthlyReportForm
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
    Private Sub InitializeComponents()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MonthlyReportForm))
        Me.MonthPicker = New System.Windows.Forms.DateTimePicker()
        Me.MonthLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.StockTakeButton = New System.Windows.Forms.Button()
        Me.MonthEndMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MonthEndMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.MonthEndMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MonthPicker
        '
        Me.MonthPicker.CalendarFont = New System.Drawing.Font("SimSun", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MonthPicker.CustomFormat = "yyyy年MM月"
        Me.MonthPicker.Font = New System.Drawing.Font("SimSun", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MonthPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.MonthPicker.Location = New System.Drawing.Point(121, 90)
        Me.MonthPicker.Name = "MonthPicker"
        Me.MonthPicker.Size = New System.Drawing.Size(128, 26)
        Me.MonthPicker.TabIndex = 0
        '
        'MonthLabel
        '
        Me.MonthLabel.AutoSize = True
        Me.MonthLabel.Font = New System.Drawing.Font("SimSun", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MonthLabel.Location = New System.Drawing.Point(2, 95)
        Me.MonthLabel.Name = "MonthLabel"
        Me.MonthLabel.Size = New System.Drawing.Size(119, 16)
        Me.MonthLabel.TabIndex = 1
        Me.MonthLabel.Text = "请选择要盘点月份："
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.ContextMenuStrip = Me.MonthEndMenu
        Me.TitleLabel.Font = New System.Drawing.Font("SimSun", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(80, 21)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(98, 21)
        Me.TitleLabel.TabIndex = 2
        Me.TitleLabel.Text = "月度盘点"
        '
        'StockTakeButton
        '
        Me.StockTakeButton.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.StockTakeButton.Location = New System.Drawing.Point(6, 198)
        Me.StockTakeButton.Name = "盘点"
        Me.StockTakeButton.Size = New System.Drawing.Size(88, 32)
        Me.StockTakeButton.TabIndex = 3
        Me.StockTakeButton.Text = "盘点"
        Me.StockTakeButton.UseVisualStyleBackColor = True
        '
        'MonthEndMenu
        '
        Me.MonthEndMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonthEndMenuItem})
        Me.MonthEndMenu.Name = "ContextMenu"
        Me.MonthEndMenu.Size = New System.Drawing.Size(161, 26)
        '
        'MonthEndMenuItem
        '
        Me.MonthEndMenuItem.Name = "SaveMenuItem"
        Me.MonthEndMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.MonthEndMenuItem.Text = "手动执行月末处理"
        '
        'BackButton
        '
        Me.BackButton.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BackButton.Location = New System.Drawing.Point(141, 198)
        Me.BackButton.Name = "取消"
        Me.BackButton.Size = New System.Drawing.Size(108, 32)
        Me.BackButton.TabIndex = 4
        Me.BackButton.Text = "取消"
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'HintLabel
        '
        Me.HintLabel.BackColor = System.Drawing.SystemColors.Highlight
        Me.HintLabel.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.HintLabel.Location = New System.Drawing.Point(38, 150)
        Me.HintLabel.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(180, 24)
        Me.HintLabel.TabIndex = 6
        Me.HintLabel.Text = "已完成"
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintLabel.Visible = False
        '
        'MonthlyReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(261, 251)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.StockTakeButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.MonthLabel)
        Me.Controls.Add(Me.MonthPicker)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(277, 290)
        Me.Name = "月度盘点"
        Me.Text = "月度盘点"
        Me.MonthEndMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MonthPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents MonthLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents StockTakeButton As System.Windows.Forms.Button
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents MonthEndMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MonthEndMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HintLabel As System.Windows.Forms.Label
End Class
