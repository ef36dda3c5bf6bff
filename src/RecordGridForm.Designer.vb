<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordGridForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler view.KeyDown, AddressOf PasteClipboardRows
        AddHandler tsbSave.MouseDown, AddressOf FilterEmptyRows
        AddHandler tsbSave.Click, AddressOf tsbSave_Click
        AddHandler tsbAddRecord.Click, AddressOf tsbAddRecord_Click
        AddHandler tsbExport.Click, Sub() ExportGridToExcel()
        AddHandler Me.Load, Sub() LoadGridFromDatabase()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.view = New System.Windows.Forms.DataGridView()
        Me.listDate = New System.Windows.Forms.DateTimePicker()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddRecord = New System.Windows.Forms.ToolStripButton()
        Me.cbNames = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        '
        'view
        '
        Me.view.Name = "view"
        Me.view.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'listDate
        '
        Me.listDate.Name = "listDate"
        '
        'tsbSave
        '
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Text = "保存"
        '
        'tsbAddRecord
        '
        Me.tsbAddRecord.Name = "tsbAddRecord"
        Me.tsbAddRecord.Text = "添加1000行"
        '
        'cbNames
        '
        Me.cbNames.Name = "cbNames"
        '
        'tsbExport
        '
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Text = "导出Excel"
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbAddRecord, Me.cbNames, Me.tsbExport})
        '
        'RecordGridForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.view)
        Me.Controls.Add(Me.ToolBar)
        Me.listDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.Controls.Add(Me.listDate)
        Me.Name = "RecordGridForm"
        Me.Text = "出货查询"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents view As System.Windows.Forms.DataGridView
    Friend WithEvents listDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAddRecord As System.Windows.Forms.ToolStripButton
    Friend WithEvents cbNames As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Private SQLAdp As System.Data.SQLite.SQLiteDataAdapter
End Class
