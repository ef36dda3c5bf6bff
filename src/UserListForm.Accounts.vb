' Handles the account list form's buttons. Entering checks that a name is typed, an entry is
' selected and its account file exists before switching to MainForm. Removing drops the selected
' entry and saves the remaining entries, joined, into My.Settings.userNames.
Partial Class UserListForm
   Inherits System.Windows.Forms.Form

   Private Sub OnEnterClick(sender As Object, e As EventArgs)
      Try
         If Me.NameTextBox.Text = String.Empty OrElse Me.UserList.SelectedItem Is Nothing Then
            MsgBox(StringTable.GetString(-2089898019))
            Exit Sub
         End If
         ' This shares its leading piece with DataHelper's connection string, and accountFile shares
         ' its suffix, so keep them in step.
         Dim accountFolder = StringTable.GetString(-2089878790) & Me.UserList.SelectedItem.ToString() & StringTable.GetString(-2089897992)
         Dim accountFile As String = Me.UserList.SelectedItem.ToString() & StringTable.GetString(-2089878975)

         ' Only when the file is present is the form hidden; hiding rather than closing keeps the
         ' list selection that DataHelper's loaders read later.
         If Not DataHelper.FileExistsIn(accountFolder, accountFile) Then
            MsgBox(StringTable.GetString(-2089898238))
            Exit Sub
         End If
         Hide()
         My.Forms.MainForm.Show()
      Catch ex As Exception
         MsgBox(ex.Message)
         Call ErrorLogger.LogException(ex)
      End Try
   End Sub

   Private Sub OnRemoveUserClick(sender As Object, e As EventArgs)
      Try
         If Me.UserList.SelectedItem Is Nothing Then
            MsgBox(StringTable.GetString(-2089898135))
            Return
         End If
         Me.UserList.Items.Remove(Me.UserList.SelectedItem)
         Dim lsr As List(Of String) = New List(Of String)
         ' Each remaining item is cast to String; with none left, the saved value becomes an empty
         ' string.
         For Each sitem As String In Me.UserList.Items
            lsr.Add(sitem)
         Next
         Dim joinedNames = String.Join(StringTable.GetString(-2089878798), lsr)
         ' The setting is overwritten with the full remaining list, so the removed entry
         ' disappears on the next load of the names.
         My.Settings.userNames = joinedNames
         '手动调用保存
         My.Settings.Save()
         MsgBox(StringTable.GetString(-2089898176))
      Catch ex As Exception
         MsgBox(ex.Message)
         Call ErrorLogger.LogException(ex)
      End Try
   End Sub

End Class
