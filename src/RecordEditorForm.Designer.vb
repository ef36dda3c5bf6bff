Partial Class RecordEditorForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler DataGridView1.KeyDown, AddressOf PasteClipboardIntoGrid
        AddHandler ToolStripButton7.MouseDown, AddressOf FilterEmptyRows
        AddHandler ToolStripButton7.Click, AddressOf ToolStripButton7_Click
        AddHandler ToolStripButton9.Click, AddressOf ToolStripButton9_Click
        AddHandler ToolStripButton1.Click, Sub() ExportGridToExcel()
        AddHandler Me.Load, Sub() LoadGridFromSqlite()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        '
        'DataGridView1
        '
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "保存"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "添加空行"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "导出Excel"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton7, Me.ToolStripButton9, Me.ToolStripTextBox1, Me.ToolStripButton1, Me.ToolStripComboBox1})
        '
        'RecordEditorForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolBar)
        Me.DateTimePicker1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Name = "RecordEditorForm"
        Me.Text = "库存定时提醒"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Private SqliteDA As System.Data.SQLite.SQLiteDataAdapter
End Class
