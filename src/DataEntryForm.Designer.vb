Partial Class DataEntryForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler DataGrid.KeyDown, AddressOf PasteClipboardIntoImportGrid
        AddHandler ImportButton.MouseDown, AddressOf RefreshImportRows
        AddHandler ImportButton.Click, AddressOf ImportRecords
        AddHandler AddRowsButton.Click, AddressOf AppendImportBlankRows
        AddHandler ExportButton.Click, Sub() ExportImportGridToExcel()
        AddHandler Me.Load, Sub() LoadImportGridFromSqlite()
        AddHandler DataGrid.UserDeletedRow, Sub() _hasDeletedRow = True
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.DataGrid = New System.Windows.Forms.DataGridView()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ImportButton = New System.Windows.Forms.Button()
        Me.AddRowsButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButtonBar
        '
        Me.ButtonBar.Name = "ButtonBar"
        Me.ButtonBar.AutoSize = True
        Me.ButtonBar.Dock = System.Windows.Forms.DockStyle.Top
        '
        'DataGrid
        '
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'TitleLabel
        '
        Me.TitleLabel.Name = "TitleLabel"
        Me.ButtonBar.Controls.Add(Me.TitleLabel)
        Me.TitleLabel.Text = "出货明细"
        Me.TitleLabel.AutoSize = True
        '
        'ImportButton
        '
        Me.ImportButton.Name = "ImportButton"
        Me.ButtonBar.Controls.Add(Me.ImportButton)
        Me.ImportButton.Text = "导入"
        Me.ImportButton.AutoSize = True
        '
        'AddRowsButton
        '
        Me.AddRowsButton.Name = "AddRowsButton"
        Me.ButtonBar.Controls.Add(Me.AddRowsButton)
        Me.AddRowsButton.Text = "添加5000行"
        Me.AddRowsButton.AutoSize = True
        '
        'ExportButton
        '
        Me.ExportButton.Name = "ExportButton"
        Me.ButtonBar.Controls.Add(Me.ExportButton)
        Me.ExportButton.Text = "导出Excel"
        Me.ExportButton.AutoSize = True
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.ButtonBar.Controls.Add(Me.StatusLabel)
        Me.StatusLabel.Visible = False
        Me.StatusLabel.Text = "正在保存"
        Me.StatusLabel.AutoSize = True
        '
        'DataEntryForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.ButtonBar)
        Me.Name = "DataEntryForm"
        Me.Text = "出货明细"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonBar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents AddRowsButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Private _dataAdapter As System.Data.SQLite.SQLiteDataAdapter
    Private _hasDeletedRow As Boolean
End Class
