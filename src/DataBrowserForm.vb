Imports System.Data.SQLite

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial NotInheritable Class DataBrowserForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds only non-control components, such as timers or tooltips; controls are released through
    ''' the form's own Controls collection instead.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    Friend WithEvents _dataGrid14 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid15 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid16 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid17 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid18 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid19 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid20 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid21 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid22 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid23 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid24 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid25 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid26 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid27 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid28 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid29 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid30 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid31 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid32 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid33 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid34 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid35 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid36 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid37 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid38 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid39 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid40 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid41 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid42 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid43 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid44 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid45 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid46 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid47 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid48 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid49 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid50 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid51 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid52 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid53 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid54 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid55 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid56 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid57 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid58 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid59 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid60 As System.Windows.Forms.DataGridView
    Friend WithEvents _dataGrid61 As System.Windows.Forms.DataGridView
    Friend WithEvents _footerLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' This adapter is not added to _components, so the Dispose override below never releases it;
    ''' whatever creates it is responsible for disposing it. It is also not declared WithEvents, so
    ''' a Handles clause cannot attach to its events.
    ''' </summary>
    Private _reportAdapter As SQLiteDataAdapter

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs, so any setup that touches
    ''' these fields must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Under Just My Code the debugger steps over this method instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Try/Finally makes sure the base form still releases its window handle and child controls
        ' even if disposing the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' may already have been finalized, so the container is released only on an explicit
            ' Dispose. _components stays Nothing if no non-control components were ever created
            ' into it.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Called last, so the form's own resources are released only after the components it
            ' owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
