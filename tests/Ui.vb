<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user would: a fresh start, answers to modal dialogs from inside their
''' own message loop, and the events that a mouse raises.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Closes the last run's main window and shows a new one, with a new session.
    ''' </summary>
    Friend Function Start() As FormState
        EasyInventory.My.Forms.FormState = Nothing
        EasyInventory.My.Forms.FormState.Show()
        Return EasyInventory.My.Forms.FormState
    End Function

    Friend ReadOnly Property Data As InventoryData
        Get
            Return EasyInventory.My.Forms.FormState.Session.Storage.InventoryData
        End Get
    End Property

    ''' <summary>
    ''' Runs act on the next form of type T that shows, from inside its modal loop.
    ''' </summary>
    Friend Sub OnShown(Of T As Form)(ByVal act As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim form As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                If form Is Nothing Then Exit Sub
                timer.Stop()
                timer.Dispose()
                act(form)
            End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Opens the inventory screen from the main window's button, runs act on it and presses Back.
    ''' </summary>
    Friend Sub OnInventory(ByVal act As Action(Of InventoryForm))
        OnShown(Of InventoryForm)(
            Sub(form)
                act(form)
                form.BackButton.PerformClick()
            End Sub)
        EasyInventory.My.Forms.FormState.InventoryButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Answers the next dialog of type T: sets it up with fill, then closes it with the result.
    ''' </summary>
    Friend Sub Answer(Of T As Form)(ByVal result As DialogResult, Optional ByVal fill As Action(Of T) = Nothing)
        OnShown(Of T)(
            Sub(form)
                If fill IsNot Nothing Then fill(form)
                form.DialogResult = result
            End Sub)
    End Sub

    Friend Sub DoubleClick(ByVal control As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Friend Sub Click(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub
End Module
