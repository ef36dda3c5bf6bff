' Shows a set of data grids on a form and writes edits made in dgvTani back to a SQLite database
' through a data adapter. The constructor runs InitializeComponent before it touches pnlList,
' dgvTani and the buttons, then adds the Text2 box and attaches the key, mouse and click handlers.
' UpdateFromGrid commits any pending grid edit into the bound DataTable and then passes that table
' to _reportAdapter, so whatever loads the grid must also set that adapter. Dispose frees the
' component container before the base form.
Imports System.Data.SQLite

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial NotInheritable Class DataBrowserForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that Dispose frees, and only when disposing is True and the container
    ''' exists.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handler methods attach to each grid through Handles clauses.
    ''' </summary>
    Friend WithEvents Grid02 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid03 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid04 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid05 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid06 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid07 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid08 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid09 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid10 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid11 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid12 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid13 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid14 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid15 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid16 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid17 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid18 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid19 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid20 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid21 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid22 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid23 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid24 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid25 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid26 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid27 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid28 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid29 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid30 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid31 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid32 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid33 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid34 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid35 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid36 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid37 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid38 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid39 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid40 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid41 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid42 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid43 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid44 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid45 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid46 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid47 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid48 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid49 As System.Windows.Forms.DataGridView
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Must be set before UpdateFromGrid runs, or that call throws a NullReferenceException.
    ''' </summary>
    Private _reportAdapter As SQLiteDataAdapter

    Public Sub New()
        InitializeComponent()
        ' Text2 names the exported workbook; it sits in the panel beside the month picker.
        Text2 = New System.Windows.Forms.TextBox With {.Name = "Text2", .Dock = DockStyle.Left}
        ' Dock only affects layout once the box is in the panel's Controls collection.
        pnlList.Controls.Add(Text2)
        AddHandler dgvTani.KeyDown, AddressOf PasteClipboardIntoGrid
        ' MouseDown fires before Click on the same button, so a normal click runs
        ' ShowPanelOnMouseDown before SaveGridChanges.
        AddHandler btnReload.MouseDown, AddressOf ShowPanelOnMouseDown
        AddHandler btnReload.Click, AddressOf SaveGridChanges
        AddHandler btnGoToImport.Click, AddressOf OnUpdateClick
        AddHandler btnGoToSearch.Click, AddressOf OnExportClick
    End Sub

    ''' <summary>
    ''' Writes the grid's edits back to 配料 through the adapter of the last load.
    ''' </summary>
    Sub UpdateFromGrid()
        ' Commits the cell being edited into its row, so a value still being typed is saved.
        dgvTani.EndEdit()
        ' Pushes the current row's pending edit into the DataTable; without it that row could keep
        ' unsaved changes and Update would skip them.
        BindingContext(dgvTani.DataSource).EndCurrentEdit()
        ' Update runs the adapter's insert, update or delete command for each row according to its
        ' RowState; the CType throws if DataSource is not a DataTable.
        _reportAdapter.Update(CType(dgvTani.DataSource, DataTable))
    End Sub

    ''' <summary>
    ''' Makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Finally runs the base Dispose even if disposing the container throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
