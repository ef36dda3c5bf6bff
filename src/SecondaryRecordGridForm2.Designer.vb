Partial Class SecondaryRecordGridForm2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler DataGridView2.KeyDown, AddressOf PasteClipboardCells
        AddHandler Button3.MouseDown, AddressOf FilterEmptyRows
        AddHandler Button3.Click, AddressOf SaveChanges
        AddHandler Button1.Click, AddressOf Button1_Click
        AddHandler Button2.Click, Sub() ExportToExcel()
        AddHandler Me.Load, Sub() LoadTable()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonBar
        '
        Me.ButtonBar.Name = "ButtonBar"
        Me.ButtonBar.AutoSize = True
        Me.ButtonBar.Dock = System.Windows.Forms.DockStyle.Top
        '
        'DataGridView2
        '
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.ButtonBar.Controls.Add(Me.DateTimePicker1)
        '
        'Button3
        '
        Me.Button3.Name = "Button3"
        Me.ButtonBar.Controls.Add(Me.Button3)
        Me.Button3.Text = "保存"
        Me.Button3.AutoSize = True
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        Me.ButtonBar.Controls.Add(Me.Button1)
        Me.Button1.Text = "添加1000行"
        Me.Button1.AutoSize = True
        '
        'TextBox1
        '
        Me.TextBox1.Name = "TextBox1"
        Me.ButtonBar.Controls.Add(Me.TextBox1)
        Me.TextBox1.Width = 160
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        Me.ButtonBar.Controls.Add(Me.Button2)
        Me.Button2.Text = "导出Excel"
        Me.Button2.AutoSize = True
        '
        'SecondaryRecordGridForm2
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.ButtonBar)
        Me.Name = "SecondaryRecordGridForm2"
        Me.Text = "备份数据"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonBar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
