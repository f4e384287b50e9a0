''' <summary>
''' A modal message with an icon, a title, the message and OK, with Cancel too for
''' ButtonSet.OK_and_Cancel. The buttons set DialogResult.
''' </summary>
Public Class MessageDialog

    Public Sub New()
        InitializeComponent()
        Me.Text = Messages.fei
    End Sub

    Public Sub New(ByVal icon As MessageIcon, ByVal title As String, ByVal message As String, ByVal buttons As ButtonSet)
        Me.New()
        IconBox.Image = IconImage(icon)
        TitleLabel.Text = title
        MessageLabel.Text = message
        CancelDialogButton.Visible = (buttons = ButtonSet.OK_and_Cancel)
    End Sub

    Private Shared Function IconImage(ByVal icon As MessageIcon) As Image
        Select Case icon
            Case MessageIcon.Information : Return SystemIcons.Information.ToBitmap()
            Case MessageIcon.ErrorCross : Return SystemIcons.Error.ToBitmap()
            Case MessageIcon.Warning : Return SystemIcons.Warning.ToBitmap()
            Case MessageIcon.Question : Return SystemIcons.Question.ToBitmap()
            Case MessageIcon.Shield : Return SystemIcons.Shield.ToBitmap()
        End Select
        Return SystemIcons.Application.ToBitmap()
    End Function
End Class
