<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SecondaryGridForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler BindingGrid.KeyDown, AddressOf PasteFromClipboardSecondary
        AddHandler BS1.MouseDown, AddressOf FilterEmptyRows
        AddHandler BS1.Click, AddressOf 保存记录
        AddHandler AddRowsButton.Click, AddressOf 新增记录
        AddHandler ExportButton.Click, Sub() ExportToExcelSecondary()
        AddHandler Me.Load, Sub() LoadFromDatabaseSecondary()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.BindingGrid = New System.Windows.Forms.DataGridView()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.BS1 = New System.Windows.Forms.Button()
        Me.AddRowsButton = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonBar
        '
        Me.ButtonBar.Name = "ButtonBar"
        Me.ButtonBar.AutoSize = True
        Me.ButtonBar.Dock = System.Windows.Forms.DockStyle.Top
        '
        'BindingGrid
        '
        Me.BindingGrid.Name = "BindingGrid"
        Me.BindingGrid.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.ButtonBar.Controls.Add(Me.DateTimePicker1)
        '
        'BS1
        '
        Me.BS1.Name = "BS1"
        Me.ButtonBar.Controls.Add(Me.BS1)
        Me.BS1.Text = "保存"
        Me.BS1.AutoSize = True
        '
        'AddRowsButton
        '
        Me.AddRowsButton.Name = "AddRowsButton"
        Me.ButtonBar.Controls.Add(Me.AddRowsButton)
        Me.AddRowsButton.Text = "添加1000行"
        Me.AddRowsButton.AutoSize = True
        '
        'ComboBox1
        '
        Me.ComboBox1.Name = "ComboBox1"
        Me.ButtonBar.Controls.Add(Me.ComboBox1)
        Me.ComboBox1.Width = 160
        '
        'ExportButton
        '
        Me.ExportButton.Name = "ExportButton"
        Me.ButtonBar.Controls.Add(Me.ExportButton)
        Me.ExportButton.Text = "导出Excel"
        Me.ExportButton.AutoSize = True
        '
        'SecondaryGridForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.BindingGrid)
        Me.Controls.Add(Me.ButtonBar)
        Me.Name = "SecondaryGridForm"
        Me.Text = "录入客户"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonBar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BindingGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents BS1 As System.Windows.Forms.Button
    Friend WithEvents AddRowsButton As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Private SQLiteAdapter As System.Data.SQLite.SQLiteDataAdapter
End Class
