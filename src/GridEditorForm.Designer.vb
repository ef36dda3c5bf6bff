Partial Class GridEditorForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler MainDataGrid.KeyDown, AddressOf PasteClipboardRows
        AddHandler SaveButton.MouseDown, AddressOf FilterEmptyRows
        AddHandler SaveButton.Click, AddressOf SaveRows
        AddHandler ExportButton.Click, Sub() ExportToExcel()
        AddHandler Me.Load, Sub() LoadTable()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.MainDataGrid = New System.Windows.Forms.DataGridView()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.txtno = New System.Windows.Forms.TextBox()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.daybook = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButtonBar
        '
        Me.ButtonBar.Name = "ButtonBar"
        Me.ButtonBar.AutoSize = True
        Me.ButtonBar.Dock = System.Windows.Forms.DockStyle.Top
        '
        'MainDataGrid
        '
        Me.MainDataGrid.Name = "MainDataGrid"
        Me.MainDataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'dtpDate
        '
        Me.dtpDate.Name = "dtpDate"
        Me.ButtonBar.Controls.Add(Me.dtpDate)
        '
        'SaveButton
        '
        Me.SaveButton.Name = "SaveButton"
        Me.ButtonBar.Controls.Add(Me.SaveButton)
        Me.SaveButton.Text = "保存"
        Me.SaveButton.AutoSize = True
        '
        'txtno
        '
        Me.txtno.Name = "txtno"
        Me.ButtonBar.Controls.Add(Me.txtno)
        Me.txtno.Width = 160
        '
        'ExportButton
        '
        Me.ExportButton.Name = "ExportButton"
        Me.ButtonBar.Controls.Add(Me.ExportButton)
        Me.ExportButton.Text = "导出Excel"
        Me.ExportButton.AutoSize = True
        '
        'daybook
        '
        Me.daybook.Name = "daybook"
        Me.ButtonBar.Controls.Add(Me.daybook)
        Me.daybook.Visible = False
        Me.daybook.Text = "正在保存"
        Me.daybook.AutoSize = True
        '
        'GridEditorForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.MainDataGrid)
        Me.Controls.Add(Me.ButtonBar)
        Me.Name = "GridEditorForm"
        Me.Text = "录入进货"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonBar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents MainDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents txtno As System.Windows.Forms.TextBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents daybook As System.Windows.Forms.Label
    Private sa As System.Data.SQLite.SQLiteDataAdapter
End Class
