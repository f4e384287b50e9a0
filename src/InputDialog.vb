''' <summary>
''' A MessageDialog with a text box, InputTextBox, that callers fill and read.
''' </summary>
Public Class InputDialog

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal icon As MessageIcon, ByVal title As String, ByVal message As String, ByVal buttons As ButtonSet)
        MyBase.New(icon, title, message, buttons)
        InitializeComponent()
    End Sub
End Class
