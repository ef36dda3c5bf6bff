''' <summary>
''' Contracts for refreshable views and for sources that expose, check and commit edits.
''' </summary>
Friend Interface IRefreshable
    Sub Refresh()
End Interface

Friend Interface IRecordSource
    Function HasChanges() As Boolean
    Function GetCurrentItem() As Object
    Sub Commit()
End Interface
