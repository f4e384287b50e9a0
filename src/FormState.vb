''' <summary>
''' The main window: the session's data, the inventory report grouped by the chosen field, and the
''' way into the inventory screen.
''' </summary>
Public Class FormState
    Public Session As New Session

    Private Sub FormState_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Messages.fei
        For Each field As ReportField In [Enum].GetValues(GetType(ReportField))
            FieldCombo.Items.Add(field)
        Next
        ' Selecting the first field draws the report.
        FieldCombo.SelectedIndex = 0
    End Sub

    Private Sub FieldCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FieldCombo.SelectedIndexChanged
        ReportView.SelectedField = CType(FieldCombo.SelectedItem, ReportField)
        ReportView.RenderReport()
    End Sub

    Private Sub InventoryButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InventoryButton.Click
        Dim inventory As New InventoryForm
        inventory.ShowDialog()
        inventory.Dispose()
        ReportView.RenderReport()
    End Sub
End Class
