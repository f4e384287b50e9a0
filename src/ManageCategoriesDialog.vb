''' <summary>
''' Lists the categories of the catalog and adds, renames and removes them. Each change goes to
''' the session's InventoryData as it happens.
''' </summary>
Public Class ManageCategoriesDialog

    Private Sub ManageCategoriesDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Messages.fei
        DisplayCategories()
    End Sub

    Private Sub DisplayCategories()
        CategoryBox.Items.Clear()
        For Each key As String In My.Forms.FormState.Session.Storage.InventoryData.CategoryItems.Keys
            CategoryBox.Items.Add(key)
        Next
    End Sub

    ''' <summary>
    ''' Asks for a category name. Cancel, a blank name or the name of a category that exists
    ''' gives Nothing.
    ''' </summary>
    Private Function AskName(ByVal message As String, ByVal current As String) As String
        Dim dialog As New InputDialog(MessageIcon.Question, "Category", message, ButtonSet.OK_and_Cancel)
        dialog.InputTextBox.Text = current
        dialog.ShowDialog()
        Dim name As String = Trim(dialog.InputTextBox.Text)
        Dim accepted As Boolean = dialog.DialogResult = DialogResult.OK
        dialog.Dispose()
        If Not accepted OrElse name = "" OrElse My.Forms.FormState.Session.Storage.InventoryData.CategoryItems.ContainsKey(name) Then
            Return Nothing
        End If
        Return name
    End Function

    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        Dim name As String = AskName("Name of the new category:", "")
        If name Is Nothing Then Exit Sub
        My.Forms.FormState.Session.Storage.InventoryData.CategoryItems.Add(name, New List(Of String))
        DisplayCategories()
    End Sub

    ''' <summary>
    ''' The category keeps its catalog items, and its records take the new name.
    ''' </summary>
    Private Sub RenameButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RenameButton.Click, CategoryBox.DoubleClick
        If CategoryBox.SelectedItem Is Nothing Then Exit Sub
        Dim oldName As String = CategoryBox.SelectedItem.ToString()
        Dim name As String = AskName("New name of [" & oldName & "]:", oldName)
        If name Is Nothing Then Exit Sub
        With My.Forms.FormState.Session.Storage.InventoryData
            .CategoryItems.Add(name, .CategoryItems(oldName))
            .CategoryItems.Remove(oldName)
            For Each record As ItemRecordType In .ItemRecords
                If record.Category = oldName Then record.Category = name
            Next
        End With
        DisplayCategories()
    End Sub

    ''' <summary>
    ''' Removes the category with its catalog items and its records, after a warning when records
    ''' use it.
    ''' </summary>
    Private Sub RemoveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveButton.Click
        If CategoryBox.SelectedItem Is Nothing Then Exit Sub
        Dim name As String = CategoryBox.SelectedItem.ToString()
        With My.Forms.FormState.Session.Storage.InventoryData
            Dim recordCount As Integer = .ItemRecords.Where(Function(record) record.Category = name).Count()
            If recordCount > 0 Then
                Dim warning As New MessageDialog(MessageIcon.Warning, "Remove " & name, recordCount & " record(s) in " & name & " will be removed too.", ButtonSet.OK_and_Cancel)
                warning.ShowDialog()
                Dim accepted As Boolean = warning.DialogResult = DialogResult.OK
                warning.Dispose()
                If Not accepted Then Exit Sub
            End If
            .CategoryItems.Remove(name)
            .ItemRecords.RemoveAll(Function(record) record.Category = name)
        End With
        DisplayCategories()
    End Sub
End Class
