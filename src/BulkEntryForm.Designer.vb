<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BulkEntryForm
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
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BulkEntryForm))
        Me._mainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me._rightButton = New System.Windows.Forms.Button()
        Me._middleButton = New System.Windows.Forms.Button()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me._filterPanel = New System.Windows.Forms.Panel()
        Me._datePicker = New System.Windows.Forms.DateTimePicker()
        Me.FractionsTextBox = New System.Windows.Forms.TextBox()
        Me._filterLabel = New System.Windows.Forms.Label()
        Me._leftButton = New System.Windows.Forms.Button()
        Me._dataGrid = New System.Windows.Forms.DataGridView()
        Me._busyLabel = New System.Windows.Forms.Label()
        Me._contextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._firstMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._secondMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._thirdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me._fourthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._fifthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._sixthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._seventhMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._eighthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._ninthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._tenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._eleventhMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._twelfthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainLayout.SuspendLayout()
        Me._filterPanel.SuspendLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._contextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        '_mainLayout
        '
        Me._mainLayout.ColumnCount = 3
        Me._mainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me._mainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me._mainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me._mainLayout.Controls.Add(Me._rightButton, 2, 2)
        Me._mainLayout.Controls.Add(Me._middleButton, 1, 2)
        Me._mainLayout.Controls.Add(Me._titleLabel, 0, 0)
        Me._mainLayout.Controls.Add(Me._filterPanel, 0, 1)
        Me._mainLayout.Controls.Add(Me._leftButton, 0, 2)
        Me._mainLayout.Controls.Add(Me._dataGrid, 0, 3)
        Me._mainLayout.Controls.Add(Me._busyLabel, 1, 4)
        Me._mainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me._mainLayout.Location = New System.Drawing.Point(0, 0)
        Me._mainLayout.Name = "buttonLayout"
        Me._mainLayout.RowCount = 5
        Me._mainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666667!))
        Me._mainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.504065!))
        Me._mainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.091371!))
        Me._mainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.87987!))
        Me._mainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me._mainLayout.Size = New System.Drawing.Size(800, 621)
        Me._mainLayout.TabIndex = 0
        '
        '_rightButton
        '
        Me._rightButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me._rightButton.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._rightButton.Location = New System.Drawing.Point(562, 80)
        Me._rightButton.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me._rightButton.Name = "需要预警的商品"
        Me._rightButton.Size = New System.Drawing.Size(208, 30)
        Me._rightButton.TabIndex = 4
        Me._rightButton.Text = "需要预警的商品"
        Me._rightButton.UseVisualStyleBackColor = True
        '
        '_middleButton
        '
        Me._middleButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me._middleButton.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._middleButton.Location = New System.Drawing.Point(296, 80)
        Me._middleButton.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me._middleButton.Name = "nearExpiryCasesButton"
        Me._middleButton.Size = New System.Drawing.Size(206, 30)
        Me._middleButton.TabIndex = 3
        Me._middleButton.Text = "近30天指标有效期产品"
        Me._middleButton.UseVisualStyleBackColor = True
        '
        '_titleLabel
        '
        Me._titleLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._titleLabel.AutoSize = True
        Me._mainLayout.SetColumnSpan(Me._titleLabel, 3)
        Me._titleLabel.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._titleLabel.Location = New System.Drawing.Point(235, 2)
        Me._titleLabel.Name = "titleLabel"
        Me._titleLabel.Size = New System.Drawing.Size(330, 35)
        Me._titleLabel.TabIndex = 0
        Me._titleLabel.Text = "单位：广东德赛"
        '
        '_filterPanel
        '
        Me._mainLayout.SetColumnSpan(Me._filterPanel, 3)
        Me._filterPanel.Controls.Add(Me._datePicker)
        Me._filterPanel.Controls.Add(Me.FractionsTextBox)
        Me.FractionsTextBox.Location = New System.Drawing.Point(712, 5)
        Me.FractionsTextBox.Name = "FractionsTextBox"
        Me.FractionsTextBox.Size = New System.Drawing.Size(76, 21)
        Me._filterPanel.Controls.Add(Me._filterLabel)
        Me._filterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._filterPanel.Location = New System.Drawing.Point(3, 42)
        Me._filterPanel.Name = "currentDateLayout"
        Me._filterPanel.Size = New System.Drawing.Size(794, 32)
        Me._filterPanel.TabIndex = 1
        '
        '_datePicker
        '
        Me._datePicker.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._datePicker.CustomFormat = "yyyy年M月"
        Me._datePicker.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._datePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me._datePicker.Location = New System.Drawing.Point(506, 5)
        Me._datePicker.Name = "currentMonthPicker"
        Me._datePicker.Size = New System.Drawing.Size(200, 23)
        Me._datePicker.TabIndex = 1
        '
        '_filterLabel
        '
        Me._filterLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._filterLabel.AutoSize = True
        Me._filterLabel.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._filterLabel.Location = New System.Drawing.Point(86, 7)
        Me._filterLabel.Name = "currentDateLabel"
        Me._filterLabel.Size = New System.Drawing.Size(420, 19)
        Me._filterLabel.TabIndex = 0
        Me._filterLabel.Text = "今天的日期：2023年2月17日"
        '
        '_leftButton
        '
        Me._leftButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me._leftButton.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._leftButton.Location = New System.Drawing.Point(30, 80)
        Me._leftButton.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me._leftButton.Name = "内销收入成本单"
        Me._leftButton.Size = New System.Drawing.Size(206, 30)
        Me._leftButton.TabIndex = 2
        Me._leftButton.Text = "内销收入成本单"
        Me._leftButton.UseVisualStyleBackColor = True
        '
        '_dataGrid
        '
        Me._dataGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me._dataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._mainLayout.SetColumnSpan(Me._dataGrid, 3)
        Me._dataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me._dataGrid.Location = New System.Drawing.Point(3, 116)
        Me._dataGrid.Name = "board"
        Me._dataGrid.RowTemplate.Height = 23
        Me._dataGrid.Size = New System.Drawing.Size(794, 472)
        Me._dataGrid.TabIndex = 5
        '
        '_busyLabel
        '
        Me._busyLabel.AutoSize = True
        Me._busyLabel.BackColor = System.Drawing.SystemColors.Highlight
        Me._busyLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._busyLabel.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._busyLabel.Location = New System.Drawing.Point(269, 591)
        Me._busyLabel.Name = "notification"
        Me._busyLabel.Size = New System.Drawing.Size(260, 30)
        Me._busyLabel.TabIndex = 12
        Me._busyLabel.Text = "首次打开，正在生成本页面所需的数据，请耐心等待"
        Me._busyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._busyLabel.Visible = False
        '
        '_contextMenu
        '
        Me._contextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._firstMenuItem, Me._secondMenuItem, Me._thirdMenuItem, Me._menuSeparator, Me._twelfthMenuItem, Me._fourthMenuItem, Me._fifthMenuItem, Me._sixthMenuItem, Me._seventhMenuItem, Me._eighthMenuItem, Me._ninthMenuItem, Me._tenthMenuItem, Me._eleventhMenuItem})
        Me._contextMenu.Name = "ListContextMenu"
        Me._contextMenu.Size = New System.Drawing.Size(221, 296)
        '
        '_firstMenuItem
        '
        Me._firstMenuItem.Name = "AddListItemToolStripMenuItem"
        Me._firstMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._firstMenuItem.Text = "新建（生成一条新记录）"
        '
        '_secondMenuItem
        '
        Me._secondMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me._secondMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._secondMenuItem.Text = "导出当前月份内容到Excel"
        '
        '_thirdMenuItem
        '
        Me._thirdMenuItem.Name = "MakeUpYMInventoryToolStripMenuItem"
        Me._thirdMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._thirdMenuItem.Text = "全量导入近三年所有进销存"
        '
        '_menuSeparator
        '
        Me._menuSeparator.Name = "ToolStripSeparator1"
        Me._menuSeparator.Size = New System.Drawing.Size(217, 6)
        '
        '_fourthMenuItem
        '
        Me._fourthMenuItem.Name = "ProductsToolStripMenuItem"
        Me._fourthMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._fourthMenuItem.Text = "建立产品库"
        '
        '_fifthMenuItem
        '
        Me._fifthMenuItem.Name = "InventoryToolStripMenuItem"
        Me._fifthMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._fifthMenuItem.Text = "建立库存表"
        '
        '_sixthMenuItem
        '
        Me._sixthMenuItem.Name = "CostsToolStripMenuItem"
        Me._sixthMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._sixthMenuItem.Text = "生成收入成本单"
        '
        '_seventhMenuItem
        '
        Me._seventhMenuItem.Name = "ExpireToolStripMenuItem"
        Me._seventhMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._seventhMenuItem.Text = "即将到期产品表"
        '
        '_eighthMenuItem
        '
        Me._eighthMenuItem.Name = "AlertsToolStripMenuItem"
        Me._eighthMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._eighthMenuItem.Text = "配置预警值"
        '
        '_ninthMenuItem
        '
        Me._ninthMenuItem.Name = "SuppliersToolStripMenuItem"
        Me._ninthMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._ninthMenuItem.Text = "供应商"
        '
        '_tenthMenuItem
        '
        Me._tenthMenuItem.Name = "CasesToolStripMenuItem"
        Me._tenthMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._tenthMenuItem.Text = "瓶子种类"
        '
        '_eleventhMenuItem
        '
        Me._eleventhMenuItem.Name = "LapaoTypesToolStripMenuItem"
        Me._eleventhMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._eleventhMenuItem.Text = "辣椒种类"
        '
        '_twelfthMenuItem
        '
        Me._twelfthMenuItem.Name = "BulkMaterialTypesToolStripMenuItem"
        Me._twelfthMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._twelfthMenuItem.Text = "单位：广东德赛"
        '
        'BulkEntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 621)
        Me.ContextMenuStrip = Me._contextMenu
        Me.Controls.Add(Me._mainLayout)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "需要预警的商品建筑物Form"
        Me.Text = "需要预警的商品建筑物Form"
        Me._mainLayout.ResumeLayout(False)
        Me._mainLayout.PerformLayout()
        Me._filterPanel.ResumeLayout(False)
        Me._filterPanel.PerformLayout()
        CType(Me._dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._contextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents _mainLayout As TableLayoutPanel
    Friend WithEvents _titleLabel As Label
    Friend WithEvents _filterPanel As Panel
    Friend WithEvents _filterLabel As Label
    Friend WithEvents _datePicker As DateTimePicker
    Friend WithEvents FractionsTextBox As TextBox
    Friend WithEvents _leftButton As Button
    Friend WithEvents _rightButton As Button
    Friend WithEvents _middleButton As Button
    Friend WithEvents _dataGrid As DataGridView
    Friend WithEvents _contextMenu As ContextMenuStrip
    Friend WithEvents _firstMenuItem As ToolStripMenuItem
    Friend WithEvents _secondMenuItem As ToolStripMenuItem
    Friend WithEvents _thirdMenuItem As ToolStripMenuItem
    Friend WithEvents _menuSeparator As ToolStripSeparator
    Friend WithEvents _fourthMenuItem As ToolStripMenuItem
    Friend WithEvents _fifthMenuItem As ToolStripMenuItem
    Friend WithEvents _sixthMenuItem As ToolStripMenuItem
    Friend WithEvents _seventhMenuItem As ToolStripMenuItem
    Friend WithEvents _eighthMenuItem As ToolStripMenuItem
    Friend WithEvents _ninthMenuItem As ToolStripMenuItem
    Friend WithEvents _tenthMenuItem As ToolStripMenuItem
    Friend WithEvents _eleventhMenuItem As ToolStripMenuItem
    Friend WithEvents _busyLabel As Label
    Friend WithEvents _twelfthMenuItem As ToolStripMenuItem
End Class
