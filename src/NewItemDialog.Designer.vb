<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NewItemDialog
    Inherits EasyInventory.MessageDialog

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CategoryCombo = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'CategoryCombo
        '
        Me.CategoryCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryCombo.Location = New System.Drawing.Point(56, 100)
        Me.CategoryCombo.Name = "CategoryCombo"
        Me.CategoryCombo.Size = New System.Drawing.Size(310, 24)
        Me.CategoryCombo.Sorted = True
        Me.CategoryCombo.TabIndex = 0
        '
        'NewItemDialog
        '
        Me.Controls.Add(Me.CategoryCombo)
        Me.Name = "NewItemDialog"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CategoryCombo As System.Windows.Forms.ComboBox
End Class
