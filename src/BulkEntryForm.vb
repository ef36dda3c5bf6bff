' Provides a maximized grid form for entering many rows at once, with saving, appending blank
' rows, pasting and export to Excel. On load it styles the grid, fills it and locks or hides
' columns. Each time the form becomes visible it reloads the lookup data. Editing a cell then
' fills the rest of that row from the lookups. Menu items swap to sibling forms held by the main
' form, and closing disposes the adapter and brings the main form back.
Imports System.Data.SQLite

Public NotInheritable Class BulkEntryForm
    ''' <summary>
    ''' Disposed when the form closes; the null-conditional there allows for it never having been
    ''' assigned.
    ''' </summary>
    Private mydataadapter As SQLiteDataAdapter

    Public Sub New()
        InitializeComponent()
        ' MouseDown fires before Click, so FilterCompleteRows runs ahead of SaveChanges on a mouse
        ' press. Pressing the button from the keyboard raises Click alone, so SaveChanges runs that
        ' filter itself first.
        AddHandler _saveButton.MouseDown, AddressOf FilterCompleteRows
        AddHandler _saveButton.Click, AddressOf SaveChanges
        AddHandler _appendButton.Click, AddressOf AppendBlankRows
        AddHandler _dataGrid.KeyDown, AddressOf HandlePasteKey
    End Sub

    Public Sub ConfigureGrid()
        _dataGrid.RowHeadersVisible = True
        _dataGrid.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft YaHei UI", 10, FontStyle.Bold)
        _dataGrid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        _dataGrid.BorderStyle = BorderStyle.FixedSingle
        _dataGrid.CellBorderStyle = DataGridViewCellBorderStyle.Single
        _dataGrid.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        _dataGrid.EnableHeadersVisualStyles = False
        _dataGrid.AllowUserToResizeRows = False
    End Sub

    ''' <summary>
    ''' Closing returns the user to the main window rather than leaving no form on screen.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        mydataadapter?.Dispose()
        ApplicationHost.MainForm.Show()
    End Sub

    ''' <summary>
    ''' The busy label follows the pointer over the save button, not the progress of the save
    ''' itself.
    ''' </summary>
    Private Sub ShowBusyLabel(sender As Object, e As EventArgs) Handles _saveButton.MouseEnter
        _busyLabel.Visible = True
    End Sub

    Private Sub HideBusyLabel(sender As Object, e As EventArgs) Handles _saveButton.MouseLeave
        _busyLabel.Visible = False
    End Sub

    Private Sub HandleExportButtonClick(sender As Object, e As EventArgs) Handles _exportButton.Click
        ExportToExcel()
    End Sub

    Private Sub HandleLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' Layout is suspended so the many column changes below cause a single relayout at
        ' ResumeLayout.
        Me.SuspendLayout()
        FormHelper.ApplyStyle(Me)
        WindowState = FormWindowState.Maximized
        ' LoadTable must run before the column settings, since looking up a column by name that
        ' does not exist yet yields Nothing and setting its properties would throw.
        LoadTable()
        ConfigureGrid()
        _dataGrid.Columns("").Visible = False
        _dataGrid.Columns("").Visible = False
        ' Dates in this column show as year and month only, with no leading zero on the month.
        _dataGrid.Columns("").DefaultCellStyle.Format = "yyyy年M月"
        _dataGrid.Columns("").ReadOnly = True
        _dataGrid.Columns("").ReadOnly = True
        _dataGrid.Columns("").ReadOnly = True
        _dataGrid.Columns("").ReadOnly = True
        _dataGrid.Columns("").ReadOnly = True
        _dataGrid.Columns("").ReadOnly = True
        _dataGrid.Columns("").ReadOnly = True
        ' Sorting is turned off for every column, including those just made read-only or hidden.
        For Each column As DataGridViewColumn In _dataGrid.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' VisibleChanged fires on both Show and Hide, so lookups reload only when the form appears,
    ''' picking up changes made in the other forms before it was shown again.
    ''' </summary>
    Private Sub HandleVisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            DataHelper.LoadDetails()
            DataHelper.LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Each menu handler below follows the same pattern: it hides this form and shows one of the
    ''' forms the main form holds.
    ''' </summary>
    Private Sub HandleNewRecordMenuItemClick(sender As Object, e As EventArgs) Handles _newRecordMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.NewRecordForm.Show()
    End Sub

    Private Sub HandleExportMenuItemClick(sender As Object, e As EventArgs) Handles _exportMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.ExportForm.Show()
    End Sub

    Private Sub HandleFullImportMenuItemClick(sender As Object, e As EventArgs) Handles _fullImportMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.FullImportForm.Show()
    End Sub

    Private Sub HandleProductsMenuItemClick(sender As Object, e As EventArgs) Handles _productsMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.ProductsForm.Show()
    End Sub

    Private Sub HandleInventoryMenuItemClick(sender As Object, e As EventArgs) Handles _inventoryMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.InventoryForm.Show()
    End Sub

    Private Sub HandleCostsMenuItemClick(sender As Object, e As EventArgs) Handles _costsMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.CostsForm.Show()
    End Sub

    Private Sub HandleExpiryMenuItemClick(sender As Object, e As EventArgs) Handles _expiryMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.ExpiryForm.Show()
    End Sub

    Private Sub HandleAlertsMenuItemClick(sender As Object, e As EventArgs) Handles _alertsMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.AlertsForm.Show()
    End Sub

    Private Sub HandleSuppliersMenuItemClick(sender As Object, e As EventArgs) Handles _suppliersMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.SuppliersForm.Show()
    End Sub

    Private Sub HandleCasesMenuItemClick(sender As Object, e As EventArgs) Handles _casesMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.CasesForm.Show()
    End Sub

    Private Sub HandlePepperTypesMenuItemClick(sender As Object, e As EventArgs) Handles _pepperTypesMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.PepperTypesForm.Show()
    End Sub

    Private Sub HandleCellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles _dataGrid.CellValueChanged
        Me.SuspendLayout()
        ' CellValueChanged can report header positions with an index of -1, so out-of-range
        ' indexes are ignored.
        If e.RowIndex >= 0 AndAlso e.RowIndex < _dataGrid.Rows.Count AndAlso e.ColumnIndex >= 0 AndAlso e.ColumnIndex < _dataGrid.Columns.Count Then
            Dim row As DataGridViewRow = _dataGrid.Rows(e.RowIndex)
            ' The fill is skipped until both lookup collections have been loaded, which
            ' HandleVisibleChanged does when the form is shown.
            If row IsNot Nothing AndAlso DataHelper.SettingEntries IsNot Nothing AndAlso DataHelper.LookupItems IsNot Nothing Then
                DataHelper.FillItemRow(_dataGrid, row, DataHelper.SettingEntries)
                DataHelper.FillItemRow(_dataGrid, row, DataHelper.LookupItems)
            End If
        End If
        Me.ResumeLayout()
    End Sub

    Private Sub HandleUnitMenuItemClick(sender As Object, e As EventArgs) Handles _unitMenuItem.Click

    End Sub
End Class
