<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataEntryForm2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        AddHandler 数据表格.KeyDown, AddressOf HandlePasteFromClipboard
        AddHandler SaveButton.MouseDown, AddressOf 清除多余空行
        AddHandler SaveButton.Click, AddressOf 保存出库
        AddHandler AddRowsButton.Click, AddressOf 添加空行
        AddHandler ExportButton.Click, Sub() ExportToExcelReport()
        AddHandler Me.Load, Sub() LoadData()
        AddHandler Me.FormClosing, Sub() ApplicationHost.MainForm.Show()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.数据表格 = New System.Windows.Forms.DataGridView()
        Me.DTP_出库日期 = New System.Windows.Forms.DateTimePicker()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.AddRowsButton = New System.Windows.Forms.Button()
        Me.txt_文件名 = New System.Windows.Forms.TextBox()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.LBL_提示 = New System.Windows.Forms.Label()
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
        'DTP_出库日期
        '
        Me.DTP_出库日期.Name = "DTP_出库日期"
        Me.ButtonBar.Controls.Add(Me.DTP_出库日期)
        '
        'SaveButton
        '
        Me.SaveButton.Name = "SaveButton"
        Me.ButtonBar.Controls.Add(Me.SaveButton)
        Me.SaveButton.Text = "保存出库"
        Me.SaveButton.AutoSize = True
        '
        'AddRowsButton
        '
        Me.AddRowsButton.Name = "AddRowsButton"
        Me.ButtonBar.Controls.Add(Me.AddRowsButton)
        Me.AddRowsButton.Text = "添加空行"
        Me.AddRowsButton.AutoSize = True
        '
        'txt_文件名
        '
        Me.txt_文件名.Name = "txt_文件名"
        Me.ButtonBar.Controls.Add(Me.txt_文件名)
        Me.txt_文件名.Width = 160
        '
        'ExportButton
        '
        Me.ExportButton.Name = "ExportButton"
        Me.ButtonBar.Controls.Add(Me.ExportButton)
        Me.ExportButton.Text = "导出Excel"
        Me.ExportButton.AutoSize = True
        '
        'LBL_提示
        '
        Me.LBL_提示.Name = "LBL_提示"
        Me.ButtonBar.Controls.Add(Me.LBL_提示)
        Me.LBL_提示.Visible = False
        Me.LBL_提示.Text = "正在保存"
        Me.LBL_提示.AutoSize = True
        '
        'DataEntryForm2
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.数据表格)
        Me.Controls.Add(Me.ButtonBar)
        Me.Name = "DataEntryForm2"
        Me.Text = "录入出货"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonBar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents 数据表格 As System.Windows.Forms.DataGridView
    Friend WithEvents DTP_出库日期 As System.Windows.Forms.DateTimePicker
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents AddRowsButton As System.Windows.Forms.Button
    Friend WithEvents txt_文件名 As System.Windows.Forms.TextBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents LBL_提示 As System.Windows.Forms.Label
    Private dataAdapter_查询出库 As System.Data.SQLite.SQLiteDataAdapter
End Class
