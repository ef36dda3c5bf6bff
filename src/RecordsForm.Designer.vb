<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RecordsForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordsForm))
        Me.LayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.AppendButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.DataGrid = New System.Windows.Forms.DataGridView()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.txtno = New System.Windows.Forms.TextBox()
        Me.LayoutPanel.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutPanel
        '
        Me.LayoutPanel.ColumnCount = 3
        Me.LayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.LayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.LayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.LayoutPanel.Controls.Add(Me.ExportButton, 2, 1)
        Me.LayoutPanel.Controls.Add(Me.AppendButton, 1, 1)
        Me.LayoutPanel.Controls.Add(Me.TitleLabel, 0, 0)
        Me.LayoutPanel.Controls.Add(Me.SaveButton, 0, 1)
        Me.LayoutPanel.Controls.Add(Me.DataGrid, 0, 2)
        Me.LayoutPanel.Controls.Add(Me.HintLabel, 1, 3)
        Me.LayoutPanel.Controls.Add(Me.txtno, 2, 3)
        Me.LayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.LayoutPanel.Name = "LayoutPanel"
        Me.LayoutPanel.RowCount = 4
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.414474!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.56579!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 86.01974!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.LayoutPanel.Size = New System.Drawing.Size(800, 608)
        Me.LayoutPanel.TabIndex = 0
        '
        'ExportButton
        '
        Me.ExportButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExportButton.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ExportButton.Location = New System.Drawing.Point(602, 44)
        Me.ExportButton.Margin = New System.Windows.Forms.Padding(70, 7, 70, 7)
        Me.ExportButton.Name = "ResetButton"
        Me.ExportButton.Size = New System.Drawing.Size(128, 30)
        Me.ExportButton.TabIndex = 3
        Me.ExportButton.Text = "确认"
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'AppendButton
        '
        Me.AppendButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AppendButton.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.AppendButton.Location = New System.Drawing.Point(316, 44)
        Me.AppendButton.Margin = New System.Windows.Forms.Padding(50, 7, 50, 7)
        Me.AppendButton.Name = "SaveButton"
        Me.AppendButton.Size = New System.Drawing.Size(166, 30)
        Me.AppendButton.TabIndex = 2
        Me.AppendButton.Text = "添加数据"
        Me.AppendButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TitleLabel.AutoSize = True
        Me.LayoutPanel.SetColumnSpan(Me.TitleLabel, 3)
        Me.TitleLabel.Font = New System.Drawing.Font("宋体", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(182, 1)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(435, 35)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "原料单批打印"
        '
        'SaveButton
        '
        Me.SaveButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SaveButton.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(70, 44)
        Me.SaveButton.Margin = New System.Windows.Forms.Padding(70, 7, 70, 7)
        Me.SaveButton.Name = "FilterButton"
        Me.SaveButton.Size = New System.Drawing.Size(126, 30)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "打印"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'DataGrid
        '
        Me.DataGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LayoutPanel.SetColumnSpan(Me.DataGrid, 3)
        Me.DataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid.Location = New System.Drawing.Point(3, 84)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.RowTemplate.Height = 23
        Me.DataGrid.Size = New System.Drawing.Size(794, 494)
        Me.DataGrid.TabIndex = 4
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.BackColor = System.Drawing.SystemColors.Highlight
        Me.HintLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HintLabel.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.HintLabel.Location = New System.Drawing.Point(269, 581)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(260, 27)
        Me.HintLabel.TabIndex = 9
        Me.HintLabel.Text = "m_count"
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintLabel.Visible = False
        '
        'RecordsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 608)
        '
        'txtno（导出文件名）
        '
        Me.txtno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtno.Name = "txtno"
        Me.Controls.Add(Me.LayoutPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RecordsForm"
        Me.Text = "原料单批打印"
        Me.LayoutPanel.ResumeLayout(False)
        Me.LayoutPanel.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents AppendButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents txtno As System.Windows.Forms.TextBox
    Friend WithEvents HintLabel As System.Windows.Forms.Label
End Class
