Namespace My
    ''' <summary>
    ''' The compiler's Sub Main for MyType WindowsForms runs this application, which opens FormState.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.FormState
        End Sub
    End Class
End Namespace
