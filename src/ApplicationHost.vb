''' <summary>
''' The running main menu. Every form reaches the menu, the forms it holds, the selected account and
''' the operator through ApplicationHost.MainForm.
''' </summary>
Module ApplicationHost
    ''' <summary>
    ''' Each form reaches the menu through this property. It returns the My.Forms default instance,
    ''' which is created on first access, so every caller shares one MainForm object.
    ''' </summary>
    Public ReadOnly Property MainForm As MainForm
        Get
            Return My.Forms.MainForm
        End Get
    End Property
End Module

Partial Public NotInheritable Class MainForm
#Region "菜单打开的窗体"
    ''' <summary>
    ''' Several properties below return the same default instance under two names. CustomerListForm
    ''' and PepperTypesForm both give PrimaryGridForm, so anything set through one name is seen
    ''' through the other, and closing it closes both.
    ''' </summary>
    Public ReadOnly Property CustomerListForm As PrimaryGridForm
        Get
            Return My.Forms.PrimaryGridForm
        End Get
    End Property
    ''' <summary>
    ''' Shares the SecondaryGridForm instance with SuppliersForm.
    ''' </summary>
    Public ReadOnly Property AddCustomerForm As SecondaryGridForm
        Get
            Return My.Forms.SecondaryGridForm
        End Get
    End Property
    ''' <summary>
    ''' Shares the GridEditorForm instance with CostsForm.
    ''' </summary>
    Public ReadOnly Property PurchaseEntryForm As GridEditorForm
        Get
            Return My.Forms.GridEditorForm
        End Get
    End Property
    ''' <summary>
    ''' Shares the RecordGridForm instance with CasesForm.
    ''' </summary>
    Public ReadOnly Property PurchaseDetailForm As RecordGridForm
        Get
            Return My.Forms.RecordGridForm
        End Get
    End Property
    ''' <summary>
    ''' Shares the RecordsForm instance with ExpiryForm.
    ''' </summary>
    Public ReadOnly Property StockInQueryForm As RecordsForm
        Get
            Return My.Forms.RecordsForm
        End Get
    End Property
    ''' <summary>
    ''' Shares the ExportForm instance with the ExportForm property below.
    ''' </summary>
    Public ReadOnly Property StockInRecordForm As ExportForm
        Get
            Return My.Forms.ExportForm
        End Get
    End Property
    ''' <summary>
    ''' Shares the CellEntryForm instance with NewRecordForm.
    ''' </summary>
    Public ReadOnly Property StockInForm As CellEntryForm
        Get
            Return My.Forms.CellEntryForm
        End Get
    End Property
    Public ReadOnly Property LooseShipmentForm As SecondaryRecordGridForm
        Get
            Return My.Forms.SecondaryRecordGridForm
        End Get
    End Property
    Public ReadOnly Property WholeShipmentForm As RecordGridForm2
        Get
            Return My.Forms.RecordGridForm2
        End Get
    End Property
    Public ReadOnly Property ShipmentEntryForm As DataEntryForm2
        Get
            Return My.Forms.DataEntryForm2
        End Get
    End Property
    ''' <summary>
    ''' Shares the DataEntryForm instance with FullImportForm.
    ''' </summary>
    Public ReadOnly Property ShipmentDetailForm As DataEntryForm
        Get
            Return My.Forms.DataEntryForm
        End Get
    End Property
    Public ReadOnly Property StockAlarmForm As BulkEntryForm
        Get
            Return My.Forms.BulkEntryForm
        End Get
    End Property
    ''' <summary>
    ''' Shares the MonthlyReportForm instance with AlertsForm.
    ''' </summary>
    Public ReadOnly Property SingleMonthStatisticsForm As MonthlyReportForm
        Get
            Return My.Forms.MonthlyReportForm
        End Get
    End Property
    Public ReadOnly Property MonthStatisticsForm As SecondaryRecordGridForm2
        Get
            Return My.Forms.SecondaryRecordGridForm2
        End Get
    End Property
    Public ReadOnly Property StockReminderForm As RecordEditorForm
        Get
            Return My.Forms.RecordEditorForm
        End Get
    End Property
    Public ReadOnly Property LoginForm As LoginForm
        Get
            Return My.Forms.LoginForm
        End Get
    End Property
    Public ReadOnly Property NewRecordForm As CellEntryForm
        Get
            Return My.Forms.CellEntryForm
        End Get
    End Property
    Public ReadOnly Property ExportForm As ExportForm
        Get
            Return My.Forms.ExportForm
        End Get
    End Property
    Public ReadOnly Property FullImportForm As DataEntryForm
        Get
            Return My.Forms.DataEntryForm
        End Get
    End Property
    Public ReadOnly Property ProductsForm As DataBrowserForm
        Get
            Return My.Forms.DataBrowserForm
        End Get
    End Property
    Public ReadOnly Property InventoryForm As StockListForm
        Get
            Return My.Forms.StockListForm
        End Get
    End Property
    Public ReadOnly Property CostsForm As GridEditorForm
        Get
            Return My.Forms.GridEditorForm
        End Get
    End Property
    Public ReadOnly Property ExpiryForm As RecordsForm
        Get
            Return My.Forms.RecordsForm
        End Get
    End Property
    Public ReadOnly Property AlertsForm As MonthlyReportForm
        Get
            Return My.Forms.MonthlyReportForm
        End Get
    End Property
    Public ReadOnly Property SuppliersForm As SecondaryGridForm
        Get
            Return My.Forms.SecondaryGridForm
        End Get
    End Property
    Public ReadOnly Property CasesForm As RecordGridForm
        Get
            Return My.Forms.RecordGridForm
        End Get
    End Property
    Public ReadOnly Property PepperTypesForm As PrimaryGridForm
        Get
            Return My.Forms.PrimaryGridForm
        End Get
    End Property
#End Region

#Region "所选账户（UserListForm.UserList）"
    ''' <summary>
    ''' The selected item's text names the account's data folder and database file. With "A01"
    ''' selected, BulkEntryForm opens database\A01\原料入库存管理\A01.db3 under the application directory.
    ''' Callers use SelectedItem.ToString, so with nothing selected they throw.
    ''' </summary>
    Public ReadOnly Property DatabaseSelector As ListBox
        Get
            Return My.Forms.UserListForm.UserList
        End Get
    End Property
#End Region

#Region "经办人（UserListForm.NameTextBox）"
    ''' <summary>
    ''' BulkEntryForm.SaveChanges copies this box's text into the empty cells of grid column 16
    ''' before saving. An empty box leaves those cells empty.
    ''' </summary>
    Public ReadOnly Property OperatorBox As TextBox
        Get
            Return My.Forms.UserListForm.NameTextBox
        End Get
    End Property
#End Region
End Class
