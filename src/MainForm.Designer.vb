<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GiveMeAHintOfStringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.菜单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.客户列表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.录入进货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进货查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进货总量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进货明细ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.出货查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.入库查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.入库ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.入库明细ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.录入入库ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.其他ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.散件出货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.整件出货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.录入出货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.出货明细ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.室内零售ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.一月统计ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.月进货总量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.库存报警ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.统计报表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.库存查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.年终结算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbPayStatus = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label1.Font = New System.Drawing.Font("宋体", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(157, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(459, 35)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "您的生日是：？"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GiveMeAHintOfStringToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 26)
        '
        'GiveMeAHintOfStringToolStripMenuItem
        '
        Me.GiveMeAHintOfStringToolStripMenuItem.Name = "GiveMeAHintOfStringToolStripMenuItem"
        Me.GiveMeAHintOfStringToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.GiveMeAHintOfStringToolStripMenuItem.Text = "给我个提示吧"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Font = New System.Drawing.Font("宋体", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(157, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(459, 35)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "请您输入出生日期。格式：YYYYMMDD"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MenuStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(774, 461)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'MenuStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.MenuStrip1, 2)
        Me.MenuStrip1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.菜单ToolStripMenuItem, Me.进货查询ToolStripMenuItem, Me.入库ToolStripMenuItem, Me.库存报警ToolStripMenuItem, Me.统计报表ToolStripMenuItem, Me.库存查询ToolStripMenuItem, Me.年终结算ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(774, 29)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '菜单ToolStripMenuItem
        '
        Me.菜单ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.客户列表ToolStripMenuItem, Me.录入进货ToolStripMenuItem})
        Me.菜单ToolStripMenuItem.Name = "菜单ToolStripMenuItem"
        Me.菜单ToolStripMenuItem.Size = New System.Drawing.Size(86, 25)
        Me.菜单ToolStripMenuItem.Text = "客户管理"
        '
        '客户列表ToolStripMenuItem
        '
        Me.客户列表ToolStripMenuItem.Name = "客户列表ToolStripMenuItem"
        Me.客户列表ToolStripMenuItem.Size = New System.Drawing.Size(240, 26)
        Me.客户列表ToolStripMenuItem.Text = "客户列表"
        '
        '录入进货ToolStripMenuItem
        '
        Me.录入进货ToolStripMenuItem.Name = "录入进货ToolStripMenuItem"
        Me.录入进货ToolStripMenuItem.Size = New System.Drawing.Size(240, 26)
        Me.录入进货ToolStripMenuItem.Text = "录入客户"
        '
        '进货查询ToolStripMenuItem
        '
        Me.进货查询ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.进货总量ToolStripMenuItem, Me.进货明细ToolStripMenuItem})
        Me.进货查询ToolStripMenuItem.Name = "进货查询ToolStripMenuItem"
        Me.进货查询ToolStripMenuItem.Size = New System.Drawing.Size(86, 25)
        Me.进货查询ToolStripMenuItem.Text = "进货管理"
        '
        '进货总量ToolStripMenuItem
        '
        Me.进货总量ToolStripMenuItem.Name = "进货总量ToolStripMenuItem"
        Me.进货总量ToolStripMenuItem.Size = New System.Drawing.Size(192, 26)
        Me.进货总量ToolStripMenuItem.Text = "录入进货"
        '
        '进货明细ToolStripMenuItem
        '
        Me.进货明细ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.出货查询ToolStripMenuItem, Me.入库查询ToolStripMenuItem})
        Me.进货明细ToolStripMenuItem.Name = "进货明细ToolStripMenuItem"
        Me.进货明细ToolStripMenuItem.Size = New System.Drawing.Size(192, 26)
        Me.进货明细ToolStripMenuItem.Text = "进货明细"
        '
        '出货查询ToolStripMenuItem
        '
        Me.出货查询ToolStripMenuItem.Name = "出货查询ToolStripMenuItem"
        Me.出货查询ToolStripMenuItem.Size = New System.Drawing.Size(240, 26)
        Me.出货查询ToolStripMenuItem.Text = "出货查询"
        '
        '入库查询ToolStripMenuItem
        '
        Me.入库查询ToolStripMenuItem.Name = "入库查询ToolStripMenuItem"
        Me.入库查询ToolStripMenuItem.Size = New System.Drawing.Size(240, 26)
        Me.入库查询ToolStripMenuItem.Text = "入库查询"
        '
        '入库ToolStripMenuItem
        '
        Me.入库ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.入库明细ToolStripMenuItem, Me.录入入库ToolStripMenuItem, Me.其他ToolStripMenuItem})
        Me.入库ToolStripMenuItem.Name = "入库ToolStripMenuItem"
        Me.入库ToolStripMenuItem.Size = New System.Drawing.Size(86, 25)
        Me.入库ToolStripMenuItem.Text = "入库管理"
        '
        '入库明细ToolStripMenuItem
        '
        Me.入库明细ToolStripMenuItem.Name = "入库明细ToolStripMenuItem"
        Me.入库明细ToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.入库明细ToolStripMenuItem.Text = "入库明细"
        '
        '录入入库ToolStripMenuItem
        '
        Me.录入入库ToolStripMenuItem.Name = "录入入库ToolStripMenuItem"
        Me.录入入库ToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.录入入库ToolStripMenuItem.Text = "录入入库"
        '
        '其他ToolStripMenuItem
        '
        Me.其他ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.散件出货ToolStripMenuItem, Me.整件出货ToolStripMenuItem, Me.录入出货ToolStripMenuItem, Me.出货明细ToolStripMenuItem, Me.室内零售ToolStripMenuItem, Me.一月统计ToolStripMenuItem, Me.月进货总量ToolStripMenuItem})
        Me.其他ToolStripMenuItem.Name = "其他ToolStripMenuItem"
        Me.其他ToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.其他ToolStripMenuItem.Text = "其他"
        '
        '散件出货ToolStripMenuItem
        '
        Me.散件出货ToolStripMenuItem.Name = "散件出货ToolStripMenuItem"
        Me.散件出货ToolStripMenuItem.Size = New System.Drawing.Size(272, 26)
        Me.散件出货ToolStripMenuItem.Text = "整件出货明细"
        '
        '整件出货ToolStripMenuItem
        '
        Me.整件出货ToolStripMenuItem.Name = "整件出货ToolStripMenuItem"
        Me.整件出货ToolStripMenuItem.Size = New System.Drawing.Size(272, 26)
        Me.整件出货ToolStripMenuItem.Text = "散件出货明细"
        '
        '录入出货ToolStripMenuItem
        '
        Me.录入出货ToolStripMenuItem.Name = "录入出货ToolStripMenuItem"
        Me.录入出货ToolStripMenuItem.Size = New System.Drawing.Size(272, 26)
        Me.录入出货ToolStripMenuItem.Text = "录入出货"
        '
        '出货明细ToolStripMenuItem
        '
        Me.出货明细ToolStripMenuItem.Name = "出货明细ToolStripMenuItem"
        Me.出货明细ToolStripMenuItem.Size = New System.Drawing.Size(272, 26)
        Me.出货明细ToolStripMenuItem.Text = "出货明细"
        '
        '室内零售ToolStripMenuItem
        '
        Me.室内零售ToolStripMenuItem.Name = "室内零售ToolStripMenuItem"
        Me.室内零售ToolStripMenuItem.Size = New System.Drawing.Size(272, 26)
        Me.室内零售ToolStripMenuItem.Text = "室内零售"
        '
        '一月统计ToolStripMenuItem
        '
        Me.一月统计ToolStripMenuItem.Name = "一月统计ToolStripMenuItem"
        Me.一月统计ToolStripMenuItem.Size = New System.Drawing.Size(272, 26)
        Me.一月统计ToolStripMenuItem.Text = "一月统计"
        '
        '月进货总量ToolStripMenuItem
        '
        Me.月进货总量ToolStripMenuItem.Name = "月进货总量ToolStripMenuItem"
        Me.月进货总量ToolStripMenuItem.Size = New System.Drawing.Size(272, 26)
        Me.月进货总量ToolStripMenuItem.Text = "备份数据"
        '
        '库存报警ToolStripMenuItem
        '
        Me.库存报警ToolStripMenuItem.Name = "库存报警ToolStripMenuItem"
        Me.库存报警ToolStripMenuItem.Size = New System.Drawing.Size(134, 25)
        Me.库存报警ToolStripMenuItem.Text = "库存定时提醒"
        '
        '统计报表ToolStripMenuItem
        '
        Me.统计报表ToolStripMenuItem.Name = "统计报表ToolStripMenuItem"
        Me.统计报表ToolStripMenuItem.Size = New System.Drawing.Size(169, 25)
        Me.统计报表ToolStripMenuItem.Text = "客户零售统计报表"
        '
        '库存查询ToolStripMenuItem
        '
        Me.库存查询ToolStripMenuItem.Name = "库存查询ToolStripMenuItem"
        Me.库存查询ToolStripMenuItem.Size = New System.Drawing.Size(86, 25)
        Me.库存查询ToolStripMenuItem.Text = "库存管理"
        '
        '年终结算ToolStripMenuItem
        '
        Me.年终结算ToolStripMenuItem.Name = "年终结算ToolStripMenuItem"
        Me.年终结算ToolStripMenuItem.Size = New System.Drawing.Size(118, 25)
        Me.年终结算ToolStripMenuItem.Text = "年终数据结算"
        '
        'MainMenuForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 461)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.cbPayStatus)
        Me.HelpButton = True
        '
        'cbPayStatus（默认付款状态）
        '
        Me.cbPayStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cbPayStatus.Name = "cbPayStatus"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(790, 500)
        Me.Name = "ResetForm"
        Me.Text = "尊敬的管理员"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents 菜单ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 客户列表ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 录入进货ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 进货查询ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 进货总量ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 进货明细ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 出货查询ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 入库查询ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 入库ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 入库明细ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 录入入库ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 其他ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 散件出货ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 整件出货ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 录入出货ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 出货明细ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 室内零售ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 一月统计ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 月进货总量ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 库存报警ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 统计报表ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 库存查询ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 年终结算ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents GiveMeAHintOfStringToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cbPayStatus As ComboBox
End Class
