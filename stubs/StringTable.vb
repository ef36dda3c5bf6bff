''' <summary>
''' Stand-in for the program's hidden string table. The real table (SQL, column names, path pieces
''' and messages) is not part of the source and is not rebuilt here: GetString returns its key as
''' text, so -2089878790 gives "-2089878790". A job that needs such a string stops where it is
''' used.
''' </summary>
Public NotInheritable Class StringTable
    Public Shared Function GetString(key As Integer) As String
        Return key.ToString()
    End Function
End Class
