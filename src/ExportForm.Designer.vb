<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExportForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler SaveButton.Click, AddressOf 保存入库
        AddHandler ExportButton.Click, Sub() ExportToExcel()
        AddHandler 数据表格.CellValueChanged, Sub() 需要刷新 = True
        AddHandler Me.Load, Sub() LoadSqliteData()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.数据表格 = New System.Windows.Forms.DataGridView()
        Me.DTP_入库日期 = New System.Windows.Forms.DateTimePicker()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.TXT_文件名 = New System.Windows.Forms.TextBox()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonBar
        '
        Me.ButtonBar.Name = "ButtonBar"
        Me.ButtonBar.AutoSize = True
        Me.ButtonBar.Dock = System.Windows.Forms.DockStyle.Top
        '
        '数据表格
        '
        Me.数据表格.Name = "数据表格"
        Me.数据表格.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'DTP_入库日期
        '
        Me.DTP_入库日期.Name = "DTP_入库日期"
        Me.ButtonBar.Controls.Add(Me.DTP_入库日期)
        '
        'SaveButton
        '
        Me.SaveButton.Name = "SaveButton"
        Me.ButtonBar.Controls.Add(Me.SaveButton)
        Me.SaveButton.Text = "保存入库"
        Me.SaveButton.AutoSize = True
        '
        'TXT_文件名
        '
        Me.TXT_文件名.Name = "TXT_文件名"
        Me.ButtonBar.Controls.Add(Me.TXT_文件名)
        Me.TXT_文件名.Width = 160
        '
        'ExportButton
        '
        Me.ExportButton.Name = "ExportButton"
        Me.ButtonBar.Controls.Add(Me.ExportButton)
        Me.ExportButton.Text = "导出Excel"
        Me.ExportButton.AutoSize = True
        '
        'ExportForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.数据表格)
        Me.Controls.Add(Me.ButtonBar)
        Me.Name = "ExportForm"
        Me.Text = "入库明细"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonBar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents 数据表格 As System.Windows.Forms.DataGridView
    Friend WithEvents DTP_入库日期 As System.Windows.Forms.DateTimePicker
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents TXT_文件名 As System.Windows.Forms.TextBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Private dataAdapter_查询入库 As System.Data.SQLite.SQLiteDataAdapter
End Class
