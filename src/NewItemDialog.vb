''' <summary>
''' A MessageDialog with a list of categories, CategoryCombo, that the caller fills and selects.
''' </summary>
Public Class NewItemDialog

    ''' <summary>
    ''' The category chosen in CategoryCombo.
    ''' </summary>
    Public ReadOnly Property SelectedCategory As String
        Get
            Return CategoryCombo.Text
        End Get
    End Property
End Class
