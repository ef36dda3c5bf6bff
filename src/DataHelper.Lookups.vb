' Loads two record sets from an SQLite database chosen by the entry selected in UserListForm's
' list, then copies matching values from them into DataGridView rows. LoadItems fills LookupItems
' and LoadDetails fills SettingEntries, and each rebuilds its list from scratch. FillItemRow and
' FillDetailRow take such a list as cards, read a key from a cell of the given row, and write the
' first matching record's fields into other cells of that row. So the loaders must run after a
' list entry is selected, and before the fill routines are given their lists. Every routine
' reports failures in a message box and to ErrorLogger instead of throwing.
Partial Module DataHelper
   Friend Sub LoadItems()
      Try
         ' The list is replaced before the query runs, so a failure part-way leaves it holding
         ' only the rows read so far, or empty if the connection fails.
         LookupItems = New List(Of ItemRecord)
         ' SelectedItem must be set; with nothing selected this throws, and the catch reports it
         ' with the list left empty.
         Dim db = My.Forms.UserListForm.UserList.SelectedItem.ToString()
         ' The connection string is built from the selected list entry. UserListForm's entry
         ' check uses the same leading piece and suffix, so change them together.
         Dim basePath As String = StringTable.GetString(-2089878790) & db & StringTable.GetString(-2089878848)
         ' The selected entry appears twice, once as a folder piece in basePath and again as the
         ' file name ahead of the suffix.
         Dim databasePath As String = basePath & StringTable.GetString(-2089878930) & db & StringTable.GetString(-2089878975)
         Dim cnn = StringTable.GetString(-2089878453) & databasePath & StringTable.GetString(-2089878440)
         ' The Using blocks close the reader, command and connection in reverse order even when
         ' reading throws.
         Using conn As New SQLite.SQLiteConnection(cnn)
            conn.Open()
            Using sqLiteCommand = New SQLite.SQLiteCommand(StringTable.GetString(-2089898982), conn)
               Using reader As SQLite.SQLiteDataReader = sqLiteCommand.ExecuteReader()
                  While reader.Read
                     Dim person As New ItemRecord
                     ' Columns are read by name and passed through ToString, so a NULL column
                     ' (DBNull) becomes an empty string rather than an error.
                     person.userid = reader(StringTable.GetString(-2089894716)).ToString()
                     person.usernames = reader(StringTable.GetString(-2089894886)).ToString()
                     person.employeenames = reader(StringTable.GetString(-2089894793)).ToString()
                     person.phonenumbers = reader(StringTable.GetString(-2089894840)).ToString()
                     LookupItems.Add(person)
                  End While
               End Using
            End Using
         End Using
      Catch ex As Exception
         ' Errors are shown and logged but not rethrown, so callers cannot tell a failed load from
         ' an empty table.
         MsgBox(ex.Message)
         Call ErrorLogger.LogException(ex)
      End Try
   End Sub

   Public Sub FillItemRow(ByVal dgv As DataGridView, ByVal dr As DataGridViewRow, ByVal cards As List(Of ItemRecord))
      Try
         Dim dr2 As New LabelFilter
         ' The key comes from the row's cell named like the userid column; a Nothing cell value
         ' throws here, and the catch leaves the row unchanged.
         dr2.Label = dr.Cells(StringTable.GetString(-2089894716)).Value.ToString()
         ' Each of the three queries walks cards again with the same filter, taking index 0. If
         ' two records match, the first in list order supplies all three values, so they always
         ' come from one record.
         Dim queryList = cards.Where(AddressOf dr2.MatchesLabel).Select(Function(p) p.usernames).ToList()
         Dim queryList2 = cards.Where(AddressOf dr2.MatchesLabel).Select(Function(p) p.employeenames).ToList()
         Dim queryList3 = cards.Where(AddressOf dr2.MatchesLabel).Select(Function(p) p.phonenumbers).ToList()
         ' No match clears the target cell rather than leaving a value from an earlier key.
         If queryList.Count > 0 Then
            dr.Cells(StringTable.GetString(-2089894886)).Value = queryList(0)
         Else
            dr.Cells(StringTable.GetString(-2089894886)).Value = String.Empty
         End If
         If queryList2.Count > 0 Then
            dr.Cells(StringTable.GetString(-2089894793)).Value = queryList2(0)
         Else
            dr.Cells(StringTable.GetString(-2089894793)).Value = String.Empty
         End If
         If queryList3.Count > 0 Then
            dr.Cells(StringTable.GetString(-2089894840)).Value = queryList3(0)
         Else
            dr.Cells(StringTable.GetString(-2089894840)).Value = String.Empty
         End If
      Catch ex As Exception
         MsgBox(ex.Message)
         Call ErrorLogger.LogException(ex)
      End Try
   End Sub

   ''' <summary>
   ''' Uses the same database path as LoadItems, but runs a different query and reads fields by
   ''' position instead of by name.
   ''' </summary>
   Friend Sub LoadDetails()
      Try
         SettingEntries = New List(Of DetailRecord)
         Dim db = My.Forms.UserListForm.UserList.SelectedItem.ToString()
         Dim basePath As String = StringTable.GetString(-2089878790) & db & StringTable.GetString(-2089878848)
         Dim databasePath As String = basePath & StringTable.GetString(-2089878930) & db & StringTable.GetString(-2089878975)
         Dim cnn = StringTable.GetString(-2089878453) & databasePath & StringTable.GetString(-2089878440)
         Using conn As New SQLite.SQLiteConnection(cnn)
            conn.Open()
            Using sqLiteCommand = New SQLite.SQLiteCommand(StringTable.GetString(-2089898921), conn)
               Using reader As SQLite.SQLiteDataReader = sqLiteCommand.ExecuteReader()
                  While reader.Read
                     Dim person As New DetailRecord
                     ' Ordinals 0 to 4 must follow the column order of the query text. Any read
                     ' failure ends the loop, leaving SettingEntries with the records added so
                     ' far.
                     person.czid = reader.GetString(0)
                     person.czkhid = reader.GetString(1)
                     person.czkhmc = reader.GetString(2)
                     person.czkhdj = reader.GetString(3)
                     person.czkhlxr = reader.GetString(4)
                     SettingEntries.Add(person)
                  End While
               End Using
            End Using
         End Using
      Catch ex As Exception
         MsgBox(ex.Message)
         Call ErrorLogger.LogException(ex)
      End Try
   End Sub

   ''' <summary>
   ''' This overload handles DetailRecord lists: the key is a different cell, matching goes through
   ''' FilterState, and four fields are copied.
   ''' </summary>
   Public Sub FillItemRow(ByVal dgv As DataGridView, ByVal dr As DataGridViewRow, ByVal cards As List(Of DetailRecord))
      Try
         Dim dr2 As New FilterState
         dr2.Target = dr.Cells(StringTable.GetString(-2089885173)).Value.ToString()
         ' An empty key skips the filter and yields an empty list, so a blank key cell blanks all
         ' four target cells instead of matching records.
         Dim queryList = If(dr2.Target = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesTarget).Select(Function(p) p.czkhid).ToList())
         Dim queryList2 = If(dr2.Target = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesTarget).Select(Function(p) p.czkhmc).ToList())
         Dim queryList3 = If(dr2.Target = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesTarget).Select(Function(p) p.czkhdj).ToList())
         Dim queryList4 = If(dr2.Target = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesTarget).Select(Function(p) p.czkhlxr).ToList())
         If queryList.Count > 0 Then
            dr.Cells(StringTable.GetString(-2089880903)).Value = queryList(0)
         Else
            dr.Cells(StringTable.GetString(-2089880903)).Value = String.Empty
         End If
         If queryList2.Count > 0 Then
            dr.Cells(StringTable.GetString(-2089880997)).Value = queryList2(0)
         Else
            dr.Cells(StringTable.GetString(-2089880997)).Value = String.Empty
         End If
         If queryList3.Count > 0 Then
            dr.Cells(StringTable.GetString(-2089881170)).Value = queryList3(0)
         Else
            dr.Cells(StringTable.GetString(-2089881170)).Value = String.Empty
         End If
         If queryList4.Count > 0 Then
            dr.Cells(StringTable.GetString(-2089881153)).Value = queryList4(0)
         Else
            dr.Cells(StringTable.GetString(-2089881153)).Value = String.Empty
         End If
      Catch ex As Exception
         MsgBox(ex.Message)
         Call ErrorLogger.LogException(ex)
      End Try
   End Sub

   ''' <summary>
   ''' Fills two separate groups of four cells from one list, one group keyed by Code and one by
   ''' Title, each through its own matcher on CodeTitleFilter.
   ''' </summary>
   Public Sub FillDetailRow(ByVal dgv As DataGridView, ByVal dr As DataGridViewRow, ByVal cards As List(Of DetailRecord))
      Try
         Dim dr2 As New CodeTitleFilter
         ' Both key cells are read before either lookup, so a Nothing value in either throws and
         ' leaves the whole row untouched.
         dr2.Code = dr.Cells(StringTable.GetString(-2089890157)).Value.ToString()
         dr2.Title = dr.Cells(StringTable.GetString(-2089890778)).Value.ToString()
         If dr2.Code IsNot Nothing Then
            ' For the Code group, an empty code gives empty lists and blanks its four cells;
            ' otherwise the first record accepted by MatchesCode supplies them.
            Dim queryList = If(dr2.Code = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesCode).Select(Function(p) p.czkhid).ToList())
            Dim queryList2 = If(dr2.Code = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesCode).Select(Function(p) p.czkhmc).ToList())
            Dim queryList3 = If(dr2.Code = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesCode).Select(Function(p) p.czkhdj).ToList())
            Dim queryList4 = If(dr2.Code = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesCode).Select(Function(p) p.czkhlxr).ToList())
            If queryList.Count > 0 Then
               dr.Cells(StringTable.GetString(-2089890074)).Value = queryList(0)
            Else
               dr.Cells(StringTable.GetString(-2089890074)).Value = String.Empty
            End If
            If queryList2.Count > 0 Then
               dr.Cells(StringTable.GetString(-2089890055)).Value = queryList2(0)
            Else
               dr.Cells(StringTable.GetString(-2089890055)).Value = String.Empty
            End If
            If queryList3.Count > 0 Then
               dr.Cells(StringTable.GetString(-2089890100)).Value = queryList3(0)
            Else
               dr.Cells(StringTable.GetString(-2089890100)).Value = String.Empty
            End If
            If queryList4.Count > 0 Then
               dr.Cells(StringTable.GetString(-2089890116)).Value = queryList4(0)
            Else
               dr.Cells(StringTable.GetString(-2089890116)).Value = String.Empty
            End If
         End If
         ' The Title group runs even when the Code group found nothing; the two groups write
         ' different cells, so neither overwrites the other.
         If dr2.Title IsNot Nothing Then
            Dim queryList = If(dr2.Title = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesTitle).Select(Function(p) p.czkhid).ToList())
            Dim queryList2 = If(dr2.Title = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesTitle).Select(Function(p) p.czkhmc).ToList())
            Dim queryList3 = If(dr2.Title = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesTitle).Select(Function(p) p.czkhdj).ToList())
            Dim queryList4 = If(dr2.Title = String.Empty, New List(Of String), cards.Where(AddressOf dr2.MatchesTitle).Select(Function(p) p.czkhlxr).ToList())
            If queryList.Count > 0 Then
               dr.Cells(StringTable.GetString(-2089890804)).Value = queryList(0)
            Else
               dr.Cells(StringTable.GetString(-2089890804)).Value = String.Empty
            End If
            If queryList2.Count > 0 Then
               dr.Cells(StringTable.GetString(-2089890690)).Value = queryList2(0)
            Else
               dr.Cells(StringTable.GetString(-2089890690)).Value = String.Empty
            End If
            If queryList3.Count > 0 Then
               dr.Cells(StringTable.GetString(-2089892954)).Value = queryList3(0)
            Else
               dr.Cells(StringTable.GetString(-2089892954)).Value = String.Empty
            End If
            If queryList4.Count > 0 Then
               dr.Cells(StringTable.GetString(-2089890564)).Value = queryList4(0)
            Else
               dr.Cells(StringTable.GetString(-2089890564)).Value = String.Empty
            End If
         End If

      Catch ex As Exception
         MsgBox(ex.Message)
         Call ErrorLogger.LogException(ex)
      End Try
   End Sub

End Module
