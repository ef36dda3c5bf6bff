<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CellEntryForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler DataGridView1.KeyDown, AddressOf HandlePasteKey
        AddHandler 提交按钮.MouseDown, AddressOf FilterCompleteRows
        AddHandler 提交按钮.Click, AddressOf SaveChanges
        AddHandler AddRowsButton.Click, AddressOf AppendBlankRows
        AddHandler ExportButton.Click, Sub() ExportToExcel()
        AddHandler Me.Load, Sub() LoadTable()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.提交按钮 = New System.Windows.Forms.Button()
        Me.AddRowsButton = New System.Windows.Forms.Button()
        Me.ExportNameTextBox = New System.Windows.Forms.TextBox()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonBar
        '
        Me.ButtonBar.Name = "ButtonBar"
        Me.ButtonBar.AutoSize = True
        Me.ButtonBar.Dock = System.Windows.Forms.DockStyle.Top
        '
        'DataGridView1
        '
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.ButtonBar.Controls.Add(Me.DateTimePicker1)
        '
        '提交按钮
        '
        Me.提交按钮.Name = "提交按钮"
        Me.ButtonBar.Controls.Add(Me.提交按钮)
        Me.提交按钮.Text = "提交"
        Me.提交按钮.AutoSize = True
        '
        'AddRowsButton
        '
        Me.AddRowsButton.Name = "AddRowsButton"
        Me.ButtonBar.Controls.Add(Me.AddRowsButton)
        Me.AddRowsButton.Text = "添加空行"
        Me.AddRowsButton.AutoSize = True
        '
        'ExportNameTextBox
        '
        Me.ExportNameTextBox.Name = "FractionsTextBox"
        Me.ButtonBar.Controls.Add(Me.ExportNameTextBox)
        Me.ExportNameTextBox.Width = 160
        '
        'ExportButton
        '
        Me.ExportButton.Name = "ExportButton"
        Me.ButtonBar.Controls.Add(Me.ExportButton)
        Me.ExportButton.Text = "导出Excel"
        Me.ExportButton.AutoSize = True
        '
        'CellEntryForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ButtonBar)
        Me.Name = "CellEntryForm"
        Me.Text = "录入入库"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonBar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents 提交按钮 As System.Windows.Forms.Button
    Friend WithEvents AddRowsButton As System.Windows.Forms.Button
    Friend WithEvents ExportNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Private mydataadapter As System.Data.SQLite.SQLiteDataAdapter
End Class
