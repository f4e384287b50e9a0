''' <summary>
''' A MessageDialog with a list of categories, ful, that the caller fills and selects.
''' </summary>
Public Class NewItemDialog

    ''' <summary>
    ''' The category chosen in ful.
    ''' </summary>
    Public ReadOnly Property fum As String
        Get
            Return ful.Text
        End Get
    End Property
End Class
