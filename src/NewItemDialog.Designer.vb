<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NewItemDialog
    Inherits EasyInventory.MessageDialog

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ful = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'ful
        '
        Me.ful.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ful.Location = New System.Drawing.Point(56, 100)
        Me.ful.Name = "ful"
        Me.ful.Size = New System.Drawing.Size(310, 24)
        Me.ful.Sorted = True
        Me.ful.TabIndex = 0
        '
        'NewItemDialog
        '
        Me.Controls.Add(Me.ful)
        Me.Name = "NewItemDialog"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ful As System.Windows.Forms.ComboBox
End Class
