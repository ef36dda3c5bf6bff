<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StockListForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler DataGridView8.KeyDown, AddressOf PasteClipboardRows
        AddHandler SaveButton.MouseDown, AddressOf CompactEmptyRows
        AddHandler SaveButton.Click, AddressOf YLSave2DB
        AddHandler AddRowsButton.Click, AddressOf YLAdd1000Row
        AddHandler ExportButton.Click, Sub() ExportGridToExcelFormatted()
        AddHandler Me.Load, Sub() LoadStockTable()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.DataGridView8 = New System.Windows.Forms.DataGridView()
        Me.DateTimePicker11 = New System.Windows.Forms.DateTimePicker()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.AddRowsButton = New System.Windows.Forms.Button()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'ButtonBar
        '
        Me.ButtonBar.Name = "ButtonBar"
        Me.ButtonBar.AutoSize = True
        Me.ButtonBar.Dock = System.Windows.Forms.DockStyle.Top
        '
        'DataGridView8
        '
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'DateTimePicker11
        '
        Me.DateTimePicker11.Name = "DateTimePicker11"
        Me.ButtonBar.Controls.Add(Me.DateTimePicker11)
        '
        'SaveButton
        '
        Me.SaveButton.Name = "SaveButton"
        Me.ButtonBar.Controls.Add(Me.SaveButton)
        Me.SaveButton.Text = "保存"
        Me.SaveButton.AutoSize = True
        '
        'AddRowsButton
        '
        Me.AddRowsButton.Name = "AddRowsButton"
        Me.ButtonBar.Controls.Add(Me.AddRowsButton)
        Me.AddRowsButton.Text = "添加1000行"
        Me.AddRowsButton.AutoSize = True
        '
        'Text2
        '
        Me.Text2.Name = "Text2"
        Me.ButtonBar.Controls.Add(Me.Text2)
        Me.Text2.Width = 160
        '
        'ExportButton
        '
        Me.ExportButton.Name = "ExportButton"
        Me.ButtonBar.Controls.Add(Me.ExportButton)
        Me.ExportButton.Text = "导出Excel"
        Me.ExportButton.AutoSize = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ButtonBar.Controls.Add(Me.ProgressBar1)
        Me.ProgressBar1.Visible = False
        '
        'StockListForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.DataGridView8)
        Me.Controls.Add(Me.ButtonBar)
        Me.Name = "StockListForm"
        Me.Text = "建立库存表"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonBar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DataGridView8 As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents AddRowsButton As System.Windows.Forms.Button
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
