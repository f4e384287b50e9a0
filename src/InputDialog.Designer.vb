<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class InputDialog
    Inherits EasyInventory.MessageDialog

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CB0AA = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CB0AA
        '
        Me.CB0AA.Location = New System.Drawing.Point(56, 100)
        Me.CB0AA.Name = "CB0AA"
        Me.CB0AA.Size = New System.Drawing.Size(310, 23)
        Me.CB0AA.TabIndex = 0
        '
        'InputDialog
        '
        Me.Controls.Add(Me.CB0AA)
        Me.Name = "InputDialog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CB0AA As System.Windows.Forms.TextBox
End Class
