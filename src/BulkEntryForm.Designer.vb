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
        Me._exportButton = New System.Windows.Forms.Button()
        Me._appendButton = New System.Windows.Forms.Button()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me._filterPanel = New System.Windows.Forms.Panel()
        Me._datePicker = New System.Windows.Forms.DateTimePicker()
        Me.ExportNameTextBox = New System.Windows.Forms.TextBox()
        Me._filterLabel = New System.Windows.Forms.Label()
        Me._saveButton = New System.Windows.Forms.Button()
        Me._dataGrid = New System.Windows.Forms.DataGridView()
        Me._busyLabel = New System.Windows.Forms.Label()
        Me._contextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._newRecordMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._exportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._fullImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me._productsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._inventoryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._costsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._expiryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._alertsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._suppliersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._casesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pepperTypesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._unitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me._mainLayout.Controls.Add(Me._exportButton, 2, 2)
        Me._mainLayout.Controls.Add(Me._appendButton, 1, 2)
        Me._mainLayout.Controls.Add(Me._titleLabel, 0, 0)
        Me._mainLayout.Controls.Add(Me._filterPanel, 0, 1)
        Me._mainLayout.Controls.Add(Me._saveButton, 0, 2)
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
        '_exportButton
        '
        Me._exportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me._exportButton.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._exportButton.Location = New System.Drawing.Point(562, 80)
        Me._exportButton.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me._exportButton.Name = "需要预警的商品"
        Me._exportButton.Size = New System.Drawing.Size(208, 30)
        Me._exportButton.TabIndex = 4
        Me._exportButton.Text = "需要预警的商品"
        Me._exportButton.UseVisualStyleBackColor = True
        '
        '_appendButton
        '
        Me._appendButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me._appendButton.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._appendButton.Location = New System.Drawing.Point(296, 80)
        Me._appendButton.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me._appendButton.Name = "nearExpiryCasesButton"
        Me._appendButton.Size = New System.Drawing.Size(206, 30)
        Me._appendButton.TabIndex = 3
        Me._appendButton.Text = "近30天指标有效期产品"
        Me._appendButton.UseVisualStyleBackColor = True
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
        Me._filterPanel.Controls.Add(Me.ExportNameTextBox)
        Me.ExportNameTextBox.Location = New System.Drawing.Point(712, 5)
        Me.ExportNameTextBox.Name = "FractionsTextBox"
        Me.ExportNameTextBox.Size = New System.Drawing.Size(76, 21)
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
        '_saveButton
        '
        Me._saveButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me._saveButton.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._saveButton.Location = New System.Drawing.Point(30, 80)
        Me._saveButton.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me._saveButton.Name = "内销收入成本单"
        Me._saveButton.Size = New System.Drawing.Size(206, 30)
        Me._saveButton.TabIndex = 2
        Me._saveButton.Text = "内销收入成本单"
        Me._saveButton.UseVisualStyleBackColor = True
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
        Me._contextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._newRecordMenuItem, Me._exportMenuItem, Me._fullImportMenuItem, Me._menuSeparator, Me._unitMenuItem, Me._productsMenuItem, Me._inventoryMenuItem, Me._costsMenuItem, Me._expiryMenuItem, Me._alertsMenuItem, Me._suppliersMenuItem, Me._casesMenuItem, Me._pepperTypesMenuItem})
        Me._contextMenu.Name = "ListContextMenu"
        Me._contextMenu.Size = New System.Drawing.Size(221, 296)
        '
        '_newRecordMenuItem
        '
        Me._newRecordMenuItem.Name = "AddListItemToolStripMenuItem"
        Me._newRecordMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._newRecordMenuItem.Text = "新建（生成一条新记录）"
        '
        '_exportMenuItem
        '
        Me._exportMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me._exportMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._exportMenuItem.Text = "导出当前月份内容到Excel"
        '
        '_fullImportMenuItem
        '
        Me._fullImportMenuItem.Name = "MakeUpYMInventoryToolStripMenuItem"
        Me._fullImportMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._fullImportMenuItem.Text = "全量导入近三年所有进销存"
        '
        '_menuSeparator
        '
        Me._menuSeparator.Name = "ToolStripSeparator1"
        Me._menuSeparator.Size = New System.Drawing.Size(217, 6)
        '
        '_productsMenuItem
        '
        Me._productsMenuItem.Name = "ProductsToolStripMenuItem"
        Me._productsMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._productsMenuItem.Text = "建立产品库"
        '
        '_inventoryMenuItem
        '
        Me._inventoryMenuItem.Name = "InventoryToolStripMenuItem"
        Me._inventoryMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._inventoryMenuItem.Text = "建立库存表"
        '
        '_costsMenuItem
        '
        Me._costsMenuItem.Name = "CostsToolStripMenuItem"
        Me._costsMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._costsMenuItem.Text = "生成收入成本单"
        '
        '_expiryMenuItem
        '
        Me._expiryMenuItem.Name = "ExpireToolStripMenuItem"
        Me._expiryMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._expiryMenuItem.Text = "即将到期产品表"
        '
        '_alertsMenuItem
        '
        Me._alertsMenuItem.Name = "AlertsToolStripMenuItem"
        Me._alertsMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._alertsMenuItem.Text = "配置预警值"
        '
        '_suppliersMenuItem
        '
        Me._suppliersMenuItem.Name = "SuppliersToolStripMenuItem"
        Me._suppliersMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._suppliersMenuItem.Text = "供应商"
        '
        '_casesMenuItem
        '
        Me._casesMenuItem.Name = "CasesToolStripMenuItem"
        Me._casesMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._casesMenuItem.Text = "瓶子种类"
        '
        '_pepperTypesMenuItem
        '
        Me._pepperTypesMenuItem.Name = "LapaoTypesToolStripMenuItem"
        Me._pepperTypesMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._pepperTypesMenuItem.Text = "辣椒种类"
        '
        '_unitMenuItem
        '
        Me._unitMenuItem.Name = "BulkMaterialTypesToolStripMenuItem"
        Me._unitMenuItem.Size = New System.Drawing.Size(220, 22)
        Me._unitMenuItem.Text = "单位：广东德赛"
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
    Friend WithEvents ExportNameTextBox As TextBox
    Friend WithEvents _saveButton As Button
    Friend WithEvents _exportButton As Button
    Friend WithEvents _appendButton As Button
    Friend WithEvents _dataGrid As DataGridView
    Friend WithEvents _contextMenu As ContextMenuStrip
    Friend WithEvents _newRecordMenuItem As ToolStripMenuItem
    Friend WithEvents _exportMenuItem As ToolStripMenuItem
    Friend WithEvents _fullImportMenuItem As ToolStripMenuItem
    Friend WithEvents _menuSeparator As ToolStripSeparator
    Friend WithEvents _productsMenuItem As ToolStripMenuItem
    Friend WithEvents _inventoryMenuItem As ToolStripMenuItem
    Friend WithEvents _costsMenuItem As ToolStripMenuItem
    Friend WithEvents _expiryMenuItem As ToolStripMenuItem
    Friend WithEvents _alertsMenuItem As ToolStripMenuItem
    Friend WithEvents _suppliersMenuItem As ToolStripMenuItem
    Friend WithEvents _casesMenuItem As ToolStripMenuItem
    Friend WithEvents _pepperTypesMenuItem As ToolStripMenuItem
    Friend WithEvents _busyLabel As Label
    Friend WithEvents _unitMenuItem As ToolStripMenuItem
End Class
