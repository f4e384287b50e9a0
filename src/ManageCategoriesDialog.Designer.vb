<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ManageCategoriesDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CategoryBox = New System.Windows.Forms.ListBox()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.RenameButton = New System.Windows.Forms.Button()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CategoryBox
        '
        Me.CategoryBox.Location = New System.Drawing.Point(12, 12)
        Me.CategoryBox.Name = "CategoryBox"
        Me.CategoryBox.Size = New System.Drawing.Size(220, 260)
        Me.CategoryBox.Sorted = True
        Me.CategoryBox.TabIndex = 0
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(244, 12)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(90, 30)
        Me.AddButton.TabIndex = 1
        Me.AddButton.Text = "Add"
        '
        'RenameButton
        '
        Me.RenameButton.Location = New System.Drawing.Point(244, 48)
        Me.RenameButton.Name = "RenameButton"
        Me.RenameButton.Size = New System.Drawing.Size(90, 30)
        Me.RenameButton.TabIndex = 2
        Me.RenameButton.Text = "Rename"
        '
        'RemoveButton
        '
        Me.RemoveButton.Location = New System.Drawing.Point(244, 84)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(90, 30)
        Me.RemoveButton.TabIndex = 3
        Me.RemoveButton.Text = "Remove"
        '
        'BackButton
        '
        Me.BackButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BackButton.Location = New System.Drawing.Point(244, 242)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(90, 30)
        Me.BackButton.TabIndex = 4
        Me.BackButton.Text = "Back"
        '
        'ManageCategoriesDialog
        '
        Me.CancelButton = Me.BackButton
        Me.ClientSize = New System.Drawing.Size(346, 286)
        Me.Controls.Add(Me.CategoryBox)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.RenameButton)
        Me.Controls.Add(Me.RemoveButton)
        Me.Controls.Add(Me.BackButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ManageCategoriesDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CategoryBox As System.Windows.Forms.ListBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents RenameButton As System.Windows.Forms.Button
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents BackButton As System.Windows.Forms.Button
End Class
